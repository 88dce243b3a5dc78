Partial Class HMSMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HMSMain))
        Me.PD1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.HotelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinACsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddInsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TravelDeskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanquetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HKeepingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeDatanaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBRegisterBrowsing = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.TSBOccupancyChart = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.OccupancyChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMDirectBilling = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestaurantSalesDailyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelephoneIndexBookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TSBUsers = New System.Windows.Forms.ToolStripButton()
        Me.TSBSalesF12 = New System.Windows.Forms.ToolStripButton()
        Me.TSBVPost = New System.Windows.Forms.ToolStripButton()
        Me.TSBTeledir = New System.Windows.Forms.ToolStripButton()
        Me.TSBLedger = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.HotelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServicesAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnFA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LTMastersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LTTableMasterCreationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LtOnTariffSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReleasingDeadLockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoomTypesSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoomMasterUpdationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoomStructureEditCreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButtonReservation = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ReservationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservationsRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBHMSConfoguration = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.TSBGrandPermission = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ClientCompanyProfileNewEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestInformatimonsSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevenueReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillPrintingMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreeFoodCouponsIssueDuplicateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestInformationsPrintingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommisionPaidToTATaxiAutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChannelMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpectedArrivalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservationAdvanceRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServicesBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnAddChannel2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnTD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnStores = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnBanquet = New System.Windows.Forms.ToolStripMenuItem()
        Me.HKeepingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashBoxToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeDataBaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestInformationWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestDatabaseMainatenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillsConsolidatedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AverageRentAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoomOccupancyRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FORM2ForLuxuryTaxDepartmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MISReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevenueReports2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestVisitStatisticsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClientCompanyBisunessAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BussinessTodayDiffFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReservationAvailabilityStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillingDirectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillingForFlexiRateItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunningOrdersTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunningOrderMultiOutletToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HappyHouseDiscountSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChannelReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutletPermissionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuListMaintanenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecipeMaintanenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WaiterListAddDeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablesAdditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesTaxReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KOTWiseCheckingOfBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DailySlaesReportOutletwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReportCategorywiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReportConsolidatedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSalesReportTimewiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DSalesReportComplementaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ESalesReportWaiterwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FSalesReportDaywiseWithTaxDiscountDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GSalesReportDoorDeliveryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuListPrintingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailsOfTheResidentGuestsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HappyHourSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyCreateEditLogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoucherPostingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinancialReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LedgersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLTxnMonthwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnSundryDebtorsCollectiveDues = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnCashBook = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrialBalanceDiffFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnTBDiff = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnPettyCash = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankBalanceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BTradingProfitLossAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CBalanceSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FJournalVoucherContinuousPrintingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLedgerOfAccountsTotalNewFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContraEntryCheckingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterFilesUpdationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnAccountEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchVouchersByNarrationAmountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMServiceBBilling = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMServiceBSelesReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMServiceBSalesReport4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMServiceBSalesReport5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateEditMenuItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuListPrintingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCompanyDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyLogoSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLAccountOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSalesReportDoorDeilveryAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MizaStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HCashFlowStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGLGroupAddtionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartOfAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnteringOpeningBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkingAccountsForBalanceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RewritingOfBooksOnErrorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetachingFinancialYearsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMOnAcReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMOnACRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMOnAcReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMOnAcRevive = New System.Windows.Forms.ToolStripMenuItem()
        Me.DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBKitchen = New System.Windows.Forms.ToolStripDropDownButton()
        Me.FlexiRateBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunningOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMRunningOrderBill = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunningOrderSettlementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HappyHoursSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnEPBX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBRunningOrder = New System.Windows.Forms.ToolStripButton()
        Me.TSBRunningBill = New System.Windows.Forms.ToolStripButton()
        Me.TSBRunningOrderSettlement = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.TSSLDatabase = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLNum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLINS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLCAPS = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLIdleTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HideDalvaRenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumeDalvaRenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitDalvaRenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceTaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreItemsIssueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreItemsPurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseIssueChalanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoresBasicSetupOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGroupDepartmentForStoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockItemMasterTableUpdationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectingStoresItemsToOutletItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuppliersAccountMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableDisableOrderIndentingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RewriteStockRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DirectAdjustmentOfStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsStoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseIssueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuppliersDueListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportOnPurchaseItemwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportOnPurxhaseIssueDepartmentWiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VATReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DVAT31VARReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemVsOutletIssueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBGLTxn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.TTChalanOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TicketingChalanOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceTaxToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportOnTravelAgentWiseChalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TravelDeskNewChannelOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TTRateListMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBSundryDR = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMPortFolio = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCompanyDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyLogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateCompanyLogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnAcREGTSB = New System.Windows.Forms.ToolStripButton()
        Me.ServiceTaxMasterTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.RentMasterMaintanenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RentTypeTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RentPeriodTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBGuestDues = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanquetAdvanceRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanquetHallMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanquetMAsterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashBoxPostingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashBoxReviewPrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZMnCashBills = New System.Windows.Forms.ToolStripMenuItem()
        Me.ARegisterBrowsing2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BOccupancyChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CRegisterBrowsingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarketingManagerMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.TSBCashBook = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.BanquetBillAccountsSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfileNewEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FoodDiscountEditAddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseReportSupplierVatGroupingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AOrderIndentingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateNewRoomRentAccountAsPerLTRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComplaintsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComplaintRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EPBXCallDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EPBXStatusReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSSHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSSAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSSUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBTouchScreen = New System.Windows.Forms.ToolStripButton()
        Me.TestToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBResStatus = New System.Windows.Forms.ToolStripButton()
        Me.EBankAccountReconciliationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AFORM2LTRatewiseUpdatedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.TSBTally = New System.Windows.Forms.ToolStripButton()
        Me.TSBRewrite = New System.Windows.Forms.ToolStripButton()
        Me.BanquetTaxNumbersSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YCashBills2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XSale1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WSaleA2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvanceRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutstandingAdvanceEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSSL1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BIssueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZCashSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSISubGroupingPL = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.TSSLImage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.VBils3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSFF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EDVAT30ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ICashFlowStatementPLAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCouponAccountMaintananceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewAccountOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditClientDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatePrePaidCouponDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostPaidCouponAccountReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrePaidCouponAccountReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ABanquetServiceTaxMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BBanquetVATMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CBanquetSalesReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoucherPostingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PettyCashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OccupancyChartToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AChannelManagerConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BChannelManagerInventoryUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CChannelManagerRateUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TLSPettyCash = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestRegisterInitializationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPowerBrain = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMRenewLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMRegdEmail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeDatabaseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForBlockConflictsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceTaxMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ChannelManagerInventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CRSInventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChannelManagerRatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CRSRatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DChannelManagerStockStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EChannelManagerStockSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestBreakupReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FSafeLockSerialNumberSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSSLServerName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSBBrowse = New System.Windows.Forms.ToolStripButton()
        Me.TSBOccupancy = New System.Windows.Forms.ToolStripButton()
        Me.DNationalityMasterUpdationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GChannelManagerStopInventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ECelebrationsTicketManagementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateFunctionMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DPOSBillPrintingContinuousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectionTimeoutSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GB2BAccountsReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddInsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HMSConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserMaintanenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrantingPermissionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelephoneIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddingMachineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccessLogAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccessLogInitializerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceARenumberingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ASetDMPPrinterForReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BSMSMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMSReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMSSchedulingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMSReportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CServiceNumberMasterDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DLoginStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EAllowedComputersDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FExportAnyTableContentToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GSMSTextEditingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HEMailTemplateFilesEditingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IUploadImageForEMailPagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBScannerTest = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlockRoomsForOurWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.JPettyCashConsolidatedReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTAXLinesforBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JGSTReprotGenerationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTaxLinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerMBR = New System.Windows.Forms.Timer(Me.components)
        Me.EditStoreGSTAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CGSTReportOnPurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoShowChargesReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSSLStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RoomSectionManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoomSectionManagerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoomSectionMAsterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RoomSectionUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AReservatrionFromXMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSSLMBRPrinter = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CheckStorePrimaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FSalesReportClassifiedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuestsViewMultipleVisistsOfFITsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarsMasterOWNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DriversMasterOWNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UBills4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToTallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMastersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportVouchersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGroupSundryDebtorBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServerConnectionDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupLinkerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupCollectiveDuesReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceBBillPrintingContinuousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FGuestDuesNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GOTACommissionReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommissionReportSelectedPeriodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HGSTR2ITCCreditsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITDSReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.INEWSUBGLAccountsMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckSUBGLAccountOSEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoReverseSUBGLOnAccountEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SUBGLOnAccountEntriesRevivalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillListWithNARRATIONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JSUBGLAccountOutstandingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCollectionReportMIS2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JOutstandingTDSInputGSTReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitializeCASHBOXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreatePurchaseOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseOrderDisplayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KGSTCheckReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResAvenueRAteTablesIDCreationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResAvenueRateUpdationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OTAGLAccountSettingforRESAvenue = New System.Windows.Forms.ToolStripMenuItem()
        Me.HSAACReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EBanquetCompanyNameAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LEinvoiceHeaderEditingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MCancelEInvoiceForCOUTBillsOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceCItemsAddEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceCEnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AServiceCBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MSHSNReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.OGSTAddonReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PWhatsappMessageReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthwiseReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IGuestRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KEditGLNsmesBulkEditMivivioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMJalleLin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HotelToolStripMenuItem1, Me.ServicesAToolStripMenuItem, Me.ServicesBToolStripMenuItem, Me.MnFA, Me.TSMPortFolio, Me.MnStores, Me.MnTD, Me.MnBanquet, Me.HKeepingToolStripMenuItem1, Me.MnEPBX, Me.AddInsToolStripMenuItem2, Me.MnLogin, Me.CashBoxToolStripMenuItem1, Me.WindowsToolStripMenuItem, Me.ChangeDataBaseToolStripMenuItem, Me.TSHelp, Me.ExitToolStripMenuItem1})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsToolStripMenuItem
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip"
        '
        'HotelToolStripMenuItem1
        '
        Me.HotelToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OccupancyChartToolStripMenuItem1, Me.ARegisterBrowsing2ToolStripMenuItem, Me.BOccupancyChartToolStripMenuItem, Me.CRegisterBrowsingToolStripMenuItem, Me.ToolStripSeparator1, Me.ExpectedArrivalsToolStripMenuItem, Me.ReservationAdvanceRegisterToolStripMenuItem, Me.ReservationAvailabilityStatusToolStripMenuItem, Me.AReservatrionFromXMLToolStripMenuItem, Me.NoShowChargesReportToolStripMenuItem, Me.BlockRoomsForOurWebsiteToolStripMenuItem, Me.CheckForBlockConflictsToolStripMenuItem, Me.ToolStripMenuItem1, Me.AdvanceRegisterToolStripMenuItem, Me.OutstandingAdvanceEntriesToolStripMenuItem, Me.BillPrintingMenuToolStripMenuItem, Me.UBills4ToolStripMenuItem, Me.FreeFoodCouponsIssueDuplicateToolStripMenuItem, Me.GuestInformatimonsSettingsToolStripMenuItem, Me.ClientCompanyProfileNewEditToolStripMenuItem, Me.RevenueReportsToolStripMenuItem, Me.LTMastersToolStripMenuItem, Me.RentMasterMaintanenceToolStripMenuItem, Me.RoomSectionManagerToolStripMenuItem, Me.ReleasingDeadLockToolStripMenuItem, Me.RoomTypesSettingToolStripMenuItem, Me.RoomMasterUpdationToolStripMenuItem, Me.RoomStructureEditCreateToolStripMenuItem, Me.ToolStripMenuItem19, Me.ToolStripMenuItem21, Me.ComplaintsToolStripMenuItem, Me.CommisionPaidToTATaxiAutoToolStripMenuItem, Me.FSafeLockSerialNumberSettingToolStripMenuItem, Me.ECelebrationsTicketManagementToolStripMenuItem, Me.GuestRegisterInitializationToolStripMenuItem})
        Me.HotelToolStripMenuItem1.Name = "HotelToolStripMenuItem1"
        Me.HotelToolStripMenuItem1.Text = "&1-Hotel"
        '
        'OccupancyChartToolStripMenuItem1
        '
        Me.OccupancyChartToolStripMenuItem1.Name = "OccupancyChartToolStripMenuItem1"
        Me.OccupancyChartToolStripMenuItem1.Text = "Occupancy Chart"
        '
        'ARegisterBrowsing2ToolStripMenuItem
        '
        Me.ARegisterBrowsing2ToolStripMenuItem.Name = "ARegisterBrowsing2ToolStripMenuItem"
        Me.ARegisterBrowsing2ToolStripMenuItem.Text = "A - Register Browsing 2"
        '
        'BOccupancyChartToolStripMenuItem
        '
        Me.BOccupancyChartToolStripMenuItem.Name = "BOccupancyChartToolStripMenuItem"
        Me.BOccupancyChartToolStripMenuItem.Text = "B - Occupancy Chart"
        '
        'CRegisterBrowsingToolStripMenuItem
        '
        Me.CRegisterBrowsingToolStripMenuItem.Name = "CRegisterBrowsingToolStripMenuItem"
        Me.CRegisterBrowsingToolStripMenuItem.Text = "C - Register Browsing"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ExpectedArrivalsToolStripMenuItem
        '
        Me.ExpectedArrivalsToolStripMenuItem.Name = "ExpectedArrivalsToolStripMenuItem"
        Me.ExpectedArrivalsToolStripMenuItem.Text = "Expected Arrivals"
        '
        'ReservationAdvanceRegisterToolStripMenuItem
        '
        Me.ReservationAdvanceRegisterToolStripMenuItem.Name = "ReservationAdvanceRegisterToolStripMenuItem"
        Me.ReservationAdvanceRegisterToolStripMenuItem.Text = "Reservation Advance Register"
        '
        'ReservationAvailabilityStatusToolStripMenuItem
        '
        Me.ReservationAvailabilityStatusToolStripMenuItem.Name = "ReservationAvailabilityStatusToolStripMenuItem"
        Me.ReservationAvailabilityStatusToolStripMenuItem.Text = "Reservation Availability Status"
        '
        'AReservatrionFromXMLToolStripMenuItem
        '
        Me.AReservatrionFromXMLToolStripMenuItem.Name = "AReservatrionFromXMLToolStripMenuItem"
        Me.AReservatrionFromXMLToolStripMenuItem.Text = "A - Reservatrion From XML"
        '
        'NoShowChargesReportToolStripMenuItem
        '
        Me.NoShowChargesReportToolStripMenuItem.Name = "NoShowChargesReportToolStripMenuItem"
        Me.NoShowChargesReportToolStripMenuItem.Text = "No Show Charges Report"
        '
        'BlockRoomsForOurWebsiteToolStripMenuItem
        '
        Me.BlockRoomsForOurWebsiteToolStripMenuItem.Name = "BlockRoomsForOurWebsiteToolStripMenuItem"
        Me.BlockRoomsForOurWebsiteToolStripMenuItem.Text = "Block Rooms For Our Website"
        '
        'CheckForBlockConflictsToolStripMenuItem
        '
        Me.CheckForBlockConflictsToolStripMenuItem.Name = "CheckForBlockConflictsToolStripMenuItem"
        Me.CheckForBlockConflictsToolStripMenuItem.Text = "Check For Block Conflicts"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Advance Register"
        '
        'AdvanceRegisterToolStripMenuItem
        '
        Me.AdvanceRegisterToolStripMenuItem.Name = "AdvanceRegisterToolStripMenuItem"
        Me.AdvanceRegisterToolStripMenuItem.Text = "Advance Register"
        '
        'OutstandingAdvanceEntriesToolStripMenuItem
        '
        Me.OutstandingAdvanceEntriesToolStripMenuItem.Name = "OutstandingAdvanceEntriesToolStripMenuItem"
        Me.OutstandingAdvanceEntriesToolStripMenuItem.Text = "Outstanding Advance Entries"
        '
        'BillPrintingMenuToolStripMenuItem
        '
        Me.BillPrintingMenuToolStripMenuItem.Name = "BillPrintingMenuToolStripMenuItem"
        Me.BillPrintingMenuToolStripMenuItem.Text = "Bill Printing Menu"
        '
        'UBills4ToolStripMenuItem
        '
        Me.UBills4ToolStripMenuItem.Name = "UBills4ToolStripMenuItem"
        Me.UBills4ToolStripMenuItem.Text = "U - Bills 4"
        '
        'FreeFoodCouponsIssueDuplicateToolStripMenuItem
        '
        Me.FreeFoodCouponsIssueDuplicateToolStripMenuItem.Name = "FreeFoodCouponsIssueDuplicateToolStripMenuItem"
        Me.FreeFoodCouponsIssueDuplicateToolStripMenuItem.Text = "Free Food Coupons Issue Duplicate"
        '
        'GuestInformatimonsSettingsToolStripMenuItem
        '
        Me.GuestInformatimonsSettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuestInformationWindowToolStripMenuItem, Me.ToolStripMenuItem2, Me.GuestDatabaseMainatenanceToolStripMenuItem, Me.GuestInformationsPrintingToolStripMenuItem, Me.DetailsOfTheResidentGuestsToolStripMenuItem, Me.GuestsViewMultipleVisistsOfFITsToolStripMenuItem, Me.GuestBreakupReportsToolStripMenuItem, Me.DNationalityMasterUpdationToolStripMenuItem})
        Me.GuestInformatimonsSettingsToolStripMenuItem.Name = "GuestInformatimonsSettingsToolStripMenuItem"
        Me.GuestInformatimonsSettingsToolStripMenuItem.Text = "Guest Informatimons Settings"
        '
        'GuestInformationWindowToolStripMenuItem
        '
        Me.GuestInformationWindowToolStripMenuItem.Name = "GuestInformationWindowToolStripMenuItem"
        Me.GuestInformationWindowToolStripMenuItem.Text = "Guest Information Window"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Guest Information Settings"
        '
        'GuestDatabaseMainatenanceToolStripMenuItem
        '
        Me.GuestDatabaseMainatenanceToolStripMenuItem.Name = "GuestDatabaseMainatenanceToolStripMenuItem"
        Me.GuestDatabaseMainatenanceToolStripMenuItem.Text = "Guest Database Mainatenance"
        '
        'GuestInformationsPrintingToolStripMenuItem
        '
        Me.GuestInformationsPrintingToolStripMenuItem.Name = "GuestInformationsPrintingToolStripMenuItem"
        Me.GuestInformationsPrintingToolStripMenuItem.Text = "Guest Informations Printing"
        '
        'DetailsOfTheResidentGuestsToolStripMenuItem
        '
        Me.DetailsOfTheResidentGuestsToolStripMenuItem.Name = "DetailsOfTheResidentGuestsToolStripMenuItem"
        Me.DetailsOfTheResidentGuestsToolStripMenuItem.Text = "Details Of The Resident Guests"
        '
        'GuestsViewMultipleVisistsOfFITsToolStripMenuItem
        '
        Me.GuestsViewMultipleVisistsOfFITsToolStripMenuItem.Name = "GuestsViewMultipleVisistsOfFITsToolStripMenuItem"
        Me.GuestsViewMultipleVisistsOfFITsToolStripMenuItem.Text = "Guests - View Multiple Visits of FITs"
        '
        'GuestBreakupReportsToolStripMenuItem
        '
        Me.GuestBreakupReportsToolStripMenuItem.Name = "GuestBreakupReportsToolStripMenuItem"
        Me.GuestBreakupReportsToolStripMenuItem.Text = "Guest Breakup Reports"
        '
        'DNationalityMasterUpdationToolStripMenuItem
        '
        Me.DNationalityMasterUpdationToolStripMenuItem.Name = "DNationalityMasterUpdationToolStripMenuItem"
        Me.DNationalityMasterUpdationToolStripMenuItem.Text = "D - Nationality Master Updation"
        '
        'ClientCompanyProfileNewEditToolStripMenuItem
        '
        Me.ClientCompanyProfileNewEditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfileNewEditToolStripMenuItem, Me.FoodDiscountEditAddToolStripMenuItem, Me.MarketingManagerMasterToolStripMenuItem})
        Me.ClientCompanyProfileNewEditToolStripMenuItem.Name = "ClientCompanyProfileNewEditToolStripMenuItem"
        Me.ClientCompanyProfileNewEditToolStripMenuItem.Text = "Client Company Profile New Edit"
        '
        'ProfileNewEditToolStripMenuItem
        '
        Me.ProfileNewEditToolStripMenuItem.Name = "ProfileNewEditToolStripMenuItem"
        Me.ProfileNewEditToolStripMenuItem.Text = "Profile New Edit"
        '
        'FoodDiscountEditAddToolStripMenuItem
        '
        Me.FoodDiscountEditAddToolStripMenuItem.Name = "FoodDiscountEditAddToolStripMenuItem"
        Me.FoodDiscountEditAddToolStripMenuItem.Text = "Food Discount Edit Add"
        '
        'MarketingManagerMasterToolStripMenuItem
        '
        Me.MarketingManagerMasterToolStripMenuItem.Name = "MarketingManagerMasterToolStripMenuItem"
        Me.MarketingManagerMasterToolStripMenuItem.Text = "Marketing Manager Master"
        '
        'RevenueReportsToolStripMenuItem
        '
        Me.RevenueReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BillsConsolidatedToolStripMenuItem, Me.AverageRentAnalysisToolStripMenuItem, Me.RoomOccupancyRateToolStripMenuItem, Me.FORM2ForLuxuryTaxDepartmentToolStripMenuItem, Me.AFORM2LTRatewiseUpdatedToolStripMenuItem, Me.MISReportsToolStripMenuItem, Me.BCollectionReportMIS2ToolStripMenuItem, Me.RevenueReports2ToolStripMenuItem, Me.GuestVisitStatisticsToolStripMenuItem, Me.ClientCompanyBisunessAnalysisToolStripMenuItem, Me.BussinessTodayDiffFormatToolStripMenuItem, Me.FGuestDuesNewToolStripMenuItem, Me.GOTACommissionReportsToolStripMenuItem, Me.HGSTR2ITCCreditsToolStripMenuItem, Me.IGuestRegisterToolStripMenuItem, Me.ITDSReportToolStripMenuItem, Me.JGSTReprotGenerationToolStripMenuItem, Me.JOutstandingTDSInputGSTReportsToolStripMenuItem, Me.KGSTCheckReportToolStripMenuItem, Me.GB2BAccountsReportToolStripMenuItem, Me.HSAACReportToolStripMenuItem, Me.MSHSNReport, Me.OGSTAddonReportToolStripMenuItem, Me.PWhatsappMessageReportsToolStripMenuItem, Me.LEinvoiceHeaderEditingToolStripMenuItem, Me.MCancelEInvoiceForCOUTBillsOnlyToolStripMenuItem})
        Me.RevenueReportsToolStripMenuItem.Name = "RevenueReportsToolStripMenuItem"
        Me.RevenueReportsToolStripMenuItem.Text = "Revenue Reports"
        '
        'BillsConsolidatedToolStripMenuItem
        '
        Me.BillsConsolidatedToolStripMenuItem.Name = "BillsConsolidatedToolStripMenuItem"
        Me.BillsConsolidatedToolStripMenuItem.Text = "Bills Consolidated"
        '
        'AverageRentAnalysisToolStripMenuItem
        '
        Me.AverageRentAnalysisToolStripMenuItem.Name = "AverageRentAnalysisToolStripMenuItem"
        Me.AverageRentAnalysisToolStripMenuItem.Text = "Average Rent Analysis"
        '
        'RoomOccupancyRateToolStripMenuItem
        '
        Me.RoomOccupancyRateToolStripMenuItem.Name = "RoomOccupancyRateToolStripMenuItem"
        Me.RoomOccupancyRateToolStripMenuItem.Text = "Room Occupancy Rate"
        '
        'FORM2ForLuxuryTaxDepartmentToolStripMenuItem
        '
        Me.FORM2ForLuxuryTaxDepartmentToolStripMenuItem.Name = "FORM2ForLuxuryTaxDepartmentToolStripMenuItem"
        Me.FORM2ForLuxuryTaxDepartmentToolStripMenuItem.Text = "FORM 2 for Luxury Tax Department"
        '
        'AFORM2LTRatewiseUpdatedToolStripMenuItem
        '
        Me.AFORM2LTRatewiseUpdatedToolStripMenuItem.Name = "AFORM2LTRatewiseUpdatedToolStripMenuItem"
        Me.AFORM2LTRatewiseUpdatedToolStripMenuItem.Text = "A - FORM 2 LT Ratewise (Updated)"
        '
        'MISReportsToolStripMenuItem
        '
        Me.MISReportsToolStripMenuItem.Name = "MISReportsToolStripMenuItem"
        Me.MISReportsToolStripMenuItem.Text = "MIS Reports"
        '
        'BCollectionReportMIS2ToolStripMenuItem
        '
        Me.BCollectionReportMIS2ToolStripMenuItem.Name = "BCollectionReportMIS2ToolStripMenuItem"
        Me.BCollectionReportMIS2ToolStripMenuItem.Text = "B - Collection Report MIS2"
        '
        'RevenueReports2ToolStripMenuItem
        '
        Me.RevenueReports2ToolStripMenuItem.Name = "RevenueReports2ToolStripMenuItem"
        Me.RevenueReports2ToolStripMenuItem.Text = "Revenue Reports 2"
        '
        'GuestVisitStatisticsToolStripMenuItem
        '
        Me.GuestVisitStatisticsToolStripMenuItem.Name = "GuestVisitStatisticsToolStripMenuItem"
        Me.GuestVisitStatisticsToolStripMenuItem.Text = "Guest Visit Statistics"
        '
        'ClientCompanyBisunessAnalysisToolStripMenuItem
        '
        Me.ClientCompanyBisunessAnalysisToolStripMenuItem.Name = "ClientCompanyBisunessAnalysisToolStripMenuItem"
        Me.ClientCompanyBisunessAnalysisToolStripMenuItem.Text = "Client Company Bisuness Analysis"
        '
        'BussinessTodayDiffFormatToolStripMenuItem
        '
        Me.BussinessTodayDiffFormatToolStripMenuItem.Name = "BussinessTodayDiffFormatToolStripMenuItem"
        Me.BussinessTodayDiffFormatToolStripMenuItem.Text = "Bussiness Today Diff Format"
        '
        'FGuestDuesNewToolStripMenuItem
        '
        Me.FGuestDuesNewToolStripMenuItem.Name = "FGuestDuesNewToolStripMenuItem"
        Me.FGuestDuesNewToolStripMenuItem.Text = "F - Guest Dues New"
        '
        'GOTACommissionReportsToolStripMenuItem
        '
        Me.GOTACommissionReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommissionReportSelectedPeriodToolStripMenuItem})
        Me.GOTACommissionReportsToolStripMenuItem.Name = "GOTACommissionReportsToolStripMenuItem"
        Me.GOTACommissionReportsToolStripMenuItem.Text = "G - OTA Commission Reports"
        '
        'CommissionReportSelectedPeriodToolStripMenuItem
        '
        Me.CommissionReportSelectedPeriodToolStripMenuItem.Name = "CommissionReportSelectedPeriodToolStripMenuItem"
        Me.CommissionReportSelectedPeriodToolStripMenuItem.Text = "Commission Report Selected Period"
        '
        'HGSTR2ITCCreditsToolStripMenuItem
        '
        Me.HGSTR2ITCCreditsToolStripMenuItem.Name = "HGSTR2ITCCreditsToolStripMenuItem"
        Me.HGSTR2ITCCreditsToolStripMenuItem.Text = "H - GSTR2 ITC Credits"
        '
        'IGuestRegisterToolStripMenuItem
        '
        Me.IGuestRegisterToolStripMenuItem.Name = "IGuestRegisterToolStripMenuItem"
        Me.IGuestRegisterToolStripMenuItem.Text = "I - Guest Register"
        '
        'ITDSReportToolStripMenuItem
        '
        Me.ITDSReportToolStripMenuItem.Name = "ITDSReportToolStripMenuItem"
        Me.ITDSReportToolStripMenuItem.Text = "I - TDS Report"
        '
        'JGSTReprotGenerationToolStripMenuItem
        '
        Me.JGSTReprotGenerationToolStripMenuItem.Name = "JGSTReprotGenerationToolStripMenuItem"
        Me.JGSTReprotGenerationToolStripMenuItem.Text = "J - GST Report Generation"
        '
        'JOutstandingTDSInputGSTReportsToolStripMenuItem
        '
        Me.JOutstandingTDSInputGSTReportsToolStripMenuItem.Name = "JOutstandingTDSInputGSTReportsToolStripMenuItem"
        Me.JOutstandingTDSInputGSTReportsToolStripMenuItem.Text = "J - Outstanding TDS Input GST Reports"
        '
        'KGSTCheckReportToolStripMenuItem
        '
        Me.KGSTCheckReportToolStripMenuItem.Name = "KGSTCheckReportToolStripMenuItem"
        Me.KGSTCheckReportToolStripMenuItem.Text = "K - GST Check Report"
        '
        'GB2BAccountsReportToolStripMenuItem
        '
        Me.GB2BAccountsReportToolStripMenuItem.Name = "GB2BAccountsReportToolStripMenuItem"
        Me.GB2BAccountsReportToolStripMenuItem.Text = "G - B2B Accounts Report"
        '
        'HSAACReportToolStripMenuItem
        '
        Me.HSAACReportToolStripMenuItem.Name = "HSAACReportToolStripMenuItem"
        Me.HSAACReportToolStripMenuItem.Text = "H - SAC Report"
        '
        'MSHSNReport
        '
        Me.MSHSNReport.Name = "MSHSNReport"
        Me.MSHSNReport.Text = "M - HSN Report"
        '
        'OGSTAddonReportToolStripMenuItem
        '
        Me.OGSTAddonReportToolStripMenuItem.Name = "OGSTAddonReportToolStripMenuItem"
        Me.OGSTAddonReportToolStripMenuItem.Text = "O - GST Addon Report"
        '
        'PWhatsappMessageReportsToolStripMenuItem
        '
        Me.PWhatsappMessageReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonthwiseReportToolStripMenuItem})
        Me.PWhatsappMessageReportsToolStripMenuItem.Name = "PWhatsappMessageReportsToolStripMenuItem"
        Me.PWhatsappMessageReportsToolStripMenuItem.Text = "P - Whatsapp Message Reports"
        '
        'MonthwiseReportToolStripMenuItem
        '
        Me.MonthwiseReportToolStripMenuItem.Name = "MonthwiseReportToolStripMenuItem"
        Me.MonthwiseReportToolStripMenuItem.Text = "Monthwise Report"
        '
        'LEinvoiceHeaderEditingToolStripMenuItem
        '
        Me.LEinvoiceHeaderEditingToolStripMenuItem.Name = "LEinvoiceHeaderEditingToolStripMenuItem"
        Me.LEinvoiceHeaderEditingToolStripMenuItem.Text = "L - Einvoice Header Editing"
        '
        'MCancelEInvoiceForCOUTBillsOnlyToolStripMenuItem
        '
        Me.MCancelEInvoiceForCOUTBillsOnlyToolStripMenuItem.Name = "MCancelEInvoiceForCOUTBillsOnlyToolStripMenuItem"
        Me.MCancelEInvoiceForCOUTBillsOnlyToolStripMenuItem.Text = "M - Cancel E Invoice For COUT Bills Only"
        '
        'LTMastersToolStripMenuItem
        '
        Me.LTMastersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LTTableMasterCreationToolStripMenuItem, Me.LtOnTariffSettingsToolStripMenuItem, Me.CreateNewRoomRentAccountAsPerLTRateToolStripMenuItem})
        Me.LTMastersToolStripMenuItem.Name = "LTMastersToolStripMenuItem"
        Me.LTMastersToolStripMenuItem.Text = "LT Masters"
        '
        'LTTableMasterCreationToolStripMenuItem
        '
        Me.LTTableMasterCreationToolStripMenuItem.Name = "LTTableMasterCreationToolStripMenuItem"
        Me.LTTableMasterCreationToolStripMenuItem.Text = "LT Table Master Creation"
        '
        'LtOnTariffSettingsToolStripMenuItem
        '
        Me.LtOnTariffSettingsToolStripMenuItem.Name = "LtOnTariffSettingsToolStripMenuItem"
        Me.LtOnTariffSettingsToolStripMenuItem.Text = "Lt On Tariff Settings"
        '
        'CreateNewRoomRentAccountAsPerLTRateToolStripMenuItem
        '
        Me.CreateNewRoomRentAccountAsPerLTRateToolStripMenuItem.Name = "CreateNewRoomRentAccountAsPerLTRateToolStripMenuItem"
        Me.CreateNewRoomRentAccountAsPerLTRateToolStripMenuItem.Text = "Create New Room Rent Account As Per LT Rate"
        '
        'RentMasterMaintanenceToolStripMenuItem
        '
        Me.RentMasterMaintanenceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RentTypeTableToolStripMenuItem, Me.RentPeriodTableToolStripMenuItem})
        Me.RentMasterMaintanenceToolStripMenuItem.Name = "RentMasterMaintanenceToolStripMenuItem"
        Me.RentMasterMaintanenceToolStripMenuItem.Text = "Rent Master Maintanence"
        '
        'RentTypeTableToolStripMenuItem
        '
        Me.RentTypeTableToolStripMenuItem.Name = "RentTypeTableToolStripMenuItem"
        Me.RentTypeTableToolStripMenuItem.Text = "Rent Type Table"
        '
        'RentPeriodTableToolStripMenuItem
        '
        Me.RentPeriodTableToolStripMenuItem.Name = "RentPeriodTableToolStripMenuItem"
        Me.RentPeriodTableToolStripMenuItem.Text = "Rent Period Table"
        '
        'RoomSectionManagerToolStripMenuItem
        '
        Me.RoomSectionManagerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RoomSectionMAsterToolStripMenuItem, Me.RoomSectionUpdateToolStripMenuItem})
        Me.RoomSectionManagerToolStripMenuItem.Name = "RoomSectionManagerToolStripMenuItem"
        Me.RoomSectionManagerToolStripMenuItem.Text = "Room Section Manager"
        '
        'RoomSectionMAsterToolStripMenuItem
        '
        Me.RoomSectionMAsterToolStripMenuItem.Name = "RoomSectionMAsterToolStripMenuItem"
        Me.RoomSectionMAsterToolStripMenuItem.Text = "Room Section Master"
        '
        'RoomSectionUpdateToolStripMenuItem
        '
        Me.RoomSectionUpdateToolStripMenuItem.Name = "RoomSectionUpdateToolStripMenuItem"
        Me.RoomSectionUpdateToolStripMenuItem.Text = "Room Section Update"
        '
        'ReleasingDeadLockToolStripMenuItem
        '
        Me.ReleasingDeadLockToolStripMenuItem.Name = "ReleasingDeadLockToolStripMenuItem"
        Me.ReleasingDeadLockToolStripMenuItem.Text = "Releasing Dead Lock"
        '
        'RoomTypesSettingToolStripMenuItem
        '
        Me.RoomTypesSettingToolStripMenuItem.Name = "RoomTypesSettingToolStripMenuItem"
        Me.RoomTypesSettingToolStripMenuItem.Text = "Room Types Setting"
        '
        'RoomMasterUpdationToolStripMenuItem
        '
        Me.RoomMasterUpdationToolStripMenuItem.Name = "RoomMasterUpdationToolStripMenuItem"
        Me.RoomMasterUpdationToolStripMenuItem.Text = "Room Master Updation"
        '
        'RoomStructureEditCreateToolStripMenuItem
        '
        Me.RoomStructureEditCreateToolStripMenuItem.Name = "RoomStructureEditCreateToolStripMenuItem"
        Me.RoomStructureEditCreateToolStripMenuItem.Text = "Room Structure Edit Create"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AChannelManagerConfigurationToolStripMenuItem, Me.BChannelManagerInventoryUpdateToolStripMenuItem, Me.CChannelManagerRateUpdateToolStripMenuItem, Me.DChannelManagerStockStatusToolStripMenuItem, Me.EChannelManagerStockSheetToolStripMenuItem, Me.FToolStripMenuItem, Me.GChannelManagerStopInventoryToolStripMenuItem})
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Text = "Channel Manager"
        '
        'AChannelManagerConfigurationToolStripMenuItem
        '
        Me.AChannelManagerConfigurationToolStripMenuItem.Name = "AChannelManagerConfigurationToolStripMenuItem"
        Me.AChannelManagerConfigurationToolStripMenuItem.Text = "A - Channel Manager Configuration"
        '
        'BChannelManagerInventoryUpdateToolStripMenuItem
        '
        Me.BChannelManagerInventoryUpdateToolStripMenuItem.Name = "BChannelManagerInventoryUpdateToolStripMenuItem"
        Me.BChannelManagerInventoryUpdateToolStripMenuItem.Text = "B - Channel Manager Inventory Update"
        '
        'CChannelManagerRateUpdateToolStripMenuItem
        '
        Me.CChannelManagerRateUpdateToolStripMenuItem.Name = "CChannelManagerRateUpdateToolStripMenuItem"
        Me.CChannelManagerRateUpdateToolStripMenuItem.Text = "C - Channel Manager Rate Update"
        '
        'DChannelManagerStockStatusToolStripMenuItem
        '
        Me.DChannelManagerStockStatusToolStripMenuItem.Name = "DChannelManagerStockStatusToolStripMenuItem"
        Me.DChannelManagerStockStatusToolStripMenuItem.Text = "D - Channel Manager Stock Status"
        '
        'EChannelManagerStockSheetToolStripMenuItem
        '
        Me.EChannelManagerStockSheetToolStripMenuItem.Name = "EChannelManagerStockSheetToolStripMenuItem"
        Me.EChannelManagerStockSheetToolStripMenuItem.Text = "E - Channel Manager Stock Sheet"
        '
        'FToolStripMenuItem
        '
        Me.FToolStripMenuItem.Name = "FToolStripMenuItem"
        Me.FToolStripMenuItem.Text = "F - Channel Manager Bookings"
        '
        'GChannelManagerStopInventoryToolStripMenuItem
        '
        Me.GChannelManagerStopInventoryToolStripMenuItem.Name = "GChannelManagerStopInventoryToolStripMenuItem"
        Me.GChannelManagerStopInventoryToolStripMenuItem.Text = "G - Channel Manager Stop Inventory"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChannelManagerInventoryToolStripMenuItem, Me.CRSInventoryToolStripMenuItem, Me.ChannelManagerRatesToolStripMenuItem, Me.CRSRatesToolStripMenuItem, Me.ResAvenueRAteTablesIDCreationToolStripMenuItem, Me.ResAvenueRateUpdationToolStripMenuItem, Me.OTAGLAccountSettingforRESAvenue})
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Text = "Channel Manager && CRS"
        '
        'ChannelManagerInventoryToolStripMenuItem
        '
        Me.ChannelManagerInventoryToolStripMenuItem.Name = "ChannelManagerInventoryToolStripMenuItem"
        Me.ChannelManagerInventoryToolStripMenuItem.Text = "Channel Manager Inventory"
        '
        'CRSInventoryToolStripMenuItem
        '
        Me.CRSInventoryToolStripMenuItem.Name = "CRSInventoryToolStripMenuItem"
        Me.CRSInventoryToolStripMenuItem.Text = "CRS Inventory"
        '
        'ChannelManagerRatesToolStripMenuItem
        '
        Me.ChannelManagerRatesToolStripMenuItem.Name = "ChannelManagerRatesToolStripMenuItem"
        Me.ChannelManagerRatesToolStripMenuItem.Text = "Channel Manager Rates"
        '
        'CRSRatesToolStripMenuItem
        '
        Me.CRSRatesToolStripMenuItem.Name = "CRSRatesToolStripMenuItem"
        Me.CRSRatesToolStripMenuItem.Text = "CRS Rates"
        '
        'ResAvenueRAteTablesIDCreationToolStripMenuItem
        '
        Me.ResAvenueRAteTablesIDCreationToolStripMenuItem.Name = "ResAvenueRAteTablesIDCreationToolStripMenuItem"
        Me.ResAvenueRAteTablesIDCreationToolStripMenuItem.Text = "ResAvenue Rate Tables ID Creation"
        '
        'ResAvenueRateUpdationToolStripMenuItem
        '
        Me.ResAvenueRateUpdationToolStripMenuItem.Name = "ResAvenueRateUpdationToolStripMenuItem"
        Me.ResAvenueRateUpdationToolStripMenuItem.Text = "ResAvenue Rate Updation"
        '
        'OTAGLAccountSettingforRESAvenue
        '
        Me.OTAGLAccountSettingforRESAvenue.Name = "OTAGLAccountSettingforRESAvenue"
        Me.OTAGLAccountSettingforRESAvenue.Text = "OTA GL Account Setting for ResAvenue"
        '
        'ComplaintsToolStripMenuItem
        '
        Me.ComplaintsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComplaintRegisterToolStripMenuItem})
        Me.ComplaintsToolStripMenuItem.Name = "ComplaintsToolStripMenuItem"
        Me.ComplaintsToolStripMenuItem.Text = "Complaints"
        '
        'ComplaintRegisterToolStripMenuItem
        '
        Me.ComplaintRegisterToolStripMenuItem.Name = "ComplaintRegisterToolStripMenuItem"
        Me.ComplaintRegisterToolStripMenuItem.Text = "Complaint Register"
        '
        'CommisionPaidToTATaxiAutoToolStripMenuItem
        '
        Me.CommisionPaidToTATaxiAutoToolStripMenuItem.Name = "CommisionPaidToTATaxiAutoToolStripMenuItem"
        Me.CommisionPaidToTATaxiAutoToolStripMenuItem.Text = "Commision Paid To TA Taxi Auto"
        '
        'FSafeLockSerialNumberSettingToolStripMenuItem
        '
        Me.FSafeLockSerialNumberSettingToolStripMenuItem.Name = "FSafeLockSerialNumberSettingToolStripMenuItem"
        Me.FSafeLockSerialNumberSettingToolStripMenuItem.Text = "F - Safe Lock Serial Number Setting"
        '
        'ECelebrationsTicketManagementToolStripMenuItem
        '
        Me.ECelebrationsTicketManagementToolStripMenuItem.Name = "ECelebrationsTicketManagementToolStripMenuItem"
        Me.ECelebrationsTicketManagementToolStripMenuItem.Text = "E - Celebrations Ticket Management"
        '
        'GuestRegisterInitializationToolStripMenuItem
        '
        Me.GuestRegisterInitializationToolStripMenuItem.Name = "GuestRegisterInitializationToolStripMenuItem"
        Me.GuestRegisterInitializationToolStripMenuItem.Text = "Guest Register Initialization"
        '
        'ServicesAToolStripMenuItem
        '
        Me.ServicesAToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChannelMaintenanceToolStripMenuItem, Me.BillingToolStripMenuItem, Me.ChannelReportsToolStripMenuItem, Me.OutletPermissionToolStripMenuItem, Me.MenuListMaintanenceToolStripMenuItem, Me.RecipeMaintanenceToolStripMenuItem, Me.WaiterListAddDeleteToolStripMenuItem, Me.TablesAdditionToolStripMenuItem, Me.ServiceTaxMasterTableToolStripMenuItem, Me.HappyHourSettingToolStripMenuItem, Me.TSFF, Me.BCouponAccountMaintananceToolStripMenuItem, Me.ServiceARenumberingToolStripMenuItem})
        Me.ServicesAToolStripMenuItem.Name = "ServicesAToolStripMenuItem"
        Me.ServicesAToolStripMenuItem.Text = "&2-Service A (Restaurant)"
        '
        'ChannelMaintenanceToolStripMenuItem
        '
        Me.ChannelMaintenanceToolStripMenuItem.Name = "ChannelMaintenanceToolStripMenuItem"
        Me.ChannelMaintenanceToolStripMenuItem.Text = "Channel Maintenance"
        '
        'BillingToolStripMenuItem
        '
        Me.BillingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BillingDirectToolStripMenuItem, Me.BillingForFlexiRateItemsToolStripMenuItem, Me.RunningOrdersTablesToolStripMenuItem, Me.RunningOrderMultiOutletToolStripMenuItem, Me.HappyHouseDiscountSettingToolStripMenuItem})
        Me.BillingToolStripMenuItem.Name = "BillingToolStripMenuItem"
        Me.BillingToolStripMenuItem.Text = "Billing"
        '
        'BillingDirectToolStripMenuItem
        '
        Me.BillingDirectToolStripMenuItem.Name = "BillingDirectToolStripMenuItem"
        Me.BillingDirectToolStripMenuItem.Text = "Billing Direct"
        '
        'BillingForFlexiRateItemsToolStripMenuItem
        '
        Me.BillingForFlexiRateItemsToolStripMenuItem.Name = "BillingForFlexiRateItemsToolStripMenuItem"
        Me.BillingForFlexiRateItemsToolStripMenuItem.Text = "Billing For Flexi Rate Items"
        '
        'RunningOrdersTablesToolStripMenuItem
        '
        Me.RunningOrdersTablesToolStripMenuItem.Name = "RunningOrdersTablesToolStripMenuItem"
        Me.RunningOrdersTablesToolStripMenuItem.Text = "Running Orders Tables"
        '
        'RunningOrderMultiOutletToolStripMenuItem
        '
        Me.RunningOrderMultiOutletToolStripMenuItem.Name = "RunningOrderMultiOutletToolStripMenuItem"
        Me.RunningOrderMultiOutletToolStripMenuItem.Text = "Running Order Multi Outlet"
        '
        'HappyHouseDiscountSettingToolStripMenuItem
        '
        Me.HappyHouseDiscountSettingToolStripMenuItem.Name = "HappyHouseDiscountSettingToolStripMenuItem"
        Me.HappyHouseDiscountSettingToolStripMenuItem.Text = "Happy House Discount Setting"
        '
        'ChannelReportsToolStripMenuItem
        '
        Me.ChannelReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KOTWiseCheckingOfBillsToolStripMenuItem, Me.SalesReportCategorywiseToolStripMenuItem, Me.SalesReportConsolidatedToolStripMenuItem, Me.CSalesReportTimewiseToolStripMenuItem, Me.ESalesReportWaiterwiseToolStripMenuItem, Me.DPOSBillPrintingContinuousToolStripMenuItem, Me.ToolStripMenuItem3, Me.SalesTaxReportToolStripMenuItem, Me.DailySlaesReportOutletwiseToolStripMenuItem, Me.DSalesReportComplementaryToolStripMenuItem, Me.FSalesReportDaywiseWithTaxDiscountDetailsToolStripMenuItem, Me.GSalesReportDoorDeliveryToolStripMenuItem, Me.CSalesReportDoorDeilveryAnalysisToolStripMenuItem, Me.FSalesReportClassifiedToolStripMenuItem, Me.ZCashSalesToolStripMenuItem})
        Me.ChannelReportsToolStripMenuItem.Name = "ChannelReportsToolStripMenuItem"
        Me.ChannelReportsToolStripMenuItem.Text = "3-Channel Reports"
        '
        'KOTWiseCheckingOfBillsToolStripMenuItem
        '
        Me.KOTWiseCheckingOfBillsToolStripMenuItem.Name = "KOTWiseCheckingOfBillsToolStripMenuItem"
        Me.KOTWiseCheckingOfBillsToolStripMenuItem.Text = "3-KOT-Wise Checking of Bills"
        '
        'SalesReportCategorywiseToolStripMenuItem
        '
        Me.SalesReportCategorywiseToolStripMenuItem.Name = "SalesReportCategorywiseToolStripMenuItem"
        Me.SalesReportCategorywiseToolStripMenuItem.Text = "5-Sales Report - Categorywise"
        '
        'SalesReportConsolidatedToolStripMenuItem
        '
        Me.SalesReportConsolidatedToolStripMenuItem.Name = "SalesReportConsolidatedToolStripMenuItem"
        Me.SalesReportConsolidatedToolStripMenuItem.Text = "6-Sales Report - Consolidated"
        '
        'CSalesReportTimewiseToolStripMenuItem
        '
        Me.CSalesReportTimewiseToolStripMenuItem.Name = "CSalesReportTimewiseToolStripMenuItem"
        Me.CSalesReportTimewiseToolStripMenuItem.Text = "7-Sales Report - Timewise"
        '
        'ESalesReportWaiterwiseToolStripMenuItem
        '
        Me.ESalesReportWaiterwiseToolStripMenuItem.Name = "ESalesReportWaiterwiseToolStripMenuItem"
        Me.ESalesReportWaiterwiseToolStripMenuItem.Text = "9-Sales Report - Waiterwise"
        '
        'DPOSBillPrintingContinuousToolStripMenuItem
        '
        Me.DPOSBillPrintingContinuousToolStripMenuItem.Name = "DPOSBillPrintingContinuousToolStripMenuItem"
        Me.DPOSBillPrintingContinuousToolStripMenuItem.Text = "F - POS Bill Printing Continuous"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Manager's Report"
        '
        'SalesTaxReportToolStripMenuItem
        '
        Me.SalesTaxReportToolStripMenuItem.Name = "SalesTaxReportToolStripMenuItem"
        Me.SalesTaxReportToolStripMenuItem.Text = "Sales Tax Report"
        '
        'DailySlaesReportOutletwiseToolStripMenuItem
        '
        Me.DailySlaesReportOutletwiseToolStripMenuItem.Name = "DailySlaesReportOutletwiseToolStripMenuItem"
        Me.DailySlaesReportOutletwiseToolStripMenuItem.Text = "Daily Slaes Report Outletwise"
        '
        'DSalesReportComplementaryToolStripMenuItem
        '
        Me.DSalesReportComplementaryToolStripMenuItem.Name = "DSalesReportComplementaryToolStripMenuItem"
        Me.DSalesReportComplementaryToolStripMenuItem.Text = "D - Sales Report Complementary"
        '
        'FSalesReportDaywiseWithTaxDiscountDetailsToolStripMenuItem
        '
        Me.FSalesReportDaywiseWithTaxDiscountDetailsToolStripMenuItem.Name = "FSalesReportDaywiseWithTaxDiscountDetailsToolStripMenuItem"
        Me.FSalesReportDaywiseWithTaxDiscountDetailsToolStripMenuItem.Text = "F - Sales Report Daywise With Tax Discount Details"
        '
        'GSalesReportDoorDeliveryToolStripMenuItem
        '
        Me.GSalesReportDoorDeliveryToolStripMenuItem.Name = "GSalesReportDoorDeliveryToolStripMenuItem"
        Me.GSalesReportDoorDeliveryToolStripMenuItem.Text = "G - Sales Report Door Delivery"
        '
        'CSalesReportDoorDeilveryAnalysisToolStripMenuItem
        '
        Me.CSalesReportDoorDeilveryAnalysisToolStripMenuItem.Name = "CSalesReportDoorDeilveryAnalysisToolStripMenuItem"
        Me.CSalesReportDoorDeilveryAnalysisToolStripMenuItem.Text = "C - Sales Report Door Deilvery Analysis"
        '
        'FSalesReportClassifiedToolStripMenuItem
        '
        Me.FSalesReportClassifiedToolStripMenuItem.Name = "FSalesReportClassifiedToolStripMenuItem"
        Me.FSalesReportClassifiedToolStripMenuItem.Text = "F - Sales Report Classified"
        '
        'ZCashSalesToolStripMenuItem
        '
        Me.ZCashSalesToolStripMenuItem.Name = "ZCashSalesToolStripMenuItem"
        Me.ZCashSalesToolStripMenuItem.Text = "Z - Cash Sales"
        '
        'OutletPermissionToolStripMenuItem
        '
        Me.OutletPermissionToolStripMenuItem.Name = "OutletPermissionToolStripMenuItem"
        Me.OutletPermissionToolStripMenuItem.Text = "Outlet Permission"
        '
        'MenuListMaintanenceToolStripMenuItem
        '
        Me.MenuListMaintanenceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateEditMenuItemsToolStripMenuItem, Me.MenuListPrintingToolStripMenuItem1})
        Me.MenuListMaintanenceToolStripMenuItem.Name = "MenuListMaintanenceToolStripMenuItem"
        Me.MenuListMaintanenceToolStripMenuItem.Text = "Menu List Maintanence"
        '
        'CreateEditMenuItemsToolStripMenuItem
        '
        Me.CreateEditMenuItemsToolStripMenuItem.Name = "CreateEditMenuItemsToolStripMenuItem"
        Me.CreateEditMenuItemsToolStripMenuItem.Text = "Create Edit Menu Items"
        '
        'MenuListPrintingToolStripMenuItem1
        '
        Me.MenuListPrintingToolStripMenuItem1.Name = "MenuListPrintingToolStripMenuItem1"
        Me.MenuListPrintingToolStripMenuItem1.Text = "Menu List Printing"
        '
        'RecipeMaintanenceToolStripMenuItem
        '
        Me.RecipeMaintanenceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuListPrintingToolStripMenuItem, Me.MizaStockToolStripMenuItem})
        Me.RecipeMaintanenceToolStripMenuItem.Name = "RecipeMaintanenceToolStripMenuItem"
        Me.RecipeMaintanenceToolStripMenuItem.Text = "Recipe Maintanence"
        '
        'MenuListPrintingToolStripMenuItem
        '
        Me.MenuListPrintingToolStripMenuItem.Name = "MenuListPrintingToolStripMenuItem"
        Me.MenuListPrintingToolStripMenuItem.Text = "2 - Menu List Printing"
        '
        'MizaStockToolStripMenuItem
        '
        Me.MizaStockToolStripMenuItem.Name = "MizaStockToolStripMenuItem"
        Me.MizaStockToolStripMenuItem.Text = "Miza Stock"
        '
        'WaiterListAddDeleteToolStripMenuItem
        '
        Me.WaiterListAddDeleteToolStripMenuItem.Name = "WaiterListAddDeleteToolStripMenuItem"
        Me.WaiterListAddDeleteToolStripMenuItem.Text = "Waiter List Add Delete"
        '
        'TablesAdditionToolStripMenuItem
        '
        Me.TablesAdditionToolStripMenuItem.Name = "TablesAdditionToolStripMenuItem"
        Me.TablesAdditionToolStripMenuItem.Text = "Tables Addition"
        '
        'ServiceTaxMasterTableToolStripMenuItem
        '
        Me.ServiceTaxMasterTableToolStripMenuItem.Name = "ServiceTaxMasterTableToolStripMenuItem"
        Me.ServiceTaxMasterTableToolStripMenuItem.Text = "9 - Service Tax Master Table"
        '
        'HappyHourSettingToolStripMenuItem
        '
        Me.HappyHourSettingToolStripMenuItem.Name = "HappyHourSettingToolStripMenuItem"
        Me.HappyHourSettingToolStripMenuItem.Text = "Happy Hour Setting"
        '
        'TSFF
        '
        Me.TSFF.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17, Me.EDVAT30ToolStripMenuItem})
        Me.TSFF.Name = "TSFF"
        Me.TSFF.Text = "F && B Tax Reports"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Text = "VAT Reports"
        '
        'EDVAT30ToolStripMenuItem
        '
        Me.EDVAT30ToolStripMenuItem.Name = "EDVAT30ToolStripMenuItem"
        Me.EDVAT30ToolStripMenuItem.Text = "E - DVAT 30"
        '
        'BCouponAccountMaintananceToolStripMenuItem
        '
        Me.BCouponAccountMaintananceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewAccountOpeningToolStripMenuItem, Me.EditClientDetailsToolStripMenuItem, Me.UpdatePrePaidCouponDetailsToolStripMenuItem, Me.PostPaidCouponAccountReportToolStripMenuItem, Me.PrePaidCouponAccountReportToolStripMenuItem})
        Me.BCouponAccountMaintananceToolStripMenuItem.Name = "BCouponAccountMaintananceToolStripMenuItem"
        Me.BCouponAccountMaintananceToolStripMenuItem.Text = "B - Coupon Account Maintanance"
        '
        'NewAccountOpeningToolStripMenuItem
        '
        Me.NewAccountOpeningToolStripMenuItem.Name = "NewAccountOpeningToolStripMenuItem"
        Me.NewAccountOpeningToolStripMenuItem.Text = "New Account Opening"
        '
        'EditClientDetailsToolStripMenuItem
        '
        Me.EditClientDetailsToolStripMenuItem.Name = "EditClientDetailsToolStripMenuItem"
        Me.EditClientDetailsToolStripMenuItem.Text = "Edit Client Details"
        '
        'UpdatePrePaidCouponDetailsToolStripMenuItem
        '
        Me.UpdatePrePaidCouponDetailsToolStripMenuItem.Name = "UpdatePrePaidCouponDetailsToolStripMenuItem"
        Me.UpdatePrePaidCouponDetailsToolStripMenuItem.Text = "Update Pre Paid Coupon Details"
        '
        'PostPaidCouponAccountReportToolStripMenuItem
        '
        Me.PostPaidCouponAccountReportToolStripMenuItem.Name = "PostPaidCouponAccountReportToolStripMenuItem"
        Me.PostPaidCouponAccountReportToolStripMenuItem.Text = "Post Paid Coupon Account Report"
        '
        'PrePaidCouponAccountReportToolStripMenuItem
        '
        Me.PrePaidCouponAccountReportToolStripMenuItem.Name = "PrePaidCouponAccountReportToolStripMenuItem"
        Me.PrePaidCouponAccountReportToolStripMenuItem.Text = "Pre Paid Coupon Account Report"
        '
        'ServiceARenumberingToolStripMenuItem
        '
        Me.ServiceARenumberingToolStripMenuItem.Name = "ServiceARenumberingToolStripMenuItem"
        Me.ServiceARenumberingToolStripMenuItem.Text = "9 - Service 'A' Renumbering"
        '
        'ServicesBToolStripMenuItem
        '
        Me.ServicesBToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnAddChannel2, Me.TSMServiceBBilling, Me.TSMServiceBSelesReports, Me.TSMServiceBSalesReport4, Me.TSMServiceBSalesReport5, Me.ServiceBBillPrintingContinuousToolStripMenuItem, Me.BillListWithNARRATIONToolStripMenuItem, Me.ServiceTaxToolStripMenuItem, Me.ToolStripMenuItem22})
        Me.ServicesBToolStripMenuItem.Name = "ServicesBToolStripMenuItem"
        Me.ServicesBToolStripMenuItem.Text = "&3-Service B"
        '
        'MnAddChannel2
        '
        Me.MnAddChannel2.Name = "MnAddChannel2"
        Me.MnAddChannel2.Text = "Service B Outlet Opening"
        '
        'TSMServiceBBilling
        '
        Me.TSMServiceBBilling.Name = "TSMServiceBBilling"
        Me.TSMServiceBBilling.Text = "Service B Billing"
        '
        'TSMServiceBSelesReports
        '
        Me.TSMServiceBSelesReports.Name = "TSMServiceBSelesReports"
        Me.TSMServiceBSelesReports.Text = "Service B Sales Reports"
        '
        'TSMServiceBSalesReport4
        '
        Me.TSMServiceBSalesReport4.Name = "TSMServiceBSalesReport4"
        Me.TSMServiceBSalesReport4.Text = "Service B Sales Report 4"
        '
        'TSMServiceBSalesReport5
        '
        Me.TSMServiceBSalesReport5.Name = "TSMServiceBSalesReport5"
        Me.TSMServiceBSalesReport5.Text = "Service B Sales Report 5"
        '
        'ServiceBBillPrintingContinuousToolStripMenuItem
        '
        Me.ServiceBBillPrintingContinuousToolStripMenuItem.Name = "ServiceBBillPrintingContinuousToolStripMenuItem"
        Me.ServiceBBillPrintingContinuousToolStripMenuItem.Text = "Service B Bill Printing Continuous"
        '
        'BillListWithNARRATIONToolStripMenuItem
        '
        Me.BillListWithNARRATIONToolStripMenuItem.Name = "BillListWithNARRATIONToolStripMenuItem"
        Me.BillListWithNARRATIONToolStripMenuItem.Text = "Bill List With NARRATION"
        '
        'ServiceTaxToolStripMenuItem
        '
        Me.ServiceTaxToolStripMenuItem.Name = "ServiceTaxToolStripMenuItem"
        Me.ServiceTaxToolStripMenuItem.Text = "Service Tax"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ServiceCItemsAddEditToolStripMenuItem, Me.ServiceCEnterToolStripMenuItem, Me.AServiceCBillingToolStripMenuItem})
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Text = "Service C"
        '
        'ServiceCItemsAddEditToolStripMenuItem
        '
        Me.ServiceCItemsAddEditToolStripMenuItem.Name = "ServiceCItemsAddEditToolStripMenuItem"
        Me.ServiceCItemsAddEditToolStripMenuItem.Text = "Service C Items Add Edit"
        '
        'ServiceCEnterToolStripMenuItem
        '
        Me.ServiceCEnterToolStripMenuItem.Name = "ServiceCEnterToolStripMenuItem"
        Me.ServiceCEnterToolStripMenuItem.Text = "Service C Enter"
        '
        'AServiceCBillingToolStripMenuItem
        '
        Me.AServiceCBillingToolStripMenuItem.Name = "AServiceCBillingToolStripMenuItem"
        Me.AServiceCBillingToolStripMenuItem.Text = "A - Service C Billing"
        '
        'MnFA
        '
        Me.MnFA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompanyCreateEditLogoToolStripMenuItem, Me.VoucherPostingToolStripMenuItem, Me.FinancialReportsToolStripMenuItem, Me.ContraEntryCheckingToolStripMenuItem, Me.MasterFilesUpdationsToolStripMenuItem, Me.OnAccountEntriesToolStripMenuItem, Me.SearchVouchersByNarrationAmountToolStripMenuItem, Me.BlockingOfFinancialYearTransactionsToolStripMenuItem, Me.ToolStripMenuItem5, Me.DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem, Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem, Me.DToolStripMenuItem, Me.EBankAccountReconciliationToolStripMenuItem, Me.VoucherPostingToolStripMenuItem1, Me.PettyCashToolStripMenuItem, Me.JPettyCashConsolidatedReportToolStripMenuItem, Me.HGroupSundryDebtorBalanceToolStripMenuItem, Me.INEWSUBGLAccountsMenuToolStripMenuItem, Me.ExportToTallyToolStripMenuItem, Me.InitializeCASHBOXToolStripMenuItem})
        Me.MnFA.Name = "MnFA"
        Me.MnFA.Text = "Fin.A/Cs"
        '
        'CompanyCreateEditLogoToolStripMenuItem
        '
        Me.CompanyCreateEditLogoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateCompanyToolStripMenuItem, Me.EditCompanyDetailsToolStripMenuItem, Me.CompanyLogoSettingToolStripMenuItem, Me.EditTAXLinesforBillsToolStripMenuItem, Me.EditTaxLinesToolStripMenuItem})
        Me.CompanyCreateEditLogoToolStripMenuItem.Name = "CompanyCreateEditLogoToolStripMenuItem"
        Me.CompanyCreateEditLogoToolStripMenuItem.Text = "1 - Company - Create/Edit/Logo"
        '
        'CreateCompanyToolStripMenuItem
        '
        Me.CreateCompanyToolStripMenuItem.Name = "CreateCompanyToolStripMenuItem"
        Me.CreateCompanyToolStripMenuItem.Text = "1 - Create Company"
        '
        'EditCompanyDetailsToolStripMenuItem
        '
        Me.EditCompanyDetailsToolStripMenuItem.Name = "EditCompanyDetailsToolStripMenuItem"
        Me.EditCompanyDetailsToolStripMenuItem.Text = "2 - Edit Company Details"
        '
        'CompanyLogoSettingToolStripMenuItem
        '
        Me.CompanyLogoSettingToolStripMenuItem.Name = "CompanyLogoSettingToolStripMenuItem"
        Me.CompanyLogoSettingToolStripMenuItem.Text = "3 - Company Logo Setting"
        '
        'EditTAXLinesforBillsToolStripMenuItem
        '
        Me.EditTAXLinesforBillsToolStripMenuItem.Name = "EditTAXLinesforBillsToolStripMenuItem"
        Me.EditTAXLinesforBillsToolStripMenuItem.Text = "Edit TAX Linesfor Bills"
        '
        'EditTaxLinesToolStripMenuItem
        '
        Me.EditTaxLinesToolStripMenuItem.Name = "EditTaxLinesToolStripMenuItem"
        Me.EditTaxLinesToolStripMenuItem.Text = "Edit Tax Lines"
        '
        'VoucherPostingToolStripMenuItem
        '
        Me.VoucherPostingToolStripMenuItem.Name = "VoucherPostingToolStripMenuItem"
        Me.VoucherPostingToolStripMenuItem.Text = "2 - Voucher Posting"
        '
        'FinancialReportsToolStripMenuItem
        '
        Me.FinancialReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LedgersToolStripMenuItem, Me.GLTxnMonthwiseToolStripMenuItem, Me.MnSundryDebtorsCollectiveDues, Me.MnCashBook, Me.TrialBalanceDiffFormatToolStripMenuItem, Me.MnTBDiff, Me.MnPettyCash, Me.BalanceSheetToolStripMenuItem, Me.BankBalanceReportToolStripMenuItem, Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem, Me.BTradingProfitLossAccountToolStripMenuItem, Me.CBalanceSheetToolStripMenuItem, Me.FJournalVoucherContinuousPrintingToolStripMenuItem, Me.GLedgerOfAccountsTotalNewFormatToolStripMenuItem, Me.HCashFlowStatementToolStripMenuItem, Me.ICashFlowStatementPLAccountsToolStripMenuItem})
        Me.FinancialReportsToolStripMenuItem.Name = "FinancialReportsToolStripMenuItem"
        Me.FinancialReportsToolStripMenuItem.Text = "3 - Financial Reports"
        '
        'LedgersToolStripMenuItem
        '
        Me.LedgersToolStripMenuItem.Name = "LedgersToolStripMenuItem"
        Me.LedgersToolStripMenuItem.Text = "1 - Ledgers"
        '
        'GLTxnMonthwiseToolStripMenuItem
        '
        Me.GLTxnMonthwiseToolStripMenuItem.Name = "GLTxnMonthwiseToolStripMenuItem"
        Me.GLTxnMonthwiseToolStripMenuItem.Text = "2 - GL Txn. Monthwise"
        '
        'MnSundryDebtorsCollectiveDues
        '
        Me.MnSundryDebtorsCollectiveDues.Name = "MnSundryDebtorsCollectiveDues"
        Me.MnSundryDebtorsCollectiveDues.Text = "3 - Sundry Debtors - Collective Dues"
        '
        'MnCashBook
        '
        Me.MnCashBook.Name = "MnCashBook"
        Me.MnCashBook.Text = "4 - Cash Book"
        '
        'TrialBalanceDiffFormatToolStripMenuItem
        '
        Me.TrialBalanceDiffFormatToolStripMenuItem.Name = "TrialBalanceDiffFormatToolStripMenuItem"
        Me.TrialBalanceDiffFormatToolStripMenuItem.Text = "5 - Trial Balance"
        '
        'MnTBDiff
        '
        Me.MnTBDiff.Name = "MnTBDiff"
        Me.MnTBDiff.Text = "6 - Trial Balance - Diff. Format"
        '
        'MnPettyCash
        '
        Me.MnPettyCash.Name = "MnPettyCash"
        Me.MnPettyCash.Text = "7 - Petty Cash Book"
        '
        'BalanceSheetToolStripMenuItem
        '
        Me.BalanceSheetToolStripMenuItem.Name = "BalanceSheetToolStripMenuItem"
        Me.BalanceSheetToolStripMenuItem.Text = "8 - Balance Sheet "
        '
        'BankBalanceReportToolStripMenuItem
        '
        Me.BankBalanceReportToolStripMenuItem.Name = "BankBalanceReportToolStripMenuItem"
        Me.BankBalanceReportToolStripMenuItem.Text = "9 - Bank Balance Report"
        '
        'ABalanceInGLAccountsGroupWiseToolStripMenuItem
        '
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem.Name = "ABalanceInGLAccountsGroupWiseToolStripMenuItem"
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem.Text = "A - Balance in GL Accounts - Group-Wise"
        '
        'BTradingProfitLossAccountToolStripMenuItem
        '
        Me.BTradingProfitLossAccountToolStripMenuItem.Name = "BTradingProfitLossAccountToolStripMenuItem"
        Me.BTradingProfitLossAccountToolStripMenuItem.Text = "B - Trading/Profit-Loss Account"
        '
        'CBalanceSheetToolStripMenuItem
        '
        Me.CBalanceSheetToolStripMenuItem.Name = "CBalanceSheetToolStripMenuItem"
        Me.CBalanceSheetToolStripMenuItem.Text = "C - Balance Sheet"
        '
        'FJournalVoucherContinuousPrintingToolStripMenuItem
        '
        Me.FJournalVoucherContinuousPrintingToolStripMenuItem.Name = "FJournalVoucherContinuousPrintingToolStripMenuItem"
        Me.FJournalVoucherContinuousPrintingToolStripMenuItem.Text = "F - Journal/Voucher Continuous Printing "
        '
        'GLedgerOfAccountsTotalNewFormatToolStripMenuItem
        '
        Me.GLedgerOfAccountsTotalNewFormatToolStripMenuItem.Name = "GLedgerOfAccountsTotalNewFormatToolStripMenuItem"
        Me.GLedgerOfAccountsTotalNewFormatToolStripMenuItem.Text = "G - Ledger of Accounts (Total) - New Format)"
        '
        'HCashFlowStatementToolStripMenuItem
        '
        Me.HCashFlowStatementToolStripMenuItem.Name = "HCashFlowStatementToolStripMenuItem"
        Me.HCashFlowStatementToolStripMenuItem.Text = "H - Cash Flow Statement"
        '
        'ICashFlowStatementPLAccountsToolStripMenuItem
        '
        Me.ICashFlowStatementPLAccountsToolStripMenuItem.Name = "ICashFlowStatementPLAccountsToolStripMenuItem"
        Me.ICashFlowStatementPLAccountsToolStripMenuItem.Text = "I - Funds Flow Statement - P/L Accounts"
        '
        'ContraEntryCheckingToolStripMenuItem
        '
        Me.ContraEntryCheckingToolStripMenuItem.Name = "ContraEntryCheckingToolStripMenuItem"
        Me.ContraEntryCheckingToolStripMenuItem.Text = "4 - Contra Entry Checking"
        '
        'MasterFilesUpdationsToolStripMenuItem
        '
        Me.MasterFilesUpdationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GLAccountOpeningToolStripMenuItem, Me.NewGLGroupAddtionToolStripMenuItem, Me.ChartOfAccountsToolStripMenuItem, Me.EnteringOpeningBalanceToolStripMenuItem, Me.LinkingAccountsForBalanceReportToolStripMenuItem, Me.RewritingOfBooksOnErrorToolStripMenuItem, Me.DeletionOfUnusedGLAccountsToolStripMenuItem, Me.ToolStripMenuItem6, Me.DetachingFinancialYearsToolStripMenuItem, Me.ToolStripMenuItem7, Me.TSISubGroupingPL, Me.ToolStripMenuItem18, Me.ToolStripMenuItem20, Me.ZMnCashBills, Me.YCashBills2ToolStripMenuItem, Me.XSale1ToolStripMenuItem, Me.WSaleA2ToolStripMenuItem, Me.VBils3ToolStripMenuItem})
        Me.MasterFilesUpdationsToolStripMenuItem.Name = "MasterFilesUpdationsToolStripMenuItem"
        Me.MasterFilesUpdationsToolStripMenuItem.Text = "5 - Master Files Updations"
        '
        'GLAccountOpeningToolStripMenuItem
        '
        Me.GLAccountOpeningToolStripMenuItem.Name = "GLAccountOpeningToolStripMenuItem"
        Me.GLAccountOpeningToolStripMenuItem.Text = "1-GL Account Opening"
        '
        'NewGLGroupAddtionToolStripMenuItem
        '
        Me.NewGLGroupAddtionToolStripMenuItem.Name = "NewGLGroupAddtionToolStripMenuItem"
        Me.NewGLGroupAddtionToolStripMenuItem.Text = "2-New GL Group Addtion"
        '
        'ChartOfAccountsToolStripMenuItem
        '
        Me.ChartOfAccountsToolStripMenuItem.Name = "ChartOfAccountsToolStripMenuItem"
        Me.ChartOfAccountsToolStripMenuItem.Text = "3-Chart of Accounts"
        '
        'EnteringOpeningBalanceToolStripMenuItem
        '
        Me.EnteringOpeningBalanceToolStripMenuItem.Name = "EnteringOpeningBalanceToolStripMenuItem"
        Me.EnteringOpeningBalanceToolStripMenuItem.Text = "4-Entering Opening Balance"
        '
        'LinkingAccountsForBalanceReportToolStripMenuItem
        '
        Me.LinkingAccountsForBalanceReportToolStripMenuItem.Name = "LinkingAccountsForBalanceReportToolStripMenuItem"
        Me.LinkingAccountsForBalanceReportToolStripMenuItem.Text = "5-Linking Accounts for Balance Report"
        '
        'RewritingOfBooksOnErrorToolStripMenuItem
        '
        Me.RewritingOfBooksOnErrorToolStripMenuItem.Name = "RewritingOfBooksOnErrorToolStripMenuItem"
        Me.RewritingOfBooksOnErrorToolStripMenuItem.Text = "6-Rewriting of Books (On Error)"
        '
        'DeletionOfUnusedGLAccountsToolStripMenuItem
        '
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem.Name = "DeletionOfUnusedGLAccountsToolStripMenuItem"
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem.Text = "7-Deletion of Unused GL Accounts"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "8-Transfer of Entries From One Account To Other"
        '
        'DetachingFinancialYearsToolStripMenuItem
        '
        Me.DetachingFinancialYearsToolStripMenuItem.Name = "DetachingFinancialYearsToolStripMenuItem"
        Me.DetachingFinancialYearsToolStripMenuItem.Text = "9-Detaching Financial Years"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Text = "A-Initialize Financial Year (Removing FY)"
        '
        'TSISubGroupingPL
        '
        Me.TSISubGroupingPL.Name = "TSISubGroupingPL"
        Me.TSISubGroupingPL.Text = "B-Sub-Grouping for P/L Accounts"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Text = "C - GL - Account - Check Consistancy"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Text = "D - Activate Deactivated GL Account"
        '
        'ZMnCashBills
        '
        Me.ZMnCashBills.Name = "ZMnCashBills"
        Me.ZMnCashBills.Text = "Z - Cash Bills"
        '
        'YCashBills2ToolStripMenuItem
        '
        Me.YCashBills2ToolStripMenuItem.Name = "YCashBills2ToolStripMenuItem"
        Me.YCashBills2ToolStripMenuItem.Text = "Y - Cash Bills 2"
        '
        'XSale1ToolStripMenuItem
        '
        Me.XSale1ToolStripMenuItem.Name = "XSale1ToolStripMenuItem"
        Me.XSale1ToolStripMenuItem.Text = "X - Sale A 1"
        '
        'WSaleA2ToolStripMenuItem
        '
        Me.WSaleA2ToolStripMenuItem.Name = "WSaleA2ToolStripMenuItem"
        Me.WSaleA2ToolStripMenuItem.Text = "W - Sale A 2"
        '
        'VBils3ToolStripMenuItem
        '
        Me.VBils3ToolStripMenuItem.Name = "VBils3ToolStripMenuItem"
        Me.VBils3ToolStripMenuItem.Text = "V - Bils 3"
        '
        'OnAccountEntriesToolStripMenuItem
        '
        Me.OnAccountEntriesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMOnAcReceipt, Me.TSMOnACRegister, Me.TSMOnAcReverse, Me.TSMOnAcRevive})
        Me.OnAccountEntriesToolStripMenuItem.Name = "OnAccountEntriesToolStripMenuItem"
        Me.OnAccountEntriesToolStripMenuItem.Text = "6 - On Account Entries"
        '
        'TSMOnAcReceipt
        '
        Me.TSMOnAcReceipt.Name = "TSMOnAcReceipt"
        Me.TSMOnAcReceipt.Text = "1 - On A/C Receipts"
        '
        'TSMOnACRegister
        '
        Me.TSMOnACRegister.Name = "TSMOnACRegister"
        Me.TSMOnACRegister.Text = "2 - On A/C Register"
        '
        'TSMOnAcReverse
        '
        Me.TSMOnAcReverse.Name = "TSMOnAcReverse"
        Me.TSMOnAcReverse.Text = "3 - On A/C Entry Reversal"
        '
        'TSMOnAcRevive
        '
        Me.TSMOnAcRevive.Name = "TSMOnAcRevive"
        Me.TSMOnAcRevive.Text = "4 - On A/C Entry Revival"
        '
        'SearchVouchersByNarrationAmountToolStripMenuItem
        '
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Name = "SearchVouchersByNarrationAmountToolStripMenuItem"
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Text = "7 - Search vouchers By Narration/Amount"
        '
        'BlockingOfFinancialYearTransactionsToolStripMenuItem
        '
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem.Name = "BlockingOfFinancialYearTransactionsToolStripMenuItem"
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem.Text = "8 - Blocking of Financial Year/Transactions"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "A - View Vouchers"
        '
        'DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem
        '
        Me.DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Name = "DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem"
        Me.DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Text = "B - Agewise Analysis of Sundry Debtors"
        '
        'ECollectiveDuesOfSundryDebtorsToolStripMenuItem
        '
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Name = "ECollectiveDuesOfSundryDebtorsToolStripMenuItem"
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Text = "C - Collective Dues of Sundry Debtors"
        '
        'DToolStripMenuItem
        '
        Me.DToolStripMenuItem.Name = "DToolStripMenuItem"
        Me.DToolStripMenuItem.Text = "D - Bill Receivable Due-Letter Printing"
        '
        'EBankAccountReconciliationToolStripMenuItem
        '
        Me.EBankAccountReconciliationToolStripMenuItem.Name = "EBankAccountReconciliationToolStripMenuItem"
        Me.EBankAccountReconciliationToolStripMenuItem.Text = "E -  Bank Account Reconciliation"
        '
        'VoucherPostingToolStripMenuItem1
        '
        Me.VoucherPostingToolStripMenuItem1.Name = "VoucherPostingToolStripMenuItem1"
        Me.VoucherPostingToolStripMenuItem1.Text = "Voucher Posting"
        '
        'PettyCashToolStripMenuItem
        '
        Me.PettyCashToolStripMenuItem.Name = "PettyCashToolStripMenuItem"
        Me.PettyCashToolStripMenuItem.Text = "7 - Petty Cash"
        '
        'JPettyCashConsolidatedReportToolStripMenuItem
        '
        Me.JPettyCashConsolidatedReportToolStripMenuItem.Name = "JPettyCashConsolidatedReportToolStripMenuItem"
        Me.JPettyCashConsolidatedReportToolStripMenuItem.Text = "J - Petty Cash Consolidated Report"
        '
        'HGroupSundryDebtorBalanceToolStripMenuItem
        '
        Me.HGroupSundryDebtorBalanceToolStripMenuItem.Name = "HGroupSundryDebtorBalanceToolStripMenuItem"
        Me.HGroupSundryDebtorBalanceToolStripMenuItem.Text = "H - Group Sundry Debtor Balance"
        '
        'INEWSUBGLAccountsMenuToolStripMenuItem
        '
        Me.INEWSUBGLAccountsMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckSUBGLAccountOSEntriesToolStripMenuItem, Me.AutoReverseSUBGLOnAccountEntriesToolStripMenuItem, Me.SUBGLOnAccountEntriesRevivalToolStripMenuItem, Me.JSUBGLAccountOutstandingToolStripMenuItem, Me.KEditGLNsmesBulkEditMivivioToolStripMenuItem})
        Me.INEWSUBGLAccountsMenuToolStripMenuItem.Name = "INEWSUBGLAccountsMenuToolStripMenuItem"
        Me.INEWSUBGLAccountsMenuToolStripMenuItem.Text = "I - NEW SUB-GL Accounts Menu     "
        '
        'CheckSUBGLAccountOSEntriesToolStripMenuItem
        '
        Me.CheckSUBGLAccountOSEntriesToolStripMenuItem.Name = "CheckSUBGLAccountOSEntriesToolStripMenuItem"
        Me.CheckSUBGLAccountOSEntriesToolStripMenuItem.Text = "1. Check SUB-GL Account O/S Entries"
        '
        'AutoReverseSUBGLOnAccountEntriesToolStripMenuItem
        '
        Me.AutoReverseSUBGLOnAccountEntriesToolStripMenuItem.Name = "AutoReverseSUBGLOnAccountEntriesToolStripMenuItem"
        Me.AutoReverseSUBGLOnAccountEntriesToolStripMenuItem.Text = "2. SUBGL On Account entries Reversal"
        '
        'SUBGLOnAccountEntriesRevivalToolStripMenuItem
        '
        Me.SUBGLOnAccountEntriesRevivalToolStripMenuItem.Name = "SUBGLOnAccountEntriesRevivalToolStripMenuItem"
        Me.SUBGLOnAccountEntriesRevivalToolStripMenuItem.Text = "3. SUBGL On Account entries Revival"
        '
        'JSUBGLAccountOutstandingToolStripMenuItem
        '
        Me.JSUBGLAccountOutstandingToolStripMenuItem.Name = "JSUBGLAccountOutstandingToolStripMenuItem"
        Me.JSUBGLAccountOutstandingToolStripMenuItem.Text = "J - SUB-GL Account Outstanding"
        '
        'KEditGLNsmesBulkEditMivivioToolStripMenuItem
        '
        Me.KEditGLNsmesBulkEditMivivioToolStripMenuItem.Name = "KEditGLNsmesBulkEditMivivioToolStripMenuItem"
        Me.KEditGLNsmesBulkEditMivivioToolStripMenuItem.Text = "K - Edit GL Nsmes Bulk Edit Mivivio"
        '
        'ExportToTallyToolStripMenuItem
        '
        Me.ExportToTallyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportMastersToolStripMenuItem, Me.ExportVouchersToolStripMenuItem})
        Me.ExportToTallyToolStripMenuItem.Name = "ExportToTallyToolStripMenuItem"
        Me.ExportToTallyToolStripMenuItem.Text = "Export To Tally"
        '
        'ExportMastersToolStripMenuItem
        '
        Me.ExportMastersToolStripMenuItem.Name = "ExportMastersToolStripMenuItem"
        Me.ExportMastersToolStripMenuItem.Text = "Export Masters"
        '
        'ExportVouchersToolStripMenuItem
        '
        Me.ExportVouchersToolStripMenuItem.Name = "ExportVouchersToolStripMenuItem"
        Me.ExportVouchersToolStripMenuItem.Text = "Export Vouchers"
        '
        'InitializeCASHBOXToolStripMenuItem
        '
        Me.InitializeCASHBOXToolStripMenuItem.Name = "InitializeCASHBOXToolStripMenuItem"
        Me.InitializeCASHBOXToolStripMenuItem.Text = "Initialize CASHBOX"
        '
        'TSMPortFolio
        '
        Me.TSMPortFolio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditCompanyDetailsToolStripMenuItem1, Me.CompanyLogoToolStripMenuItem, Me.UpdateCompanyLogoToolStripMenuItem})
        Me.TSMPortFolio.Name = "TSMPortFolio"
        Me.TSMPortFolio.Text = "&3-Company Portfolio"
        '
        'EditCompanyDetailsToolStripMenuItem1
        '
        Me.EditCompanyDetailsToolStripMenuItem1.Name = "EditCompanyDetailsToolStripMenuItem1"
        Me.EditCompanyDetailsToolStripMenuItem1.Text = "2 - Edit Company Details"
        '
        'CompanyLogoToolStripMenuItem
        '
        Me.CompanyLogoToolStripMenuItem.Name = "CompanyLogoToolStripMenuItem"
        Me.CompanyLogoToolStripMenuItem.Text = "Company Logo"
        '
        'UpdateCompanyLogoToolStripMenuItem
        '
        Me.UpdateCompanyLogoToolStripMenuItem.Name = "UpdateCompanyLogoToolStripMenuItem"
        Me.UpdateCompanyLogoToolStripMenuItem.Text = "Update Company Logo"
        '
        'MnStores
        '
        Me.MnStores.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StoreItemsIssueToolStripMenuItem, Me.StoreItemsPurchaseToolStripMenuItem, Me.StockRegisterToolStripMenuItem, Me.StockStatementToolStripMenuItem, Me.PurchaseIssueChalanToolStripMenuItem, Me.StoresBasicSetupOptionsToolStripMenuItem, Me.ToolStripMenuItem8, Me.ReportsStoresToolStripMenuItem, Me.DirectAdjustmentOfStockToolStripMenuItem, Me.PurchaseOrdersToolStripMenuItem, Me.CheckStorePrimaryToolStripMenuItem, Me.EditStoreGSTAccountToolStripMenuItem})
        Me.MnStores.Name = "MnStores"
        Me.MnStores.Text = "&2-Store"
        '
        'StoreItemsIssueToolStripMenuItem
        '
        Me.StoreItemsIssueToolStripMenuItem.Name = "StoreItemsIssueToolStripMenuItem"
        Me.StoreItemsIssueToolStripMenuItem.Text = "1 - Store Items Issue"
        '
        'StoreItemsPurchaseToolStripMenuItem
        '
        Me.StoreItemsPurchaseToolStripMenuItem.Name = "StoreItemsPurchaseToolStripMenuItem"
        Me.StoreItemsPurchaseToolStripMenuItem.Text = "2 - Store Items Purchase"
        '
        'StockRegisterToolStripMenuItem
        '
        Me.StockRegisterToolStripMenuItem.Name = "StockRegisterToolStripMenuItem"
        Me.StockRegisterToolStripMenuItem.Text = "4 - Stock Register"
        '
        'StockStatementToolStripMenuItem
        '
        Me.StockStatementToolStripMenuItem.Name = "StockStatementToolStripMenuItem"
        Me.StockStatementToolStripMenuItem.Text = "Stock Statement"
        '
        'PurchaseIssueChalanToolStripMenuItem
        '
        Me.PurchaseIssueChalanToolStripMenuItem.Name = "PurchaseIssueChalanToolStripMenuItem"
        Me.PurchaseIssueChalanToolStripMenuItem.Text = "Purchase Issue Chalan"
        '
        'StoresBasicSetupOptionsToolStripMenuItem
        '
        Me.StoresBasicSetupOptionsToolStripMenuItem.Name = "StoresBasicSetupOptionsToolStripMenuItem"
        Me.StoresBasicSetupOptionsToolStripMenuItem.Text = "Stores Basic Setup Options"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StockItemMasterTableUpdationToolStripMenuItem, Me.SuppliersAccountMaintenanceToolStripMenuItem, Me.EnableDisableOrderIndentingToolStripMenuItem, Me.RewriteStockRegisterToolStripMenuItem, Me.NewGroupDepartmentForStoreToolStripMenuItem, Me.ConnectingStoresItemsToOutletItemsToolStripMenuItem})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "Stores - Basic Setup Options"
        '
        'StockItemMasterTableUpdationToolStripMenuItem
        '
        Me.StockItemMasterTableUpdationToolStripMenuItem.Name = "StockItemMasterTableUpdationToolStripMenuItem"
        Me.StockItemMasterTableUpdationToolStripMenuItem.Text = "3 - Stock Item Master Table Updation"
        '
        'SuppliersAccountMaintenanceToolStripMenuItem
        '
        Me.SuppliersAccountMaintenanceToolStripMenuItem.Name = "SuppliersAccountMaintenanceToolStripMenuItem"
        Me.SuppliersAccountMaintenanceToolStripMenuItem.Text = "5 - Suppliers Account - Maintenance"
        '
        'EnableDisableOrderIndentingToolStripMenuItem
        '
        Me.EnableDisableOrderIndentingToolStripMenuItem.Name = "EnableDisableOrderIndentingToolStripMenuItem"
        Me.EnableDisableOrderIndentingToolStripMenuItem.Text = "6 - Enable/Disable Order Indenting"
        '
        'RewriteStockRegisterToolStripMenuItem
        '
        Me.RewriteStockRegisterToolStripMenuItem.Name = "RewriteStockRegisterToolStripMenuItem"
        Me.RewriteStockRegisterToolStripMenuItem.Text = "7 - Rewrite Stock Register"
        '
        'NewGroupDepartmentForStoreToolStripMenuItem
        '
        Me.NewGroupDepartmentForStoreToolStripMenuItem.Name = "NewGroupDepartmentForStoreToolStripMenuItem"
        Me.NewGroupDepartmentForStoreToolStripMenuItem.Text = "New Group Department For Store"
        '
        'ConnectingStoresItemsToOutletItemsToolStripMenuItem
        '
        Me.ConnectingStoresItemsToOutletItemsToolStripMenuItem.Name = "ConnectingStoresItemsToOutletItemsToolStripMenuItem"
        Me.ConnectingStoresItemsToOutletItemsToolStripMenuItem.Text = "Connecting Stores Items To Outlet Items"
        '
        'ReportsStoresToolStripMenuItem
        '
        Me.ReportsStoresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DReportsToolStripMenuItem, Me.PurchaseIssueReportToolStripMenuItem, Me.SuppliersDueListToolStripMenuItem, Me.ReportOnPurchaseItemwiseToolStripMenuItem, Me.VATReportToolStripMenuItem, Me.ItemVsOutletIssueReportToolStripMenuItem, Me.PurchaseReportSupplierVatGroupingToolStripMenuItem, Me.AOrderIndentingToolStripMenuItem, Me.BToolStripMenuItem, Me.ReportOnPurxhaseIssueDepartmentWiseToolStripMenuItem, Me.DVAT31VARReportToolStripMenuItem, Me.BIssueReportToolStripMenuItem, Me.CGSTReportOnPurchaseToolStripMenuItem})
        Me.ReportsStoresToolStripMenuItem.Name = "ReportsStoresToolStripMenuItem"
        Me.ReportsStoresToolStripMenuItem.Text = "Reports Stores"
        '
        'DReportsToolStripMenuItem
        '
        Me.DReportsToolStripMenuItem.Name = "DReportsToolStripMenuItem"
        Me.DReportsToolStripMenuItem.Text = "1 - 'D' Reports"
        '
        'PurchaseIssueReportToolStripMenuItem
        '
        Me.PurchaseIssueReportToolStripMenuItem.Name = "PurchaseIssueReportToolStripMenuItem"
        Me.PurchaseIssueReportToolStripMenuItem.Text = "2 - Purchase/Issue Report"
        '
        'SuppliersDueListToolStripMenuItem
        '
        Me.SuppliersDueListToolStripMenuItem.Name = "SuppliersDueListToolStripMenuItem"
        Me.SuppliersDueListToolStripMenuItem.Text = "3 - Suppliers Due List"
        '
        'ReportOnPurchaseItemwiseToolStripMenuItem
        '
        Me.ReportOnPurchaseItemwiseToolStripMenuItem.Name = "ReportOnPurchaseItemwiseToolStripMenuItem"
        Me.ReportOnPurchaseItemwiseToolStripMenuItem.Text = "4 - Report on Purchase - Itemwise"
        '
        'VATReportToolStripMenuItem
        '
        Me.VATReportToolStripMenuItem.Name = "VATReportToolStripMenuItem"
        Me.VATReportToolStripMenuItem.Text = "6 - VAT Report"
        '
        'ItemVsOutletIssueReportToolStripMenuItem
        '
        Me.ItemVsOutletIssueReportToolStripMenuItem.Name = "ItemVsOutletIssueReportToolStripMenuItem"
        Me.ItemVsOutletIssueReportToolStripMenuItem.Text = "8 - Item Vs Outlet Issue Report"
        '
        'PurchaseReportSupplierVatGroupingToolStripMenuItem
        '
        Me.PurchaseReportSupplierVatGroupingToolStripMenuItem.Name = "PurchaseReportSupplierVatGroupingToolStripMenuItem"
        Me.PurchaseReportSupplierVatGroupingToolStripMenuItem.Text = "9 - Purchase Report - Supplier && Vat Grouping"
        '
        'AOrderIndentingToolStripMenuItem
        '
        Me.AOrderIndentingToolStripMenuItem.Name = "AOrderIndentingToolStripMenuItem"
        Me.AOrderIndentingToolStripMenuItem.Text = "A - Order Indenting"
        '
        'BToolStripMenuItem
        '
        Me.BToolStripMenuItem.Name = "BToolStripMenuItem"
        Me.BToolStripMenuItem.Text = "B - Issue Report"
        '
        'ReportOnPurxhaseIssueDepartmentWiseToolStripMenuItem
        '
        Me.ReportOnPurxhaseIssueDepartmentWiseToolStripMenuItem.Name = "ReportOnPurxhaseIssueDepartmentWiseToolStripMenuItem"
        Me.ReportOnPurxhaseIssueDepartmentWiseToolStripMenuItem.Text = "Report On Purxhase Issue Department Wise"
        '
        'DVAT31VARReportToolStripMenuItem
        '
        Me.DVAT31VARReportToolStripMenuItem.Name = "DVAT31VARReportToolStripMenuItem"
        Me.DVAT31VARReportToolStripMenuItem.Text = "DVAT 31 VAT Report"
        '
        'BIssueReportToolStripMenuItem
        '
        Me.BIssueReportToolStripMenuItem.Name = "BIssueReportToolStripMenuItem"
        Me.BIssueReportToolStripMenuItem.Text = "B - Issue Report"
        '
        'CGSTReportOnPurchaseToolStripMenuItem
        '
        Me.CGSTReportOnPurchaseToolStripMenuItem.Name = "CGSTReportOnPurchaseToolStripMenuItem"
        Me.CGSTReportOnPurchaseToolStripMenuItem.Text = "CGST Report On Purchase"
        '
        'DirectAdjustmentOfStockToolStripMenuItem
        '
        Me.DirectAdjustmentOfStockToolStripMenuItem.Name = "DirectAdjustmentOfStockToolStripMenuItem"
        Me.DirectAdjustmentOfStockToolStripMenuItem.Text = "Direct Adjustment Of Stock"
        '
        'PurchaseOrdersToolStripMenuItem
        '
        Me.PurchaseOrdersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreatePurchaseOrderToolStripMenuItem, Me.PurchaseOrderDisplayToolStripMenuItem})
        Me.PurchaseOrdersToolStripMenuItem.Name = "PurchaseOrdersToolStripMenuItem"
        Me.PurchaseOrdersToolStripMenuItem.Text = "Purchase Orders"
        '
        'CreatePurchaseOrderToolStripMenuItem
        '
        Me.CreatePurchaseOrderToolStripMenuItem.Name = "CreatePurchaseOrderToolStripMenuItem"
        Me.CreatePurchaseOrderToolStripMenuItem.Text = "Create Purchase Order"
        '
        'PurchaseOrderDisplayToolStripMenuItem
        '
        Me.PurchaseOrderDisplayToolStripMenuItem.Name = "PurchaseOrderDisplayToolStripMenuItem"
        Me.PurchaseOrderDisplayToolStripMenuItem.Text = "Purchase Order Display"
        '
        'CheckStorePrimaryToolStripMenuItem
        '
        Me.CheckStorePrimaryToolStripMenuItem.Name = "CheckStorePrimaryToolStripMenuItem"
        Me.CheckStorePrimaryToolStripMenuItem.Text = "Check Store Primary"
        '
        'EditStoreGSTAccountToolStripMenuItem
        '
        Me.EditStoreGSTAccountToolStripMenuItem.Name = "EditStoreGSTAccountToolStripMenuItem"
        Me.EditStoreGSTAccountToolStripMenuItem.Text = "Edit Store GST Account"
        '
        'MnTD
        '
        Me.MnTD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTChalanOpeningToolStripMenuItem, Me.TicketingChalanOpeningToolStripMenuItem, Me.ToolStripMenuItem9, Me.ServiceTaxToolStripMenuItem1, Me.ReportOnTravelAgentWiseChalanceToolStripMenuItem, Me.ToolStripMenuItem10, Me.ServiceTaxMasterToolStripMenuItem, Me.CarsMasterOWNToolStripMenuItem, Me.DriversMasterOWNToolStripMenuItem})
        Me.MnTD.Name = "MnTD"
        Me.MnTD.Text = "Travel Desk"
        '
        'TTChalanOpeningToolStripMenuItem
        '
        Me.TTChalanOpeningToolStripMenuItem.Name = "TTChalanOpeningToolStripMenuItem"
        Me.TTChalanOpeningToolStripMenuItem.Text = "1 - TT Chalan Opening"
        '
        'TicketingChalanOpeningToolStripMenuItem
        '
        Me.TicketingChalanOpeningToolStripMenuItem.Name = "TicketingChalanOpeningToolStripMenuItem"
        Me.TicketingChalanOpeningToolStripMenuItem.Text = "2 - Ticketing Chalan Opening"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Text = "3 - TT Register Display"
        '
        'ServiceTaxToolStripMenuItem1
        '
        Me.ServiceTaxToolStripMenuItem1.Name = "ServiceTaxToolStripMenuItem1"
        Me.ServiceTaxToolStripMenuItem1.Text = "4 - Service Tax  Report"
        '
        'ReportOnTravelAgentWiseChalanceToolStripMenuItem
        '
        Me.ReportOnTravelAgentWiseChalanceToolStripMenuItem.Name = "ReportOnTravelAgentWiseChalanceToolStripMenuItem"
        Me.ReportOnTravelAgentWiseChalanceToolStripMenuItem.Text = "5 - Report on Travel Agent Wise Chalans"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TravelDeskNewChannelOpeningToolStripMenuItem, Me.ToolStripMenuItem11, Me.TTRateListMasterToolStripMenuItem, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem})
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Text = "6 - Travel Desk - Master Tables Creation"
        '
        'TravelDeskNewChannelOpeningToolStripMenuItem
        '
        Me.TravelDeskNewChannelOpeningToolStripMenuItem.Name = "TravelDeskNewChannelOpeningToolStripMenuItem"
        Me.TravelDeskNewChannelOpeningToolStripMenuItem.Text = "1 - Travel Desk New Channel Opening"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Text = "2 - Travel Agent - New Addtion"
        '
        'TTRateListMasterToolStripMenuItem
        '
        Me.TTRateListMasterToolStripMenuItem.Name = "TTRateListMasterToolStripMenuItem"
        Me.TTRateListMasterToolStripMenuItem.Text = "3 - TT Rate List Master"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Text = "4 - Managing Ticket Master"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Text = "5 - TT Tax Rates and Calculation Setting"
        '
        'AccountSettingForTravelDeskVoucherPostingToolStripMenuItem
        '
        Me.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem.Name = "AccountSettingForTravelDeskVoucherPostingToolStripMenuItem"
        Me.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem.Text = "6 - Account Setting for Travel Desk Voucher Posting"
        '
        'ServiceTaxMasterToolStripMenuItem
        '
        Me.ServiceTaxMasterToolStripMenuItem.Name = "ServiceTaxMasterToolStripMenuItem"
        Me.ServiceTaxMasterToolStripMenuItem.Text = "7 - Service Tax Master"
        '
        'CarsMasterOWNToolStripMenuItem
        '
        Me.CarsMasterOWNToolStripMenuItem.Name = "CarsMasterOWNToolStripMenuItem"
        Me.CarsMasterOWNToolStripMenuItem.Text = "Cars Master OWN"
        '
        'DriversMasterOWNToolStripMenuItem
        '
        Me.DriversMasterOWNToolStripMenuItem.Name = "DriversMasterOWNToolStripMenuItem"
        Me.DriversMasterOWNToolStripMenuItem.Text = "Drivers Master OWN"
        '
        'MnBanquet
        '
        Me.MnBanquet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BanquetAdvanceRegisterToolStripMenuItem, Me.BanquetHallMasterToolStripMenuItem, Me.BanquetTaxNumbersSettingToolStripMenuItem, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.BanquetMAsterToolStripMenuItem, Me.BanquetBillAccountsSettingToolStripMenuItem, Me.ABanquetServiceTaxMasterToolStripMenuItem, Me.BBanquetVATMasterToolStripMenuItem, Me.CBanquetSalesReportToolStripMenuItem, Me.CreateFunctionMasterToolStripMenuItem, Me.EBanquetCompanyNameAddressToolStripMenuItem})
        Me.MnBanquet.Name = "MnBanquet"
        Me.MnBanquet.Text = "&9-Banquet"
        '
        'BanquetAdvanceRegisterToolStripMenuItem
        '
        Me.BanquetAdvanceRegisterToolStripMenuItem.Name = "BanquetAdvanceRegisterToolStripMenuItem"
        Me.BanquetAdvanceRegisterToolStripMenuItem.Text = "2 - Banquet Advance Register"
        '
        'BanquetHallMasterToolStripMenuItem
        '
        Me.BanquetHallMasterToolStripMenuItem.Name = "BanquetHallMasterToolStripMenuItem"
        Me.BanquetHallMasterToolStripMenuItem.Text = "5 - Banquet Hall - Master"
        '
        'BanquetTaxNumbersSettingToolStripMenuItem
        '
        Me.BanquetTaxNumbersSettingToolStripMenuItem.Name = "BanquetTaxNumbersSettingToolStripMenuItem"
        Me.BanquetTaxNumbersSettingToolStripMenuItem.Text = "8 - Banquet - Tax Numbers Setting"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Text = "Booking For Functions"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Text = "Banquet Register View (Advance Receive/Edit/Cancel Etc.)"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Text = "Banquet Menu List - Master"
        '
        'BanquetMAsterToolStripMenuItem
        '
        Me.BanquetMAsterToolStripMenuItem.Name = "BanquetMAsterToolStripMenuItem"
        Me.BanquetMAsterToolStripMenuItem.Text = "Banquet Master"
        '
        'BanquetBillAccountsSettingToolStripMenuItem
        '
        Me.BanquetBillAccountsSettingToolStripMenuItem.Name = "BanquetBillAccountsSettingToolStripMenuItem"
        Me.BanquetBillAccountsSettingToolStripMenuItem.Text = "Banquet Bill Accounts Setting"
        '
        'ABanquetServiceTaxMasterToolStripMenuItem
        '
        Me.ABanquetServiceTaxMasterToolStripMenuItem.Name = "ABanquetServiceTaxMasterToolStripMenuItem"
        Me.ABanquetServiceTaxMasterToolStripMenuItem.Text = "A - Banquet Service Tax Master"
        '
        'BBanquetVATMasterToolStripMenuItem
        '
        Me.BBanquetVATMasterToolStripMenuItem.Name = "BBanquetVATMasterToolStripMenuItem"
        Me.BBanquetVATMasterToolStripMenuItem.Text = "B - Banquet VAT Master"
        '
        'CBanquetSalesReportToolStripMenuItem
        '
        Me.CBanquetSalesReportToolStripMenuItem.Name = "CBanquetSalesReportToolStripMenuItem"
        Me.CBanquetSalesReportToolStripMenuItem.Text = "C - Banquet Sales Report"
        '
        'CreateFunctionMasterToolStripMenuItem
        '
        Me.CreateFunctionMasterToolStripMenuItem.Name = "CreateFunctionMasterToolStripMenuItem"
        Me.CreateFunctionMasterToolStripMenuItem.Text = "Create Function Master"
        '
        'EBanquetCompanyNameAddressToolStripMenuItem
        '
        Me.EBanquetCompanyNameAddressToolStripMenuItem.Name = "EBanquetCompanyNameAddressToolStripMenuItem"
        Me.EBanquetCompanyNameAddressToolStripMenuItem.Text = "E - Banquet Company Name Address"
        '
        'HKeepingToolStripMenuItem1
        '
        Me.HKeepingToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RoomSectionManagerToolStripMenuItem1, Me.TestToolStripMenuItem, Me.TestToolStripMenuItem1, Me.TestToolStripMenuItem2, Me.TestToolStripMenuItem3})
        Me.HKeepingToolStripMenuItem1.Name = "HKeepingToolStripMenuItem1"
        Me.HKeepingToolStripMenuItem1.Text = "&8-House Keeping"
        '
        'RoomSectionManagerToolStripMenuItem1
        '
        Me.RoomSectionManagerToolStripMenuItem1.Name = "RoomSectionManagerToolStripMenuItem1"
        Me.RoomSectionManagerToolStripMenuItem1.Text = "Room Section Manager"
        '
        'TestToolStripMenuItem
        '
        Me.TestToolStripMenuItem.Name = "TestToolStripMenuItem"
        Me.TestToolStripMenuItem.Text = "Test"
        '
        'TestToolStripMenuItem1
        '
        Me.TestToolStripMenuItem1.Name = "TestToolStripMenuItem1"
        Me.TestToolStripMenuItem1.Text = "Test 1"
        '
        'TestToolStripMenuItem2
        '
        Me.TestToolStripMenuItem2.Name = "TestToolStripMenuItem2"
        Me.TestToolStripMenuItem2.Text = "Test 2"
        '
        'TestToolStripMenuItem3
        '
        Me.TestToolStripMenuItem3.Name = "TestToolStripMenuItem3"
        Me.TestToolStripMenuItem3.Text = "Test 3"
        '
        'MnEPBX
        '
        Me.MnEPBX.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EPBXCallDetailsToolStripMenuItem, Me.EPBXStatusReportToolStripMenuItem})
        Me.MnEPBX.Name = "MnEPBX"
        Me.MnEPBX.Text = "&9-EPBX"
        '
        'EPBXCallDetailsToolStripMenuItem
        '
        Me.EPBXCallDetailsToolStripMenuItem.Name = "EPBXCallDetailsToolStripMenuItem"
        Me.EPBXCallDetailsToolStripMenuItem.Text = "EPBX Call Details"
        '
        'EPBXStatusReportToolStripMenuItem
        '
        Me.EPBXStatusReportToolStripMenuItem.Name = "EPBXStatusReportToolStripMenuItem"
        Me.EPBXStatusReportToolStripMenuItem.Text = "EPBX Status Report"
        '
        'AddInsToolStripMenuItem2
        '
        Me.AddInsToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HMSConfigurationToolStripMenuItem, Me.UserMaintanenceToolStripMenuItem, Me.GrantingPermissionToolStripMenuItem, Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem, Me.TelephoneIndexToolStripMenuItem, Me.AddingMachineToolStripMenuItem, Me.AccessLogAnalysisToolStripMenuItem, Me.AccessLogInitializerToolStripMenuItem, Me.ASetDMPPrinterForReportsToolStripMenuItem, Me.BSMSMenuToolStripMenuItem, Me.CServiceNumberMasterDataToolStripMenuItem, Me.DLoginStatusToolStripMenuItem, Me.EAllowedComputersDetailsToolStripMenuItem, Me.FExportAnyTableContentToExcelToolStripMenuItem, Me.GSMSTextEditingToolStripMenuItem, Me.HEMailTemplateFilesEditingToolStripMenuItem, Me.IUploadImageForEMailPagesToolStripMenuItem, Me.ConnectionTimeoutSettingToolStripMenuItem, Me.ServerConnectionDetailsToolStripMenuItem, Me.GroupLinkerToolStripMenuItem, Me.GroupCollectiveDuesReportToolStripMenuItem, Me.TSMPowerBrain, Me.TSMJalleLin})
        Me.AddInsToolStripMenuItem2.Name = "AddInsToolStripMenuItem2"
        Me.AddInsToolStripMenuItem2.Text = "Add-&Ins"
        '
        'HMSConfigurationToolStripMenuItem
        '
        Me.HMSConfigurationToolStripMenuItem.Name = "HMSConfigurationToolStripMenuItem"
        Me.HMSConfigurationToolStripMenuItem.Text = "1 - HMS Configuration"
        '
        'UserMaintanenceToolStripMenuItem
        '
        Me.UserMaintanenceToolStripMenuItem.Name = "UserMaintanenceToolStripMenuItem"
        Me.UserMaintanenceToolStripMenuItem.Text = "2 - User Maintanence"
        '
        'GrantingPermissionToolStripMenuItem
        '
        Me.GrantingPermissionToolStripMenuItem.Name = "GrantingPermissionToolStripMenuItem"
        Me.GrantingPermissionToolStripMenuItem.Text = "3 - Granting Permission"
        '
        'SettingPermissibleDaysForVoucherPostingToolStripMenuItem
        '
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Name = "SettingPermissibleDaysForVoucherPostingToolStripMenuItem"
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Text = "4 - Setting Permissible Days for Voucher Posting"
        '
        'TelephoneIndexToolStripMenuItem
        '
        Me.TelephoneIndexToolStripMenuItem.Name = "TelephoneIndexToolStripMenuItem"
        Me.TelephoneIndexToolStripMenuItem.Text = "5 - Telephone Index"
        '
        'AddingMachineToolStripMenuItem
        '
        Me.AddingMachineToolStripMenuItem.Name = "AddingMachineToolStripMenuItem"
        Me.AddingMachineToolStripMenuItem.Text = "6 - Adding Machine"
        '
        'AccessLogAnalysisToolStripMenuItem
        '
        Me.AccessLogAnalysisToolStripMenuItem.Name = "AccessLogAnalysisToolStripMenuItem"
        Me.AccessLogAnalysisToolStripMenuItem.Text = "7 - Access Log Analysis"
        '
        'AccessLogInitializerToolStripMenuItem
        '
        Me.AccessLogInitializerToolStripMenuItem.Name = "AccessLogInitializerToolStripMenuItem"
        Me.AccessLogInitializerToolStripMenuItem.Text = "8 - Access Log Initializer"
        '
        'ASetDMPPrinterForReportsToolStripMenuItem
        '
        Me.ASetDMPPrinterForReportsToolStripMenuItem.Name = "ASetDMPPrinterForReportsToolStripMenuItem"
        Me.ASetDMPPrinterForReportsToolStripMenuItem.Text = "A - Set DMP Printer for Reports"
        '
        'BSMSMenuToolStripMenuItem
        '
        Me.BSMSMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SMSReportToolStripMenuItem, Me.SMSSchedulingToolStripMenuItem, Me.SMSReportToolStripMenuItem1, Me.EmailReportToolStripMenuItem})
        Me.BSMSMenuToolStripMenuItem.Name = "BSMSMenuToolStripMenuItem"
        Me.BSMSMenuToolStripMenuItem.Text = "B - SMS Menu"
        '
        'SMSReportToolStripMenuItem
        '
        Me.SMSReportToolStripMenuItem.Name = "SMSReportToolStripMenuItem"
        Me.SMSReportToolStripMenuItem.Text = "1 - SMS Report"
        '
        'SMSSchedulingToolStripMenuItem
        '
        Me.SMSSchedulingToolStripMenuItem.Name = "SMSSchedulingToolStripMenuItem"
        Me.SMSSchedulingToolStripMenuItem.Text = "2 - SMS - Reminders"
        '
        'SMSReportToolStripMenuItem1
        '
        Me.SMSReportToolStripMenuItem1.Name = "SMSReportToolStripMenuItem1"
        Me.SMSReportToolStripMenuItem1.Text = "SMS Report"
        '
        'EmailReportToolStripMenuItem
        '
        Me.EmailReportToolStripMenuItem.Name = "EmailReportToolStripMenuItem"
        Me.EmailReportToolStripMenuItem.Text = "Email Report"
        '
        'CServiceNumberMasterDataToolStripMenuItem
        '
        Me.CServiceNumberMasterDataToolStripMenuItem.Name = "CServiceNumberMasterDataToolStripMenuItem"
        Me.CServiceNumberMasterDataToolStripMenuItem.Text = "C - Service Number Master Data"
        '
        'DLoginStatusToolStripMenuItem
        '
        Me.DLoginStatusToolStripMenuItem.Name = "DLoginStatusToolStripMenuItem"
        Me.DLoginStatusToolStripMenuItem.Text = "D - Login Status"
        '
        'EAllowedComputersDetailsToolStripMenuItem
        '
        Me.EAllowedComputersDetailsToolStripMenuItem.Name = "EAllowedComputersDetailsToolStripMenuItem"
        Me.EAllowedComputersDetailsToolStripMenuItem.Text = "E - Allowed Computers Details"
        '
        'FExportAnyTableContentToExcelToolStripMenuItem
        '
        Me.FExportAnyTableContentToExcelToolStripMenuItem.Name = "FExportAnyTableContentToExcelToolStripMenuItem"
        Me.FExportAnyTableContentToExcelToolStripMenuItem.Text = "F - Export Any Table Content To Excel"
        '
        'GSMSTextEditingToolStripMenuItem
        '
        Me.GSMSTextEditingToolStripMenuItem.Name = "GSMSTextEditingToolStripMenuItem"
        Me.GSMSTextEditingToolStripMenuItem.Text = "G - SMS Text Editing"
        '
        'HEMailTemplateFilesEditingToolStripMenuItem
        '
        Me.HEMailTemplateFilesEditingToolStripMenuItem.Name = "HEMailTemplateFilesEditingToolStripMenuItem"
        Me.HEMailTemplateFilesEditingToolStripMenuItem.Text = "H - EMail Template Files Editing"
        '
        'IUploadImageForEMailPagesToolStripMenuItem
        '
        Me.IUploadImageForEMailPagesToolStripMenuItem.Name = "IUploadImageForEMailPagesToolStripMenuItem"
        Me.IUploadImageForEMailPagesToolStripMenuItem.Text = "I - Upload Image For E Mail Pages"
        '
        'ConnectionTimeoutSettingToolStripMenuItem
        '
        Me.ConnectionTimeoutSettingToolStripMenuItem.Name = "ConnectionTimeoutSettingToolStripMenuItem"
        Me.ConnectionTimeoutSettingToolStripMenuItem.Text = "Connection Timeout Setting"
        '
        'ServerConnectionDetailsToolStripMenuItem
        '
        Me.ServerConnectionDetailsToolStripMenuItem.Name = "ServerConnectionDetailsToolStripMenuItem"
        Me.ServerConnectionDetailsToolStripMenuItem.Text = "Server Connection Details"
        '
        'GroupLinkerToolStripMenuItem
        '
        Me.GroupLinkerToolStripMenuItem.Name = "GroupLinkerToolStripMenuItem"
        Me.GroupLinkerToolStripMenuItem.Text = "Group Linker"
        '
        'GroupCollectiveDuesReportToolStripMenuItem
        '
        Me.GroupCollectiveDuesReportToolStripMenuItem.Name = "GroupCollectiveDuesReportToolStripMenuItem"
        Me.GroupCollectiveDuesReportToolStripMenuItem.Text = "Group Collective Dues Report"
        '
        'TSMPowerBrain
        '
        Me.TSMPowerBrain.Name = "TSMPowerBrain"
        Me.TSMPowerBrain.Text = "PowerBrain"
        '
        'TSMJalleLin
        '
        Me.TSMJalleLin.Name = "TSMJalleLin"
        Me.TSMJalleLin.Text = "JalleLin"
        '
        'MnLogin
        '
        Me.MnLogin.Name = "MnLogin"
        Me.MnLogin.Text = "&5-Login"
        '
        'CashBoxToolStripMenuItem1
        '
        Me.CashBoxToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CashBoxPostingToolStripMenuItem, Me.CashBoxReviewPrintToolStripMenuItem})
        Me.CashBoxToolStripMenuItem1.Name = "CashBoxToolStripMenuItem1"
        Me.CashBoxToolStripMenuItem1.Text = "Cash &Box"
        '
        'CashBoxPostingToolStripMenuItem
        '
        Me.CashBoxPostingToolStripMenuItem.Name = "CashBoxPostingToolStripMenuItem"
        Me.CashBoxPostingToolStripMenuItem.Text = "Cash Box Posting"
        '
        'CashBoxReviewPrintToolStripMenuItem
        '
        Me.CashBoxReviewPrintToolStripMenuItem.Name = "CashBoxReviewPrintToolStripMenuItem"
        Me.CashBoxReviewPrintToolStripMenuItem.Text = "Cash Box Review Print"
        '
        'WindowsToolStripMenuItem
        '
        Me.WindowsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseAllToolStripMenuItem, Me.ToolStripSeparator3, Me.ChangeDatabaseToolStripMenuItem1})
        Me.WindowsToolStripMenuItem.Name = "WindowsToolStripMenuItem"
        Me.WindowsToolStripMenuItem.Text = "&Windows"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ChangeDatabaseToolStripMenuItem1
        '
        Me.ChangeDatabaseToolStripMenuItem1.Name = "ChangeDatabaseToolStripMenuItem1"
        Me.ChangeDatabaseToolStripMenuItem1.Text = "Change Database"
        '
        'ChangeDataBaseToolStripMenuItem
        '
        Me.ChangeDataBaseToolStripMenuItem.Name = "ChangeDataBaseToolStripMenuItem"
        Me.ChangeDataBaseToolStripMenuItem.Text = "Change &Database"
        '
        'TSHelp
        '
        Me.TSHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator8, Me.TSSHelp, Me.TSSAbout, Me.TSSUpdates, Me.TSMRenewLicense, Me.TSMRegdEmail})
        Me.TSHelp.Name = "TSHelp"
        Me.TSHelp.Text = "&Help"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'TSSHelp
        '
        Me.TSSHelp.Name = "TSSHelp"
        Me.TSSHelp.Text = "Help"
        '
        'TSSAbout
        '
        Me.TSSAbout.Name = "TSSAbout"
        Me.TSSAbout.Text = "About"
        '
        'TSSUpdates
        '
        Me.TSSUpdates.Name = "TSSUpdates"
        Me.TSSUpdates.Text = "Updates"
        '
        'TSMRenewLicense
        '
        Me.TSMRenewLicense.Name = "TSMRenewLicense"
        Me.TSMRenewLicense.Text = "Renew License"
        '
        'TSMRegdEmail
        '
        Me.TSMRegdEmail.Name = "TSMRegdEmail"
        Me.TSMRegdEmail.Text = "Registered E-Mail"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        '
        'ToolStrip
        '
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBRegisterBrowsing, Me.ToolStripButton2, Me.TSBOccupancyChart, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.TSBUsers, Me.TSBSalesF12, Me.TSBVPost, Me.TSBTeledir, Me.TSBLedger, Me.ToolStripButton17, Me.ToolStripButtonReservation, Me.TSBHMSConfoguration, Me.ToolStripButton11, Me.TSBGrandPermission, Me.ToolStripButton13, Me.ToolStripButton15, Me.TSBKitchen, Me.ToolStripSeparator2, Me.TSBRunningOrder, Me.TSBRunningBill, Me.TSBRunningOrderSettlement, Me.ToolStripButton1, Me.TSBGLTxn, Me.ToolStripButton12, Me.ToolStripSeparator4, Me.TSBSundryDR, Me.ToolStripSeparator5, Me.OnAcREGTSB, Me.TSBGuestDues, Me.ToolStripSeparator6, Me.ToolStripButton10, Me.TSBCashBook, Me.ToolStripSeparator7, Me.TSBTouchScreen, Me.TSBResStatus, Me.ToolStripButton14, Me.TSBTally, Me.TSBRewrite, Me.TLSPettyCash, Me.TSBBrowse, Me.TSBOccupancy, Me.TSBScannerTest, Me.ToolStripButton16})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.TabIndex = 1
        Me.ToolStrip.Text = "ToolStrip"
        '
        'TSBRegisterBrowsing
        '
        Me.TSBRegisterBrowsing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBRegisterBrowsing.Image = CType(resources.GetObject("TSBRegisterBrowsing.Image"), System.Drawing.Image)
        Me.TSBRegisterBrowsing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBRegisterBrowsing.Name = "TSBRegisterBrowsing"
        Me.TSBRegisterBrowsing.Text = "Register Browsing"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'TSBOccupancyChart
        '
        Me.TSBOccupancyChart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBOccupancyChart.Image = CType(resources.GetObject("TSBOccupancyChart.Image"), System.Drawing.Image)
        Me.TSBOccupancyChart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBOccupancyChart.Name = "TSBOccupancyChart"
        Me.TSBOccupancyChart.Text = "Occupancy Chart"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "ToolStripButton3"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "ToolStripButton4"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "ToolStripButton5"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "ToolStripButton6"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "ToolStripButton7"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "ToolStripButton8"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "ToolStripButton9"
        '
        'TSBUsers
        '
        Me.TSBUsers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBUsers.Image = CType(resources.GetObject("TSBUsers.Image"), System.Drawing.Image)
        Me.TSBUsers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBUsers.Name = "TSBUsers"
        Me.TSBUsers.Text = "USer/Password Maintanence"
        '
        'TSBSalesF12
        '
        Me.TSBSalesF12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBSalesF12.Image = CType(resources.GetObject("TSBSalesF12.Image"), System.Drawing.Image)
        Me.TSBSalesF12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBSalesF12.Name = "TSBSalesF12"
        Me.TSBSalesF12.Text = "Sales Report (F12)"
        '
        'TSBVPost
        '
        Me.TSBVPost.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBVPost.Image = CType(resources.GetObject("TSBVPost.Image"), System.Drawing.Image)
        Me.TSBVPost.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBVPost.Name = "TSBVPost"
        Me.TSBVPost.Tag = "fa"
        Me.TSBVPost.Text = "Voucher Posting"
        '
        'TSBTeledir
        '
        Me.TSBTeledir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBTeledir.Image = CType(resources.GetObject("TSBTeledir.Image"), System.Drawing.Image)
        Me.TSBTeledir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBTeledir.Name = "TSBTeledir"
        Me.TSBTeledir.Text = "Phone Book"
        '
        'TSBLedger
        '
        Me.TSBLedger.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBLedger.Image = CType(resources.GetObject("TSBLedger.Image"), System.Drawing.Image)
        Me.TSBLedger.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBLedger.Name = "TSBLedger"
        Me.TSBLedger.Tag = "fa"
        Me.TSBLedger.Text = "Ledger"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Text = "C Form"
        '
        'ToolStripButtonReservation
        '
        Me.ToolStripButtonReservation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReservationsToolStripMenuItem, Me.ReservationsRegisterToolStripMenuItem})
        Me.ToolStripButtonReservation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonReservation.Image = CType(resources.GetObject("ToolStripButtonReservation.Image"), System.Drawing.Image)
        Me.ToolStripButtonReservation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonReservation.Name = "ToolStripButtonReservation"
        Me.ToolStripButtonReservation.Text = "Reservation"
        '
        'ReservationsToolStripMenuItem
        '
        Me.ReservationsToolStripMenuItem.Name = "ReservationsToolStripMenuItem"
        Me.ReservationsToolStripMenuItem.Text = "Reservations"
        '
        'ReservationsRegisterToolStripMenuItem
        '
        Me.ReservationsRegisterToolStripMenuItem.Name = "ReservationsRegisterToolStripMenuItem"
        Me.ReservationsRegisterToolStripMenuItem.Text = "Reservations Register"
        '
        'TSBHMSConfoguration
        '
        Me.TSBHMSConfoguration.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBHMSConfoguration.Image = CType(resources.GetObject("TSBHMSConfoguration.Image"), System.Drawing.Image)
        Me.TSBHMSConfoguration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBHMSConfoguration.Name = "TSBHMSConfoguration"
        Me.TSBHMSConfoguration.Text = "HMS Configuration"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Tag = "td"
        Me.ToolStripButton11.Text = "TT Chalan Opening"
        '
        'TSBGrandPermission
        '
        Me.TSBGrandPermission.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBGrandPermission.Image = CType(resources.GetObject("TSBGrandPermission.Image"), System.Drawing.Image)
        Me.TSBGrandPermission.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBGrandPermission.Name = "TSBGrandPermission"
        Me.TSBGrandPermission.Text = "Granting Permission"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Tag = "td"
        Me.ToolStripButton13.Text = "Ticketing Chalan Opening"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Tag = "td"
        Me.ToolStripButton15.Text = "TT Register Browsing"
        '
        'TSBKitchen
        '
        Me.TSBKitchen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.FlexiRateBillingToolStripMenuItem, Me.RunningOrdersToolStripMenuItem, Me.TSMRunningOrderBill, Me.RunningOrderSettlementToolStripMenuItem, Me.HappyHoursSettingToolStripMenuItem})
        Me.TSBKitchen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBKitchen.Image = CType(resources.GetObject("TSBKitchen.Image"), System.Drawing.Image)
        Me.TSBKitchen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBKitchen.Name = "TSBKitchen"
        Me.TSBKitchen.Text = "Restaurant Billing"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Direct Billing"
        '
        'FlexiRateBillingToolStripMenuItem
        '
        Me.FlexiRateBillingToolStripMenuItem.Name = "FlexiRateBillingToolStripMenuItem"
        Me.FlexiRateBillingToolStripMenuItem.Text = "2-Flexi Rate Billing"
        '
        'RunningOrdersToolStripMenuItem
        '
        Me.RunningOrdersToolStripMenuItem.Name = "RunningOrdersToolStripMenuItem"
        Me.RunningOrdersToolStripMenuItem.Text = "Running Orders"
        '
        'TSMRunningOrderBill
        '
        Me.TSMRunningOrderBill.Name = "TSMRunningOrderBill"
        Me.TSMRunningOrderBill.Text = "Running Order Bill"
        '
        'RunningOrderSettlementToolStripMenuItem
        '
        Me.RunningOrderSettlementToolStripMenuItem.Name = "RunningOrderSettlementToolStripMenuItem"
        Me.RunningOrderSettlementToolStripMenuItem.Text = "Running Order Settlement"
        '
        'HappyHoursSettingToolStripMenuItem
        '
        Me.HappyHoursSettingToolStripMenuItem.Name = "HappyHoursSettingToolStripMenuItem"
        Me.HappyHoursSettingToolStripMenuItem.Text = "6-Happy Hours Setting"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'TSBRunningOrder
        '
        Me.TSBRunningOrder.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBRunningOrder.Image = CType(resources.GetObject("TSBRunningOrder.Image"), System.Drawing.Image)
        Me.TSBRunningOrder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBRunningOrder.Name = "TSBRunningOrder"
        Me.TSBRunningOrder.Text = "Running Orders"
        '
        'TSBRunningBill
        '
        Me.TSBRunningBill.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBRunningBill.Image = CType(resources.GetObject("TSBRunningBill.Image"), System.Drawing.Image)
        Me.TSBRunningBill.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBRunningBill.Name = "TSBRunningBill"
        Me.TSBRunningBill.Text = "Running Order - Billing"
        '
        'TSBRunningOrderSettlement
        '
        Me.TSBRunningOrderSettlement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBRunningOrderSettlement.Image = CType(resources.GetObject("TSBRunningOrderSettlement.Image"), System.Drawing.Image)
        Me.TSBRunningOrderSettlement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBRunningOrderSettlement.Name = "TSBRunningOrderSettlement"
        Me.TSBRunningOrderSettlement.Text = "Running Order - Settlement"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Tag = "fa"
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'TSBGLTxn
        '
        Me.TSBGLTxn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBGLTxn.Image = CType(resources.GetObject("TSBGLTxn.Image"), System.Drawing.Image)
        Me.TSBGLTxn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBGLTxn.Name = "TSBGLTxn"
        Me.TSBGLTxn.Tag = "fa"
        Me.TSBGLTxn.Text = "Ledger - MonthWise"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Tag = "fa"
        Me.ToolStripButton12.Text = "Trial Balance"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'TSBSundryDR
        '
        Me.TSBSundryDR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBSundryDR.Image = CType(resources.GetObject("TSBSundryDR.Image"), System.Drawing.Image)
        Me.TSBSundryDR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBSundryDR.Name = "TSBSundryDR"
        Me.TSBSundryDR.Text = "Collective Dues of Sundry Dr.s"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'OnAcREGTSB
        '
        Me.OnAcREGTSB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OnAcREGTSB.Image = CType(resources.GetObject("OnAcREGTSB.Image"), System.Drawing.Image)
        Me.OnAcREGTSB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OnAcREGTSB.Name = "OnAcREGTSB"
        Me.OnAcREGTSB.Tag = "fa"
        Me.OnAcREGTSB.Text = "On Account Register"
        '
        'TSBGuestDues
        '
        Me.TSBGuestDues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBGuestDues.Image = CType(resources.GetObject("TSBGuestDues.Image"), System.Drawing.Image)
        Me.TSBGuestDues.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBGuestDues.Name = "TSBGuestDues"
        Me.TSBGuestDues.Text = "Guest Dues"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "ToolStripButton10"
        '
        'TSBCashBook
        '
        Me.TSBCashBook.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBCashBook.Image = CType(resources.GetObject("TSBCashBook.Image"), System.Drawing.Image)
        Me.TSBCashBook.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBCashBook.Name = "TSBCashBook"
        Me.TSBCashBook.Tag = "fa"
        Me.TSBCashBook.Text = "Cash Book"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'TSBTouchScreen
        '
        Me.TSBTouchScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBTouchScreen.Image = CType(resources.GetObject("TSBTouchScreen.Image"), System.Drawing.Image)
        Me.TSBTouchScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBTouchScreen.Name = "TSBTouchScreen"
        Me.TSBTouchScreen.Text = "Touch Screen"
        '
        'TSBResStatus
        '
        Me.TSBResStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBResStatus.Image = CType(resources.GetObject("TSBResStatus.Image"), System.Drawing.Image)
        Me.TSBResStatus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBResStatus.Name = "TSBResStatus"
        Me.TSBResStatus.Text = "Reservation Status"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Text = "ToolStripButton14"
        '
        'TSBTally
        '
        Me.TSBTally.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBTally.Image = CType(resources.GetObject("TSBTally.Image"), System.Drawing.Image)
        Me.TSBTally.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBTally.Name = "TSBTally"
        Me.TSBTally.Tag = "fa"
        Me.TSBTally.Text = "Contra Entry Checking"
        '
        'TSBRewrite
        '
        Me.TSBRewrite.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBRewrite.Image = CType(resources.GetObject("TSBRewrite.Image"), System.Drawing.Image)
        Me.TSBRewrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBRewrite.Name = "TSBRewrite"
        Me.TSBRewrite.Tag = "fa"
        Me.TSBRewrite.Text = "Rewriting Financial Books"
        '
        'TLSPettyCash
        '
        Me.TLSPettyCash.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLSPettyCash.Image = CType(resources.GetObject("TLSPettyCash.Image"), System.Drawing.Image)
        Me.TLSPettyCash.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLSPettyCash.Name = "TLSPettyCash"
        Me.TLSPettyCash.Tag = "fa"
        Me.TLSPettyCash.Text = "Petty Cash"
        '
        'TSBBrowse
        '
        Me.TSBBrowse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBBrowse.Image = CType(resources.GetObject("TSBBrowse.Image"), System.Drawing.Image)
        Me.TSBBrowse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBBrowse.Name = "TSBBrowse"
        Me.TSBBrowse.Text = "Browse"
        '
        'TSBOccupancy
        '
        Me.TSBOccupancy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBOccupancy.Image = CType(resources.GetObject("TSBOccupancy.Image"), System.Drawing.Image)
        Me.TSBOccupancy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBOccupancy.Name = "TSBOccupancy"
        Me.TSBOccupancy.Text = "Occupancy"
        '
        'TSBScannerTest
        '
        Me.TSBScannerTest.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBScannerTest.Image = CType(resources.GetObject("TSBScannerTest.Image"), System.Drawing.Image)
        Me.TSBScannerTest.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBScannerTest.Name = "TSBScannerTest"
        Me.TSBScannerTest.Text = "Scanner Test"
        Me.TSBScannerTest.Visible = False
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Text = "ToolStripButton16"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSLDatabase, Me.TSSLVersion, Me.TSSLDate, Me.TSSLTime, Me.TSSLNum, Me.TSSLINS, Me.TSSLCAPS, Me.TSSLIdleTime, Me.TSSL1, Me.TSSLImage, Me.TSSLServerName, Me.TSSLStatus, Me.TSSLMBRPrinter})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 719)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.TabIndex = 2
        Me.StatusStrip.Text = "StatusStrip"
        '
        'TSSLDatabase
        '
        Me.TSSLDatabase.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLDatabase.Name = "TSSLDatabase"
        Me.TSSLDatabase.Text = "Database"
        '
        'TSSLVersion
        '
        Me.TSSLVersion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLVersion.Name = "TSSLVersion"
        Me.TSSLVersion.Text = "Version"
        '
        'TSSLDate
        '
        Me.TSSLDate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLDate.Name = "TSSLDate"
        Me.TSSLDate.Text = "Date"
        '
        'TSSLTime
        '
        Me.TSSLTime.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLTime.Name = "TSSLTime"
        Me.TSSLTime.Text = "Time"
        '
        'TSSLNum
        '
        Me.TSSLNum.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLNum.Name = "TSSLNum"
        Me.TSSLNum.Text = "Num"
        '
        'TSSLINS
        '
        Me.TSSLINS.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLINS.Name = "TSSLINS"
        Me.TSSLINS.Text = "Ins"
        '
        'TSSLCAPS
        '
        Me.TSSLCAPS.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLCAPS.Name = "TSSLCAPS"
        Me.TSSLCAPS.Text = "CAPS"
        '
        'TSSLIdleTime
        '
        Me.TSSLIdleTime.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLIdleTime.Name = "TSSLIdleTime"
        Me.TSSLIdleTime.Text = "Idle Time"
        '
        'TSSL1
        '
        Me.TSSL1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSL1.Name = "TSSL1"
        Me.TSSL1.Text = ""
        '
        'TSSLImage
        '
        Me.TSSLImage.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLImage.Name = "TSSLImage"
        Me.TSSLImage.Spring = True
        Me.TSSLImage.Text = ""
        '
        'TSSLServerName
        '
        Me.TSSLServerName.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLServerName.Name = "TSSLServerName"
        Me.TSSLServerName.Text = "Server"
        '
        'TSSLStatus
        '
        Me.TSSLStatus.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLStatus.Name = "TSSLStatus"
        Me.TSSLStatus.Text = "Status"
        '
        'TSSLMBRPrinter
        '
        Me.TSSLMBRPrinter.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSSLMBRPrinter.Name = "TSSLMBRPrinter"
        Me.TSSLMBRPrinter.Text = "MBR Printer"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideDalvaRenToolStripMenuItem, Me.ResumeDalvaRenToolStripMenuItem, Me.ExitDalvaRenToolStripMenuItem, Me.ToolStripSeparator9, Me.HotelToolStripMenuItem, Me.ServiceAToolStripMenuItem, Me.ServiceBToolStripMenuItem, Me.FinACsToolStripMenuItem, Me.StoresToolStripMenuItem, Me.TravelDeskToolStripMenuItem, Me.BanquetToolStripMenuItem, Me.HKeepingToolStripMenuItem, Me.AddInsToolStripMenuItem, Me.LoginToolStripMenuItem, Me.CashBoxToolStripMenuItem, Me.ChangeDatanaseToolStripMenuItem, Me.HelpToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'HideDalvaRenToolStripMenuItem
        '
        Me.HideDalvaRenToolStripMenuItem.Name = "HideDalvaRenToolStripMenuItem"
        Me.HideDalvaRenToolStripMenuItem.Text = "Hide DalvaRen"
        '
        'ResumeDalvaRenToolStripMenuItem
        '
        Me.ResumeDalvaRenToolStripMenuItem.Name = "ResumeDalvaRenToolStripMenuItem"
        Me.ResumeDalvaRenToolStripMenuItem.Text = "Resume DalvaRen"
        '
        'ExitDalvaRenToolStripMenuItem
        '
        Me.ExitDalvaRenToolStripMenuItem.Name = "ExitDalvaRenToolStripMenuItem"
        Me.ExitDalvaRenToolStripMenuItem.Text = "Exit DalvaRen"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        '
        'HotelToolStripMenuItem
        '
        Me.HotelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OccupancyChartToolStripMenuItem})
        Me.HotelToolStripMenuItem.Name = "HotelToolStripMenuItem"
        Me.HotelToolStripMenuItem.Text = "Hotel"
        '
        'OccupancyChartToolStripMenuItem
        '
        Me.OccupancyChartToolStripMenuItem.Name = "OccupancyChartToolStripMenuItem"
        Me.OccupancyChartToolStripMenuItem.Text = "Occupancy Chart"
        '
        'ServiceAToolStripMenuItem
        '
        Me.ServiceAToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMDirectBilling, Me.RestaurantSalesDailyToolStripMenuItem})
        Me.ServiceAToolStripMenuItem.Name = "ServiceAToolStripMenuItem"
        Me.ServiceAToolStripMenuItem.Text = "Service A"
        '
        'TSMDirectBilling
        '
        Me.TSMDirectBilling.Name = "TSMDirectBilling"
        Me.TSMDirectBilling.Text = "Direct Billing"
        '
        'RestaurantSalesDailyToolStripMenuItem
        '
        Me.RestaurantSalesDailyToolStripMenuItem.Name = "RestaurantSalesDailyToolStripMenuItem"
        Me.RestaurantSalesDailyToolStripMenuItem.Text = "Restaurant Sales Daily"
        '
        'ServiceBToolStripMenuItem
        '
        Me.ServiceBToolStripMenuItem.Name = "ServiceBToolStripMenuItem"
        Me.ServiceBToolStripMenuItem.Text = "Service B"
        '
        'FinACsToolStripMenuItem
        '
        Me.FinACsToolStripMenuItem.Name = "FinACsToolStripMenuItem"
        Me.FinACsToolStripMenuItem.Text = "Fin.A/Cs"
        '
        'StoresToolStripMenuItem
        '
        Me.StoresToolStripMenuItem.Name = "StoresToolStripMenuItem"
        Me.StoresToolStripMenuItem.Text = "Stores"
        '
        'TravelDeskToolStripMenuItem
        '
        Me.TravelDeskToolStripMenuItem.Name = "TravelDeskToolStripMenuItem"
        Me.TravelDeskToolStripMenuItem.Text = "Travel Desk"
        '
        'BanquetToolStripMenuItem
        '
        Me.BanquetToolStripMenuItem.Name = "BanquetToolStripMenuItem"
        Me.BanquetToolStripMenuItem.Text = "Banquet"
        '
        'HKeepingToolStripMenuItem
        '
        Me.HKeepingToolStripMenuItem.Name = "HKeepingToolStripMenuItem"
        Me.HKeepingToolStripMenuItem.Text = "House Keeping"
        '
        'AddInsToolStripMenuItem
        '
        Me.AddInsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TelephoneIndexBookToolStripMenuItem})
        Me.AddInsToolStripMenuItem.Name = "AddInsToolStripMenuItem"
        Me.AddInsToolStripMenuItem.Text = "Add-Ins"
        '
        'TelephoneIndexBookToolStripMenuItem
        '
        Me.TelephoneIndexBookToolStripMenuItem.Name = "TelephoneIndexBookToolStripMenuItem"
        Me.TelephoneIndexBookToolStripMenuItem.Text = "Telephone Index Book"
        '
        'LoginToolStripMenuItem
        '
        Me.LoginToolStripMenuItem.Name = "LoginToolStripMenuItem"
        Me.LoginToolStripMenuItem.Text = "Login"
        '
        'CashBoxToolStripMenuItem
        '
        Me.CashBoxToolStripMenuItem.Name = "CashBoxToolStripMenuItem"
        Me.CashBoxToolStripMenuItem.Text = "Cash Box"
        '
        'ChangeDatanaseToolStripMenuItem
        '
        Me.ChangeDatanaseToolStripMenuItem.Name = "ChangeDatanaseToolStripMenuItem"
        Me.ChangeDatanaseToolStripMenuItem.Text = "Change Database"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "DalvaRen.net"
        Me.NotifyIcon1.Visible = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 60000
        '
        'TimerMBR
        '
        Me.TimerMBR.Interval = 10000
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'HMSMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1018, 741)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "HMSMain"
        Me.Text = "DalvaRen"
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
