' Exercises the hotel window's Service B, EPBX, dead-lock, guest rate, Service C and travel desk
' screens through their menu items, and checks each result in the database with Harness.Scalar.
' Two private helpers set things up: one opens the local and STD/ISD call outlets, the other fills
' a bill on the default Frm_Phone instance without saving it, so each test decides how the bill is
' saved. Where no screen can make a state, the rows are written by SQL first. Where a click opens
' a form modally, the checks are queued with BeginInvoke before the click so they run inside that
' form's loop.
Imports DalvaRen.net
Imports Xunit

' Service B outlets and bills, the narration list, the EPBX voucher; travel rate periods, dead-lock release,
' guest rate settings.
Public Class ServiceBTests
    Inherits HotelWindowTest

    ' The local and STD/ISD call outlets, opened from "Service B Outlet Opening".
    Private Sub OpenCallOutlets()
        Main.MnAddChannel2.PerformClick()
        Dim F As Frm_PhOutletOpen = DalvaRen.net.My.MyProject.Forms.Frm_PhOutletOpen
        F.TBSTName.Text = "GST"
        F.TBSTRate.Text = "18"
        ' Each button opens one outlet at the GST name and rate typed above it; the first test
        ' counts the two outlet numbers this leaves.
        F.ButtonLocal.PerformClick()
        F.ButtonSTD.PerformClick()
        F.Close()
    End Sub

    ''' <summary>
    ''' Opens Service B billing, picks the outlet by its exact shown name and adds one particulars
    ''' and amount row to the grid's bound table. The form is returned unsaved, so callers choose
    ''' SaveBill, which returns the bill number, or the save button.
    ''' </summary>
    Private Function Bill(ByVal Outlet As String, ByVal Partic As String, ByVal Amount As Decimal) As Frm_Phone
        Main.TSMServiceBBilling.PerformClick()
        Dim F As Frm_Phone = DalvaRen.net.My.MyProject.Forms.Frm_Phone
        F.ComboBoxOutlet.SelectedIndex = F.ComboBoxOutlet.FindStringExact(Outlet)
        CType(F.DGV1.DataSource, DataTable).Rows.Add(Partic, Amount)
        Return F
    End Function

    <Fact>
    Public Sub TwoOutletsGetTheirOwnNumbersAndBills()
        OpenCallOutlets()
        Assert.Equal(2, CInt(Harness.Scalar("select count(distinct outlet) from phoutlet where outlet<>0")))
        Dim Local As Integer = Bill("LOCAL CALLS", "CALL 1", 10).SaveBill()
        Dim STD As Integer = Bill("STD/ISD CALLS", "CALL 2", 20).SaveBill()
        Assert.NotEqual(Harness.Scalar("select outlet from phone where cno=" & Local), Harness.Scalar("select outlet from phone where cno=" & STD))
        ' sno runs per outlet: the first STD/ISD bill gets 1 even though a local bill was saved
        ' just before it.
        Assert.Equal(1, CInt(Harness.Scalar("select sno from phone where cno=" & STD)))
    End Sub

    <Fact>
    Public Sub SavedBillIsPrinted()
        OpenCallOutlets()
        Dim F As Frm_Phone = Bill("LOCAL CALLS", "CALL 1", 10)
        ' The queued OK answers a message box raised during the save. The asserts then check only
        ' which messages were shown: no "Nothing to Print", and one holding the spaced-out text.
        Harness.Answers.Enqueue(DialogResult.OK)
        F.ButtonSave.PerformClick()
        Assert.DoesNotContain("Nothing to Print", Harness.Messages)
        Assert.Contains(Harness.Messages, Function(M) M.Contains("o n l i n e"))
    End Sub
    <Fact>
    Public Sub NarrationListShowsTheChosenOutletsLines()
        OpenCallOutlets()
        Bill("LOCAL CALLS", "CALL 1", 10).SaveBill()
        Bill("STD/ISD CALLS", "CALL 2", 20).SaveBill()
        Main.BillListWithNARRATIONToolStripMenuItem.PerformClick()
        Dim F As Frm_SERVICEB_NARRATION = DalvaRen.net.My.MyProject.Forms.Frm_SERVICEB_NARRATION
        F.PBCBOUTLET.SelectedIndex = F.PBCBOUTLET.FindStringExact("STD/ISD CALLS")
        ' The grid's new row is left out so only bill lines count; right after the STD/ISD outlet
        ' is picked, the list must hold that outlet's single line.
        Dim Lines = F.dgv1.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).ToList
        Assert.Single(Lines)
        Assert.Equal("CALL 2", CStr(Lines(0).Cells("partic").Value))
    End Sub

    <Fact>
    Public Sub CallVoucherShowsTheCallsAmount()
        ' Calls come from the exchange, not from a screen.
        Harness.Scalar("insert into epbx (phone_num,e_extn,amount) values ('9876543210','101',12.5)")
        Main.EPBXCallDetailsToolStripMenuItem.PerformClick()
        Dim F As Frm_EPBX = DalvaRen.net.My.MyProject.Forms.Frm_EPBX
        ' The first row is made current because the double-click handler, invoked below by
        ' reflection with row 0, works from it.
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells("ctrlno")
        Dim Shown As String = Nothing
        ' Frm_EPBXVou is shown modally from the double-click handler, so reading its label and
        ' closing it are posted first. BeginInvoke runs them from the voucher's loop, which lets
        ' Invoke return with Shown filled.
        F.BeginInvoke(New MethodInvoker(Sub()
                                            Shown = DalvaRen.net.My.MyProject.Forms.Frm_EPBXVou.Label3.Text
                                            DalvaRen.net.My.MyProject.Forms.Frm_EPBXVou.Close()
                                        End Sub))
        F.GetType.GetMethod("DGV1_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {F.DGV1, New DataGridViewCellEventArgs(0, 0)})
        ' The 12.5 inserted above is shown to two decimals.
        Assert.Equal("Amount : 12.50", Shown)
    End Sub
    <Fact>
    Public Sub DeadLockListShowsOnlyRoomsWhoseGuestHasLeft()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.QuickCheckIn("102", "ANIL MENON")
        ' The guest number is kept before check-out so it can be written back onto the room
        ' afterwards.
        Dim Gno As Integer = CInt(Harness.Scalar("select gno from room where rno=102"))
        FrontOfficeSteps.CheckOut("102", False)
        ' No screen leaves a checked-out guest's number on its room: a check-out cut short does.
        Harness.Scalar("update room set gno=" & Gno & " where rno=102")
        Dim Listed As New List(Of String)
        ' The release form opens modally from the menu click, so listing its rows and releasing
        ' the first one are posted before the click and run inside its loop.
        Main.BeginInvoke(New MethodInvoker(Sub()
                                               Dim F As Frm_RelRooms = DalvaRen.net.My.MyProject.Forms.Frm_RelRooms
                                               For Each R As DataGridViewRow In F.DGV1.Rows
                                                   Listed.Add(CStr(R.Cells("Room No.").Value).Trim)
                                               Next
                                               F.DGV1.Rows(0).Selected = True
                                               F.ButtonRelease.PerformClick()
                                               F.Close()
                                           End Sub))
        Main.ReleasingDeadLockToolStripMenuItem.PerformClick()
        ' Only 102 is listed because 101's guest is still checked in; the release sets 102's gno
        ' to 0 and leaves 101's alone.
        Assert.Equal({"102"}, Listed.ToArray)
        Assert.NotEqual(0, CInt(Harness.Scalar("select gno from room where rno=101")))
        Assert.Equal(0, CInt(Harness.Scalar("select gno from room where rno=102")))
    End Sub
    <Fact>
    Public Sub GuestRatesOfTwoRentTypesBothStay()
        FrontOfficeSteps.EnterRooms()
        FrontOfficeSteps.QuickCheckIn("101", "RAVI KUMAR")
        FrontOfficeSteps.RegularGuestRates("101", "RAVI KUMAR", "2000", "1500")
        ' Each rate is found by joining to its rent type by name, so both rows must stay side by
        ' side: saving the second rent type must not replace the first.
        Assert.Equal(2000D, CDec(Harness.Scalar("select rent1 from guestset join renttype on renttype.ctrlno=guestset.renttype1 where renttype.name='RACK'")))
        Assert.Equal(1500D, CDec(Harness.Scalar("select rent1 from guestset join renttype on renttype.ctrlno=guestset.renttype1 where renttype.name='CORPORATE'")))
    End Sub
    <Fact>
    Public Sub RatePeriodsFollowEachOtherAndRentsAreSetForTheLatest()
        ' The travel desk window is shown on its own. Its city, hotel and room type masters are
        ' saved first, then the rate period and rent screens load hotels through GetHotels.
        Dim TA As PowerTA = DalvaRen.net.My.MyProject.Forms.PowerTA
        TA.Show()
        Application.DoEvents()
        TA.CityMasterToolStripMenuItem.PerformClick()
        Dim C As Frm_TA_City = DalvaRen.net.My.MyProject.Forms.Frm_TA_City
        C.TBName.Text = "KOCHI"
        C.ButtonSave.PerformClick()
        C.Close()
        TA.StatusBarToolStripMenuItem.PerformClick()
        Dim H As Frm_TA_Hotels = DalvaRen.net.My.MyProject.Forms.Frm_TA_Hotels
        H.TBHotelName.Text = "SEA VIEW"
        H.ButtonSave.PerformClick()
        H.Close()
        TA.SettingRoomtypeInHotelsToolStripMenuItem.PerformClick()
        Dim T As Frm_TA_RoomTypes = DalvaRen.net.My.MyProject.Forms.Frm_TA_RoomTypes
        T.TBRoomType.Text = "DELUXE"
        T.ButtonSave.PerformClick()
        T.Close()
        TA.RatePeriodSettingToolStripMenuItem.PerformClick()
        Dim P As Frm_TA_RatePeriod = DalvaRen.net.My.MyProject.Forms.Frm_TA_RatePeriod
        P.GetHotels()
        P.ButtonNew.PerformClick()
        ' Each save ends a period at the picked date, and the start picker moves on to the day
        ' after it; after the third save it shows the day after the last end.
        For Each Ends In {#3/14/2027#, #6/9/2027#, #12/31/2027#}
            P.DateTimePicker2.Value = Ends
            P.ButtonSave.PerformClick()
        Next
        Assert.Equal(#1/1/2028#, P.DateTimePicker1.Value.Date)
        TA.RentSettingsToolStripMenuItem.PerformClick()
        Dim R As Frm_TA_RentSetting = DalvaRen.net.My.MyProject.Forms.Frm_TA_RentSetting
        R.GetHotels()
        ' The last grid row is made current so the rent goes to the latest listed period. Its
        ' start, read back below, is the day after the second end date, which identifies it as the
        ' third period.
        R.DGV1.CurrentCell = R.DGV1.Rows(R.DGV1.Rows.Count - 1).Cells("sdt")
        R.ButtonNew.PerformClick()
        R.TBrateSingle.Text = "4500"
        R.ButtonSave.PerformClick()
        Assert.Equal(#6/10/2027#, CDate(Harness.Scalar("select p.sdt from ta_rentperiod r join ta_rateperiod p on p.ctrlno=r.tableno where r.ratesingle=4500")))
        ' No food plan is picked on the form; the stored plan type must be the one named EP.
        Assert.Equal("EP", CStr(Harness.Scalar("select g.name from ta_rentperiod r join gfoodplan g on g.plantype=r.foodplan")))
    End Sub

    <Fact>
    Public Sub ACancelledServiceCItemIsLeftOutOfTheBill()
        ' Today's date is written as text and used both as the guest's check-in and as the Service
        ' C bill's date.
        Dim Day As String = Format(Now.Date, "dd MMM yyyy")
        ' One guest in room 101 with one Service C bill of two items; only the LAUNDRY line has
        ' status 'C'.
        Harness.Scalar("insert into phoutlet (name,running,sttableno) values ('SERVICE C',1,0) " &
            "insert into room (rno,rnoa,gno) values (101,'101',1) insert into guest (gno,eno,rno,name,ci_date) values (1,1,101,'RAVI KUMAR','" & Day & "') " &
            "insert into servicecbill (gno,status,txndt) values (1,'','" & Day & "') " &
            "insert into servicechist (bctrlno,name,rate,qty,status) values (1,'IRONING',100,1,'') insert into servicechist (bctrlno,name,rate,qty,status) values (1,'LAUNDRY',50,1,'C')")
        Main.AServiceCBillingToolStripMenuItem.PerformClick()
        Dim F As Frm_ServiceCBilling = DalvaRen.net.My.MyProject.Forms.Frm_ServiceCBilling
        F.UpdateDGV3()
        ' Only IRONING counts (100 × 1); counting the LAUNDRY line marked 'C' as well would give
        ' 150.
        Assert.Equal("100.00", F.Labeltotal.Text)
    End Sub
End Class
