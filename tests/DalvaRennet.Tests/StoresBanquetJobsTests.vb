' Drives the stores and banquet screens end to end through the main window's menu items, entering
' data as a user would and checking the results in the database through Harness.Scalar and in
' report grids. Each test gets its main window from Stores or TwoBookings, which record it in Main
' so Dispose can stop its timers and dispose it. StoreWithItems and Purchase build the stock that
' the stores tests read back, and Masters and Book do the same for banquet bookings. Message boxes
' are answered by queuing results in Harness.Answers before the click that asks, and shown
' messages are read from Harness.Messages.
Imports DalvaRen.net
Imports Xunit

' Store values, the banquet register and cancellation, order indenting and direct stock
' adjustment, each through the main window's menus (RMSMain for the stores, HMSMain for the banquets) with
' its masters entered through their own forms.
Public Class StoresBanquetJobsTests
    Implements IDisposable

    ''' <summary>
    ''' Timer returned by Screens.PreviewCloser, kept so Dispose can stop it before the forms are
    ''' closed.
    ''' </summary>
    Private ReadOnly Closer As Timer
    ''' <summary>
    ''' The main window the test opened, or Nothing; set by Stores and TwoBookings and read by
    ''' Dispose to stop its timers and dispose it.
    ''' </summary>
    Private Main As Form

    Public Sub New()
        Screens.LoggedIn()
        Closer = Screens.PreviewCloser()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Stop()
        ' Passes Main's type when a main window was shown and an empty array otherwise, so
        ' CloseForms is called either way.
        Screens.CloseForms(If(Main Is Nothing, New Type() {}, {Main.GetType}))
        ' Stops the banquet window's timers and Timer2 so none of them ticks after the test.
        If TypeOf Main Is HMSMain Then CType(Main, HMSMain).Starttimers(False) : CType(Main, HMSMain).Timer2.Enabled = False
        ' RMSMain's designer holds no Dispose for its timers: Timer3 would tick on through the next tests, calling DoEvents.
        If TypeOf Main Is RMSMain Then CType(Main, RMSMain).Timer3.Stop()
        ' Null-conditional, so a test that never opened a main window disposes nothing here.
        Main?.Dispose()
    End Sub

    Private Function Stores() As RMSMain
        ' Takes the project's default RMSMain instance from My.Forms, so the menu items used later
        ' belong to that same instance.
        Dim R As RMSMain = DalvaRen.net.My.MyProject.Forms.RMSMain
        Main = R
        R.Show()
        ' Pumps pending messages so the window's load and show handlers finish before any menu
        ' item is clicked.
        Application.DoEvents()
        Return R
    End Function

    ' A store, its department and items (name, lower unit, higher unit, lower units per higher unit), entered
    ' through their masters.
    Private Sub StoreWithItems(ByVal R As RMSMain, ByVal ParamArray Items()() As String)
        ' The store is saved before the department, and the department before the items, since
        ' each item picks the first entry in ComboBoxDept.
        Dim S = Open(Of Frm_Store)(R.NewStoreOpeningToolStripMenuItem1)
        S.TBStorename.Text = "MAIN STORE"
        S.ButtonSave.PerformClick()
        S.Close()
        Dim D = Open(Of Frm_StoreDept)(R.NewGroupsDepartmentForStoreToolStripMenuItem)
        D.TBName.Text = "GROCERY"
        D.ButtonSave.PerformClick()
        D.Close()
        Dim I = Open(Of Frm_StoreItemsMaster)(R.StockItemMasterTableUpdationToolStripMenuItem)
        For Each Item In Items
            ' ButtonNew is pressed before every item so each one is entered as a new record.
            I.ButtonNew.PerformClick()
            I.TBName.Text = Item(0) : I.TBLUName.Text = Item(1) : I.TBHUName.Text = Item(2) : I.TBLUperHU.Text = Item(3)
            ' Index 0 is the first department listed; with only GROCERY entered, that is GROCERY.
            ' The GL account likewise takes its first entry.
            I.ComboBoxDept.SelectedIndex = 0
            I.ComboboxGLAC.SelectedIndex = 0
            I.ButtonSave.PerformClick()
        Next
        I.Close()
    End Sub

    ' A cash purchase of the given lines (item number, higher units, rate per higher unit), filled in as picking
    ' the item and typing its quantity and rate does.
    Private Sub Purchase(ByVal R As RMSMain, ByVal ParamArray Lines()() As Decimal)
        Dim F = Open(Of Frm_StorePurchase)(R.StoreItemsPurchaseToolStripMenuItem)
        F.RBCash.Checked = True
        For Each L In Lines
            ' Item numbers are storeitems control numbers, and the item's lower units per higher
            ' unit are read back so the grid gets the same conversions the form would fill in.
            Dim PerHU As Decimal = CDec(Harness.Scalar("select luperhu from storeitems where ctrlno=" & L(0)))
            Dim Row As Integer = F.Grid1.Rows.Add()
            F.Grid1.Rows(Row).Cells(0).Value = Harness.Scalar("select iname from storeitems where ctrlno=" & L(0))
            ' For {1, 4, 1200} with RICE at 10 KG per BAG, column 4 gets 40 lower units, column 6
            ' gets 4 bags, column 8 gets the rate 1200, column 9 gets the amount 4800, column 14
            ' gets item 1 and column 16 gets the factor 10.
            F.Grid1.Rows(Row).Cells(4).Value = L(1) * PerHU
            F.Grid1.Rows(Row).Cells(6).Value = L(1)
            F.Grid1.Rows(Row).Cells(8).Value = L(2)
            F.Grid1.Rows(Row).Cells(9).Value = L(1) * L(2)
            F.Grid1.Rows(Row).Cells(14).Value = L(0)
            F.Grid1.Rows(Row).Cells(16).Value = PerHU
        Next
        ' Lines go straight into Grid1, so saving runs only through ButtonUpdate, with cash chosen
        ' above.
        F.ButtonUpdate.PerformClick()
        F.Close()
    End Sub

    Private Function Cell(ByVal Grid As DataGridView, ByVal Item As String, ByVal Column As String) As Decimal
        ' Finds the first row whose column 0 equals Item and converts the named column to Decimal;
        ' First throws if no row matches, which fails the test.
        Return CDec(Grid.Rows.Cast(Of DataGridViewRow).First(Function(Row) CStr(Row.Cells(0).Value) = Item).Cells(Column).Value)
    End Function

    <Fact>
    Public Sub PurchasesAndAnIssueAreValuedAtThePurchaseRate()
        ' RICE is bought as 4 bags at 1200 (4800) and then 6 bags at 1400 (8400), 13200 for 10
        ' bags; OIL as 3 tins at 1650, 4950. Issuing 5 is asserted at 6600, which is 5 bags at the
        ' 1320 average, and 6600 of RICE is left in stock.
        Dim R = Stores()
        StoreWithItems(R, {"RICE", "KG", "BAG", "10"}, {"OIL", "LTR", "TIN", "15"})
        Purchase(R, {1, 4, 1200}, {2, 3, 1650})
        Purchase(R, {1, 6, 1400})
        Dim I = Open(Of Frm_StoreIssue)(R.StoreItemsIssueToolStripMenuItem)
        ' SelectedValue 1 picks RICE by its control number.
        I.ComboBoxItem.SelectedValue = 1
        I.TBQty.Text = "5"
        I.ButtonAdd.PerformClick()
        ' Queued before the save so the confirmation it asks for is answered Yes.
        Harness.Answers.Enqueue(DialogResult.Yes)
        I.ButtonSave.PerformClick()
        Assert.Contains("Issue Chalan No. 1 Saved", Harness.Messages)
        Dim W = Open(Of Frm_PurItemWise)(R.ReportOnPurchaseItemwiseToolStripMenuItem)
        Assert.Equal(13200D, Cell(W.DGV1, "RICE", "Value"))
        Assert.Equal(4950D, Cell(W.DGV1, "OIL", "Value"))
        Dim P = Open(Of Frm_StorePI)(R.PurchaseIssueReportToolStripMenuItem)
        P.ButtonUpdate.PerformClick()
        Assert.Equal(13200D, Cell(P.DGV1, "RICE", "Value Purchased"))
        Assert.Equal(6600D, Cell(P.DGV1, "RICE", "Value Issued"))
        Dim S = Open(Of Frm_StoreStock)(R.ToolStripMenuItem12)
        Assert.Equal(6600D, Cell(S.DGV1, "RICE", "Value"))
        Assert.Equal(4950D, Cell(S.DGV1, "OIL", "Value"))
    End Sub

    <Fact>
    Public Sub AnUntickOnTheCurrentRowIsKept()
        Dim R = Stores()
        StoreWithItems(R, {"RICE", "KG", "BAG", "10"}, {"SUGAR", "KG", "BAG", "5"})
        Dim F = Open(Of Frm_StoreIndentMark)(R.EnableDisableOrderIndentingToolStripMenuItem)
        ' The cell is made current before it is ticked, as a click would do, and the current cell
        ' then moves to the next row before saving.
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells("Indent")
        F.DGV1.Rows(0).Cells("Indent").Value = True
        F.DGV1.CurrentCell = F.DGV1.Rows(1).Cells("Indent")
        F.ButtonSave.PerformClick()
        Assert.Equal("Y", CStr(Harness.Scalar("select indent from storeitems where iname='RICE'")))
        ' This time the untick is made while row 0 stays current, and the save must still store N.
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells("Indent")
        F.DGV1.Rows(0).Cells("Indent").Value = False
        F.ButtonSave.PerformClick()
        Assert.Equal("N", CStr(Harness.Scalar("select indent from storeitems where iname='RICE'")))
    End Sub

    <Fact>
    Public Sub AnAdjustmentChangesTheStockBalanceAtOnce()
        Dim R = Stores()
        StoreWithItems(R, {"RICE", "KG", "BAG", "10"})
        Purchase(R, {1, 4, 1200})
        ' 4 bags at 10 KG each give a balance of 40 in lower units.
        Assert.Equal(40D, CDec(Harness.Scalar("select balance from storeprimary where ictrlno=1 and fy=" & GetFY(1, Now))))
        Dim F = Open(Of Frm_StoreAdjust)(R.CDirtectAdjustmentOfStockToolStripMenuItem)
        F.RBDecrease.Checked = True
        F.ComboBoxItem.SelectedValue = 1
        ' 1.5 is taken in bags: 1.5 × 10 = 15 KG off 40 leaves the 25 asserted below.
        F.TBQty.Text = "1.5"
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.ButtonSave.PerformClick()
        Assert.Contains("Adjustment Saved", Harness.Messages)
        Assert.Equal(25D, CDec(Harness.Scalar("select balance from storeprimary where ictrlno=1 and fy=" & GetFY(1, Now))))
    End Sub

    ' The banquet GRAND BANQUETS, its halls A and B and the function WEDDING, entered through their masters.
    Friend Shared Sub Masters(ByVal M As HMSMain)
        ' Each master window is closed before the next one opens; both halls are saved through one
        ' hall window by retyping its name.
        Dim Mst = Open(Of Frm_BnqMaster)(M.BanquetMAsterToolStripMenuItem)
        Mst.TBStorename.Text = "GRAND BANQUETS"
        Mst.ButtonSave.PerformClick()
        Mst.Close()
        Dim H = Open(Of Frm_BnqHall)(M.BanquetHallMasterToolStripMenuItem)
        For Each Name In {"HALL A", "HALL B"}
            H.TBName.Text = Name
            H.ButtonSave.PerformClick()
        Next
        H.Close()
        Dim Fn = Open(Of Frm_BnqFunction)(M.CreateFunctionMasterToolStripMenuItem)
        Fn.TBName.Text = "WEDDING"
        Fn.ButtonSave.PerformClick()
        Fn.Close()
    End Sub

    ' A booking of the banquet in the hall, through "Banquet Booking" as a walk-in party, with the advance (cash) given.
    Friend Shared Sub Book(ByVal M As HMSMain, ByVal Hall As String, ByVal Party As String, ByVal Days As Integer, Optional ByVal Advance As String = Nothing)
        Dim B = Open(Of Frm_BnqBooking)(M.ToolStripMenuItem14)
        B.ComboBox1.SelectedIndex = 0
        ' FindStringExact picks the hall by its listed text, so the names must match those Masters
        ' saved.
        B.ComboBoxHalls.SelectedIndex = B.ComboBoxHalls.FindStringExact(Hall)
        B.ComboBoxFunction.SelectedIndex = 0
        ' The booking runs from 10:00 to 16:00 on the day Days from today.
        B.DateTimePicker1.Value = Today.AddDays(Days).AddHours(10)
        B.DateTimePicker2.Value = Today.AddDays(Days).AddHours(16)
        B.TBName.Text = Party
        B.TBMinPax.Text = "50" : B.TBMaxPax.Text = "80" : B.TBRatePerHEad.Text = "400"
        For I As Integer = 1 To 5
            Harness.Answers.Enqueue(DialogResult.Yes)
        Next
        ' The advance field is on TabPage4, which is selected before the field is filled.
        B.TabControl1.SelectedTab = B.TabPage4
        If Advance IsNot Nothing Then B.TBAdvance.Text = Advance
        B.ButtonUpdate.PerformClick()
        B.Close()
    End Sub

    ' The main window shown, the halls entered and two weddings booked, in halls A and B.
    Private Function TwoBookings() As HMSMain
        ' Uses the default HMSMain instance and records it in Main for Dispose.
        Dim M As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain
        Main = M
        M.Show()
        Application.DoEvents()
        ' The window's timers are stopped at once so none fires while the masters and bookings are
        ' entered.
        M.Starttimers(False)
        Masters(M)
        Book(M, "HALL A", "RAJ WEDDING", 5)
        Book(M, "HALL B", "SEN WEDDING", 6)
        Return M
    End Function

    <Fact>
    Public Sub TwoBookingsInTwoHallsAreListedAndOneIsCancelled()
        Dim M As HMSMain = TwoBookings()
        Assert.Equal(2, CInt(Harness.Scalar("select count(*) from banquet")))
        Dim Reg = Open(Of Frm_BnqReg)(M.ToolStripMenuItem15)
        ' The register shows guest names in title case though they were booked in capitals; the
        ' new-row placeholder is skipped.
        Assert.Equal({"Raj Wedding", "Sen Wedding"}, Reg.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(Row) Not Row.IsNewRow).Select(Function(Row) CStr(Row.Cells("Guest Name").Value)).ToArray)
        Reg.DGV1.CurrentCell = Reg.DGV1.Rows(1).Cells("Guest Name")
        ' Polls every 200 ms for the cancel window opened by the menu click below, fills in a
        ' reason and saves it, so that click can return.
        Dim Canceller As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler Canceller.Tick, Sub()
                                       For Each C As Frm_BNQCancel In Application.OpenForms.OfType(Of Frm_BNQCancel).ToList
                                           ' Acts only once Screens.LoopForm returns this window,
                                           ' then stops the timer so the reason is entered once.
                                           If Screens.LoopForm() IsNot C Then Exit For
                                           Canceller.Stop()
                                           C.TBReason.Text = "POSTPONED"
                                           C.ButtonUpdate.PerformClick()
                                       Next
                                   End Sub
        Canceller.Start()
        Reg.CancelBookingToolStripMenuItem.PerformClick()
        ' Stopped again in case the timer never fired.
        Canceller.Stop()
        ' Row 1 was SEN WEDDING, so that booking is now marked C and drops out of the refreshed
        ' list.
        Assert.Equal("C", CStr(Harness.Scalar("select status from banquet where name='SEN WEDDING'")))
        Assert.Equal({"Raj Wedding"}, Reg.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(Row) Not Row.IsNewRow).Select(Function(Row) CStr(Row.Cells("Guest Name").Value)).ToArray)
    End Sub

    ' "B - Collection Report MIS2" lists a banquet billed today by card and one billed complimentary (mode 6), and travel
    ' desk tickets closed today through an agent (mode 1) and to a GL account (mode 2), each once, in its own column. The
    ' project has no banquet billing or chalan closing screen, so the bookings are billed and the chalans closed by their rows.
    <Fact>
    Public Sub CollectionReportMIS2ListsEachBanquetBillAndTravelDeskChalanOnceInItsColumn()
        Dim M As HMSMain = TwoBookings()
        ' RAJ WEDDING is billed with mode 1 and SEN WEDDING with mode 6, 20000 each; the chalans
        ' are mode 1 for 4000 at 09:00 and mode 2 for 3000 at 10:00 today, with dates written as
        ' dd MMM yyyy HH:mm.
        Harness.Scalar("update banquet set billdate=getdate(),billamount=20000,mop=case when name='RAJ WEDDING' then 1 else 6 end " &
            "insert into chalan (outlet,chlno,name,mop,stype,finalbasic,finaldate) values (1,1,'ANIL KUMAR',1,'2',4000,'" & Format(Today.AddHours(9), "dd MMM yyyy HH:mm") & "') " &
            "insert into chalan (outlet,chlno,name,mop,stype,finalbasic,finaldate) values (1,2,'BINA DAS',2,'2',3000,'" & Format(Today.AddHours(10), "dd MMM yyyy HH:mm") & "')")
        Dim F = Open(Of frm_mis2)(M.BCollectionReportMIS2ToolStripMenuItem)
        F.ButtonGenerate.PerformClick()
        ' Mode 1 lands in creditcard for a banquet but in billrec for a chalan. The last row sums
        ' each column: creditcard 20000, billrec 4000, glac 3000, complimentary 20000. Each row is
        ' reduced to its TYPE and six amount cells' formatted text, trimmed and joined with |.
        Assert.Equal({"BANQUET|0.00|20000.00|0.00|0.00|0.00|0.00", "BANQUET|0.00|0.00|0.00|0.00|0.00|20000.00", "TRAVELDESK|0.00|0.00|4000.00|0.00|0.00|0.00",
                      "TRAVELDESK|0.00|0.00|0.00|3000.00|0.00|0.00", "|0.00|20000.00|4000.00|3000.00|0.00|20000.00"},
                     F.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(Row) Not Row.IsNewRow).Select(Function(Row) String.Join("|", {"TYPE", "cash", "creditcard", "billrec", "glac", "roomac", "complimentary"}.Select(Function(C) Convert.ToString(Row.Cells(C).FormattedValue).Trim))).ToArray)
    End Sub
End Class
