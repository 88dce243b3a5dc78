Partial Class RMSMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RMSMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.MnRestaurant = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChannelMaintanenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DirectBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlexiRateBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunningOrderBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HappyHoursSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChannelReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManagersReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaleTaxReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KOTWiseCheckingOfBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DailySalesReportOutletwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReportCategorywiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReportConsolidatedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSalesReportTimewiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSalesReportComplemetaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ESalesReportWaiterwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GSalesReportDoorDelivaeryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSalesReportDoorDeliveryAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DDVAT31onSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ERevenueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DPOSBillPrintingContinuousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateEditItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuListPrintingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceipeMaitanenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateRecipeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WaiterListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceTaxMasterTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ARemovingSERVICEAOldDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BVATTableSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnStores = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreItemsIssueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreItemsPurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewStoreOpeningToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGroupsDepartmentForStoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockItemMasterTableUpdationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectingStoreItemsToOutletItemsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuppliersAccountMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableDisableOrderIndentingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RewriteStockRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CDirtectAdjustmentOfStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DReportsStoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseIssueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuppliersDueListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportOnPurchaseItemwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportInPurchaseIssueDepartmentWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VATReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DVAT31VATReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemVsOutletIssueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseReportSupplierVatGroupingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AOrderIndentingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnFinAc = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyCreateEditLogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateNewCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCompanyDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoucherPostingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinancialReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LedgersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLTxnMonthwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SundryDebtorsCollectiveDuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashBookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrialBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrialBalanceDiffFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PettyCashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankBalanceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BTadingProfitLossAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CBalanceSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FJournalVoucherContinuosPrintingWINToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLedgerOfAccountTotalNewFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HFundsFlowStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadFormFrmPLCashFlowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContraEntryCheckingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterFilesUpdationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLAccountOpeningEditingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGLGroupAdditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartOfAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnteringOpeningBalanceFirstYearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkingAccountsForBalanceReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RewritingOfBooksOnErrorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferOfEntiresFromOneAccountToOtherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetachingFinancialYearsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.APermissionForAllowingCheckoutOnGLAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XSale1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WSaleA2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnAccountEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnAccountReceiptsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnACEntryReversalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnACEntryRevivalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchVouchersByNarrationAmountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlockingOfFinancialYyearTransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ALastPostedVoucjersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DBillsReceivableDueLetterPrintingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EBankAccountReconciliationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.INEWSUBGLAccountsMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckSUBGLAccountOSEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoReverseSUBGLOnAccountEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SUBGLOnAccountEntriesRevivalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPortFolio = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCompanyDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyLogoSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnAddIns = New System.Windows.Forms.ToolStripMenuItem()
        Me.RMSConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserMaintanenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrantingPermissionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelephoneIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddingMAchineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccessLogAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccessLogInitializerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceARenumberingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ASetDMPPrintersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BServiceNumberMasterDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CLoginStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DAllowedComputerListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ERawDataFromSQLTablesExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FSMSTextEditingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GEMAilTextEditingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGSTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnBanquet = New System.Windows.Forms.ToolStripMenuItem()
        Me.BookingForFunctionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanquetAdvanceRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BanquetMenuListMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanquetHallMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanquetMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BanquetBillAccpintSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanquetTaxNumbersSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AConnectionTimeoutSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TALLYToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMExportMasters = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMExportVouchers = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TSBDirect = New System.Windows.Forms.ToolStripButton()
        Me.TSBRunningOrder = New System.Windows.Forms.ToolStripButton()
        Me.TSBRunningORderClose = New System.Windows.Forms.ToolStripButton()
        Me.TSBRunningOrderSettlement = New System.Windows.Forms.ToolStripButton()
        Me.TSBSalesReport = New System.Windows.Forms.ToolStripButton()
        Me.TSCTouchME = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBTeldir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.TSBShiftF12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.tsbrewrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.TSSLServer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLDatabase = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLNum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLINS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLCAPS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLIdleTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSL1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLImage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HidepowerrmsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumepowerrmsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitpowerrmsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TAXNosUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnRestaurant, Me.MnStores, Me.MnFinAc, Me.TSMPortFolio, Me.MnAddIns, Me.MnLogin, Me.ToolStripMenuItem2, Me.mnExit, Me.ToolStripMenuItem1, Me.ChangeDatabaseToolStripMenuItem, Me.MnBanquet, Me.AConnectionTimeoutSettingToolStripMenuItem, Me.TALLYToolStripMenuItem15})
        Me.MenuStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.ToolStripMenuItem1
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip.Size = New System.Drawing.Size(1018, 42)
        Me.MenuStrip.Stretch = False
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'MnRestaurant
        '
        Me.MnRestaurant.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChannelMaintanenceToolStripMenuItem, Me.ToolStripMenuItem4, Me.ChannelReportsToolStripMenuItem, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ReceipeMaitanenceToolStripMenuItem, Me.WaiterListToolStripMenuItem, Me.TableListToolStripMenuItem, Me.ServiceTaxMasterTableToolStripMenuItem, Me.ARemovingSERVICEAOldDataToolStripMenuItem, Me.BVATTableSettingToolStripMenuItem})
        Me.MnRestaurant.Name = "MnRestaurant"
        Me.MnRestaurant.Size = New System.Drawing.Size(91, 19)
        Me.MnRestaurant.Text = "&1-Restaurant"
        '
        'ChannelMaintanenceToolStripMenuItem
        '
        Me.ChannelMaintanenceToolStripMenuItem.Image = CType(resources.GetObject("ChannelMaintanenceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ChannelMaintanenceToolStripMenuItem.Name = "ChannelMaintanenceToolStripMenuItem"
        Me.ChannelMaintanenceToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.ChannelMaintanenceToolStripMenuItem.Text = "1-Channel Maintanence"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DirectBillingToolStripMenuItem, Me.FlexiRateBillingToolStripMenuItem, Me.ToolStripMenuItem7, Me.RunningOrderBillingToolStripMenuItem, Me.ToolStripMenuItem8, Me.HappyHoursSettingToolStripMenuItem})
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(269, 22)
        Me.ToolStripMenuItem4.Text = "2-Billing"
        '
        'DirectBillingToolStripMenuItem
        '
        Me.DirectBillingToolStripMenuItem.Name = "DirectBillingToolStripMenuItem"
        Me.DirectBillingToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DirectBillingToolStripMenuItem.Text = "1-Direct Billing"
        '
        'FlexiRateBillingToolStripMenuItem
        '
        Me.FlexiRateBillingToolStripMenuItem.Name = "FlexiRateBillingToolStripMenuItem"
        Me.FlexiRateBillingToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.FlexiRateBillingToolStripMenuItem.Text = "2-Flexi Rate Billing"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(235, 22)
        Me.ToolStripMenuItem7.Text = "3-Running Orders"
        '
        'RunningOrderBillingToolStripMenuItem
        '
        Me.RunningOrderBillingToolStripMenuItem.Name = "RunningOrderBillingToolStripMenuItem"
        Me.RunningOrderBillingToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.RunningOrderBillingToolStripMenuItem.Text = "4-Running Order - Billing"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(235, 22)
        Me.ToolStripMenuItem8.Text = "5-Running Order - Settlement"
        '
        'HappyHoursSettingToolStripMenuItem
        '
        Me.HappyHoursSettingToolStripMenuItem.Name = "HappyHoursSettingToolStripMenuItem"
        Me.HappyHoursSettingToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.HappyHoursSettingToolStripMenuItem.Text = "6-Happy Hours Setting"
        '
        'ChannelReportsToolStripMenuItem
        '
        Me.ChannelReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManagersReportToolStripMenuItem, Me.SaleTaxReportToolStripMenuItem, Me.KOTWiseCheckingOfBillsToolStripMenuItem, Me.DailySalesReportOutletwiseToolStripMenuItem, Me.SalesReportCategorywiseToolStripMenuItem, Me.SalesReportConsolidatedToolStripMenuItem, Me.CSalesReportTimewiseToolStripMenuItem, Me.DSalesReportComplemetaryToolStripMenuItem, Me.ESalesReportWaiterwiseToolStripMenuItem, Me.FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem, Me.GSalesReportDoorDelivaeryToolStripMenuItem, Me.CSalesReportDoorDeliveryAnalysisToolStripMenuItem, Me.DDVAT31onSalesToolStripMenuItem, Me.ERevenueReportToolStripMenuItem, Me.DPOSBillPrintingContinuousToolStripMenuItem})
        Me.ChannelReportsToolStripMenuItem.Image = CType(resources.GetObject("ChannelReportsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ChannelReportsToolStripMenuItem.Name = "ChannelReportsToolStripMenuItem"
        Me.ChannelReportsToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.ChannelReportsToolStripMenuItem.Text = "3-Channel Reports"
        '
        'ManagersReportToolStripMenuItem
        '
        Me.ManagersReportToolStripMenuItem.Name = "ManagersReportToolStripMenuItem"
        Me.ManagersReportToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.ManagersReportToolStripMenuItem.Text = "1-Manager's Report"
        '
        'SaleTaxReportToolStripMenuItem
        '
        Me.SaleTaxReportToolStripMenuItem.Name = "SaleTaxReportToolStripMenuItem"
        Me.SaleTaxReportToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.SaleTaxReportToolStripMenuItem.Text = "2-Sale Tax Report"
        '
        'KOTWiseCheckingOfBillsToolStripMenuItem
        '
        Me.KOTWiseCheckingOfBillsToolStripMenuItem.Name = "KOTWiseCheckingOfBillsToolStripMenuItem"
        Me.KOTWiseCheckingOfBillsToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.KOTWiseCheckingOfBillsToolStripMenuItem.Text = "3-KOT-Wise Checking of Bills"
        '
        'DailySalesReportOutletwiseToolStripMenuItem
        '
        Me.DailySalesReportOutletwiseToolStripMenuItem.Name = "DailySalesReportOutletwiseToolStripMenuItem"
        Me.DailySalesReportOutletwiseToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.DailySalesReportOutletwiseToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.DailySalesReportOutletwiseToolStripMenuItem.Text = "4-Daily Sales Report (Outletwise)"
        '
        'SalesReportCategorywiseToolStripMenuItem
        '
        Me.SalesReportCategorywiseToolStripMenuItem.Name = "SalesReportCategorywiseToolStripMenuItem"
        Me.SalesReportCategorywiseToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.SalesReportCategorywiseToolStripMenuItem.Text = "5-Sales Report - Categorywise"
        '
        'SalesReportConsolidatedToolStripMenuItem
        '
        Me.SalesReportConsolidatedToolStripMenuItem.Name = "SalesReportConsolidatedToolStripMenuItem"
        Me.SalesReportConsolidatedToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.SalesReportConsolidatedToolStripMenuItem.Text = "6-Sales Report - Consolidated"
        '
        'CSalesReportTimewiseToolStripMenuItem
        '
        Me.CSalesReportTimewiseToolStripMenuItem.Name = "CSalesReportTimewiseToolStripMenuItem"
        Me.CSalesReportTimewiseToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.CSalesReportTimewiseToolStripMenuItem.Text = "7-Sales Report - Timewise"
        '
        'DSalesReportComplemetaryToolStripMenuItem
        '
        Me.DSalesReportComplemetaryToolStripMenuItem.Name = "DSalesReportComplemetaryToolStripMenuItem"
        Me.DSalesReportComplemetaryToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.DSalesReportComplemetaryToolStripMenuItem.Text = "8-Sales Report - Complemetary"
        '
        'ESalesReportWaiterwiseToolStripMenuItem
        '
        Me.ESalesReportWaiterwiseToolStripMenuItem.Name = "ESalesReportWaiterwiseToolStripMenuItem"
        Me.ESalesReportWaiterwiseToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.ESalesReportWaiterwiseToolStripMenuItem.Text = "9-Sales Report - Waiterwise"
        '
        'FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem
        '
        Me.FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem.Name = "FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem"
        Me.FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem.Text = "A-Sales Report - Daywise (with Tax,Disocunt Detailes"
        '
        'GSalesReportDoorDelivaeryToolStripMenuItem
        '
        Me.GSalesReportDoorDelivaeryToolStripMenuItem.Name = "GSalesReportDoorDelivaeryToolStripMenuItem"
        Me.GSalesReportDoorDelivaeryToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.GSalesReportDoorDelivaeryToolStripMenuItem.Text = "B-Sales Report - Door Delivery"
        '
        'CSalesReportDoorDeliveryAnalysisToolStripMenuItem
        '
        Me.CSalesReportDoorDeliveryAnalysisToolStripMenuItem.Name = "CSalesReportDoorDeliveryAnalysisToolStripMenuItem"
        Me.CSalesReportDoorDeliveryAnalysisToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.CSalesReportDoorDeliveryAnalysisToolStripMenuItem.Text = "C-Sales Report - Door Delivery - Analysis"
        '
        'DDVAT31onSalesToolStripMenuItem
        '
        Me.DDVAT31onSalesToolStripMenuItem.Name = "DDVAT31onSalesToolStripMenuItem"
        Me.DDVAT31onSalesToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.DDVAT31onSalesToolStripMenuItem.Text = "D-DVAT 31 (on Sales)"
        '
        'ERevenueReportToolStripMenuItem
        '
        Me.ERevenueReportToolStripMenuItem.Name = "ERevenueReportToolStripMenuItem"
        Me.ERevenueReportToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.ERevenueReportToolStripMenuItem.Text = "E-M.I.S. Report"
        '
        'DPOSBillPrintingContinuousToolStripMenuItem
        '
        Me.DPOSBillPrintingContinuousToolStripMenuItem.Name = "DPOSBillPrintingContinuousToolStripMenuItem"
        Me.DPOSBillPrintingContinuousToolStripMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.DPOSBillPrintingContinuousToolStripMenuItem.Text = "F - POS Bill Printing Continuous"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(269, 22)
        Me.ToolStripMenuItem5.Text = "4-Outlet Permission"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateEditItemsToolStripMenuItem, Me.MenuListPrintingToolStripMenuItem})
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(269, 22)
        Me.ToolStripMenuItem6.Text = "5-Menu List Maintanence"
        '
        'CreateEditItemsToolStripMenuItem
        '
        Me.CreateEditItemsToolStripMenuItem.Name = "CreateEditItemsToolStripMenuItem"
        Me.CreateEditItemsToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CreateEditItemsToolStripMenuItem.Text = "1 - Create/Edit Items"
        '
        'MenuListPrintingToolStripMenuItem
        '
        Me.MenuListPrintingToolStripMenuItem.Name = "MenuListPrintingToolStripMenuItem"
        Me.MenuListPrintingToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.MenuListPrintingToolStripMenuItem.Text = "2 - Menu List Printing"
        '
        'ReceipeMaitanenceToolStripMenuItem
        '
        Me.ReceipeMaitanenceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateRecipeToolStripMenuItem, Me.ToolStripMenuItem9, Me.ToolStripMenuItem11})
        Me.ReceipeMaitanenceToolStripMenuItem.Name = "ReceipeMaitanenceToolStripMenuItem"
        Me.ReceipeMaitanenceToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.ReceipeMaitanenceToolStripMenuItem.Text = "6-Receipe Maitanence"
        '
        'CreateRecipeToolStripMenuItem
        '
        Me.CreateRecipeToolStripMenuItem.Name = "CreateRecipeToolStripMenuItem"
        Me.CreateRecipeToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.CreateRecipeToolStripMenuItem.Text = "1 - Create Recipe Master"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(210, 22)
        Me.ToolStripMenuItem9.Text = "2 - Recipe Create/Edit"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(210, 22)
        Me.ToolStripMenuItem11.Text = "3 - Miza Stock"
        '
        'WaiterListToolStripMenuItem
        '
        Me.WaiterListToolStripMenuItem.Name = "WaiterListToolStripMenuItem"
        Me.WaiterListToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.WaiterListToolStripMenuItem.Text = "7-Waiter List"
        '
        'TableListToolStripMenuItem
        '
        Me.TableListToolStripMenuItem.Name = "TableListToolStripMenuItem"
        Me.TableListToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.TableListToolStripMenuItem.Text = "8-Table List"
        '
        'ServiceTaxMasterTableToolStripMenuItem
        '
        Me.ServiceTaxMasterTableToolStripMenuItem.Name = "ServiceTaxMasterTableToolStripMenuItem"
        Me.ServiceTaxMasterTableToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.ServiceTaxMasterTableToolStripMenuItem.Text = "9 - Service Tax Master Table"
        '
        'ARemovingSERVICEAOldDataToolStripMenuItem
        '
        Me.ARemovingSERVICEAOldDataToolStripMenuItem.Name = "ARemovingSERVICEAOldDataToolStripMenuItem"
        Me.ARemovingSERVICEAOldDataToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.ARemovingSERVICEAOldDataToolStripMenuItem.Text = "A - Removing ""SERVICE A"" Old Data"
        '
        'BVATTableSettingToolStripMenuItem
        '
        Me.BVATTableSettingToolStripMenuItem.Name = "BVATTableSettingToolStripMenuItem"
        Me.BVATTableSettingToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.BVATTableSettingToolStripMenuItem.Text = "B - VAT Table Setting"
        '
        'MnStores
        '
        Me.MnStores.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StoreItemsIssueToolStripMenuItem, Me.StoreItemsPurchaseToolStripMenuItem, Me.ToolStripMenuItem12, Me.StockRegisterToolStripMenuItem, Me.ToolStripMenuItem13, Me.ToolStripSeparator3, Me.ToolStripMenuItem3, Me.ToolStripSeparator4, Me.CDirtectAdjustmentOfStockToolStripMenuItem, Me.DReportsStoresToolStripMenuItem})
        Me.MnStores.Name = "MnStores"
        Me.MnStores.Size = New System.Drawing.Size(59, 19)
        Me.MnStores.Text = "&2-Store"
        '
        'StoreItemsIssueToolStripMenuItem
        '
        Me.StoreItemsIssueToolStripMenuItem.Name = "StoreItemsIssueToolStripMenuItem"
        Me.StoreItemsIssueToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.StoreItemsIssueToolStripMenuItem.Text = "1 - Store Items Issue"
        '
        'StoreItemsPurchaseToolStripMenuItem
        '
        Me.StoreItemsPurchaseToolStripMenuItem.Name = "StoreItemsPurchaseToolStripMenuItem"
        Me.StoreItemsPurchaseToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.StoreItemsPurchaseToolStripMenuItem.Text = "2 - Store Items Purchase"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem12.Text = "3 - Stock Statement"
        '
        'StockRegisterToolStripMenuItem
        '
        Me.StockRegisterToolStripMenuItem.Name = "StockRegisterToolStripMenuItem"
        Me.StockRegisterToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.StockRegisterToolStripMenuItem.Text = "4 - Stock Register"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem13.Text = "5 - Purchase && Issue Chalans"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(246, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewStoreOpeningToolStripMenuItem1, Me.NewGroupsDepartmentForStoreToolStripMenuItem, Me.StockItemMasterTableUpdationToolStripMenuItem, Me.ConnectingStoreItemsToOutletItemsToolStripMenuItem1, Me.SuppliersAccountMaintenanceToolStripMenuItem, Me.EnableDisableOrderIndentingToolStripMenuItem, Me.RewriteStockRegisterToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem3.Text = "6 - Stores - Basic Setup Options"
        '
        'NewStoreOpeningToolStripMenuItem1
        '
        Me.NewStoreOpeningToolStripMenuItem1.Name = "NewStoreOpeningToolStripMenuItem1"
        Me.NewStoreOpeningToolStripMenuItem1.Size = New System.Drawing.Size(302, 22)
        Me.NewStoreOpeningToolStripMenuItem1.Text = "1 - New Store Opening"
        '
        'NewGroupsDepartmentForStoreToolStripMenuItem
        '
        Me.NewGroupsDepartmentForStoreToolStripMenuItem.Name = "NewGroupsDepartmentForStoreToolStripMenuItem"
        Me.NewGroupsDepartmentForStoreToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.NewGroupsDepartmentForStoreToolStripMenuItem.Text = "2 - New Groups/Department for Store"
        '
        'StockItemMasterTableUpdationToolStripMenuItem
        '
        Me.StockItemMasterTableUpdationToolStripMenuItem.Name = "StockItemMasterTableUpdationToolStripMenuItem"
        Me.StockItemMasterTableUpdationToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.StockItemMasterTableUpdationToolStripMenuItem.Text = "3 - Stock Item Master Table Updation"
        '
        'ConnectingStoreItemsToOutletItemsToolStripMenuItem1
        '
        Me.ConnectingStoreItemsToOutletItemsToolStripMenuItem1.Name = "ConnectingStoreItemsToOutletItemsToolStripMenuItem1"
        Me.ConnectingStoreItemsToOutletItemsToolStripMenuItem1.Size = New System.Drawing.Size(302, 22)
        Me.ConnectingStoreItemsToOutletItemsToolStripMenuItem1.Text = "4 - Connecting Store Items to Outlet Items"
        '
        'SuppliersAccountMaintenanceToolStripMenuItem
        '
        Me.SuppliersAccountMaintenanceToolStripMenuItem.Name = "SuppliersAccountMaintenanceToolStripMenuItem"
        Me.SuppliersAccountMaintenanceToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.SuppliersAccountMaintenanceToolStripMenuItem.Text = "5 - Suppliers Account - Maintenance"
        '
        'EnableDisableOrderIndentingToolStripMenuItem
        '
        Me.EnableDisableOrderIndentingToolStripMenuItem.Name = "EnableDisableOrderIndentingToolStripMenuItem"
        Me.EnableDisableOrderIndentingToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.EnableDisableOrderIndentingToolStripMenuItem.Text = "6 - Enable/Disable Order Indenting"
        '
        'RewriteStockRegisterToolStripMenuItem
        '
        Me.RewriteStockRegisterToolStripMenuItem.Name = "RewriteStockRegisterToolStripMenuItem"
        Me.RewriteStockRegisterToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.RewriteStockRegisterToolStripMenuItem.Text = "7 - Rewrite Stock Register"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(246, 6)
        '
        'CDirtectAdjustmentOfStockToolStripMenuItem
        '
        Me.CDirtectAdjustmentOfStockToolStripMenuItem.Name = "CDirtectAdjustmentOfStockToolStripMenuItem"
        Me.CDirtectAdjustmentOfStockToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.CDirtectAdjustmentOfStockToolStripMenuItem.Text = "7 - Dirtect Adjustment of Stock"
        '
        'DReportsStoresToolStripMenuItem
        '
        Me.DReportsStoresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DReportsToolStripMenuItem, Me.PurchaseIssueReportToolStripMenuItem, Me.SuppliersDueListToolStripMenuItem, Me.ReportOnPurchaseItemwiseToolStripMenuItem, Me.ReportInPurchaseIssueDepartmentWiseToolStripMenuItem, Me.VATReportToolStripMenuItem, Me.DVAT31VATReportToolStripMenuItem, Me.ItemVsOutletIssueReportToolStripMenuItem, Me.PurchaseReportSupplierVatGroupingToolStripMenuItem, Me.AOrderIndentingToolStripMenuItem, Me.BToolStripMenuItem})
        Me.DReportsStoresToolStripMenuItem.Name = "DReportsStoresToolStripMenuItem"
        Me.DReportsStoresToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.DReportsStoresToolStripMenuItem.Text = "8 - Reports - Stores"
        '
        'DReportsToolStripMenuItem
        '
        Me.DReportsToolStripMenuItem.Name = "DReportsToolStripMenuItem"
        Me.DReportsToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.DReportsToolStripMenuItem.Text = "1 - 'D' Reports"
        '
        'PurchaseIssueReportToolStripMenuItem
        '
        Me.PurchaseIssueReportToolStripMenuItem.Name = "PurchaseIssueReportToolStripMenuItem"
        Me.PurchaseIssueReportToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.PurchaseIssueReportToolStripMenuItem.Text = "2 - Purchase/Issue Report"
        '
        'SuppliersDueListToolStripMenuItem
        '
        Me.SuppliersDueListToolStripMenuItem.Name = "SuppliersDueListToolStripMenuItem"
        Me.SuppliersDueListToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.SuppliersDueListToolStripMenuItem.Text = "3 - Suppliers Due List"
        '
        'ReportOnPurchaseItemwiseToolStripMenuItem
        '
        Me.ReportOnPurchaseItemwiseToolStripMenuItem.Name = "ReportOnPurchaseItemwiseToolStripMenuItem"
        Me.ReportOnPurchaseItemwiseToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.ReportOnPurchaseItemwiseToolStripMenuItem.Text = "4 - Report on Purchase - Itemwise"
        '
        'ReportInPurchaseIssueDepartmentWiseToolStripMenuItem
        '
        Me.ReportInPurchaseIssueDepartmentWiseToolStripMenuItem.Name = "ReportInPurchaseIssueDepartmentWiseToolStripMenuItem"
        Me.ReportInPurchaseIssueDepartmentWiseToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.ReportInPurchaseIssueDepartmentWiseToolStripMenuItem.Text = "5 - Report in Purchase/Issue - Department-Wise"
        '
        'VATReportToolStripMenuItem
        '
        Me.VATReportToolStripMenuItem.Name = "VATReportToolStripMenuItem"
        Me.VATReportToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.VATReportToolStripMenuItem.Text = "6 - VAT Report"
        '
        'DVAT31VATReportToolStripMenuItem
        '
        Me.DVAT31VATReportToolStripMenuItem.Name = "DVAT31VATReportToolStripMenuItem"
        Me.DVAT31VATReportToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.DVAT31VATReportToolStripMenuItem.Text = "7 - DVAT 30 (VAT Report on Purchase)"
        '
        'ItemVsOutletIssueReportToolStripMenuItem
        '
        Me.ItemVsOutletIssueReportToolStripMenuItem.Name = "ItemVsOutletIssueReportToolStripMenuItem"
        Me.ItemVsOutletIssueReportToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.ItemVsOutletIssueReportToolStripMenuItem.Text = "8 - Item Vs Outlet Issue Report"
        '
        'PurchaseReportSupplierVatGroupingToolStripMenuItem
        '
        Me.PurchaseReportSupplierVatGroupingToolStripMenuItem.Name = "PurchaseReportSupplierVatGroupingToolStripMenuItem"
        Me.PurchaseReportSupplierVatGroupingToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.PurchaseReportSupplierVatGroupingToolStripMenuItem.Text = "9 - Purchase Report - Supplier && Vat Grouping"
        '
        'AOrderIndentingToolStripMenuItem
        '
        Me.AOrderIndentingToolStripMenuItem.Name = "AOrderIndentingToolStripMenuItem"
        Me.AOrderIndentingToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.AOrderIndentingToolStripMenuItem.Text = "A - Order Indenting"
        '
        'BToolStripMenuItem
        '
        Me.BToolStripMenuItem.Name = "BToolStripMenuItem"
        Me.BToolStripMenuItem.Size = New System.Drawing.Size(338, 22)
        Me.BToolStripMenuItem.Text = "B - Issue Report"
        '
        'MnFinAc
        '
        Me.MnFinAc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompanyCreateEditLogoToolStripMenuItem, Me.VoucherPostingToolStripMenuItem, Me.FinancialReportsToolStripMenuItem, Me.ContraEntryCheckingToolStripMenuItem, Me.MasterFilesUpdationsToolStripMenuItem, Me.OnAccountEntriesToolStripMenuItem, Me.SearchVouchersByNarrationAmountToolStripMenuItem, Me.BlockingOfFinancialYyearTransactionsToolStripMenuItem, Me.ALastPostedVoucjersToolStripMenuItem, Me.DToolStripMenuItem, Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem, Me.DBillsReceivableDueLetterPrintingToolStripMenuItem, Me.EBankAccountReconciliationToolStripMenuItem, Me.INEWSUBGLAccountsMenuToolStripMenuItem})
        Me.MnFinAc.Name = "MnFinAc"
        Me.MnFinAc.Size = New System.Drawing.Size(76, 19)
        Me.MnFinAc.Text = "&3-Fin.A/Cs"
        '
        'CompanyCreateEditLogoToolStripMenuItem
        '
        Me.CompanyCreateEditLogoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateNewCompanyToolStripMenuItem, Me.EditCompanyDetailsToolStripMenuItem, Me.ToolStripMenuItem10, Me.TAXNosUpdateToolStripMenuItem})
        Me.CompanyCreateEditLogoToolStripMenuItem.Image = CType(resources.GetObject("CompanyCreateEditLogoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CompanyCreateEditLogoToolStripMenuItem.Name = "CompanyCreateEditLogoToolStripMenuItem"
        Me.CompanyCreateEditLogoToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.CompanyCreateEditLogoToolStripMenuItem.Text = "1 - Company - Create/Edit/Logo"
        '
        'CreateNewCompanyToolStripMenuItem
        '
        Me.CreateNewCompanyToolStripMenuItem.Name = "CreateNewCompanyToolStripMenuItem"
        Me.CreateNewCompanyToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.CreateNewCompanyToolStripMenuItem.Text = "1 - Create New Company"
        '
        'EditCompanyDetailsToolStripMenuItem
        '
        Me.EditCompanyDetailsToolStripMenuItem.Name = "EditCompanyDetailsToolStripMenuItem"
        Me.EditCompanyDetailsToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.EditCompanyDetailsToolStripMenuItem.Text = "2 - Edit Company Details"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(212, 22)
        Me.ToolStripMenuItem10.Text = "3 -  Company Logo"
        '
        'VoucherPostingToolStripMenuItem
        '
        Me.VoucherPostingToolStripMenuItem.Image = CType(resources.GetObject("VoucherPostingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VoucherPostingToolStripMenuItem.Name = "VoucherPostingToolStripMenuItem"
        Me.VoucherPostingToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.VoucherPostingToolStripMenuItem.Text = "2 - Voucher Posting"
        '
        'FinancialReportsToolStripMenuItem
        '
        Me.FinancialReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LedgersToolStripMenuItem, Me.GLTxnMonthwiseToolStripMenuItem, Me.SundryDebtorsCollectiveDuesToolStripMenuItem, Me.CashBookToolStripMenuItem, Me.TrialBalanceToolStripMenuItem, Me.TrialBalanceDiffFormatToolStripMenuItem, Me.PettyCashToolStripMenuItem, Me.BalanceSheetToolStripMenuItem, Me.BankBalanceReportToolStripMenuItem, Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem, Me.BTadingProfitLossAccountToolStripMenuItem, Me.CBalanceSheetToolStripMenuItem, Me.FJournalVoucherContinuosPrintingWINToolStripMenuItem, Me.GLedgerOfAccountTotalNewFormatToolStripMenuItem, Me.HFundsFlowStatementToolStripMenuItem, Me.LoadFormFrmPLCashFlowToolStripMenuItem})
        Me.FinancialReportsToolStripMenuItem.Name = "FinancialReportsToolStripMenuItem"
        Me.FinancialReportsToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.FinancialReportsToolStripMenuItem.Text = "3 - Financial Reports"
        '
        'LedgersToolStripMenuItem
        '
        Me.LedgersToolStripMenuItem.Name = "LedgersToolStripMenuItem"
        Me.LedgersToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.LedgersToolStripMenuItem.Text = "1 - Ledgers"
        '
        'GLTxnMonthwiseToolStripMenuItem
        '
        Me.GLTxnMonthwiseToolStripMenuItem.Name = "GLTxnMonthwiseToolStripMenuItem"
        Me.GLTxnMonthwiseToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.GLTxnMonthwiseToolStripMenuItem.Text = "2 - GL Txn. Monthwise"
        '
        'SundryDebtorsCollectiveDuesToolStripMenuItem
        '
        Me.SundryDebtorsCollectiveDuesToolStripMenuItem.Name = "SundryDebtorsCollectiveDuesToolStripMenuItem"
        Me.SundryDebtorsCollectiveDuesToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.SundryDebtorsCollectiveDuesToolStripMenuItem.Text = "3 - Sundry Debtors - Collective Dues"
        '
        'CashBookToolStripMenuItem
        '
        Me.CashBookToolStripMenuItem.Name = "CashBookToolStripMenuItem"
        Me.CashBookToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.CashBookToolStripMenuItem.Text = "4 - Cash Book"
        '
        'TrialBalanceToolStripMenuItem
        '
        Me.TrialBalanceToolStripMenuItem.Name = "TrialBalanceToolStripMenuItem"
        Me.TrialBalanceToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.TrialBalanceToolStripMenuItem.Text = "5 - Trial Balance"
        '
        'TrialBalanceDiffFormatToolStripMenuItem
        '
        Me.TrialBalanceDiffFormatToolStripMenuItem.Name = "TrialBalanceDiffFormatToolStripMenuItem"
        Me.TrialBalanceDiffFormatToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.TrialBalanceDiffFormatToolStripMenuItem.Text = "6 - Trial Balance - Diff. Format"
        '
        'PettyCashToolStripMenuItem
        '
        Me.PettyCashToolStripMenuItem.Name = "PettyCashToolStripMenuItem"
        Me.PettyCashToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.PettyCashToolStripMenuItem.Text = "7 - Petty Cash"
        '
        'BalanceSheetToolStripMenuItem
        '
        Me.BalanceSheetToolStripMenuItem.Name = "BalanceSheetToolStripMenuItem"
        Me.BalanceSheetToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.BalanceSheetToolStripMenuItem.Text = "8 - Balance Sheet"
        '
        'BankBalanceReportToolStripMenuItem
        '
        Me.BankBalanceReportToolStripMenuItem.Name = "BankBalanceReportToolStripMenuItem"
        Me.BankBalanceReportToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.BankBalanceReportToolStripMenuItem.Text = "9 - Bank Balance Report"
        '
        'ABalanceInGLAccountsGroupWiseToolStripMenuItem
        '
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem.Name = "ABalanceInGLAccountsGroupWiseToolStripMenuItem"
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem.Text = "A - Balance in GL Accounts - Group Wise"
        '
        'BTadingProfitLossAccountToolStripMenuItem
        '
        Me.BTadingProfitLossAccountToolStripMenuItem.Name = "BTadingProfitLossAccountToolStripMenuItem"
        Me.BTadingProfitLossAccountToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.BTadingProfitLossAccountToolStripMenuItem.Text = "B - Tading/Profit-Loss Account"
        '
        'CBalanceSheetToolStripMenuItem
        '
        Me.CBalanceSheetToolStripMenuItem.Name = "CBalanceSheetToolStripMenuItem"
        Me.CBalanceSheetToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.CBalanceSheetToolStripMenuItem.Text = "C - Balance Sheet"
        '
        'FJournalVoucherContinuosPrintingWINToolStripMenuItem
        '
        Me.FJournalVoucherContinuosPrintingWINToolStripMenuItem.Name = "FJournalVoucherContinuosPrintingWINToolStripMenuItem"
        Me.FJournalVoucherContinuosPrintingWINToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.FJournalVoucherContinuosPrintingWINToolStripMenuItem.Text = "F - Journal/Voucher Continuos Printing (WIN)"
        '
        'GLedgerOfAccountTotalNewFormatToolStripMenuItem
        '
        Me.GLedgerOfAccountTotalNewFormatToolStripMenuItem.Name = "GLedgerOfAccountTotalNewFormatToolStripMenuItem"
        Me.GLedgerOfAccountTotalNewFormatToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.GLedgerOfAccountTotalNewFormatToolStripMenuItem.Text = "G - Ledger of Account - (Total - New Format)"
        '
        'HFundsFlowStatementToolStripMenuItem
        '
        Me.HFundsFlowStatementToolStripMenuItem.Name = "HFundsFlowStatementToolStripMenuItem"
        Me.HFundsFlowStatementToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.HFundsFlowStatementToolStripMenuItem.Text = "H - Cash Flow Statement"
        '
        'LoadFormFrmPLCashFlowToolStripMenuItem
        '
        Me.LoadFormFrmPLCashFlowToolStripMenuItem.Name = "LoadFormFrmPLCashFlowToolStripMenuItem"
        Me.LoadFormFrmPLCashFlowToolStripMenuItem.Size = New System.Drawing.Size(318, 22)
        Me.LoadFormFrmPLCashFlowToolStripMenuItem.Text = "I - Funds Flow Statement - PL Accounts"
        '
        'ContraEntryCheckingToolStripMenuItem
        '
        Me.ContraEntryCheckingToolStripMenuItem.Name = "ContraEntryCheckingToolStripMenuItem"
        Me.ContraEntryCheckingToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ContraEntryCheckingToolStripMenuItem.Text = "4 - Contra Entry Checking"
        '
        'MasterFilesUpdationsToolStripMenuItem
        '
        Me.MasterFilesUpdationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GLAccountOpeningEditingToolStripMenuItem, Me.NewGLGroupAdditionToolStripMenuItem, Me.ChartOfAccountsToolStripMenuItem, Me.EnteringOpeningBalanceFirstYearToolStripMenuItem, Me.LinkingAccountsForBalanceReportsToolStripMenuItem, Me.RewritingOfBooksOnErrorToolStripMenuItem, Me.DeletionOfUnusedGLAccountsToolStripMenuItem, Me.TransferOfEntiresFromOneAccountToOtherToolStripMenuItem, Me.DetachingFinancialYearsToolStripMenuItem, Me.APermissionForAllowingCheckoutOnGLAccountsToolStripMenuItem, Me.XSale1ToolStripMenuItem, Me.WSaleA2ToolStripMenuItem})
        Me.MasterFilesUpdationsToolStripMenuItem.Name = "MasterFilesUpdationsToolStripMenuItem"
        Me.MasterFilesUpdationsToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.MasterFilesUpdationsToolStripMenuItem.Text = "5 - Master Files Updations"
        '
        'GLAccountOpeningEditingToolStripMenuItem
        '
        Me.GLAccountOpeningEditingToolStripMenuItem.Name = "GLAccountOpeningEditingToolStripMenuItem"
        Me.GLAccountOpeningEditingToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.GLAccountOpeningEditingToolStripMenuItem.Text = "1 - GL Account Opening/ Editing"
        '
        'NewGLGroupAdditionToolStripMenuItem
        '
        Me.NewGLGroupAdditionToolStripMenuItem.Name = "NewGLGroupAdditionToolStripMenuItem"
        Me.NewGLGroupAdditionToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.NewGLGroupAdditionToolStripMenuItem.Text = "2 - New GL Group Addition"
        '
        'ChartOfAccountsToolStripMenuItem
        '
        Me.ChartOfAccountsToolStripMenuItem.Name = "ChartOfAccountsToolStripMenuItem"
        Me.ChartOfAccountsToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.ChartOfAccountsToolStripMenuItem.Text = "3 - Chart of Accounts"
        '
        'EnteringOpeningBalanceFirstYearToolStripMenuItem
        '
        Me.EnteringOpeningBalanceFirstYearToolStripMenuItem.Name = "EnteringOpeningBalanceFirstYearToolStripMenuItem"
        Me.EnteringOpeningBalanceFirstYearToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.EnteringOpeningBalanceFirstYearToolStripMenuItem.Text = "4 - Entering Opening Balance"
        '
        'LinkingAccountsForBalanceReportsToolStripMenuItem
        '
        Me.LinkingAccountsForBalanceReportsToolStripMenuItem.Name = "LinkingAccountsForBalanceReportsToolStripMenuItem"
        Me.LinkingAccountsForBalanceReportsToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.LinkingAccountsForBalanceReportsToolStripMenuItem.Text = "5 - Linking Accounts for Balance Reports"
        '
        'RewritingOfBooksOnErrorToolStripMenuItem
        '
        Me.RewritingOfBooksOnErrorToolStripMenuItem.Name = "RewritingOfBooksOnErrorToolStripMenuItem"
        Me.RewritingOfBooksOnErrorToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.RewritingOfBooksOnErrorToolStripMenuItem.Text = "6 - Rewriting of Books (On Error)"
        '
        'DeletionOfUnusedGLAccountsToolStripMenuItem
        '
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem.Name = "DeletionOfUnusedGLAccountsToolStripMenuItem"
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem.Text = "7 - Deletion of Unused GL Accounts"
        '
        'TransferOfEntiresFromOneAccountToOtherToolStripMenuItem
        '
        Me.TransferOfEntiresFromOneAccountToOtherToolStripMenuItem.Name = "TransferOfEntiresFromOneAccountToOtherToolStripMenuItem"
        Me.TransferOfEntiresFromOneAccountToOtherToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.TransferOfEntiresFromOneAccountToOtherToolStripMenuItem.Text = "8 - Transfer of Entires From One Account to Other"
        '
        'DetachingFinancialYearsToolStripMenuItem
        '
        Me.DetachingFinancialYearsToolStripMenuItem.Name = "DetachingFinancialYearsToolStripMenuItem"
        Me.DetachingFinancialYearsToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.DetachingFinancialYearsToolStripMenuItem.Text = "9 - Detaching Financial Years"
        '
        'APermissionForAllowingCheckoutOnGLAccountsToolStripMenuItem
        '
        Me.APermissionForAllowingCheckoutOnGLAccountsToolStripMenuItem.Name = "APermissionForAllowingCheckoutOnGLAccountsToolStripMenuItem"
        Me.APermissionForAllowingCheckoutOnGLAccountsToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.APermissionForAllowingCheckoutOnGLAccountsToolStripMenuItem.Text = "A - Permission for Allowing Checkout On GL Accounts"
        Me.APermissionForAllowingCheckoutOnGLAccountsToolStripMenuItem.Visible = False
        '
        'XSale1ToolStripMenuItem
        '
        Me.XSale1ToolStripMenuItem.Name = "XSale1ToolStripMenuItem"
        Me.XSale1ToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.XSale1ToolStripMenuItem.Text = "X - Sale A 1"
        Me.XSale1ToolStripMenuItem.Visible = False
        '
        'WSaleA2ToolStripMenuItem
        '
        Me.WSaleA2ToolStripMenuItem.Name = "WSaleA2ToolStripMenuItem"
        Me.WSaleA2ToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.WSaleA2ToolStripMenuItem.Text = "W - Sale A 2"
        Me.WSaleA2ToolStripMenuItem.Visible = False
        '
        'OnAccountEntriesToolStripMenuItem
        '
        Me.OnAccountEntriesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnAccountReceiptsToolStripMenuItem, Me.ToolStripMenuItem14, Me.OnACEntryReversalToolStripMenuItem, Me.OnACEntryRevivalToolStripMenuItem})
        Me.OnAccountEntriesToolStripMenuItem.Name = "OnAccountEntriesToolStripMenuItem"
        Me.OnAccountEntriesToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.OnAccountEntriesToolStripMenuItem.Text = "6 - On Account Entries"
        '
        'OnAccountReceiptsToolStripMenuItem
        '
        Me.OnAccountReceiptsToolStripMenuItem.Name = "OnAccountReceiptsToolStripMenuItem"
        Me.OnAccountReceiptsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.OnAccountReceiptsToolStripMenuItem.Text = "1 - On A/C Receipts"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(210, 22)
        Me.ToolStripMenuItem14.Text = "2 - On A/C Register"
        '
        'OnACEntryReversalToolStripMenuItem
        '
        Me.OnACEntryReversalToolStripMenuItem.Name = "OnACEntryReversalToolStripMenuItem"
        Me.OnACEntryReversalToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.OnACEntryReversalToolStripMenuItem.Text = "2 - On A/C Entry Reversal"
        Me.OnACEntryReversalToolStripMenuItem.Visible = False
        '
        'OnACEntryRevivalToolStripMenuItem
        '
        Me.OnACEntryRevivalToolStripMenuItem.Name = "OnACEntryRevivalToolStripMenuItem"
        Me.OnACEntryRevivalToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.OnACEntryRevivalToolStripMenuItem.Text = "3 - On A/C Entry Revival"
        Me.OnACEntryRevivalToolStripMenuItem.Visible = False
        '
        'SearchVouchersByNarrationAmountToolStripMenuItem
        '
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Name = "SearchVouchersByNarrationAmountToolStripMenuItem"
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Text = "7 - Search Vouchers By Narration/Amount"
        '
        'BlockingOfFinancialYyearTransactionsToolStripMenuItem
        '
        Me.BlockingOfFinancialYyearTransactionsToolStripMenuItem.Name = "BlockingOfFinancialYyearTransactionsToolStripMenuItem"
        Me.BlockingOfFinancialYyearTransactionsToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.BlockingOfFinancialYyearTransactionsToolStripMenuItem.Text = "8 - Blocking of Financial Year/Transactions"
        '
        'ALastPostedVoucjersToolStripMenuItem
        '
        Me.ALastPostedVoucjersToolStripMenuItem.Name = "ALastPostedVoucjersToolStripMenuItem"
        Me.ALastPostedVoucjersToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ALastPostedVoucjersToolStripMenuItem.Text = "A - View Vouchers (Daywise)"
        '
        'DToolStripMenuItem
        '
        Me.DToolStripMenuItem.Name = "DToolStripMenuItem"
        Me.DToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.DToolStripMenuItem.Text = "B - Age-Wise Analysis of Sundry Debtors"
        '
        'ECollectiveDuesOfSundryDebtorsToolStripMenuItem
        '
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Name = "ECollectiveDuesOfSundryDebtorsToolStripMenuItem"
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Text = "C - Collective Dues of Sundry Debtors"
        '
        'DBillsReceivableDueLetterPrintingToolStripMenuItem
        '
        Me.DBillsReceivableDueLetterPrintingToolStripMenuItem.Name = "DBillsReceivableDueLetterPrintingToolStripMenuItem"
        Me.DBillsReceivableDueLetterPrintingToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.DBillsReceivableDueLetterPrintingToolStripMenuItem.Text = "D - Bills Receivable Due-Letter Printing"
        '
        'EBankAccountReconciliationToolStripMenuItem
        '
        Me.EBankAccountReconciliationToolStripMenuItem.Name = "EBankAccountReconciliationToolStripMenuItem"
        Me.EBankAccountReconciliationToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.EBankAccountReconciliationToolStripMenuItem.Text = "E -  Bank Account Reconciliation"
        '
        'INEWSUBGLAccountsMenuToolStripMenuItem
        '
        Me.INEWSUBGLAccountsMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckSUBGLAccountOSEntriesToolStripMenuItem, Me.AutoReverseSUBGLOnAccountEntriesToolStripMenuItem, Me.SUBGLOnAccountEntriesRevivalToolStripMenuItem})
        Me.INEWSUBGLAccountsMenuToolStripMenuItem.Name = "INEWSUBGLAccountsMenuToolStripMenuItem"
        Me.INEWSUBGLAccountsMenuToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.INEWSUBGLAccountsMenuToolStripMenuItem.Text = "I - NEW SUB-GL Accounts Menu     "
        '
        'CheckSUBGLAccountOSEntriesToolStripMenuItem
        '
        Me.CheckSUBGLAccountOSEntriesToolStripMenuItem.Name = "CheckSUBGLAccountOSEntriesToolStripMenuItem"
        Me.CheckSUBGLAccountOSEntriesToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.CheckSUBGLAccountOSEntriesToolStripMenuItem.Text = "1. Check SUB-GL Account O/S Entries"
        '
        'AutoReverseSUBGLOnAccountEntriesToolStripMenuItem
        '
        Me.AutoReverseSUBGLOnAccountEntriesToolStripMenuItem.Name = "AutoReverseSUBGLOnAccountEntriesToolStripMenuItem"
        Me.AutoReverseSUBGLOnAccountEntriesToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.AutoReverseSUBGLOnAccountEntriesToolStripMenuItem.Text = "2. SUBGL On Account entries Reversal"
        '
        'SUBGLOnAccountEntriesRevivalToolStripMenuItem
        '
        Me.SUBGLOnAccountEntriesRevivalToolStripMenuItem.Name = "SUBGLOnAccountEntriesRevivalToolStripMenuItem"
        Me.SUBGLOnAccountEntriesRevivalToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.SUBGLOnAccountEntriesRevivalToolStripMenuItem.Text = "3. SUBGL On Account entries Revival"
        '
        'TSMPortFolio
        '
        Me.TSMPortFolio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateCompanyToolStripMenuItem, Me.EditCompanyDetailsToolStripMenuItem1, Me.CompanyLogoSettingToolStripMenuItem})
        Me.TSMPortFolio.Name = "TSMPortFolio"
        Me.TSMPortFolio.Size = New System.Drawing.Size(131, 19)
        Me.TSMPortFolio.Text = "&3-Company Portfolio"
        '
        'CreateCompanyToolStripMenuItem
        '
        Me.CreateCompanyToolStripMenuItem.Name = "CreateCompanyToolStripMenuItem"
        Me.CreateCompanyToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.CreateCompanyToolStripMenuItem.Text = "1 - Create Company"
        '
        'EditCompanyDetailsToolStripMenuItem1
        '
        Me.EditCompanyDetailsToolStripMenuItem1.Name = "EditCompanyDetailsToolStripMenuItem1"
        Me.EditCompanyDetailsToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.EditCompanyDetailsToolStripMenuItem1.Text = "2 - Edit Company Details"
        '
        'CompanyLogoSettingToolStripMenuItem
        '
        Me.CompanyLogoSettingToolStripMenuItem.Name = "CompanyLogoSettingToolStripMenuItem"
        Me.CompanyLogoSettingToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.CompanyLogoSettingToolStripMenuItem.Text = "3 - Company Logo Setting"
        '
        'MnAddIns
        '
        Me.MnAddIns.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RMSConfigurationToolStripMenuItem, Me.UserMaintanenceToolStripMenuItem, Me.GrantingPermissionsToolStripMenuItem, Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem, Me.TelephoneIndexToolStripMenuItem, Me.AddingMAchineToolStripMenuItem, Me.AccessLogAnalysisToolStripMenuItem, Me.AccessLogInitializerToolStripMenuItem, Me.ServiceARenumberingToolStripMenuItem, Me.ASetDMPPrintersToolStripMenuItem, Me.BServiceNumberMasterDataToolStripMenuItem, Me.CLoginStatusToolStripMenuItem, Me.DAllowedComputerListToolStripMenuItem, Me.ERawDataFromSQLTablesExportToExcelToolStripMenuItem, Me.FSMSTextEditingToolStripMenuItem, Me.GEMAilTextEditingToolStripMenuItem, Me.HGSTToolStripMenuItem})
        Me.MnAddIns.Name = "MnAddIns"
        Me.MnAddIns.Size = New System.Drawing.Size(72, 19)
        Me.MnAddIns.Text = "4-Add-Ins"
        '
        'RMSConfigurationToolStripMenuItem
        '
        Me.RMSConfigurationToolStripMenuItem.Name = "RMSConfigurationToolStripMenuItem"
        Me.RMSConfigurationToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.RMSConfigurationToolStripMenuItem.Text = "1 - RMS Configuration"
        '
        'UserMaintanenceToolStripMenuItem
        '
        Me.UserMaintanenceToolStripMenuItem.Name = "UserMaintanenceToolStripMenuItem"
        Me.UserMaintanenceToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.UserMaintanenceToolStripMenuItem.Text = "2 - User Maintanence"
        '
        'GrantingPermissionsToolStripMenuItem
        '
        Me.GrantingPermissionsToolStripMenuItem.Name = "GrantingPermissionsToolStripMenuItem"
        Me.GrantingPermissionsToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.GrantingPermissionsToolStripMenuItem.Text = "3 - Granting Permissions"
        '
        'SettingPermissibleDaysForVoucherPostingToolStripMenuItem
        '
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Name = "SettingPermissibleDaysForVoucherPostingToolStripMenuItem"
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Text = "4 - Setting Permissible Days for Voucher Posting"
        '
        'TelephoneIndexToolStripMenuItem
        '
        Me.TelephoneIndexToolStripMenuItem.Name = "TelephoneIndexToolStripMenuItem"
        Me.TelephoneIndexToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.TelephoneIndexToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.TelephoneIndexToolStripMenuItem.Text = "5 - Telephone Index"
        '
        'AddingMAchineToolStripMenuItem
        '
        Me.AddingMAchineToolStripMenuItem.Name = "AddingMAchineToolStripMenuItem"
        Me.AddingMAchineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.AddingMAchineToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.AddingMAchineToolStripMenuItem.Text = "6 - Adding Machine"
        '
        'AccessLogAnalysisToolStripMenuItem
        '
        Me.AccessLogAnalysisToolStripMenuItem.Name = "AccessLogAnalysisToolStripMenuItem"
        Me.AccessLogAnalysisToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.AccessLogAnalysisToolStripMenuItem.Text = "7 - Access Log Analysis"
        '
        'AccessLogInitializerToolStripMenuItem
        '
        Me.AccessLogInitializerToolStripMenuItem.Name = "AccessLogInitializerToolStripMenuItem"
        Me.AccessLogInitializerToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.AccessLogInitializerToolStripMenuItem.Text = "8 - Access Log Initializer"
        '
        'ServiceARenumberingToolStripMenuItem
        '
        Me.ServiceARenumberingToolStripMenuItem.Name = "ServiceARenumberingToolStripMenuItem"
        Me.ServiceARenumberingToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.ServiceARenumberingToolStripMenuItem.Text = "9 - Service 'A' Renumbering"
        '
        'ASetDMPPrintersToolStripMenuItem
        '
        Me.ASetDMPPrintersToolStripMenuItem.Name = "ASetDMPPrintersToolStripMenuItem"
        Me.ASetDMPPrintersToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.ASetDMPPrintersToolStripMenuItem.Text = "A - Set DMP Printers"
        '
        'BServiceNumberMasterDataToolStripMenuItem
        '
        Me.BServiceNumberMasterDataToolStripMenuItem.Name = "BServiceNumberMasterDataToolStripMenuItem"
        Me.BServiceNumberMasterDataToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.BServiceNumberMasterDataToolStripMenuItem.Text = "B - Service Number Master Data"
        '
        'CLoginStatusToolStripMenuItem
        '
        Me.CLoginStatusToolStripMenuItem.Name = "CLoginStatusToolStripMenuItem"
        Me.CLoginStatusToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.CLoginStatusToolStripMenuItem.Text = "C - Login Status"
        '
        'DAllowedComputerListToolStripMenuItem
        '
        Me.DAllowedComputerListToolStripMenuItem.Name = "DAllowedComputerListToolStripMenuItem"
        Me.DAllowedComputerListToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.DAllowedComputerListToolStripMenuItem.Text = "D - Allowed Computer List"
        '
        'ERawDataFromSQLTablesExportToExcelToolStripMenuItem
        '
        Me.ERawDataFromSQLTablesExportToExcelToolStripMenuItem.Name = "ERawDataFromSQLTablesExportToExcelToolStripMenuItem"
        Me.ERawDataFromSQLTablesExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.ERawDataFromSQLTablesExportToExcelToolStripMenuItem.Text = "E - Raw Data from SQL Tables - Export to Excel"
        '
        'FSMSTextEditingToolStripMenuItem
        '
        Me.FSMSTextEditingToolStripMenuItem.Name = "FSMSTextEditingToolStripMenuItem"
        Me.FSMSTextEditingToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.FSMSTextEditingToolStripMenuItem.Text = "F - SMS Text Editing"
        '
        'GEMAilTextEditingToolStripMenuItem
        '
        Me.GEMAilTextEditingToolStripMenuItem.Name = "GEMAilTextEditingToolStripMenuItem"
        Me.GEMAilTextEditingToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.GEMAilTextEditingToolStripMenuItem.Text = "G - EMail HTML Editing"
        '
        'HGSTToolStripMenuItem
        '
        Me.HGSTToolStripMenuItem.Name = "HGSTToolStripMenuItem"
        Me.HGSTToolStripMenuItem.Size = New System.Drawing.Size(339, 22)
        Me.HGSTToolStripMenuItem.Text = "H - GST  Report Generation"
        '
        'MnLogin
        '
        Me.MnLogin.Name = "MnLogin"
        Me.MnLogin.Size = New System.Drawing.Size(61, 19)
        Me.MnLogin.Text = "&5-Login"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(70, 19)
        Me.ToolStripMenuItem2.Text = "5-LogOut"
        Me.ToolStripMenuItem2.Visible = False
        '
        'mnExit
        '
        Me.mnExit.Name = "mnExit"
        Me.mnExit.Size = New System.Drawing.Size(49, 19)
        Me.mnExit.Text = "&6-Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(81, 19)
        Me.ToolStripMenuItem1.Text = "&7-Windows"
        '
        'ChangeDatabaseToolStripMenuItem
        '
        Me.ChangeDatabaseToolStripMenuItem.Name = "ChangeDatabaseToolStripMenuItem"
        Me.ChangeDatabaseToolStripMenuItem.Size = New System.Drawing.Size(137, 19)
        Me.ChangeDatabaseToolStripMenuItem.Text = "&8 - Change Database"
        '
        'MnBanquet
        '
        Me.MnBanquet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BookingForFunctionsToolStripMenuItem, Me.BanquetAdvanceRegisterToolStripMenuItem, Me.BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem, Me.ToolStripSeparator6, Me.BanquetMenuListMasterToolStripMenuItem, Me.BanquetHallMasterToolStripMenuItem, Me.BanquetMasterToolStripMenuItem, Me.ToolStripSeparator7, Me.BanquetBillAccpintSettingToolStripMenuItem, Me.BanquetTaxNumbersSettingToolStripMenuItem})
        Me.MnBanquet.Name = "MnBanquet"
        Me.MnBanquet.Size = New System.Drawing.Size(76, 19)
        Me.MnBanquet.Text = "&9-Banquet"
        '
        'BookingForFunctionsToolStripMenuItem
        '
        Me.BookingForFunctionsToolStripMenuItem.Name = "BookingForFunctionsToolStripMenuItem"
        Me.BookingForFunctionsToolStripMenuItem.Size = New System.Drawing.Size(409, 22)
        Me.BookingForFunctionsToolStripMenuItem.Text = "1 - Booking For Functions"
        '
        'BanquetAdvanceRegisterToolStripMenuItem
        '
        Me.BanquetAdvanceRegisterToolStripMenuItem.Name = "BanquetAdvanceRegisterToolStripMenuItem"
        Me.BanquetAdvanceRegisterToolStripMenuItem.Size = New System.Drawing.Size(409, 22)
        Me.BanquetAdvanceRegisterToolStripMenuItem.Text = "2 - Banquet Advance Register"
        '
        'BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem
        '
        Me.BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem.Name = "BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem"
        Me.BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem.Size = New System.Drawing.Size(409, 22)
        Me.BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem.Text = "3 - Banquet Register View (Advance Receive/Edit/Cancel Etc.)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(406, 6)
        '
        'BanquetMenuListMasterToolStripMenuItem
        '
        Me.BanquetMenuListMasterToolStripMenuItem.Name = "BanquetMenuListMasterToolStripMenuItem"
        Me.BanquetMenuListMasterToolStripMenuItem.Size = New System.Drawing.Size(409, 22)
        Me.BanquetMenuListMasterToolStripMenuItem.Text = "4 - Banquet Menu List - Master"
        '
        'BanquetHallMasterToolStripMenuItem
        '
        Me.BanquetHallMasterToolStripMenuItem.Name = "BanquetHallMasterToolStripMenuItem"
        Me.BanquetHallMasterToolStripMenuItem.Size = New System.Drawing.Size(409, 22)
        Me.BanquetHallMasterToolStripMenuItem.Text = "5 - Banquet Hall - Master"
        '
        'BanquetMasterToolStripMenuItem
        '
        Me.BanquetMasterToolStripMenuItem.Name = "BanquetMasterToolStripMenuItem"
        Me.BanquetMasterToolStripMenuItem.Size = New System.Drawing.Size(409, 22)
        Me.BanquetMasterToolStripMenuItem.Text = "6 - Banquet Master"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(406, 6)
        '
        'BanquetBillAccpintSettingToolStripMenuItem
        '
        Me.BanquetBillAccpintSettingToolStripMenuItem.Name = "BanquetBillAccpintSettingToolStripMenuItem"
        Me.BanquetBillAccpintSettingToolStripMenuItem.Size = New System.Drawing.Size(409, 22)
        Me.BanquetBillAccpintSettingToolStripMenuItem.Text = "7 - Banquet Bill - Account Setting"
        '
        'BanquetTaxNumbersSettingToolStripMenuItem
        '
        Me.BanquetTaxNumbersSettingToolStripMenuItem.Name = "BanquetTaxNumbersSettingToolStripMenuItem"
        Me.BanquetTaxNumbersSettingToolStripMenuItem.Size = New System.Drawing.Size(409, 22)
        Me.BanquetTaxNumbersSettingToolStripMenuItem.Text = "8 - Banquet - Tax Numbers Setting"
        '
        'AConnectionTimeoutSettingToolStripMenuItem
        '
        Me.AConnectionTimeoutSettingToolStripMenuItem.Name = "AConnectionTimeoutSettingToolStripMenuItem"
        Me.AConnectionTimeoutSettingToolStripMenuItem.Size = New System.Drawing.Size(123, 19)
        Me.AConnectionTimeoutSettingToolStripMenuItem.Text = "10-&Timeout Setting"
        '
        'TALLYToolStripMenuItem15
        '
        Me.TALLYToolStripMenuItem15.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMExportMasters, Me.TSMExportVouchers})
        Me.TALLYToolStripMenuItem15.Name = "TALLYToolStripMenuItem15"
        Me.TALLYToolStripMenuItem15.Size = New System.Drawing.Size(119, 19)
        Me.TALLYToolStripMenuItem15.Text = "11-E&xport to TALLY"
        '
        'TSMExportMasters
        '
        Me.TSMExportMasters.Name = "TSMExportMasters"
        Me.TSMExportMasters.Size = New System.Drawing.Size(162, 22)
        Me.TSMExportMasters.Text = "Export Master"
        '
        'TSMExportVouchers
        '
        Me.TSMExportVouchers.Name = "TSMExportVouchers"
        Me.TSMExportVouchers.Size = New System.Drawing.Size(162, 22)
        Me.TSMExportVouchers.Text = "Export Vouchers"
        '
        'ToolStrip
        '
        Me.ToolStrip.AutoSize = False
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBDirect, Me.TSBRunningOrder, Me.TSBRunningORderClose, Me.TSBRunningOrderSettlement, Me.TSBSalesReport, Me.TSCTouchME, Me.ToolStripSeparator1, Me.TSBTeldir, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton7, Me.TSBShiftF12, Me.ToolStripSeparator5, Me.ToolStripButton2, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton3, Me.ToolStripButton1, Me.ToolStripButton6, Me.ToolStripSeparator2, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton12, Me.tsbrewrite, Me.ToolStripButton13})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 42)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(1018, 29)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSBDirect
        '
        Me.TSBDirect.BackColor = System.Drawing.Color.MediumPurple
        Me.TSBDirect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBDirect.Image = CType(resources.GetObject("TSBDirect.Image"), System.Drawing.Image)
        Me.TSBDirect.ImageTransparentColor = System.Drawing.Color.MediumPurple
        Me.TSBDirect.Name = "TSBDirect"
        Me.TSBDirect.Size = New System.Drawing.Size(24, 26)
        Me.TSBDirect.Text = "Restaurant - Direct Billing"
        '
        'TSBRunningOrder
        '
        Me.TSBRunningOrder.BackColor = System.Drawing.Color.MediumPurple
        Me.TSBRunningOrder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBRunningOrder.Image = CType(resources.GetObject("TSBRunningOrder.Image"), System.Drawing.Image)
        Me.TSBRunningOrder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBRunningOrder.Name = "TSBRunningOrder"
        Me.TSBRunningOrder.Size = New System.Drawing.Size(24, 26)
        Me.TSBRunningOrder.Text = "Running Order KOT"
        '
        'TSBRunningORderClose
        '
        Me.TSBRunningORderClose.BackColor = System.Drawing.Color.MediumPurple
        Me.TSBRunningORderClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBRunningORderClose.Image = CType(resources.GetObject("TSBRunningORderClose.Image"), System.Drawing.Image)
        Me.TSBRunningORderClose.ImageTransparentColor = System.Drawing.Color.Black
        Me.TSBRunningORderClose.Name = "TSBRunningORderClose"
        Me.TSBRunningORderClose.Size = New System.Drawing.Size(24, 26)
        Me.TSBRunningORderClose.Text = "Running Order Billing"
        '
        'TSBRunningOrderSettlement
        '
        Me.TSBRunningOrderSettlement.BackColor = System.Drawing.Color.MediumPurple
        Me.TSBRunningOrderSettlement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBRunningOrderSettlement.Image = CType(resources.GetObject("TSBRunningOrderSettlement.Image"), System.Drawing.Image)
        Me.TSBRunningOrderSettlement.ImageTransparentColor = System.Drawing.Color.Black
        Me.TSBRunningOrderSettlement.Name = "TSBRunningOrderSettlement"
        Me.TSBRunningOrderSettlement.Size = New System.Drawing.Size(24, 26)
        Me.TSBRunningOrderSettlement.Text = "Running Order Settlement"
        '
        'TSBSalesReport
        '
        Me.TSBSalesReport.BackColor = System.Drawing.Color.MediumPurple
        Me.TSBSalesReport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBSalesReport.Image = CType(resources.GetObject("TSBSalesReport.Image"), System.Drawing.Image)
        Me.TSBSalesReport.ImageTransparentColor = System.Drawing.Color.Black
        Me.TSBSalesReport.Name = "TSBSalesReport"
        Me.TSBSalesReport.Size = New System.Drawing.Size(24, 26)
        Me.TSBSalesReport.Text = "Daily Sales Report  <F12>"
        '
        'TSCTouchME
        '
        Me.TSCTouchME.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSCTouchME.Image = CType(resources.GetObject("TSCTouchME.Image"), System.Drawing.Image)
        Me.TSCTouchME.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCTouchME.Name = "TSCTouchME"
        Me.TSCTouchME.Size = New System.Drawing.Size(24, 26)
        Me.TSCTouchME.Text = "Touch Screen Interface for Running Order For Tables"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(15, 37)
        '
        'TSBTeldir
        '
        Me.TSBTeldir.BackColor = System.Drawing.Color.Teal
        Me.TSBTeldir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBTeldir.Image = CType(resources.GetObject("TSBTeldir.Image"), System.Drawing.Image)
        Me.TSBTeldir.ImageTransparentColor = System.Drawing.Color.Black
        Me.TSBTeldir.Name = "TSBTeldir"
        Me.TSBTeldir.Size = New System.Drawing.Size(24, 26)
        Me.TSBTeldir.Text = "Telephone Index Book <F2>"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.BackColor = System.Drawing.Color.Teal
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton8.Text = "User Maintanence"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.BackColor = System.Drawing.Color.Teal
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton9.Text = "Granting Permission"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.BackColor = System.Drawing.Color.Teal
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton7.Text = "RMS Configuration"
        '
        'TSBShiftF12
        '
        Me.TSBShiftF12.BackColor = System.Drawing.Color.Teal
        Me.TSBShiftF12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBShiftF12.Image = CType(resources.GetObject("TSBShiftF12.Image"), System.Drawing.Image)
        Me.TSBShiftF12.ImageTransparentColor = System.Drawing.Color.Black
        Me.TSBShiftF12.Name = "TSBShiftF12"
        Me.TSBShiftF12.Size = New System.Drawing.Size(24, 26)
        Me.TSBShiftF12.Text = "Sundry Debtors - Collective Dues"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.AutoSize = False
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(15, 37)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.BackColor = System.Drawing.Color.Gold
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton2.Text = "Voucher Posting"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.BackColor = System.Drawing.Color.Gold
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton4.Text = "Ledgers"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.BackColor = System.Drawing.Color.Gold
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton5.Text = "Ledger - GLTXN"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.BackColor = System.Drawing.Color.Gold
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton3.Text = "Trial Balance"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Gold
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton1.Text = "On Account Receipt"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.BackColor = System.Drawing.Color.Gold
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton6.Text = "On Account Register"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AutoSize = False
        Me.ToolStripSeparator2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(15, 37)
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.BackColor = System.Drawing.Color.DarkRed
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton10.Text = "Store Issue"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.BackColor = System.Drawing.Color.DarkRed
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton11.Text = "Store Purchase"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.BackColor = System.Drawing.Color.DarkRed
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton12.Text = "Store-Stock"
        '
        'tsbrewrite
        '
        Me.tsbrewrite.BackColor = System.Drawing.Color.Brown
        Me.tsbrewrite.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbrewrite.Image = CType(resources.GetObject("tsbrewrite.Image"), System.Drawing.Image)
        Me.tsbrewrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbrewrite.Name = "tsbrewrite"
        Me.tsbrewrite.Size = New System.Drawing.Size(24, 26)
        Me.tsbrewrite.Text = "rewrite"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.BackColor = System.Drawing.Color.IndianRed
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(24, 26)
        Me.ToolStripButton13.Text = "ToolStripButton13"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSLServer, Me.TSSLDatabase, Me.TSSLVersion, Me.TSSLStatus, Me.TSSLDate, Me.TSSLTime, Me.TSSLNum, Me.TSSLINS, Me.TSSLCAPS, Me.TSSLIdleTime, Me.TSSL1, Me.TSSLImage})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 719)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip.Size = New System.Drawing.Size(1018, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'TSSLServer
        '
        Me.TSSLServer.BackColor = System.Drawing.Color.DarkRed
        Me.TSSLServer.ForeColor = System.Drawing.Color.White
        Me.TSSLServer.Name = "TSSLServer"
        Me.TSSLServer.Size = New System.Drawing.Size(39, 17)
        Me.TSSLServer.Text = "Server"
        '
        'TSSLDatabase
        '
        Me.TSSLDatabase.BackColor = System.Drawing.Color.ForestGreen
        Me.TSSLDatabase.ForeColor = System.Drawing.Color.White
        Me.TSSLDatabase.Name = "TSSLDatabase"
        Me.TSSLDatabase.Size = New System.Drawing.Size(55, 17)
        Me.TSSLDatabase.Text = "Database"
        '
        'TSSLVersion
        '
        Me.TSSLVersion.Name = "TSSLVersion"
        Me.TSSLVersion.Size = New System.Drawing.Size(45, 17)
        Me.TSSLVersion.Text = "Version"
        '
        'TSSLStatus
        '
        Me.TSSLStatus.Name = "TSSLStatus"
        Me.TSSLStatus.Size = New System.Drawing.Size(40, 17)
        Me.TSSLStatus.Text = "STatus"
        '
        'TSSLDate
        '
        Me.TSSLDate.Name = "TSSLDate"
        Me.TSSLDate.Size = New System.Drawing.Size(31, 17)
        Me.TSSLDate.Text = "Date"
        '
        'TSSLTime
        '
        Me.TSSLTime.Name = "TSSLTime"
        Me.TSSLTime.Size = New System.Drawing.Size(33, 17)
        Me.TSSLTime.Text = "Time"
        '
        'TSSLNum
        '
        Me.TSSLNum.Name = "TSSLNum"
        Me.TSSLNum.Size = New System.Drawing.Size(34, 17)
        Me.TSSLNum.Text = "Num"
        '
        'TSSLINS
        '
        Me.TSSLINS.Name = "TSSLINS"
        Me.TSSLINS.Size = New System.Drawing.Size(22, 17)
        Me.TSSLINS.Text = "Ins"
        '
        'TSSLCAPS
        '
        Me.TSSLCAPS.Name = "TSSLCAPS"
        Me.TSSLCAPS.Size = New System.Drawing.Size(36, 17)
        Me.TSSLCAPS.Text = "CAPS"
        '
        'TSSLIdleTime
        '
        Me.TSSLIdleTime.Name = "TSSLIdleTime"
        Me.TSSLIdleTime.Size = New System.Drawing.Size(56, 17)
        Me.TSSLIdleTime.Text = "IDle Time"
        '
        'TSSL1
        '
        Me.TSSL1.AutoSize = False
        Me.TSSL1.Name = "TSSL1"
        Me.TSSL1.Size = New System.Drawing.Size(593, 17)
        Me.TSSL1.Spring = True
        Me.TSSL1.Text = "ToolStripStatusLabel1"
        '
        'TSSLImage
        '
        Me.TSSLImage.AutoSize = False
        Me.TSSLImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSSLImage.Name = "TSSLImage"
        Me.TSSLImage.Size = New System.Drawing.Size(17, 17)
        Me.TSSLImage.Text = "TSSLImage"
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HidepowerrmsToolStripMenuItem, Me.ResumepowerrmsToolStripMenuItem, Me.ExitpowerrmsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(177, 70)
        '
        'HidepowerrmsToolStripMenuItem
        '
        Me.HidepowerrmsToolStripMenuItem.Name = "HidepowerrmsToolStripMenuItem"
        Me.HidepowerrmsToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.HidepowerrmsToolStripMenuItem.Text = "Hide PowerRMS"
        '
        'ResumepowerrmsToolStripMenuItem
        '
        Me.ResumepowerrmsToolStripMenuItem.Name = "ResumepowerrmsToolStripMenuItem"
        Me.ResumepowerrmsToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ResumepowerrmsToolStripMenuItem.Text = "Resume PowerRMS"
        '
        'ExitpowerrmsToolStripMenuItem
        '
        Me.ExitpowerrmsToolStripMenuItem.Name = "ExitpowerrmsToolStripMenuItem"
        Me.ExitpowerrmsToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ExitpowerrmsToolStripMenuItem.Text = "Exit PowerRMS"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "powerrms.net"
        Me.NotifyIcon1.Visible = True
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        '
        'TAXNosUpdateToolStripMenuItem
        '
        Me.TAXNosUpdateToolStripMenuItem.Name = "TAXNosUpdateToolStripMenuItem"
        Me.TAXNosUpdateToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.TAXNosUpdateToolStripMenuItem.Text = "4. - TAX Nos Update"
        '
        'RMSMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1018, 741)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "RMSMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PowerRMS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
