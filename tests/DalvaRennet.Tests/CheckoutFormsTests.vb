' Opens front-office forms one by one on a small seeded database and checks what they show and
' write. The constructor puts an in-house guest in room 101, checked in two days ago at rent 1000,
' with 200 of room dues and a 500 advance. It also puts a guest in room 102 who already has a
' check-out date and a bill reference but still holds the room. Each test works a single form, and
' Dispose closes every open form except message boxes afterwards.
Imports DalvaRen.net
Imports Xunit

' The front-office forms of check-out, service B bills and the room masters.
Public Class CheckoutFormsTests
    Implements IDisposable

    Public Sub New()
        Harness.BehindLicence()
        Dim CI As String = Format(Now.Date.AddDays(-2).AddHours(14), "dd MMM yyyy HH:mm")
        ' Guest 2 has a co_date and brno 5 while room 102 still holds gno 2, which makes that room
        ' the only one the release form offers.
        Harness.Scalar("insert into room (rno,rnoa,gno,rent1,rent2,drent,dset) values (101,'101',1,1000,1200,0,0) " &
            "insert into room (rno,rnoa,gno,rent1,rent2,drent,dset) values (102,'102',2,1000,1200,0,0) " &
            "insert into guest (gno,eno,rno,name,ci_date,rent,food,male,female,stopextra,qcheck) values (1,1,101,'RAVI KUMAR','" & CI & "',1000,0,1,0,0,'N') " &
            "insert into guest (gno,eno,rno,name,ci_date,co_date,rent,brno) values (2,2,102,'ANIL MENON','" & CI & "',getdate(),1000,5) " &
            "insert into roomdues (gno,amount) values (1,200) insert into advance (gno,amount) values (1,500)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Message box forms are left alone and every other form is closed, so the default
            ' instances start fresh in the next test.
            If F.GetType.Name <> "MessageBoxForm" Then F.Close()
        Next
    End Sub

    <Fact>
    Public Sub CheckOutTotalsTheNightsAndTheRoomDuesAndHandsThemToSettlement()
        ' G_CO_GNo selects the guest that the check-out form loads.
        G_CO_GNo = 1
        Dim F As Frm_Checkout = DalvaRen.net.My.MyProject.Forms.Frm_Checkout
        F.Show()
        F.DateTimePicker1.Value = Now.Date.AddHours(11)
        Assert.Equal("RAVI KUMAR", F.LabelName.Text)
        Dim Handed As Object = Nothing
        ' This runs while the settlement is up, after ButtonOK has filled CO_ARRAY, so the amount
        ' handed over is captured before the settlement is closed.
        F.BeginInvoke(New MethodInvoker(Sub()
                                            Handed = F.CO_ARRAY(1, 6)
                                            DalvaRen.net.My.MyProject.Forms.Frm_FinalPayment.Close()
                                        End Sub))
        F.ButtonOK.PerformClick()
        ' Two nights at 1000, plus 200 of dues, less the 500 advance: 2000 + 200 - 500 = 1700.
        Assert.Equal(1700D, CDec(Handed))
        Assert.Equal("Y", F.CO_ARRAY(1, 8))
        Assert.Equal(0, G_Cry.CryNo)
    End Sub

    <Fact>
    Public Sub GuestDuesShowChargesPlusDuesLessAdvance()
        Dim F As Frm_GuestDues2 = DalvaRen.net.My.MyProject.Forms.Frm_GuestDues2
        F.Show()
        F.DateTimePicker1.Value = Now.Date.AddHours(11)
        F.ButtonRefresh.PerformClick()
        Dim R = F.DGV1.Rows.Cast(Of DataGridViewRow).First(Function(X) CStr(X.Cells("Room").Value) = "101")
        ' Room charges are the two nights alone. Balance adds the dues and takes off the advance:
        ' 2000 + 200 - 500 = 1700.
        Assert.Equal(2000D, CDec(R.Cells("Room Charges").Value))
        Assert.Equal(1700D, CDec(R.Cells("Balance").Value))
    End Sub

    <Fact>
    Public Sub ReleaseFreesOnlyRoomsHeldByBilledGuests()
        Dim F As Frm_RelRooms = DalvaRen.net.My.MyProject.Forms.Frm_RelRooms
        F.Show()
        ' Only room 102 is listed, because its guest is billed while the guest in room 101 is
        ' still in house.
        Assert.Equal(1, F.DGV1.Rows.Count)
        F.DGV1.Rows(0).Selected = True
        F.ButtonRelease.PerformClick()
        Assert.Equal(0, CInt(Harness.Scalar("select gno from room where rno=102")))
        Assert.Equal(1, CInt(Harness.Scalar("select gno from room where rno=101")))
        Assert.Equal(0, F.DGV1.Rows.Count)
    End Sub

    <Fact>
    Public Sub ServiceBBillOnTheRoomKeepsItsLinesAndNeedsAnAmount()
        Harness.Scalar("insert into phoutlet (name) values ('LAUNDRY')")
        Dim F As Frm_Phone = DalvaRen.net.My.MyProject.Forms.Frm_Phone
        F.Show()
        ' With no lines entered, SaveBill refuses with a message and returns 0 instead of a bill
        ' number.
        Assert.Equal(0, F.SaveBill())
        Assert.Contains("Enter the particulars and amounts", Harness.Messages)
        ' MOP index 1 is saved as pmode 2 and shown as ROOM A/C. The room's value 1 is guest 1, so
        ' the bill goes on room 101.
        F.ComboBoxMOP.SelectedIndex = 1
        F.ComboBoxRoom.SelectedValue = 1
        Dim Lines As DataTable = F.DGV1.DataSource
        Lines.Rows.Add("SHIRTS", 150)
        Lines.Rows.Add("TROUSERS", 100)
        Dim Cno As Integer = F.SaveBill()
        ' 150 + 100 = 250, and both lines are kept in phhist.
        Assert.Equal(250D, CDec(Harness.Scalar("select finalamt from phone where cno=" & Cno)))
        Assert.Equal(2, CInt(Harness.Scalar("select pmode from phone where cno=" & Cno)))
        Assert.Equal(1, CInt(Harness.Scalar("select gno from phone where cno=" & Cno)))
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from phhist where cno=" & Cno)))
        Dim R As Frm_ServiceBSalesReport = DalvaRen.net.My.MyProject.Forms.Frm_ServiceBSalesReport
        R.Show()
        Dim Report As DataTable = R.ReportTable()
        Assert.Equal(1, Report.Rows.Count)
        Assert.Equal("101", CStr(Report.Rows(0)("Room")).Trim)
        Assert.Equal("ROOM A/C", CStr(Report.Rows(0)("Payment Mode")).Trim)
        Assert.Equal(250D, CDec(Report.Rows(0)("Total")))
    End Sub

    <Fact>
    Public Sub RoomMasterSavesTheChangedRents()
        Dim F As Frm_RoomMaster = DalvaRen.net.My.MyProject.Forms.Frm_RoomMaster
        F.Show()
        ' Row 0 is room 101. Room 102's rents are left at 1000, so only the edited row is saved.
        F.DGV1.Rows(0).Cells("rent1").Value = 1500
        F.DGV1.Rows(0).Cells("rent2").Value = 1800
        F.ButtonSave.PerformClick()
        Assert.Contains("Saved", Harness.Messages)
        Assert.Equal(1500D, CDec(Harness.Scalar("select rent1 from room where rno=101")))
        Assert.Equal(1800D, CDec(Harness.Scalar("select rent2 from room where rno=101")))
        Assert.Equal(1000D, CDec(Harness.Scalar("select rent1 from room where rno=102")))
    End Sub

    <Fact>
    Public Sub EditedBillReplacesItsLinesAndTakesTheirSum()
        Harness.Scalar("insert into bills (bno,txndt,amount) values (11,getdate(),500) " &
            "insert into billshist (bctrlno,bno,narration,amount) values (1,11,'HALL RENT',500)")
        ' G_BCtrlno selects the bill to edit; the seeded lines belong to bctrlno 1.
        G_BCtrlno = 1
        Dim F As Frm_EditBill = DalvaRen.net.My.MyProject.Forms.Frm_EditBill
        F.Show()
        Assert.Equal("11", F.TBBno.Text)
        F.DGV1.Rows(0).Cells("amount").Value = 600
        Dim Lines As DataTable = F.DGV1.DataSource
        Lines.Rows.Add(Lines.NewRow)
        Lines.Rows(1)("narration") = "DECORATION"
        Lines.Rows(1)("amount") = 250
        ' Save replaces the bill's lines with the grid's lines, so the bill amount becomes 600 +
        ' 250 = 850 with two lines.
        F.ButtonSave.PerformClick()
        Assert.Contains("Bill Modified Successfully", Harness.Messages)
        Assert.Equal(850D, CDec(Harness.Scalar("select amount from bills where ctrlno=1")))
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from billshist where bctrlno=1")))
        Assert.Equal(600D, CDec(Harness.Scalar("select amount from billshist where bctrlno=1 and narration='HALL RENT'")))
    End Sub
End Class
