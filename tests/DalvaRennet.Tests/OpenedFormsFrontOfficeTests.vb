Imports DalvaRen.net
Imports Xunit

' Front-office forms opened the way the program opens them: a travel agent's reservation saved through
' Frm_Reservation, then Mark Arrived (Frm_ResMarkArrived) and OTA commission edit (Frm_ResOTACommnEdit)
' from the reservation register (Frm_Reserve_Reg). Room 101 holds a checked-in guest.
Public Class OpenedFormsFrontOfficeTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        Harness.Scalar("insert into wings (description,name) values ('DELUXE','DELUXE') insert into gfoodplan (name,plantype) values ('EP',1) " &
            "insert into room (rno,rnoa,roomwing,roomtype,gno) values (101,'101',1,'DELUXE',1) " &
            "insert into guest (gno,eno,rno,name,ci_date,rent,male) values (1,1,101,'ANIL',getdate(),1500,1) " &
            "insert into gcompany (comno,name,add1,city,renttype1,mktmgr,commeligibility) values (7,'ACME TRAVELS','MG ROAD','KOCHI',0,0,1) " &
            "insert into ltmaster (sdt,edt) values ('01 Apr 2020','31 dec 9999') insert into lttable (tno,samt,eamt,lrate) values (1,0,100000,12)")
        Dim F As Frm_Reservation = DalvaRen.net.My.MyProject.Forms.Frm_Reservation
        LoadForm(F)
        F.TabControl2.SelectedIndex = 2
        F.ComboBoxCGCompanyName.SelectedValue = 7
        F.CBADDCareOf.Checked = False
        F.Button1.PerformClick()
        F.TbNumberCGName.Text = "ANIL"
        F.Button1Next.PerformClick()
        F.TbNumberBookedBy.Text = "ACME MAIL"
        F.TabControl1.SelectedIndex = 2
        F.ButtonNew.PerformClick()
        F.ComboBoxRoomType.Text = "DELUXE"
        F.ComboBoxFoodPlan.Text = "EP"
        F.TbNumberNOR.Text = "1"
        F.TbNumberRent1.Text = "1500"
        F.ButtonUpdateR.PerformClick()
        F.TabControl1.SelectedIndex = 4
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        F.Close()
        Harness.Messages.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F.GetType.Name.StartsWith("Frm_") Then F.Close()
        Next
    End Sub

    ' The register with the reservation chosen; Act runs on the dialog that Item opens once it is
    ' up and no message box is, then the dialog is closed.
    Friend Shared Sub FromRegister(Of T As Form)(ByVal Item As Func(Of Frm_Reserve_Reg, ToolStripMenuItem), ByVal Act As Action(Of T))
        Dim R As Frm_Reserve_Reg = DalvaRen.net.My.MyProject.Forms.Frm_Reserve_Reg
        LoadForm(R)
        R.RBShowAll.Checked = True
        R.DGV1.CurrentCell = R.DGV1.Rows(0).Cells("Guest Name")
        Dim Tick As New Timer With {.Interval = 100}
        AddHandler Tick.Tick, Sub()
                                  Dim D = Application.OpenForms.OfType(Of T).FirstOrDefault
                                  If D Is Nothing OrElse Not D.Visible OrElse Application.OpenForms.Count > Application.OpenForms.OfType(Of Form).Count(Function(F) F.GetType.Name <> "MessageBoxForm") Then Exit Sub
                                  Tick.Stop()
                                  Act(D)
                                  If Not D.IsDisposed Then D.Close()
                              End Sub
        Tick.Start()
        Item(R).PerformClick()
        Tick.Stop()
    End Sub

    <Fact>
    Public Sub MarkArrivedLinksTheCheckedInGuestToTheReservation()
        FromRegister(Of Frm_ResMarkArrived)(Function(R) R.MarkArrivedToolStripMenuItem,
                     Sub(A)
                         A.ListView1.Items(0).Checked = True
                         Harness.Answers.Enqueue(DialogResult.Yes)
                         A.ButtonUpdate.PerformClick()
                     End Sub)
        Assert.DoesNotContain(Harness.Messages, Function(M) M.StartsWith("Exception"))
        Assert.Equal(CInt(Harness.Scalar("select myctrlno from sptbrs1")), CInt(Harness.Scalar("select reserve_ref from guest where gno=1")))
        Assert.Equal(1, CInt(Harness.Scalar("select arrivedrooms from sptbrs1")))
    End Sub

    ' The one-room booking once marked arrived takes no second checked-in guest: the dialog says so and the booking
    ' stays at one arrived room.
    <Fact>
    Public Sub MarkArrivedTakesNoMoreRoomsThanAreLeftToArrive()
        Harness.Scalar("insert into room (rno,rnoa,roomwing,roomtype,gno) values (102,'102',1,'DELUXE',2) " &
            "insert into guest (gno,eno,rno,name,ci_date,rent,male) values (2,2,102,'RAVI',getdate(),1500,1)")
        For Each Pass In {1, 2}
            FromRegister(Of Frm_ResMarkArrived)(Function(R) R.MarkArrivedToolStripMenuItem,
                         Sub(A)
                             A.ListView1.Items(0).Checked = True
                             Harness.Answers.Enqueue(DialogResult.Yes)
                             A.ButtonUpdate.PerformClick()
                         End Sub)
        Next
        Harness.Answers.Clear()
        Assert.Contains("You have selected more than reserved rooms", Harness.Messages)
        Assert.Equal(1, CInt(Harness.Scalar("select arrivedrooms from sptbrs1")))
    End Sub

    ' The OTA commission edit opened from the register, recalculated at 10%: the commission amount it shows.
    Private Function CommissionAtTenPercent() As String
        Dim Amount As String = ""
        FromRegister(Of Frm_ResOTACommnEdit)(Function(R) R.TSM_OTACommisionEdit,
                     Sub(C)
                         C.TBCommRate.Text = "10"
                         C.Button4.PerformClick()
                         Amount = C.TBCommAmt.Text
                     End Sub)
        Return Amount
    End Function

    <Fact>
    Public Sub OTACommissionIsWorkedOutOnTheAgreedRent()
        Assert.Equal("150", CommissionAtTenPercent())
        Assert.Empty(Harness.Messages)
    End Sub

    ' A luxury tax table entered through Frm_LT from 10 Apr 2026 closes the first one on 9 Apr 2026; a stay arriving
    ' 5 May 2026 with the tax inside the rent takes the new table's 10%, though as text '05 May 2026' sorts inside
    ' the old table's '01 Apr 2020'..'09 Apr 2026'.
    <Fact>
    Public Sub OTACommissionTakesTheLuxuryTaxTableOfTheArrivalDate()
        Dim L As Frm_LT = DalvaRen.net.My.MyProject.Forms.Frm_LT
        LoadForm(L)
        L.ButtonNewTable.PerformClick()
        L.DateTimePicker1.Value = #4/10/2026#
        L.TBLTName.Text = "LUXURY TAX"
        ' The slab typed into the grid's new row (From, To, Add, Rate); Mono's grid puts the first value typed into
        ' a new row on a row of its own (left out for its empty To), so From is typed twice.
        For Each V In {"0", "0", "100000", "0", "10"}.Select(Function(T, I) New With {T, .C = Math.Max(I - 1, 0)})
            L.DGV2.CurrentCell = L.DGV2(V.C, 0)
            L.DGV2.BeginEdit(True)
            L.DGV2.EditingControl.Text = V.T
            L.DGV2.EndEdit()
        Next
        L.ButtonUpdate.PerformClick()
        L.Close()
        Harness.Scalar("update sptbrs set arrivaldate='05 May 2026',departuredate='06 May 2026' update sptbrs1 set lttype=1")
        Assert.Equal("135", CommissionAtTenPercent())
        Assert.Empty(Harness.Messages)
    End Sub
End Class
