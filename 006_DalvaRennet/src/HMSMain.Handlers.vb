' Connects the main window's menu items and toolbar buttons to the screens they open, and runs
' three timers that handle idle logout, the status bar and tablet printing. Many handlers first
' call PWCheck with a permission number and stop when it returns False, then pass a form to
' LoadForm; a few open a form modally with ShowDialog or modelessly with Show. Several screens
' read shared globals such as G_SMS2, G_GSTR2TDS, G_ClashRNO and STTABLENAME, so those are
' assigned before the form is opened. Licence-only items go through LicenseRefused, which relies
' on LicensedHotel reading the licence file. A few entries are gated on User.Number being 1
' instead of on a permission.
Partial Public Class HMSMain
    Inherits System.Windows.Forms.Form

    Private Sub ABanquetServiceTaxMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ABanquetServiceTaxMasterToolStripMenuItem.Click
        ' The banquet service tax master and the banquet VAT master both check 833, so a user
        ' allowed one of these screens is allowed the other.
        If PWCheck(833, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_STTable)
    End Sub

    Private Sub AChannelManagerConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AChannelManagerConfigurationToolStripMenuItem.Click
        ' Opens the same form as the ResAvenue rate tables ID creation item, and like that item it
        ' makes no permission check.
        LoadForm(Frm_StaahResRates)
    End Sub

    Private Sub AFORM2LTRatewiseUpdatedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AFORM2LTRatewiseUpdatedToolStripMenuItem.Click
        If PWCheck(176, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Form2)
    End Sub

    Private Sub AOrderIndentingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AOrderIndentingToolStripMenuItem.Click
        LoadForm(Frm_StoreIndent)
    End Sub

    Private Sub ARegisterBrowsing2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ARegisterBrowsing2ToolStripMenuItem.Click, CRegisterBrowsingToolStripMenuItem.Click
        ' Two menu items are bound to this handler through its Handles clause, so both need
        ' permission 18 and open the same browser.
        If PWCheck(18, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Browse)
    End Sub

    Private Sub AccessLogInitializerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccessLogInitializerToolStripMenuItem.Click
        If PWCheck(216, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_AccLogInit)
    End Sub

    Private Sub AccountSettingForTravelDeskVoucherPostingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccountSettingForTravelDeskVoucherPostingToolStripMenuItem.Click
        LoadForm(Frm_TravelDeskAccountSetting)
    End Sub

    Private Sub AdvanceRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdvanceRegisterToolStripMenuItem.Click
        If PWCheck(152, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_AdvRegister)
    End Sub

    Private Sub BBanquetVATMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BBanquetVATMasterToolStripMenuItem.Click
        If PWCheck(833, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_VATTABLER)
    End Sub

    Private Sub BIssueReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BIssueReportToolStripMenuItem.Click
        LoadForm(Frm_StoreIssues)
    End Sub

    Private Sub BOccupancyChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BOccupancyChartToolStripMenuItem.Click
        LoadForm(Frm_Occupancy)
    End Sub

    Private Sub BanquetAdvanceRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetAdvanceRegisterToolStripMenuItem.Click
        LoadForm(Frm_BNQAdvReg)
    End Sub

    Private Sub BanquetBillAccountsSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetBillAccountsSettingToolStripMenuItem.Click
        ' Permission 212 gates four banquet screens in this class: bill accounts setting, banquet
        ' master, tax numbers setting and function master.
        If PWCheck(212, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BnqAddGLAccount)
    End Sub

    Private Sub BanquetHallMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetHallMasterToolStripMenuItem.Click
        If PWCheck(214, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BnqHall)
    End Sub

    Private Sub BanquetMAsterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetMAsterToolStripMenuItem.Click
        If PWCheck(212, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BnqMaster)
    End Sub

    Private Sub BanquetTaxNumbersSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BanquetTaxNumbersSettingToolStripMenuItem.Click
        If PWCheck(212, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BNQNameEdit)
    End Sub

    Private Sub BlockRoomsForOurWebsiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlockRoomsForOurWebsiteToolStripMenuItem.Click
        LoadForm(Frm_BlockOnLine)
    End Sub

    Private Sub BlockingOfFinancialYearTransactionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlockingOfFinancialYearTransactionsToolStripMenuItem.Click
        If PWCheck(0, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BlockFY)
    End Sub

    Private Sub CChannelManagerRateUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CChannelManagerRateUpdateToolStripMenuItem.Click, ChannelManagerRatesToolStripMenuItem.Click
        ' Both menu items open Frm_StaahResRateTable, the same form the ResAvenue rate updation
        ' item opens, and none of them checks a permission.
        LoadForm(Frm_StaahResRateTable)
    End Sub

    Private Sub CSalesReportDoorDeilveryAnalysisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSalesReportDoorDeilveryAnalysisToolStripMenuItem.Click
        LoadForm(Frm_DDLY_Analysis)
    End Sub

    Private Sub CServiceNumberMasterDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CServiceNumberMasterDataToolStripMenuItem.Click
        If PWCheck(107, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ServiceNos)
    End Sub

    ''' <summary>
    ''' When G_CashBox holds any value other than 1, the click does nothing and shows no message.
    ''' </summary>
    Private Sub CashBoxPostingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CashBoxPostingToolStripMenuItem.Click
        ' Posting goes into the user's open cash box, which exists only with cash boxes in use.
        If G_CashBox = 1 Then LoadForm(Frm_CashBoxPost)
    End Sub

    Private Sub CashBoxReviewPrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CashBoxReviewPrintToolStripMenuItem.Click
        LoadForm(Frm_CashBoxReview)
    End Sub

    Private Sub ChangeDatabaseToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ChangeDatabaseToolStripMenuItem1.Click, ChangeDatanaseToolStripMenuItem.Click
        ' The form is shown modelessly with Show, so the main window stays usable while it is
        ' open. Both Handles items run the same code.
        Frm_Database.Show()
    End Sub

    Private Sub CheckForBlockConflictsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForBlockConflictsToolStripMenuItem.Click
        ' The first room blocked for two reservations whose stays overlap, at the later arrival: Frm_FindClash1 lists the
        ' reservations holding that room then.
        Dim DR As DataRow = GetDRParams("select top 1 b.rno,b.arrivaldate from sptbrooms_v a join sptbrooms_v b on b.rno=a.rno and b.myctrlno<>a.myctrlno " & _
            "and b.arrivaldate>=a.arrivaldate and b.arrivaldate<a.departuredate where isnull(a.status1,'')<>'Y' and isnull(b.status1,'')<>'Y' order by b.arrivaldate,b.rno")
        ' G_ClashRNO is cleared first, so a room found on an earlier click is not reported again
        ' when the query now returns no row. G_ClashDT is not cleared and keeps its last value in
        ' that case.
        G_ClashRNO = 0
        ' Worked case for the self-join: a stay on a room runs from day 10 to day 14, and another
        ' stay on the same room arrives on day 12. Because 12 >= 10 and 12 < 14, the clash is
        ' reported at day 12. An arrival on day 14 is not a clash because the departure bound is
        ' strict. ISNULL makes a NULL status1 count as not 'Y'.
        If Not IsNothing(DR) Then
            G_ClashRNO = DR("rno")
            ' The arrival time is stored as text in "dd MMM yyyy HH:mm:ss" form, not as a date
            ' value.
            G_ClashDT = Format(DR("arrivaldate"), "dd MMM yyyy HH:mm:ss")
        End If
        ' LoadForm runs whether or not a clash was found. When none was found, the form opens with
        ' G_ClashRNO at 0.
        LoadForm(Frm_FindClash1)
    End Sub

    Private Sub CompanyLogoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompanyLogoToolStripMenuItem.Click, UpdateCompanyLogoToolStripMenuItem.Click
        ' Both logo menu items share this handler under permission 25.
        If PWCheck(25, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_CompanyLogo)
    End Sub

    Private Sub ConnectingStoresItemsToOutletItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConnectingStoresItemsToOutletItemsToolStripMenuItem.Click
        If PWCheck(82, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_StoreConnect)
    End Sub

    Private Sub ConnectionTimeoutSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConnectionTimeoutSettingToolStripMenuItem.Click
        ' The timeout screen opens modally with ShowDialog, so the main window waits until it
        ' closes.
        Frm_Timeout.ShowDialog()
    End Sub

    Private Sub ContraEntryCheckingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContraEntryCheckingToolStripMenuItem.Click, TSBTally.Click
        ' The contra check menu item and the TSBTally toolbar button both open Frm_TallyNew, and
        ' neither checks a permission.
        LoadForm(Frm_TallyNew)
    End Sub

    Private Sub DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Click
        LoadForm(Frm_AgeAnalysis)
    End Sub

    Private Sub DLoginStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DLoginStatusToolStripMenuItem.Click
        LoadForm(Frm_LOG)
    End Sub

    Private Sub DPOSBillPrintingContinuousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DPOSBillPrintingContinuousToolStripMenuItem.Click
        If PWCheck(305, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_PrintKITCont)
    End Sub

    Private Sub DReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DReportsToolStripMenuItem.Click
        LoadForm(Frm_StoreDReport)
    End Sub

    Private Sub DToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DToolStripMenuItem.Click
        If PWCheck(841, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BR)
    End Sub

    Private Sub DirectAdjustmentOfStockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DirectAdjustmentOfStockToolStripMenuItem.Click
        If PWCheck(220, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_StoreAdjust)
    End Sub

    Private Sub EAllowedComputersDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EAllowedComputersDetailsToolStripMenuItem.Click
        LoadForm(Frm_Systems)
    End Sub

    Private Sub EBankAccountReconciliationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EBankAccountReconciliationToolStripMenuItem.Click
        If PWCheck(818, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Recon)
    End Sub

    Private Sub EDVAT30ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EDVAT30ToolStripMenuItem.Click, DVAT31VARReportToolStripMenuItem.Click
        ' The DVAT 30 item and the DVAT 31 item both open Frm_DVAT30.
        LoadForm(Frm_DVAT30)
    End Sub

    Private Sub EPBXCallDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EPBXCallDetailsToolStripMenuItem.Click
        LoadForm(Frm_EPBX)
    End Sub

    Private Sub EPBXStatusReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EPBXStatusReportToolStripMenuItem.Click
        LoadForm(Frm_EPBXStatus)
    End Sub

    Private Sub EditCompanyDetailsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditCompanyDetailsToolStripMenuItem1.Click
        ' Edit company details and edit tax lines share permission 24, so a user allowed one is
        ' allowed the other.
        If PWCheck(24, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_EditCo)
    End Sub

    Private Sub EditStoreGSTAccountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditStoreGSTAccountToolStripMenuItem.Click
        LoadForm(Frm_GSTActnum)
    End Sub

    Private Sub EditTAXLinesforBillsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditTAXLinesforBillsToolStripMenuItem.Click, EditTaxLinesToolStripMenuItem.Click
        ' Both tax-line menu items come through this handler.
        If PWCheck(24, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_LIC)
    End Sub

    Private Sub EnableDisableOrderIndentingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnableDisableOrderIndentingToolStripMenuItem.Click
        LoadForm(Frm_StoreIndentMark)
    End Sub

    Private Sub FExportAnyTableContentToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FExportAnyTableContentToExcelToolStripMenuItem.Click
        If PWCheck(834, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Export2Excel)
    End Sub

    Private Sub FToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FToolStripMenuItem.Click
        ' Opens the same form as the reservation-from-XML item, and this path also makes no
        ' permission check.
        LoadForm(Frm_ReservationFromXML)
    End Sub

    Private Sub FoodDiscountEditAddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FoodDiscountEditAddToolStripMenuItem.Click
        LoadForm(Frm_GCompanyFoodDiscount)
    End Sub

    Private Sub GChannelManagerStopInventoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GChannelManagerStopInventoryToolStripMenuItem.Click
        LoadForm(Frm_StaahInvStop)
    End Sub

    Private Sub GSMSTextEditingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GSMSTextEditingToolStripMenuItem.Click
        ' Permission 835 gates both SMS text editing and the e-mail template editor below.
        If PWCheck(835, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_SMSEditing)
    End Sub

    Private Sub GuestBreakupReportsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuestBreakupReportsToolStripMenuItem.Click
        LoadForm(Frm_Guests)
    End Sub

    Private Sub HEMailTemplateFilesEditingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HEMailTemplateFilesEditingToolStripMenuItem.Click
        If PWCheck(835, 0, 0, "None", 0) = False Then Exit Sub
        ' The template editor opens modally with ShowDialog instead of going through LoadForm.
        Frm_HTMLEditor.ShowDialog()
    End Sub

    Private Sub ICashFlowStatementPLAccountsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ICashFlowStatementPLAccountsToolStripMenuItem.Click
        LoadForm(Frm_PLCashFlow)
    End Sub

    Private Sub IUploadImageForEMailPagesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IUploadImageForEMailPagesToolStripMenuItem.Click
        LoadForm(Frm_ClientImageUpload)
    End Sub

    Private Sub ItemVsOutletIssueReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemVsOutletIssueReportToolStripMenuItem.Click
        LoadForm(Frm_StoreItemOutlet)
    End Sub

    Private Sub JGSTReprotGenerationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JGSTReprotGenerationToolStripMenuItem.Click
        LoadForm(Frm_GST1)
    End Sub

    Private Sub MarketingManagerMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketingManagerMasterToolStripMenuItem.Click
        LoadForm(Frm_MktMGR)
    End Sub

    Private Sub MnTBDiff_Click(sender As Object, e As EventArgs) Handles MnTBDiff.Click
        ' Permission 30 also gates the trial balance button (ToolStripButton12), so both balance
        ' reports open for the same users.
        If PWCheck(30, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BLSheet)
    End Sub

    Private Sub NewAccountOpeningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewAccountOpeningToolStripMenuItem.Click
        LoadForm(Frm_CouponPrePaidNewAccount)
    End Sub

    Private Sub NewGroupDepartmentForStoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewGroupDepartmentForStoreToolStripMenuItem.Click
        If PWCheck(170, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_StoreDept)
    End Sub

    Private Sub NoShowChargesReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NoShowChargesReportToolStripMenuItem.Click
        LoadForm(Frm_NoShowCharges)
    End Sub

    Private Sub OnAcREGTSB_Click(sender As Object, e As EventArgs) Handles OnAcREGTSB.Click
        ' Permission 102 is shared with ToolStripButton1, which opens Frm_OnAcRc.
        If PWCheck(102, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_OnAcReg)
    End Sub

    Private Sub OutstandingAdvanceEntriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OutstandingAdvanceEntriesToolStripMenuItem.Click
        LoadForm(Frm_ResAdvReg)
    End Sub

    Private Sub ProfileNewEditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfileNewEditToolStripMenuItem.Click
        LoadForm(Frm_GCompany)
    End Sub

    Private Sub PurchaseIssueChalanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseIssueChalanToolStripMenuItem.Click
        If PWCheck(80, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_StoreTxn)
    End Sub

    Private Sub PurchaseIssueReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseIssueReportToolStripMenuItem.Click
        LoadForm(Frm_StorePI)
    End Sub

    Private Sub PurchaseReportSupplierVatGroupingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseReportSupplierVatGroupingToolStripMenuItem.Click
        LoadForm(Frm_StoreSupplierVatWise)
    End Sub

    Private Sub RentPeriodTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RentPeriodTableToolStripMenuItem.Click
        LoadForm(Frm_RentPeriod)
    End Sub

    Private Sub RentTypeTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RentTypeTableToolStripMenuItem.Click
        LoadForm(Frm_RentType)
    End Sub

    Private Sub ReportOnPurchaseItemwiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportOnPurchaseItemwiseToolStripMenuItem.Click
        LoadForm(Frm_PurItemWise)
    End Sub

    Private Sub ReportOnPurxhaseIssueDepartmentWiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportOnPurxhaseIssueDepartmentWiseToolStripMenuItem.Click
        LoadForm(Frm_Store_Issue_DeptWise)
    End Sub

    Private Sub ReportOnTravelAgentWiseChalanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportOnTravelAgentWiseChalanceToolStripMenuItem.Click
        LoadForm(Frm_CHL_TAgent)
    End Sub

    Private Sub RewriteStockRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RewriteStockRegisterToolStripMenuItem.Click
        LoadForm(Frm_RewriteStock)
    End Sub

    Private Sub SMSReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SMSReportToolStripMenuItem.Click
        LoadForm(Frm_SMSReports)
    End Sub

    Private Sub SMSReportToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SMSReportToolStripMenuItem1.Click
        ' G_SMS2 selects the mode of Frm_SMSReport2: this item sets 1 and the e-mail report item
        ' sets 0. It is assigned before LoadForm on each click, because the value the other item
        ' left behind would otherwise still be in place.
        G_SMS2 = 1
        LoadForm(Frm_SMSReport2)
    End Sub

    Private Sub SearchVouchersByNarrationAmountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchVouchersByNarrationAmountToolStripMenuItem.Click
        LoadForm(Frm_SearchVoucher)
    End Sub

    Private Sub ServiceTaxMasterTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServiceTaxMasterTableToolStripMenuItem.Click, ServiceTaxMasterToolStripMenuItem.Click
        ' STTABLENAME is assigned on every open, so any value another screen left in it is
        ' replaced before Frm_STTableR loads. The assigned text carries a space on each side. Two
        ' menu items share this handler.
        STTABLENAME = " sttabler "
        LoadForm(Frm_STTableR)
    End Sub

    Private Sub ServiceTaxToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ServiceTaxToolStripMenuItem1.Click
        LoadForm(Frm__PBACCSTReport)
    End Sub

    Private Sub StockItemMasterTableUpdationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StockItemMasterTableUpdationToolStripMenuItem.Click
        If PWCheck(83, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_StoreItemsMaster)
    End Sub

    Private Sub StockRegisterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StockRegisterToolStripMenuItem.Click
        If PWCheck(79, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_StockRegister)
    End Sub

    Private Sub StockStatementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StockStatementToolStripMenuItem.Click
        If PWCheck(78, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_StoreStock)
    End Sub

    Private Sub StoreItemsIssueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StoreItemsIssueToolStripMenuItem.Click
        If PWCheck(76, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_StoreIssue)
    End Sub

    Private Sub StoreItemsPurchaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StoreItemsPurchaseToolStripMenuItem.Click
        If PWCheck(77, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_StorePurchase)
    End Sub

    Private Sub SuppliersAccountMaintenanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuppliersAccountMaintenanceToolStripMenuItem.Click
        If PWCheck(175, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Suppliers)
    End Sub

    Private Sub SuppliersDueListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuppliersDueListToolStripMenuItem.Click
        LoadForm(Frm_ST_List)
    End Sub

    Private Sub TLSPettyCash_Click(sender As Object, e As EventArgs) Handles TLSPettyCash.Click
        If PWCheck(101, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_PettyCash_New)
    End Sub

    Private Sub TSBCashBook_Click(sender As Object, e As EventArgs) Handles TSBCashBook.Click
        If PWCheck(29, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_CashBook)
    End Sub

    Private Sub TSBGLTxn_Click(sender As Object, e As EventArgs) Handles TSBGLTxn.Click
        If PWCheck(28, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GLTxn)
    End Sub

    Private Sub TSBGrandPermission_Click(sender As Object, e As EventArgs) Handles TSBGrandPermission.Click
        If PWCheck(106, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_GrantPermission)
    End Sub

    Private Sub TSBGuestDues_Click(sender As Object, e As EventArgs) Handles TSBGuestDues.Click
        ' Opens the same form as the guest dues new item, without a permission check.
        LoadForm(Frm_GuestDues2)
    End Sub

    Private Sub TSBHMSConfoguration_Click(sender As Object, e As EventArgs) Handles TSBHMSConfoguration.Click
        If PWCheck(55, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Settings)
    End Sub

    Private Sub TSBLedger_Click(sender As Object, e As EventArgs) Handles TSBLedger.Click
        If PWCheck(27, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Ledger)
    End Sub

    Private Sub TSBResStatus_Click(sender As Object, e As EventArgs) Handles TSBResStatus.Click
        If PWCheck(166, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ResAV)
    End Sub

    Private Sub TSBRewrite_Click(sender As Object, e As EventArgs) Handles TSBRewrite.Click
        If PWCheck(103, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Rewrite)
    End Sub

    Private Sub TSBScannerTest_Click(sender As Object, e As EventArgs) Handles TSBScannerTest.Click
        ' Opened modally, with no permission check.
        Frm_LTI.ShowDialog()
    End Sub

    Private Sub TSBSundryDR_Click(sender As Object, e As EventArgs) Handles TSBSundryDR.Click
        If PWCheck(114, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ShiftF12)
    End Sub

    Private Sub TSBVPost_Click(sender As Object, e As EventArgs) Handles TSBVPost.Click
        If PWCheck(26, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_VPost_New)
    End Sub

    Private Sub TSISubGroupingPL_Click(sender As Object, e As EventArgs) Handles TSISubGroupingPL.Click
        LoadForm(Frm_PLGroup)
    End Sub

    Private Sub TTChalanOpeningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TTChalanOpeningToolStripMenuItem.Click
        ' Both chalan openings check 57 but open different forms: Frm_Chalan1 here and Frm_Chalan2
        ' below.
        If PWCheck(57, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Chalan1)
    End Sub

    Private Sub TicketingChalanOpeningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TicketingChalanOpeningToolStripMenuItem.Click
        If PWCheck(57, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Chalan2)
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If PWCheck(102, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_OnAcRc)
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        ' The calculator is shown modelessly with Show, so it can stay open beside other screens.
        Frm_CALC.Show()
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        If PWCheck(30, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Trial11)
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        If PWCheck(206, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BnqBooking)
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        LoadForm(Frm_BnqReg)
    End Sub

    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        If PWCheck(213, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BnqItems)
    End Sub

    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        LoadForm(Frm_ActivateGL)
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        LoadForm(Frm_Vou_View)
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        If PWCheck(700, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_InitFY)
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        If PWCheck(59, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ChalanDP)
    End Sub

    Private Sub UpdatePrePaidCouponDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdatePrePaidCouponDetailsToolStripMenuItem.Click
        LoadForm(Frm_CouponStock)
    End Sub

    Private Sub VATReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VATReportToolStripMenuItem.Click
        LoadForm(Frm_StoreVAT)
    End Sub

    Private Sub VBils3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VBils3ToolStripMenuItem.Click
        LoadForm(Frm_BillFormat3)
    End Sub

    Private Sub WSaleA2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WSaleA2ToolStripMenuItem.Click
        LoadForm(Frm_SaleAdjust1)
    End Sub

    Private Sub XSale1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XSale1ToolStripMenuItem.Click
        LoadForm(Frm_SaleAdjust)
    End Sub

    Private Sub YCashBills2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles YCashBills2ToolStripMenuItem.Click
        LoadForm(Frm_Bills2)
    End Sub

    Private Sub ZMnCashBills_Click(sender As Object, e As EventArgs) Handles ZMnCashBills.Click
        LoadForm(Frm_Bills)
    End Sub

    Private Sub CGSTReportOnPurchaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CGSTReportOnPurchaseToolStripMenuItem.Click
        ' Sets mode 0, the same value the GSTR2 ITC credits item sets, so this purchase report
        ' opens Frm_GSTR2 in that mode and not in TDS mode.
        G_GSTR2TDS = 0
        LoadForm(Frm_GSTR2)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Each MDI child is asked to close in turn. A child whose closing handler cancels the
        ' close stays open, and the loop moves on to the next one.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub TravelDeskNewChannelOpeningToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TravelDeskNewChannelOpeningToolStripMenuItem.Click
        ' Gated on login number 1, like the server connection details item, and no PWCheck is
        ' made.
        If User.Number <> 1 Then
            MsgBox("Contact JalleLin....This option is restricted to JalleLin only")
            Exit Sub
        End If
        ' The flag is set on the form before LoadForm, so the form is already in travel desk mode
        ' when it loads.
        Frm_PhOutletOpen.TravelDesk = True
        LoadForm(Frm_PhOutletOpen)
    End Sub

    ' The touch screen's tables, KOTs, bills and settlement (Frm_TouchFinal and Frm_TouchSettle return to it).
    Private Sub TSBTouchScreen_Click(sender As Object, e As EventArgs) Handles TSBTouchScreen.Click
        ' In a single-line If, every statement after Then that is joined by a colon belongs to the
        ' If. Exit Sub therefore runs only when CheckWaiter returns False; otherwise the touch
        ' screen starter loads.
        If CheckWaiter() = False Then MsgBox("Please Update Waiter List") : Exit Sub
        LoadForm(Frm_TSN_Starter)
    End Sub

    ''' <summary>
    ''' Visibility is recomputed each time the drop-down opens. With NO2Items True, the two cash
    ''' bill items show and the two sale adjustment items follow PWCheck1 for 179 and 180; with it
    ''' False, all four are hidden. For example, a user passing 179 but not 180 sees the Sale 1 item
    ''' but not the Sale A2 item.
    ''' </summary>
    Private Sub MasterFilesUpdationsToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles MasterFilesUpdationsToolStripMenuItem.DropDownOpening
        If NO2Items = True Then
            XSale1ToolStripMenuItem.Visible = PWCheck1(179, 0, 0, 0)
            WSaleA2ToolStripMenuItem.Visible = PWCheck1(180, 0, 0, 0)
        Else
            XSale1ToolStripMenuItem.Visible = False
            WSaleA2ToolStripMenuItem.Visible = False
        End If
        ZMnCashBills.Visible = NO2Items
        YCashBills2ToolStripMenuItem.Visible = NO2Items
    End Sub

    ''' <summary>
    ''' The hotel name in license.doc, read as Main2 reads it; empty when there is no licence or it
    ''' does not decode.
    ''' </summary>
    Private Function LicensedHotel() As String
        ' An empty path and a missing file both return an empty name before anything is read, so
        ' callers treat either as no licence.
        If LicenseFilePath = "" OrElse Not IO.File.Exists(LicenseFilePath) Then Return ""
        Dim buff As String = ""
        ' Each byte becomes one character through Chr, so the string length equals the file's byte
        ' count.
        For Each b As Byte In IO.File.ReadAllBytes(LicenseFilePath)
            buff = buff & Chr(b)
        Next
        ' The slice starts at 400 and is 60 long, so at least 460 characters are needed. A shorter
        ' file returns empty instead of letting Substring throw.
        If buff.Length < 460 Then Return ""
        ' The 60-character slice is passed to COLLECT2 with 0, and its result is returned as it
        ' stands.
        Return COLLECT2(buff.Substring(400, 60), 0)
    End Function

    Private Function LicenseRefused() As Boolean
        ' Because of the Trim, a name made only of spaces counts as missing. The user is told, and
        ' True is returned so the caller exits.
        If LicensedHotel().Trim = "" Then
            MsgBox("This option needs a valid License" & Chr(13) & "Contact JalleLin Software (India)")
            Return True
        End If
        Return False
    End Function

    Private Sub TSMRenewLicense_Click(sender As Object, e As EventArgs) Handles TSMRenewLicense.Click
        ' Renew, registered e-mail and PowerBrain each call LicenseRefused first and stop when it
        ' returns True.
        If LicenseRefused() Then Exit Sub
        PbAccMain.CheckValidity()
    End Sub

    Private Sub TSMRegdEmail_Click(sender As Object, e As EventArgs) Handles TSMRegdEmail.Click
        If LicenseRefused() Then Exit Sub
        ' G_PEmail is shown as it stands, with no check that it holds a value.
        MsgBox("Registered E-Mail : " & G_PEmail)
    End Sub

    Private Sub TSMPowerBrain_Click(sender As Object, e As EventArgs) Handles TSMPowerBrain.Click
        If LicenseRefused() Then Exit Sub
        LoadForm(Frm_PowerBrain)
    End Sub

    ''' <summary>
    ''' Logs the user out once the keyboard and mouse have been idle longer than the auto-logout
    ''' time (minutes); NoStop holds it off as it does Timer1's.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Dim li As LASTINPUTINFO
        ' GetLastInputInfo needs cbSize set to the structure size before the call, and Len
        ' supplies that size here.
        li.cbSize = Len(li)
        GetLastInputInfo(li)
        ' GetTickCount and dwTime are both in milliseconds, so dividing by 1000 gives idle
        ' seconds, which are compared with the minutes setting times 60. With G_AutoLogoutTime at
        ' 15 the limit is 900 seconds: 901 idle seconds log out, 900 do not. A User.Number of 0
        ' skips the logout. Because And does not short-circuit, every operand is evaluated on
        ' every tick.
        If Not NoStop And User.Number <> 0 And (GetTickCount() - li.dwTime) / 1000 > G_AutoLogoutTime * 60 Then LogOutME(1)
    End Sub

    ''' <summary>
    ''' Scrolls the message in TSSL1, keeps the cash box user and the key states current.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' The label shows the current text, then the text is rotated one character left for the
        ' next tick, so "ABCD" becomes "BCDA". TSSL1Text must hold at least one character, since
        ' Substring(1, Length - 1) needs it.
        TSSL1.Text = TSSL1Text
        TSSL1Text = TSSL1Text.Substring(1, TSSL1Text.Length - 1) & TSSL1Text.Substring(0, 1)
        ' CashBoxSTATUS runs inside this tick, so it pauses whenever Timer3 is stopped by the
        ' hover handler below.
        CashBoxSTATUS()
        ' The low bit of GetKeyState is the toggle state. 144, 45 and 20 are the virtual-key codes
        ' for Num Lock, Insert and Caps Lock, so each label is enabled while its key is toggled
        ' on.
        TSSLNum.Enabled = (JalroDex.Win32API.GetKeyState(144) And 1) = 1
        TSSLINS.Enabled = (JalroDex.Win32API.GetKeyState(45) And 1) = 1
        TSSLCAPS.Enabled = (JalroDex.Win32API.GetKeyState(20) And 1) = 1
    End Sub

    Private Sub TSSL1_MouseHover(sender As Object, e As EventArgs) Handles TSSL1.MouseHover
        ' Hovering over the message stops Timer3. This halts the scroll so the text can be read,
        ' and it also halts the key-state and cash box updates until the mouse leaves.
        Timer3.Enabled = False
    End Sub

    Private Sub TSSL1_MouseLeave(sender As Object, e As EventArgs) Handles TSSL1.MouseLeave
        ' Leaving restarts Timer3, and the scroll resumes from the text's current rotation.
        Timer3.Enabled = True
    End Sub

    Private Sub TSSLCAPS_Click(sender As Object, e As EventArgs) Handles TSSLCAPS.Click
        ' Refreshes the Caps Lock label at once instead of waiting for the next Timer3 tick.
        TSSLCAPS.Enabled = (JalroDex.Win32API.GetKeyState(20) And 1) = 1
    End Sub

    ''' <summary>
    ''' On the PDA watcher computer, prints the orders and bills the PDAs have left waiting (empty
    ''' status).
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        ' Within each tick, waiting orders are printed before waiting bills.
        RMSMain.doPrintTablet()
        RMSMain.doPrintBillTablet()
    End Sub

    Private Sub EmailReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailReportToolStripMenuItem.Click
        ' Opens the same report form as the SMS report item, but with G_SMS2 set to 0.
        G_SMS2 = 0
        LoadForm(Frm_SMSReport2)
    End Sub

    Private Sub GB2BAccountsReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GB2BAccountsReportToolStripMenuItem.Click
        ' Opens the same form as the GST addon report item.
        LoadForm(Frm_GST1Addon)
    End Sub

    Private Sub TSMServiceBSalesReport4_Click(sender As Object, e As EventArgs) Handles TSMServiceBSalesReport4.Click, TSMServiceBSalesReport5.Click
        ' Both service B sales report items come through this handler under permission 46.
        If PWCheck(46, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_ServiceBSalesReport)
    End Sub

    Private Sub TestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestToolStripMenuItem.Click
        ' Opens the same test form as TestToolStripMenuItem3, modally and without a permission
        ' check.
        Frm_test.ShowDialog()
    End Sub

    Private Sub TestToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TestToolStripMenuItem1.Click
        Formtest1.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        LoadForm(Frm_TA_STTableNoForHotelBooking)
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        If PWCheck(15, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_SaleTax)
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        ' Opens the same integrity form as the check SUBGL account item.
        LoadForm(Frm_SUBGL_Integrity)
    End Sub

    Private Sub ZCashSalesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZCashSalesToolStripMenuItem.Click
        ' Permission 117 also gates the classified sales report item, so the two sales screens
        ' open for the same users.
        If PWCheck(117, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_F12Sales)
    End Sub

    ''' <summary>
    ''' The body is empty, so these clicks and hovers do nothing beyond the menu's own behaviour.
    ''' </summary>
    Private Sub MnFA_Click(sender As Object, e As EventArgs) Handles MnFA.Click, MnEPBX.Click, HotelToolStripMenuItem1.Click, CompanyCreateEditLogoToolStripMenuItem.Click, MasterFilesUpdationsToolStripMenuItem.Click, MasterFilesUpdationsToolStripMenuItem.MouseEnter, MasterFilesUpdationsToolStripMenuItem.MouseHover, ReportsStoresToolStripMenuItem.Click, ReportsStoresToolStripMenuItem.MouseHover, ChannelReportsToolStripMenuItem.Click, ChannelReportsToolStripMenuItem.MouseHover, ComplaintsToolStripMenuItem.Click, ToolStripMenuItem8.Click, ToolStripMenuItem19.Click, ToolStripMenuItem21.Click, ToolStripMenuItem22.Click

    End Sub

    Private Sub MenuStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip.ItemClicked

    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        LoadForm(Frm_TravelAgents)
    End Sub

    Private Sub TTRateListMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TTRateListMasterToolStripMenuItem.Click
        LoadForm(Frm_TTRateList)
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        LoadForm(Frm_TicketMaster)
    End Sub

    Private Sub SMSSchedulingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SMSSchedulingToolStripMenuItem.Click
        LoadForm(Frm_SMSReminders)
    End Sub

    Private Sub DNationalityMasterUpdationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DNationalityMasterUpdationToolStripMenuItem.Click
        ' Permission 500 also gates the multiple FIT visits view, so the nationality master and
        ' that view open for the same users.
        If PWCheck(500, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_Nationality)
    End Sub

    Private Sub CreateFunctionMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateFunctionMasterToolStripMenuItem.Click
        ' Uses the same permission, 212, as the other banquet masters.
        If PWCheck(212, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_BnqFunction)
    End Sub

    Private Sub FSafeLockSerialNumberSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FSafeLockSerialNumberSettingToolStripMenuItem.Click
        If PWCheck(504, 0, 0, "None", 0) = False Then Exit Sub
        LoadForm(Frm_LockNumbers)
    End Sub
End Class
