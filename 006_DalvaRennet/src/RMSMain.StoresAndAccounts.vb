' Routes the main form's stores, accounts, banquet, administration and toolbar commands to their
' screens. Many handlers first call PWCheck with a numeric code, exit early when it returns False,
' and otherwise open the target through LoadForm; others open a form directly or as a modal dialog
' with no check. StartTocuhScreenKOT also looks up the user's outlet permissions in the database
' and checks the waiter list before it shows the touch screen. Timer3 refreshes the status strip
' on each tick with a scrolling message, a cycling icon, keyboard toggle states, the window title
' and the clock. Several PWCheck codes are shared by more than one handler, so changing the
' permission for one code affects every item that uses it.
Imports JalroDex.Win32API
Imports System.Data.SqlClient
Partial Public Class RMSMain
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click

        ' PWCheck must return True before LoadForm runs; on False the handler exits and
        ' Frm_StoreStock is never loaded. Code 78 also gates ToolStripButton12, so this menu item
        ' and that toolbar button open the same form under the same permission.
        If Not PWCheck(78, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StoreStock)
    End Sub

    Private Sub StockRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StockRegisterToolStripMenuItem.Click
        If Not PWCheck(79, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StockRegister)
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        If Not PWCheck(80, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StoreTxn)

    End Sub

    Private Sub NewStoreOpeningToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If Not PWCheck(84, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Store)
    End Sub

    Private Sub ConnectingStoreItemsToOutletItemsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ConnectingStoreItemsToOutletItemsToolStripMenuItem1.Click
        If Not PWCheck(82, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StoreConnect)

    End Sub

    Private Sub StockItemMasterTableUpdationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StockItemMasterTableUpdationToolStripMenuItem.Click
        If Not PWCheck(83, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StoreItemsMaster)

    End Sub

    Private Sub NewStoreOpeningToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NewStoreOpeningToolStripMenuItem1.Click
        ' Code 84 guards Frm_Store here, the same check and form used by
        ' NewStoreOpeningToolStripMenuItem_Click.
        If Not PWCheck(84, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Store)

    End Sub

    Private Sub NewGroupsDepartmentForStoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewGroupsDepartmentForStoreToolStripMenuItem.Click
        If Not PWCheck(170, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StoreDept)

    End Sub

    Private Sub SuppliersAccountMaintenanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuppliersAccountMaintenanceToolStripMenuItem.Click
        If Not PWCheck(175, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Suppliers)

    End Sub

    Private Sub EnableDisableOrderIndentingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnableDisableOrderIndentingToolStripMenuItem.Click
        ' There is no PWCheck gate, so any user who can reach this item opens Frm_StoreIndentMark.
        ' The same holds for each handler below that calls LoadForm without a preceding check.
        LoadForm(Frm_StoreIndentMark)
    End Sub

    Private Sub RewriteStockRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RewriteStockRegisterToolStripMenuItem.Click
        LoadForm(Frm_RewriteStock)

    End Sub

    Private Sub CDirtectAdjustmentOfStockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CDirtectAdjustmentOfStockToolStripMenuItem.Click
        ' Code 220 must pass before the stock adjustment form loads.
        If Not PWCheck(220, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StoreAdjust)


    End Sub

    Private Sub DReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DReportsToolStripMenuItem.Click
        ' This store report and the report and list handlers after it, down to
        ' Frm_StoreItemOutlet, open without any permission check.
        LoadForm(Frm_StoreDReport)
    End Sub

    Private Sub PurchaseIssueReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseIssueReportToolStripMenuItem.Click
        LoadForm(Frm_StorePI)

    End Sub

    Private Sub SuppliersDueListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuppliersDueListToolStripMenuItem.Click
        LoadForm(Frm_ST_List)

    End Sub

    Private Sub ReportOnPurchaseItemwiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportOnPurchaseItemwiseToolStripMenuItem.Click
        LoadForm(Frm_PurItemWise)


    End Sub

    Private Sub ReportInPurchaseIssueDepartmentWiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportInPurchaseIssueDepartmentWiseToolStripMenuItem.Click
        LoadForm(Frm_Store_Issue_DeptWise)
    End Sub

    Private Sub VATReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VATReportToolStripMenuItem.Click
        LoadForm(Frm_StoreVAT)

    End Sub

    Private Sub DVAT31VATReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DVAT31VATReportToolStripMenuItem.Click, DDVAT31onSalesToolStripMenuItem.Click
        ' One method handles two menu items through its Handles list, so both open Frm_DVAT30 and
        ' a change here affects both entries.
        LoadForm(Frm_DVAT30)

    End Sub

    Private Sub ItemVsOutletIssueReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemVsOutletIssueReportToolStripMenuItem.Click
        LoadForm(Frm_StoreItemOutlet)

    End Sub

    Private Sub CashBookToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CashBookToolStripMenuItem.Click
        If Not PWCheck(29, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_CashBook)
    End Sub

    Private Sub TrialBalanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TrialBalanceToolStripMenuItem.Click
        If Not PWCheck(30, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Trial11)
    End Sub

    Private Sub PettyCashToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PettyCashToolStripMenuItem.Click
    End Sub

    Private Sub BalanceSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BalanceSheetToolStripMenuItem.Click
        If Not PWCheck(33, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BLSheet)
    End Sub

    Private Sub BankBalanceReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BankBalanceReportToolStripMenuItem.Click
        If Not PWCheck(34, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BankBalance)
    End Sub

    Private Sub ABalanceInGLAccountsGroupWiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ABalanceInGLAccountsGroupWiseToolStripMenuItem.Click
        If Not PWCheck(161, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_GLGroupWise)
    End Sub

    Private Sub BTadingProfitLossAccountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BTadingProfitLossAccountToolStripMenuItem.Click
        If Not PWCheck(199, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_PL)
    End Sub

    Private Sub CBalanceSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CBalanceSheetToolStripMenuItem.Click
        ' Code 33 is the same one BalanceSheetToolStripMenuItem uses for Frm_BLSheet, so one
        ' permission covers both balance sheet forms.
        If Not PWCheck(33, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BS)

    End Sub

    Private Sub GLedgerOfAccountTotalNewFormatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GLedgerOfAccountTotalNewFormatToolStripMenuItem.Click
        ' Code 27 is shared with ToolStripButton4 (Frm_Ledger) and ToolStripButton5 (Frm_GLTxn),
        ' so granting it opens all three forms.
        If Not PWCheck(27, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Ledger_Total)
    End Sub

    Private Sub HFundsFlowStatementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HFundsFlowStatementToolStripMenuItem.Click
        If Not PWCheck(32, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_CashFlow)
    End Sub

    Private Sub FJournalVoucherContinuosPrintingWINToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FJournalVoucherContinuosPrintingWINToolStripMenuItem.Click
        LoadForm(Frm_Journal)
    End Sub

    Private Sub ContraEntryCheckingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContraEntryCheckingToolStripMenuItem.Click
        LoadForm(Frm_TallyNew)
    End Sub

    Private Sub NewGLGroupAdditionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewGLGroupAdditionToolStripMenuItem.Click
        If Not PWCheck(38, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_GLFlag_Edit)
    End Sub

    Private Sub ChartOfAccountsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChartOfAccountsToolStripMenuItem.Click
        If Not PWCheck(39, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Chart)

    End Sub

    Private Sub EnteringOpeningBalanceFirstYearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnteringOpeningBalanceFirstYearToolStripMenuItem.Click
        If Not PWCheck(40, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_OpgBal)

    End Sub

    Private Sub LinkingAccountsForBalanceReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LinkingAccountsForBalanceReportsToolStripMenuItem.Click
        If Not PWCheck(160, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Linker)

    End Sub

    Private Sub RewritingOfBooksOnErrorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RewritingOfBooksOnErrorToolStripMenuItem.Click
        If Not PWCheck(103, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Rewrite)


    End Sub

    Private Sub DeletionOfUnusedGLAccountsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeletionOfUnusedGLAccountsToolStripMenuItem.Click
        ' Code 167 guards both this deletion screen and the transfer of entries in the next
        ' handler, so the two operations cannot be permitted separately.
        If Not PWCheck(167, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_RemoveGL)

    End Sub

    Private Sub TransferOfEntiresFromOneAccountToOtherToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TransferOfEntiresFromOneAccountToOtherToolStripMenuItem.Click
        If Not PWCheck(167, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BalanceTrFr)

    End Sub

    Private Sub DetachingFinancialYearsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetachingFinancialYearsToolStripMenuItem.Click
        ' Code 701 must pass before Frm_FYDetach loads.
        If Not PWCheck(701, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_FYDetach)

    End Sub

    Private Sub OnAccountReceiptsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnAccountReceiptsToolStripMenuItem.Click
        ' Code 102 is shared by four handlers. This one and ToolStripButton1 open Frm_OnAcRc,
        ' while ToolStripMenuItem14 and ToolStripButton6 open Frm_OnAcReg.
        If Not PWCheck(102, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_OnAcRc)

    End Sub


    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        If Not PWCheck(102, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_OnAcReg)

    End Sub

    Private Sub SearchVouchersByNarrationAmountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchVouchersByNarrationAmountToolStripMenuItem.Click
        LoadForm(Frm_SearchVoucher)
    End Sub

    Private Sub BlockingOfFinancialYyearTransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlockingOfFinancialYyearTransactionsToolStripMenuItem.Click
        LoadForm(Frm_BlockFY)
    End Sub

    Private Sub ALastPostedVoucjersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ALastPostedVoucjersToolStripMenuItem.Click
        LoadForm(Frm_Vou_View)

    End Sub

    Private Sub DToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DToolStripMenuItem.Click
        LoadForm(Frm_AgeAnalysis)

    End Sub

    Private Sub AddingMAchineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddingMAchineToolStripMenuItem.Click
        ' ShowDialog opens Frm_Adding_Machine modally, so the main form stays blocked until it
        ' closes, unlike the LoadForm calls elsewhere. No PWCheck runs first.
        Frm_Adding_Machine.ShowDialog()
    End Sub

    Private Sub AccessLogAnalysisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccessLogAnalysisToolStripMenuItem.Click
        LoadForm(Frm_AcclogReader)
    End Sub

    Private Sub ServiceARenumberingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceARenumberingToolStripMenuItem.Click
        If Not PWCheck(193, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_KitRenumbering)
    End Sub

    Private Sub DReportsStoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DReportsStoresToolStripMenuItem.Click

    End Sub


    Private Sub ChangeDatabaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeDatabaseToolStripMenuItem.Click
        ' Show is modeless and is not routed through LoadForm, and nothing gates it, so
        ' Frm_Database opens beside the main form for any user.
        Frm_Database.Show()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' The toolbar buttons repeat menu gates: 30 with TrialBalanceToolStripMenuItem, 102 with
        ' the on-account menu items, and 78 with ToolStripMenuItem12. When either side of a pair
        ' changes, keep the button's code in step with its menu twin.
        If Not PWCheck(26, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_VPost_New)
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        If Not PWCheck(27, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Ledger)
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        If Not PWCheck(27, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_GLTxn)
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        If Not PWCheck(30, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Trial11)
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If Not PWCheck(102, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_OnAcRc)

    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        If Not PWCheck(102, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_OnAcReg)
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        ' Frm_Users opens without a PWCheck, while the permission-granting screen on
        ' ToolStripButton9 requires code 106.
        LoadForm(Frm_Users)
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        If Not PWCheck(106, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_GrantPermission)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        If Not PWCheck(55, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Settings)
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        If Not PWCheck(76, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StoreIssue)
    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        If Not PWCheck(77, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StorePurchase)
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        If Not PWCheck(78, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_StoreStock)
    End Sub


    Private Sub AccessLogInitializerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccessLogInitializerToolStripMenuItem.Click
        If Not PWCheck(216, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_AccLogInit)
    End Sub

    Private Sub CSalesReportDoorDeliveryAnalysisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSalesReportDoorDeliveryAnalysisToolStripMenuItem.Click
        LoadForm(Frm_DDLY_Analysis)
    End Sub

    Public Sub StartTocuhScreenKOT()
        ' A zero User.Number triggers PWCheck with code 11, but its return value is ignored. The
        ' routine then runs its query with whatever User.Number holds afterwards.
        If User.Number = 0 Then
            PWCheck(11, 0, 0, "None", 0)
        End If

        ' The Using block disposes the connection on every path, including both Exit Sub branches,
        ' so Frm_TouchME is shown only after the connection has been released.
        Using cn As New SqlClient.SqlConnection(CnString)
            cn.Open()
            ' The query returns type 1 outlets for which servicepermission grants this user 'Y' on
            ' service 11. Only whether a first row exists matters, because dr.Read is called once
            ' and no column is read.
            Dim cm As New SqlCommand("select * from co_rest_ol where ocode in (select outlet from servicepermission where userno=@userno and outlettype=1 and permission='Y' and serviceno=11)", cn)
            cm.Parameters.AddWithValue("@userno", User.Number)
            Dim dr As SqlDataReader = cm.ExecuteReader
            If dr.Read Then
                ' With at least one permitted outlet, CheckWaiter must also return True. Otherwise
                ' the user is told to update the waiter list and the touch screen is not opened.
                If CheckWaiter() = False Then
                    MsgBox("Please Update Waiter List")
                    Exit Sub
                End If
            Else
                ' When no outlet row matches, the routine stops here with a message and the touch
                ' screen never opens.
                MsgBox("You do not seem to have permission for any of the outlets")
                Exit Sub
            End If
        End Using
        Frm_TouchME.Show()

    End Sub
    Private Sub TSCTouchME_Click(sender As Object, e As EventArgs) Handles TSCTouchME.Click
        ' The button delegates to the public routine, so the permission lookup and the waiter
        ' check live in one place for every caller.
        StartTocuhScreenKOT()
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs)
        ' Permission (code 0) is checked before the waiter list, so a refused user never reaches
        ' CheckWaiter. Both checks must pass before Frm_KitchenNEW loads.
        If Not PWCheck(0, 0, 0, "None", 0) Then Exit Sub
        If CheckWaiter() = False Then
            MsgBox("Please Update Waiter List")
            Exit Sub
        End If
        LoadForm(Frm_KitchenNEW)

    End Sub

    Private Sub CreateCompanyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateCompanyToolStripMenuItem.Click
        ' Only the user numbered 1 may open Frm_CreateCo; every other user gets a refusal message.
        ' No PWCheck code is consulted in either case.
        If User.Number = 1 Then
            LoadForm(Frm_CreateCo)
        Else
            MsgBox("Contact JalleLin....This option is restricted to JalleLin only")
            Exit Sub
        End If
    End Sub

    Private Sub EditCompanyDetailsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditCompanyDetailsToolStripMenuItem1.Click
        If Not PWCheck(24, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_EditCo)
    End Sub

    Private Sub CompanyLogoSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompanyLogoSettingToolStripMenuItem.Click
        If Not PWCheck(25, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_CompanyLogo)
    End Sub

    Private Sub BookingForFunctionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BookingForFunctionsToolStripMenuItem.Click
        If Not PWCheck(206, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BnqBooking)
    End Sub

    Private Sub BanquetAdvanceRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetAdvanceRegisterToolStripMenuItem.Click
        LoadForm(Frm_BNQAdvReg)

    End Sub

    Private Sub BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem.Click
        LoadForm(Frm_BnqReg)
    End Sub

    Private Sub BanquetMenuListMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetMenuListMasterToolStripMenuItem.Click
        If Not PWCheck(213, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BnqItems)
    End Sub

    Private Sub BanquetHallMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetHallMasterToolStripMenuItem.Click
        If Not PWCheck(214, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BnqHall)
    End Sub

    Private Sub BanquetMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetMasterToolStripMenuItem.Click
        ' Code 212 guards three forms (Frm_BnqMaster, Frm_BnqAddGLAccount and Frm_BNQNameEdit), so
        ' one permission grants all three banquet settings.
        If Not PWCheck(212, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BnqMaster)
    End Sub


    Private Sub BanquetBillAccpintSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetBillAccpintSettingToolStripMenuItem.Click
        If Not PWCheck(212, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BnqAddGLAccount)
    End Sub

    Private Sub BanquetTaxNumbersSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetTaxNumbersSettingToolStripMenuItem.Click
        If Not PWCheck(212, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_BNQNameEdit)
    End Sub


    Private Sub ServiceTaxMasterTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceTaxMasterTableToolStripMenuItem.Click
        ' STTABLENAME is assigned before LoadForm, so the value is already in place when
        ' Frm_STTableR is loaded. The value keeps its surrounding spaces exactly as written.
        STTABLENAME = " sttabler "
        LoadForm(Frm_STTableR)
    End Sub

    Private Sub PurchaseReportSupplierVatGroupingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseReportSupplierVatGroupingToolStripMenuItem.Click
        LoadForm(Frm_StoreSupplierVatWise)

    End Sub

    Private Sub AOrderIndentingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AOrderIndentingToolStripMenuItem.Click
        LoadForm(Frm_StoreIndent)

    End Sub

    Private Sub BToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BToolStripMenuItem.Click
        LoadForm(Frm_StoreIssues)
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' Static keeps br between ticks. It indexes ImageList1 and wraps from 6 back to 0, so the
        ' icon cycles through images 0 to 6 and the list needs at least seven images.
        Static br As Integer

        TSSL1.Text = TSSL1Text
        ' DoEvents processes pending window messages, so the label repaints with its new text
        ' before the rest of the tick runs.
        Application.DoEvents()

        ' This rotates the message one character left by moving its first character to the end.
        ' For example, ABCD becomes BCDA, then CDAB on the next tick. It relies on TSSL1Text
        ' holding at least one character, and a one-character text stays the same.
        TSSL1Text = TSSL1Text.Substring(1, TSSL1Text.Length - 1) & TSSL1Text.Substring(0, 1)

        TSSLImage.Image = ImageList1.Images(br)
        br = br + 1
        If br >= 7 Then br = 0


        ' GetKeyState is called with the Win32 virtual-key codes for Num Lock (144), Insert (45)
        ' and Caps Lock (20). The low-order bit is 1 while the key is toggled on, so each
        ' indicator is enabled only while its toggle is active.
        TSSLNum.Enabled = (GetKeyState(144) And 1) = 1
        TSSLINS.Enabled = (GetKeyState(45) And 1) = 1
        TSSLCAPS.Enabled = (GetKeyState(20) And 1) = 1

        ' The status panel is DarkCyan while NO2Items is True and white otherwise. The same flag
        ' decides menu visibility in MasterFilesUpdationsToolStripMenuItem_DropDownOpening.
        TSSLStatus.BackColor = IIf(NO2Items, Color.DarkCyan, Color.White)

        ' The title is rebuilt on every tick, so changes to G_HotelName, User.Name or CBUser show
        ' within one interval. The cash box suffix is added only when G_CashBox equals 1. IIf
        ' evaluates both branches, so the suffix string is built even when it is discarded.
        Me.Text = G_HotelName & "-User:" & User.Name & IIf(G_CashBox = 1, " :: Cash Box User : " & CBUser, "")
        ' The date and time refresh only here, so they freeze while hovering over TSSL1 has paused
        ' the timer.
        TSSLDate.Text = Now.ToShortDateString
        TSSLTime.Text = Now.ToShortTimeString


    End Sub

    Private Sub EBankAccountReconciliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EBankAccountReconciliationToolStripMenuItem.Click
        If Not PWCheck(818, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Recon)

    End Sub

    Private Sub LoadFormFrmPLCashFlowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadFormFrmPLCashFlowToolStripMenuItem.Click
        LoadForm(Frm_PLCashFlow)
    End Sub

    ''' <summary>
    ''' Handler names do not match the items they serve. As the Handles clauses show, this one
    ''' handles XSale1ToolStripMenuItem and the next handles WSaleA2ToolStripMenuItem.
    ''' </summary>
    Private Sub ZSalesReportAdjItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XSale1ToolStripMenuItem.Click
        LoadForm(Frm_SaleAdjust)

    End Sub

    Private Sub YSalesReportAdjSaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WSaleA2ToolStripMenuItem.Click
        LoadForm(Frm_SaleAdjust1)

    End Sub

    Private Sub ERevenueReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ERevenueReportToolStripMenuItem.Click
        If Not PWCheck(5, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_MIS)
    End Sub

    Private Sub MasterFilesUpdationsToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles MasterFilesUpdationsToolStripMenuItem.DropDownOpening
        ' Visibility is recomputed each time the dropdown opens, so a permission change takes
        ' effect on the next opening. With NO2Items True, each item shows only if PWCheck1 returns
        ' True for its code (179 or 180). With NO2Items False, both stay hidden whatever the
        ' permissions.
        If NO2Items = True Then
            XSale1ToolStripMenuItem.Visible = PWCheck1(179, 0, 0, 0)
            WSaleA2ToolStripMenuItem.Visible = PWCheck1(180, 0, 0, 0)
        Else
            XSale1ToolStripMenuItem.Visible = False
            WSaleA2ToolStripMenuItem.Visible = False
        End If

    End Sub

    Private Sub BServiceNumberMasterDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BServiceNumberMasterDataToolStripMenuItem.Click
        If Not PWCheck(107, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_ServiceNos)
    End Sub

    Private Sub CLoginStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CLoginStatusToolStripMenuItem.Click
        LoadForm(Frm_LOG)
    End Sub

    Private Sub DAllowedComputerListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DAllowedComputerListToolStripMenuItem.Click
        LoadForm(Frm_Systems)
    End Sub

    Private Sub ERawDataFromSQLTablesExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ERawDataFromSQLTablesExportToExcelToolStripMenuItem.Click
        If Not PWCheck(834, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_Export2Excel)
    End Sub


    Private Sub FSMSTextEditingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FSMSTextEditingToolStripMenuItem.Click
        ' Code 835 guards both this SMS screen and the e-mail editor below, so one permission
        ' grants both.
        If Not PWCheck(835, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_SMSEditing)
    End Sub

    Private Sub TSSL1_MouseHover(sender As Object, e As EventArgs) Handles TSSL1.MouseHover
        ' Disabling Timer3 pauses the whole tick, not only the scrolling text. The icon, key
        ' indicators, title and clock all stop until MouseLeave re-enables the timer.
        Timer3.Enabled = False
    End Sub

    Private Sub TSSL1_MouseLeave(sender As Object, e As EventArgs) Handles TSSL1.MouseLeave
        Timer3.Enabled = True
    End Sub

    Private Sub GEMAilTextEditingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GEMAilTextEditingToolStripMenuItem.Click
        If Not PWCheck(835, 0, 0, "None", 0) Then Exit Sub
        ' The e-mail editor opens modally with ShowDialog rather than through LoadForm, after the
        ' same code 835 check as the SMS screen.
        Frm_HTMLEditor.ShowDialog()
    End Sub

    Private Sub DPOSBillPrintingContinuousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DPOSBillPrintingContinuousToolStripMenuItem.Click
        If Not PWCheck(305, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_PrintKITCont)
    End Sub

    Private Sub ARemovingSERVICEAOldDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ARemovingSERVICEAOldDataToolStripMenuItem.Click
        If Not PWCheck(306, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_InitServiceA)
    End Sub

    Private Sub AConnectionTimeoutSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AConnectionTimeoutSettingToolStripMenuItem.Click
        ' Frm_Timeout opens modally, with no PWCheck before it.
        Frm_Timeout.ShowDialog()
    End Sub

    Private Sub BVATTableSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BVATTableSettingToolStripMenuItem.Click
        If Not PWCheck(833, 0, 0, "None", 0) Then Exit Sub
        LoadForm(Frm_VATTABLER)
    End Sub

    Private Sub HGSTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HGSTToolStripMenuItem.Click
        LoadForm(Frm_GST1)

    End Sub

    Private Sub TSMExportMasters_Click(sender As Object, e As EventArgs) Handles TSMExportMasters.Click
        LoadForm(Frm_TallyExportMasters)
    End Sub

    Private Sub TSMExportVouchers_Click(sender As Object, e As EventArgs) Handles TSMExportVouchers.Click
        LoadForm(Frm_TallyExportVouchers)
    End Sub

    Private Sub CheckSUBGLAccountOSEntriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckSUBGLAccountOSEntriesToolStripMenuItem.Click
        LoadForm(Frm_SUBGL_Integrity)
    End Sub

    Private Sub TrialBalanceDiffFormatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TrialBalanceDiffFormatToolStripMenuItem.Click
        ' Comparing with False has the same effect as Not. Code 30 is the one the trial balance
        ' handlers use, while BalanceSheetToolStripMenuItem reaches the same Frm_BLSheet under
        ' code 33, so either permission opens this form.
        If PWCheck(30, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BLSheet)
    End Sub
End Class
