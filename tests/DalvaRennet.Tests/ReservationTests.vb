' Fills the reservation form tab by tab (guest, stay, room lines, advance, blocking) and checks
' what it stores: the booking in sptbrs, its room lines in sptbrs1 and a cheque advance in
' sptbrs_ad. A last test loads a saved booking into the editor and saves a change. The constructor
' seeds room types DELUXE and SUITE, rooms 101 and 102 of the first type and 201 of the second, EP
' and CP food plans, a rent type and company 7. AddLine adds one room line at a rent of 1500. Each
' save's confirmation is answered by queuing Yes on Harness.Answers first.
Imports DalvaRen.net
Imports Xunit

' The reservation form (Frm_Reservation) and the reservation editor (Frm_ReserveEdit).
Public Class ReservationTests
    Implements IDisposable

    ''' <summary>
    ''' Both forms are My.Forms default instances, so closing them lets the next test's constructor
    ''' data come up in newly created forms.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf F Is Frm_Reservation Or TypeOf F Is Frm_ReserveEdit Then F.Close()
        Next
    End Sub

    Public Sub New()
        Harness.BehindLicence()
        ' The rooms' roomwing values 1 and 2 point at DELUXE and SUITE, taken in the order those
        ' wings rows are inserted.
        Harness.Scalar("insert into wings (description,name) values ('DELUXE','DELUXE') insert into wings (description,name) values ('SUITE','SUITE') " &
            "insert into room (rno,rnoa,roomwing,gno) values (101,'101',1,0) insert into room (rno,rnoa,roomwing,gno) values (102,'102',1,0) " &
            "insert into room (rno,rnoa,roomwing,gno) values (201,'201',2,0) insert into states (name) values ('KERALA') " &
            "insert into gfoodplan (name,plantype) values ('EP',1) insert into gfoodplan (name,plantype) values ('CP',2) insert into renttype (name) values ('RACK') " &
            "insert into gcompany (comno,name,add1,city,gstin,renttype1,mktmgr) values (7,'ACME TRAVELS','MG ROAD','KOCHI','32AAAAA0000A1Z5',0,0)")
    End Sub

    Private Function OpenReservation() As Frm_Reservation
        Dim F As Frm_Reservation = DalvaRen.net.My.MyProject.Forms.Frm_Reservation
        LoadForm(F)
        Return F
    End Function

    Private Sub AddLine(ByVal F As Frm_Reservation, ByVal RoomType As String, ByVal FoodPlan As String, ByVal Rooms As Integer)
        ' Tab 2 holds the room lines; ButtonNew starts a blank line and ButtonUpdateR adds it to
        ' DGV1.
        F.TabControl1.SelectedIndex = 2
        F.ButtonNew.PerformClick()
        F.ComboBoxRoomType.Text = RoomType
        F.ComboBoxFoodPlan.Text = FoodPlan
        ' The Integer count is put into Text through VB's implicit conversion, so 2 becomes "2".
        F.TbNumberNOR.Text = Rooms
        F.TbNumberRent1.Text = "1500"
        F.ButtonUpdateR.PerformClick()
    End Sub

    <Fact>
    Public Sub NewReservationWithTwoRoomLinesIsSaved()
        Dim F = OpenReservation()
        F.TbNumberNGName.Text = "RAVI KUMAR"
        F.TbNumberNGCity.Text = "KOCHI"
        F.Button1Next.PerformClick()
        ' Next on the guest tab must move to tab 1, the stay details.
        Assert.Equal(1, F.TabControl1.SelectedIndex)
        ' A stay of three days puts departure three days after arrival, which the datediff
        ' assertion below checks.
        F.TbNumberDays.Text = "3"
        F.TbNumberBookedBy.Text = "PHONE CALL"
        F.CheckBoxPickUp.Checked = True
        F.TbNumberPickUpFlightno.Text = "AI 512"
        F.Button2Next.PerformClick()
        AddLine(F, "DELUXE", "EP", 2)
        AddLine(F, "SUITE", "CP", 1)
        F.Button3Next.PerformClick()
        F.TbNumberAdvance.Text = "500"
        F.Button4Next.PerformClick()
        ' GridBlock_Click is private, so it is run by reflection with the first line (DELUXE)
        ' current. After it, the first listed room is ticked, and the assertion below expects 101
        ' as that line's block.
        F.GridBlock.CurrentCell = F.GridBlock.Rows(0).Cells(0)
        GetType(Frm_Reservation).GetMethod("GridBlock_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.GridBlock, EventArgs.Empty})
        F.ListView1.Items(0).Checked = True
        ' One Yes is queued for the question the save asks.
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.Contains("Saved Successfully"))
        Dim CtrlNo = Harness.Scalar("select max(ctrlno) from sptbrs where name='RAVI KUMAR'")
        Assert.Equal(500D, CDec(Harness.Scalar("select advancerecd from sptbrs where ctrlno=" & CtrlNo)))
        Assert.Equal(3, CInt(Harness.Scalar("select datediff(d,arrivaldate,departuredate) from sptbrs where ctrlno=" & CtrlNo)))
        Assert.Equal("AI 512", CStr(Harness.Scalar("select pickupfltno from sptbrs where ctrlno=" & CtrlNo)))
        ' Two DELUXE rooms plus one SUITE room make 3.
        Assert.Equal(3, CInt(Harness.Scalar("select sum(noofrooms) from sptbrs1 where ctrlno=" & CtrlNo)))
        ' dbo.getblocks gives a line's blocked rooms joined by commas; only the ticked 101 is
        ' expected.
        Assert.Equal("101", CStr(Harness.Scalar("select dbo.getblocks(myctrlno) from sptbrs1 where ctrlno=" & CtrlNo & " and roomtype='DELUXE'")))
    End Sub

    <Fact>
    Public Sub CompanyGuestTakesTheCompanyAddressAndIsSavedUnderIt()
        Dim F = OpenReservation()
        ' On the company-guest tab (index 2), choosing company 7 and pressing Button1 with care-of
        ' unticked copies the company's address and GSTIN into the guest fields.
        F.TabControl2.SelectedIndex = 2
        F.ComboBoxCGCompanyName.SelectedValue = 7
        F.CBADDCareOf.Checked = False
        F.Button1.PerformClick()
        Assert.Equal("MG ROAD", F.TbNumberCGAdd1.Text)
        Assert.Equal("32AAAAA0000A1Z5", F.TBGSTIN.Text)
        F.TbNumberCGName.Text = "ANIL"
        F.Button1Next.PerformClick()
        F.TbNumberBookedBy.Text = "ACME MAIL"
        AddLine(F, "DELUXE", "EP", 1)
        ' The test jumps straight to the save tab, skipping the advance and blocking steps.
        F.TabControl1.SelectedIndex = 4
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        ' The booking is stored against company code 7.
        Assert.Equal(7, CInt(Harness.Scalar("select company from sptbrs where name='ANIL'")))
    End Sub

    <Fact>
    Public Sub AdvanceByChequeIsRecordedWithTheCheque()
        Dim F = OpenReservation()
        F.TbNumberNGName.Text = "SARA"
        F.Button1Next.PerformClick()
        F.TbNumberBookedBy.Text = "EMAIL"
        AddLine(F, "SUITE", "EP", 1)
        F.Button3Next.PerformClick()
        F.TbNumberAdvance.Text = "2000"
        ' Advance-mode tab 2 is the cheque tab; it is stored as mop 3, with the cheque number in
        ' crnum.
        F.TabControlAdvanceMode.SelectedIndex = 2
        F.TbChqNumber.Text = "445566"
        F.TbChequeBank.Text = "SBI"
        F.Button4Next.PerformClick()
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        Assert.Equal(3, CInt(Harness.Scalar("select mop from sptbrs_ad where amount=2000")))
        Assert.Equal("445566", CStr(Harness.Scalar("select crnum from sptbrs_ad where amount=2000")))
    End Sub

    <Fact>
    Public Sub RegularGuestSearchListsPastGuests()
        ' The past guest is put straight into guestad. As the only entry, it is the first name the
        ' regular-guest tab's refresh loads.
        Harness.Scalar("insert into guestad (cno,name,add1,city,phone,address) values (3,'MEERA NAIR','BEACH ROAD','KOLLAM','98470','Mrs')")
        Dim F = OpenReservation()
        F.TabControl2.SelectedIndex = 1
        F.ButtonRefreshNGComboboxGuestName.PerformClick()
        F.ComboBoxRGGuestNames.SelectedIndex = 0
        Assert.Equal("MEERA NAIR", F.LabelGuestName.Text)
        Assert.Equal("KOLLAM", F.LabelCity.Text)
    End Sub

    <Fact>
    Public Sub RoomLineCanBeEditedAndARoomLineNeedsRooms()
        Dim F = OpenReservation()
        AddLine(F, "DELUXE", "EP", 2)
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells(0)
        F.ButtonEdit.PerformClick()
        ' Edit takes the line out of the grid and back into the entry fields, so the grid stays
        ' empty until the line is updated again.
        Assert.Equal(0, F.DGV1.Rows.Count)
        F.TbNumberNOR.Text = "0"
        F.ButtonUpdateR.PerformClick()
        ' A zero room count is refused with a message and the line is not added; 4 is then
        ' accepted and shows in the grid's third column.
        Assert.Contains("No.of Rooms can not be zero", Harness.Messages)
        F.TbNumberNOR.Text = "4"
        F.ButtonUpdateR.PerformClick()
        Assert.Equal(4, CInt(F.DGV1.Rows(0).Cells(2).Value))
    End Sub

    <Fact>
    Public Sub ReservationNeedsBookedByAndRooms()
        Dim F = OpenReservation()
        F.TbNumberNGName.Text = "RAVI"
        ' Saving without Booked By gives a message and sends the user back to tab 1; saving with
        ' it but with no room line gives the next message.
        F.TabControl1.SelectedIndex = 4
        F.ButtonUpdate.PerformClick()
        Assert.Contains("Please give details of the person who booked this reservation", Harness.Messages)
        Assert.Equal(1, F.TabControl1.SelectedIndex)
        F.TbNumberBookedBy.Text = "WALK IN"
        F.TabControl1.SelectedIndex = 4
        F.ButtonUpdate.PerformClick()
        Assert.Contains("You have not reserved any room", Harness.Messages)
        AddLine(F, "DELUXE", "EP", 1)
        F.TabControl1.SelectedIndex = 3
        ' A tentative date two days after the arrival picker's date makes the save refuse, so
        ' nothing reaches sptbrs.
        F.Chk_Tent.Checked = True
        F.DTTent.Value = F.DateTimePicker1.Value.AddDays(2)
        F.TabControl1.SelectedIndex = 4
        F.ButtonUpdate.PerformClick()
        Assert.Contains(Harness.Messages, Function(M) M.StartsWith("You can not make an Tentative Booking"))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from sptbrs")))
    End Sub

    <Fact>
    Public Sub EditorLoadsAReservationAndSavesTheChange()
        Dim F = OpenReservation()
        F.TbNumberNGName.Text = "JOHN"
        F.Button1Next.PerformClick()
        F.TbNumberBookedBy.Text = "PHONE"
        AddLine(F, "DELUXE", "EP", 1)
        F.TabControl1.SelectedIndex = 4
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonUpdate.PerformClick()
        ' The editor reads which booking to load from the global G_RS_CtrlNo, so it is set before
        ' Show.
        G_RS_CtrlNo = Harness.Scalar("select max(ctrlno) from sptbrs")
        Dim E As Frm_ReserveEdit = DalvaRen.net.My.MyProject.Forms.Frm_ReserveEdit
        E.Show()
        Assert.Equal("JOHN", E.TbNumberNGName.Text)
        Assert.Equal("DELUXE", CStr(E.DGV1.Rows(0).Cells(0).Value))
        E.TbNumberNGName.Text = "JOHN MATHEW"
        E.TabControl1.SelectedIndex = 2
        E.DGV1.CurrentCell = E.DGV1.Rows(0).Cells(0)
        ' The editor edits a line the same way the form does: the line leaves the grid and returns
        ' with 2 rooms.
        E.ButtonEdit.PerformClick()
        E.TbNumberNOR.Text = "2"
        E.ButtonUpdateR.PerformClick()
        E.TabControl1.SelectedIndex = 4
        E.GridBlock.CurrentCell = E.GridBlock.Rows(0).Cells(0)
        ' With the line current in the block grid, the second listed room is ticked, and the
        ' assertion expects 102 as the line's only block.
        E.ListView1.Items(1).Checked = True
        Harness.Answers.Enqueue(DialogResult.Yes)
        E.ButtonUpdate.PerformClick()
        Assert.Contains("Reservation Detail Modified Successfully", Harness.Messages)
        Assert.Equal("JOHN MATHEW", CStr(Harness.Scalar("select name from sptbrs where ctrlno=" & G_RS_CtrlNo)))
        Assert.Equal(2, CInt(Harness.Scalar("select sum(noofrooms) from sptbrs1 where ctrlno=" & G_RS_CtrlNo)))
        Assert.Equal("102", CStr(Harness.Scalar("select dbo.getblocks(myctrlno) from sptbrs1 where ctrlno=" & G_RS_CtrlNo)))
    End Sub
End Class
