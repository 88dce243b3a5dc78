' Runs restaurant work end to end through the logged-in main window's menus. Open clicks a menu
' item and returns the first open form of the requested type. The helpers AddWaiter,
' AddItemAndSettings and Bill create a waiter, a SOUPS item and a direct bill as a user would.
' AddItemAndSettings stores the item's first three letters in Item, which Bill types into the item
' picker, so it has to run before any Bill. Private handlers are reached by reflection through
' Invoke, and Dispose closes every form except the main window.
Imports DalvaRen.net
Imports Xunit

' Outlets edited and opened from Channel Maintenance, waiters, the sales reports (F12, KOT-wise, waiter-wise,
' sale tax, complimentary) and a bill's payment mode changed from F12; the masters entered through their own forms
' from the main window's menu.
Public Class RestaurantOutletsTests
    Implements IDisposable

    ''' <summary>
    ''' Every helper clicks this window's menus, so the tests rely on the constructor's login
    ''' leaving it open.
    ''' </summary>
    Private ReadOnly Main As HMSMain = DalvaRen.net.My.MyProject.Forms.HMSMain
    ''' <summary>
    ''' AddItemAndSettings sets this to the first three letters of the item name, for example "TOM"
    ''' for TOMATO SOUP.
    ''' </summary>
    Private Item As String

    Public Sub New()
        Screens.LoggedIn()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Screens.CloseForms(GetType(HMSMain))
    End Sub

    Private Function Open(Of T As Form)(ByVal Item As ToolStripItem) As T
        Item.PerformClick()
        ' If several forms of the type are open, the earliest in OpenForms is returned, so helpers
        ' close theirs when done.
        Return Application.OpenForms.OfType(Of T).First
    End Function

    Friend Sub AddWaiter(ByVal Name As String)
        Dim W = Open(Of Frm_Waiter)(Main.WaiterListAddDeleteToolStripMenuItem)
        W.ButtonNew.PerformClick()
        W.TbNumber1.Text = Name
        W.ButtonSave.PerformClick()
        W.Close()
    End Sub

    ' A group and an item at its rate in every outlet of the channel, then this computer's outlet settings saved.
    Friend Sub AddItemAndSettings(ByVal Name As String, ByVal Rate As String, Optional ByVal FlexiRate As Boolean = False)
        Dim M = Open(Of Frm_MenuList)(Main.CreateEditMenuItemsToolStripMenuItem)
        ' Tab 2 adds the group SOUPS; tab 1 then adds the item under the combo's first group, at
        ' the given rate in every outlet through CheckBoxAddAll.
        M.TabControl1.SelectedIndex = 2
        M.TBGroup.Text = "SOUPS"
        M.Button1.PerformClick()
        M.TabControl1.SelectedIndex = 1
        M.TBName2.Text = Name
        ' Substring(0, 3) needs a name of at least three characters.
        Item = Name.Substring(0, 3)
        M.ComboBoxGrp2.SelectedIndex = 0
        M.TBNewRate.Text = Rate
        M.CheckBoxAddAll.Checked = True
        M.CheckBoxNewFlexiRate.Checked = FlexiRate
        M.ButtonUpdate3.PerformClick()
        M.Close()
        Dim S = Open(Of Frm_Settings)(Main.HMSConfigurationToolStripMenuItem)
        S.ButtonUpdate.PerformClick()
        S.Close()
    End Sub

    Private Sub Invoke(ByVal F As Form, ByVal Name As String, ByVal ParamArray Args() As Object)
        ' Only non-public instance methods are looked up; a name that is not found gives Nothing,
        ' and the Invoke call then throws.
        F.GetType.GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, Args)
    End Sub

    ' A direct bill of the outlet: Qty of the first item, by the waiter named (none: the waiter option off), in the payment mode's tab.
    Friend Sub Bill(ByVal Outlet As Integer, ByVal Qty As Integer, ByVal Waiter As String, Optional ByVal Mode As Integer = 0, Optional ByVal Pay As Action(Of JalroDex.KITPayment) = Nothing)
        Dim F = Open(Of Frm_KitchenNEW)(Main.BillingDirectToolStripMenuItem)
        ' The outlet is chosen by its code as the combo's value and Mode by the payment combo's
        ' index; Pay, when given, fills the payment control before the waiter and item are set.
        F.ComboBox2.SelectedValue = Outlet
        F.ComboPaymentMode.SelectedIndex = Mode
        If Pay IsNot Nothing Then Pay(F.KitPayment1)
        ' An empty waiter name turns the waiter option off; otherwise the waiter is chosen by an
        ' exact text match.
        F.CheckBoxWaiter.Checked = Waiter <> ""
        If Waiter <> "" Then F.WaiterText.SelectedIndex = F.WaiterText.FindStringExact(Waiter)
        ' A new grid row is added and made current so that the picked item lands in it.
        F.Grid1.CurrentCell = F.Grid1(0, F.Grid1.Rows.Add())
        F.PBList1.TXTSelection.Text = "." & Item
        ' The dot and the item's first letters followed by Enter pick the item into the row. The
        ' quantity then goes into the current cell, and Insert commits the line.
        Invoke(F, "PBList1_KeyDown1", F.PBList1, New KeyEventArgs(Keys.Enter))
        F.Grid1.CurrentCell.Value = Qty
        Invoke(F, "Grid1_KeyDown", F.Grid1, New KeyEventArgs(Keys.Insert))
        ' Generating the bill asks a question, answered by the queued Yes, before the form is
        ' closed.
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.BtnGenerate.PerformClick()
        F.Close()
    End Sub

    <Fact>
    Public Sub AnOutletsDetailsAreEditedAndKept()
        Dim F = Open(Of Frm_SelectKit)(Main.ChannelMaintenanceToolStripMenuItem)
        ' Outlet 1 starts out as RESTAURANT under MY HOTEL.
        F.TabControl1.SelectedTab = F.TBOutletEdit
        F.ComboBoxOutlet.SelectedValue = 1
        Assert.Equal("MY HOTEL", F.LabelCompanyName.Text)
        Assert.Equal("RESTAURANT", F.TBOutletNewName.Text)
        F.TBOutletNewName.Text = "COFFEE SHOP"
        F.TBSaleTaxNo.Text = "32AAAAA1111A1Z5"
        F.CheckBoxKOT.Checked = True
        F.CheckBoxST.Checked = True
        F.TBSC.Text = "10"
        F.ButtonUpdateOutletEdit.PerformClick()
        Assert.Equal({"Outlet Details Updated"}, Harness.Messages.ToArray)
        ' Ticked KOT is stored as autokot 'Y' and ticked sale tax as stset 1; the service charge
        ' rate 10 is stored with scset 0.
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from outlet where code=1 and name='COFFEE SHOP' and saletaxno='32AAAAA1111A1Z5' and autokot='Y' and stset=1 and scset=0 and scrate=10")))
        ' Selecting the outlet again reloads it from the table, showing the rate with two
        ' decimals.
        F.ComboBoxOutlet.SelectedValue = 1
        Assert.Equal("10.00", F.TBSC.Text)
        Assert.True(F.CheckBoxKOT.Checked)
    End Sub

    <Fact>
    Public Sub AnOutletsLogoAndInfoLineAreSaved()
        Dim F = Open(Of Frm_SelectKit)(Main.ChannelMaintenanceToolStripMenuItem)
        F.TabControl1.SelectedTab = F.TBBillTitle
        ' The info line is typed into the grid's cell and saved with ButtonInfoDetail.
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells("infolinedetail")
        F.DGV1.CurrentCell.Value = "OPEN TILL MIDNIGHT"
        F.ButtonInfoDetail.PerformClick()
        Assert.Equal("OPEN TILL MIDNIGHT", CStr(Harness.Scalar("select infolinedetail from outlet where code=1")))
        F.TabControl1.SelectedTab = F.TabPage1
        F.ComboBoxOutletLogo.SelectedValue = 1
        ' A blank 20 by 20 PNG written to a temp file is the logo to upload.
        Dim Picture As String = IO.Path.GetTempFileName
        Using B As New Bitmap(20, 20)
            B.Save(Picture, Imaging.ImageFormat.Png)
        End Using
        ' The file dialog's OK, as choosing a picture after Select Picture gives it.
        F.OFD1.FileName = Picture
        Invoke(F, "OFD1_FileOk", F.OFD1, New ComponentModel.CancelEventArgs)
        F.Button1.PerformClick()
        Assert.Contains("Logo Picture Saved to DataBase Successfully", Harness.Messages)
        ' The test only requires the stored logo bytes to be non-empty.
        Assert.True(CType(Harness.Scalar("select logo from outletlogo where outlet=1"), Byte()).Length > 0)
        Assert.Equal("MY HOTEL", F.LabelCompany.Text)
    End Sub

    <Fact>
    Public Sub ANewOutletIsPermittedAndBilled()
        Dim F = Open(Of Frm_SelectKit)(Main.ChannelMaintenanceToolStripMenuItem)
        ' Outlet BAR is opened under channel 1, and the test expects it to become outlet code 2
        ' for billing.
        F.TabControl1.SelectedTab = F.TBOutletOpening
        F.TBOutletName.Text = "BAR"
        F.ComboBoxChannel.SelectedValue = 1
        F.ButtonAddOutlet.PerformClick()
        F.Close()
        AddWaiter("RAJU")
        AddItemAndSettings("LIME SODA", "40")
        ' Three LIME SODA at 40 make 120, posted under the default mode 0 as a KB voucher to
        ' account 1.
        Bill(2, 3, "")
        Assert.Equal(120D, CDec(Harness.Scalar("select finalamt from kithist1 where outlet=2")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from vouchers where txntype='KB' and actnum=1 and amt=120")))
    End Sub

    <Fact>
    Public Sub TwoWaitersBillsAreCountedOnceEachInTheReports()
        AddWaiter("RAJU")
        AddWaiter("JOSE")
        AddItemAndSettings("TOMATO SOUP", "80")
        ' RAJU's 2 × 80 = 160 and JOSE's 1 × 80 = 80, so F12 shows 240.00 across two rows.
        Bill(1, 2, "RAJU")
        Bill(1, 1, "JOSE")
        Dim S = Open(Of Frm_F12Sales)(Main.DailySlaesReportOutletwiseToolStripMenuItem)
        ' The refresh handler is called directly, with Nothing as sender and args.
        S.BtnRefresh_Click(Nothing, Nothing)
        Assert.Equal("240.00", S.Label1.Text)
        Assert.Equal(2, S.Grid1.Rows.Count)
        Dim K = Open(Of Frm_KOTWise)(Main.KOTWiseCheckingOfBillsToolStripMenuItem)
        K.DTP1.Value = Today
        Assert.Equal({"JOSE", "RAJU"}, K.Grid1.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("Waiter").Value).Trim).OrderBy(Function(N) N).ToArray)
        Dim W = Open(Of Frm_WaiterWiseSale)(Main.ESalesReportWaiterwiseToolStripMenuItem)
        Dim Report As DataTable = W.ReportTable()
        ' Each waiter's total is counted once: JOSE 80 and RAJU 160.
        Assert.Equal({"JOSE 80", "RAJU 160"}, Report.Rows.Cast(Of DataRow).Select(Function(R) CStr(R("Waiter")).Trim & " " & CDec(R("Amount")).ToString("0")).ToArray)
    End Sub

    <Fact>
    Public Sub TheSaleTaxReportListsTheBills()
        AddWaiter("RAJU")
        AddItemAndSettings("TOMATO SOUP", "80")
        Bill(1, 2, "")
        Dim S = Open(Of Frm_SaleTax)(Main.SalesTaxReportToolStripMenuItem)
        S.ActiveDPNet1.DP1.Value = Today
        S.ActiveDPNet1.DP2.Value = Today
        S.ButtonGenerate.PerformClick()
        ' The report must raise no exception or invalid-column message; two soups at 80 give 160
        ' under Cash.
        Assert.Empty(Harness.Messages.Where(Function(M) M.StartsWith("Exception") OrElse M.Contains("Invalid column")))
        Assert.Equal(160D, CDec(S.Grid1.Rows(0).Cells("Cash").Value))
    End Sub

    <Fact>
    Public Sub TheTimewiseReportOfADayWithoutSalesShowsItsTotals()
        Dim S = Open(Of Frm_SaleTimeWise)(Main.CSalesReportTimewiseToolStripMenuItem)
        ' With no bills today, the grid still starts with a Totals row, and printing stays
        ' enabled.
        S.ButtonGenerate.PerformClick()
        Assert.Empty(Harness.Messages)
        Assert.Equal("Totals :", CStr(S.DGV1.Rows(0).Cells(0).Value).Trim)
        Assert.True(S.ButtonPrintWin.Enabled)
    End Sub

    <Fact>
    Public Sub ABillsModeChangedFromF12MovesItsVoucher()
        AddWaiter("RAJU")
        AddItemAndSettings("TOMATO SOUP", "80")
        Bill(1, 2, "")
        Dim S = Open(Of Frm_F12Sales)(Main.DailySlaesReportOutletwiseToolStripMenuItem)
        S.BtnRefresh_Click(Nothing, Nothing)
        S.Grid1.CurrentCell = S.Grid1.Rows(0).Cells(1)
        ' The mode dialog takes Credit Card once it is up.
        Dim Changer As New Timer With {.Interval = 300}
        AddHandler Changer.Tick, Sub()
                                     Dim M As Frm_KOTEditMOP = Application.OpenForms.OfType(Of Frm_KOTEditMOP).FirstOrDefault
                                     If M Is Nothing OrElse Not M.Visible Then Exit Sub
                                     ' The timer stops before acting, so a later tick cannot press
                                     ' Save a second time.
                                     Changer.Stop()
                                     M.ComboBoxMOP.SelectedIndex = 2
                                     M.ButtonSave.PerformClick()
                                 End Sub
        Changer.Start()
        S.TSMCM.PerformClick()
        ' Index 2 is stored as pmode 5, and the bill's 160 KB voucher leaves account 1 to become a
        ' debit on account 22.
        Assert.Equal(5, CInt(Harness.Scalar("select pmode from kithist1")))
        Assert.Equal(1, CInt(Harness.Scalar("select count(*) from vouchers where txntype='KB' and amttyp='D' and actnum=22 and amt=160")))
        Assert.Equal(0, CInt(Harness.Scalar("select count(*) from vouchers where txntype='KB' and actnum=1")))
    End Sub

    <Fact>
    Public Sub TheComplimentaryReportNamesTheParty()
        AddWaiter("RAJU")
        AddItemAndSettings("TOMATO SOUP", "80")
        ' A new party entered in the payment control's complimentary tab, and the bill given to it.
        Bill(1, 1, "", 5, Sub(P)
                              P.Controls.Find("TBCompName", True)(0).Text = "ABC CLUB"
                              GetType(JalroDex.KITPayment).GetMethod("Button5_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(P, {Nothing, EventArgs.Empty})
                              P.PbList2.txtSelection.Text = "ABC CLUB"
                          End Sub)
        ' The first party entered gets code 1, and mode index 5 is stored as pmode 6.
        Assert.Equal(1, CInt(Harness.Scalar("select code from comparty where name='ABC CLUB'")))
        Assert.Equal(6, CInt(Harness.Scalar("select pmode from kithist1")))
        Dim C = Open(Of Frm_Complementary)(Main.DSalesReportComplementaryToolStripMenuItem)
        C.ComboBoxOutlet.SelectedValue = 1
        Assert.Equal("ABC CLUB", CStr(C.ReportTable().Rows(0)("Name")).Trim)
    End Sub
    <Fact>
    Public Sub KOTWiseListsAFlexiRateBillWithItsMode()
        AddWaiter("RAJU")
        ' The item is added at rate 0 with the flexi-rate flag, so its price is typed at billing.
        AddItemAndSettings("COFFEE", "0", True)
        Dim F = Open(Of Frm_FlexiRateBillingNEW)(Main.BillingForFlexiRateItemsToolStripMenuItem)
        F.ComboBox2.SelectedValue = 1
        F.Grid1.CurrentCell = F.Grid1(0, F.Grid1.Rows.Add())
        F.PBList1.TXTSelection.Text = ".COF"
        Invoke(F, "PBList1_KeyDown1", F.PBList1, New KeyEventArgs(Keys.Enter))
        ' Rate 150 and qty 2 are put into the row and DoTotal recomputes it, making the bill 300.
        F.Grid1.CurrentRow.Cells("Rate").Value = 150
        F.Grid1.CurrentRow.Cells("qty").Value = 2
        F.DoTotal()
        Harness.Answers.Enqueue(DialogResult.Yes)
        F.BtnGenerate.PerformClick()
        Assert.Equal(300D, CDec(Harness.Scalar("select finalamt from kithist1")))
        Dim K = Open(Of Frm_KOTWise)(Main.KOTWiseCheckingOfBillsToolStripMenuItem)
        K.DTP1.Value = Today
        Assert.Equal(1, K.Grid1.Rows.Count)
        Assert.Equal("COFFEE", CStr(K.Grid1.Rows(0).Cells("Item Name").Value).Trim)
        ' KOT-wise lists this bill under its item name with the mode CASH.
        Assert.Equal("CASH", CStr(K.Grid1.Rows(0).Cells("Mode of Pymt").Value).Trim)
    End Sub
End Class
