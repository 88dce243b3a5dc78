Partial Class PowerTA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PowerTA))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateNewPackageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TourRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMChalanRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChalanViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceTaxSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceTaxTablesSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnTD = New System.Windows.Forms.ToolStripMenuItem()
        Me.TTChalanOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TicketingChalanOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceTaxToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportOnTravelAgentWiseChalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TravelDeskNewChannelOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TTRateListMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceTaxMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HOTELS = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingRoomtypeInHotelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RatePeriodSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RentSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CityMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CategoryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RESTAURANTS = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GUIDES = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnFA = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyCreateEditLogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCompanyDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyLogoSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.HCashFlowStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ICashFlowStatementPLAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContraEntryCheckingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterFilesUpdationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLAccountOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGLGroupAddtionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartOfAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnteringOpeningBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkingAccountsForBalanceReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RewritingOfBooksOnErrorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetachingFinancialYearsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSISubGroupingPL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZMnCashBills = New System.Windows.Forms.ToolStripMenuItem()
        Me.YCashBills2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XSale1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WSaleA2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VBils3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnAccountEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMOnAcReceipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMOnACRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMOnAcReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMOnAcRevive = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchVouchersByNarrationAmountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EBankAccountReconciliationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMAddIns = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.CServiceNumberMasterDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DLoginStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChangeDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.TSSL1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSL2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CMMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMHide = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnAcREGTSB = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSBVPost = New System.Windows.Forms.ToolStripButton()
        Me.TSBLedger = New System.Windows.Forms.ToolStripButton()
        Me.TSBGLTxn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.TSBCashBook = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.TSBTally = New System.Windows.Forms.ToolStripButton()
        Me.TSBRewrite = New System.Windows.Forms.ToolStripButton()
        Me.TLSPettyCash = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBTeledir = New System.Windows.Forms.ToolStripButton()
        Me.TSBUsers = New System.Windows.Forms.ToolStripButton()
        Me.TSBGrandPermission = New System.Windows.Forms.ToolStripButton()
        Me.TSBHMSConfoguration = New System.Windows.Forms.ToolStripButton()
        Me.TSBSundryDR = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeBackgroundImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.CMMain.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.TSMChalanRegister, Me.MnTD, Me.HOTELS, Me.RESTAURANTS, Me.GUIDES, Me.MnFA, Me.TSMAddIns, Me.HelpMenu, Me.MNLogin, Me.MNExit, Me.WindowsMenu, Me.ChangeDatabaseToolStripMenuItem})
        Me.MenuStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip.ShowItemToolTips = True
        Me.MenuStrip.Size = New System.Drawing.Size(1008, 23)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateNewPackageToolStripMenuItem, Me.TourRegisterToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(95, 19)
        Me.ToolStripMenuItem1.Text = "Tour Packages"
        '
        'CreateNewPackageToolStripMenuItem
        '
        Me.CreateNewPackageToolStripMenuItem.Name = "CreateNewPackageToolStripMenuItem"
        Me.CreateNewPackageToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CreateNewPackageToolStripMenuItem.Text = "1 - Create New Package"
        '
        'TourRegisterToolStripMenuItem
        '
        Me.TourRegisterToolStripMenuItem.Name = "TourRegisterToolStripMenuItem"
        Me.TourRegisterToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.TourRegisterToolStripMenuItem.Text = "2 - Tour Register"
        '
        'TSMChalanRegister
        '
        Me.TSMChalanRegister.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChalanViewToolStripMenuItem, Me.ServiceTaxSettingToolStripMenuItem, Me.ServiceTaxTablesSettingToolStripMenuItem})
        Me.TSMChalanRegister.Name = "TSMChalanRegister"
        Me.TSMChalanRegister.Size = New System.Drawing.Size(171, 19)
        Me.TSMChalanRegister.Text = "Travel Register (Chalan View)"
        '
        'ChalanViewToolStripMenuItem
        '
        Me.ChalanViewToolStripMenuItem.Name = "ChalanViewToolStripMenuItem"
        Me.ChalanViewToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ChalanViewToolStripMenuItem.Text = "1 - Chalan View"
        '
        'ServiceTaxSettingToolStripMenuItem
        '
        Me.ServiceTaxSettingToolStripMenuItem.Name = "ServiceTaxSettingToolStripMenuItem"
        Me.ServiceTaxSettingToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ServiceTaxSettingToolStripMenuItem.Text = "2 - Service Tax - Table No. Setting"
        '
        'ServiceTaxTablesSettingToolStripMenuItem
        '
        Me.ServiceTaxTablesSettingToolStripMenuItem.Name = "ServiceTaxTablesSettingToolStripMenuItem"
        Me.ServiceTaxTablesSettingToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ServiceTaxTablesSettingToolStripMenuItem.Text = "3 - Service Tax Tables Setting"
        '
        'MnTD
        '
        Me.MnTD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTChalanOpeningToolStripMenuItem, Me.TicketingChalanOpeningToolStripMenuItem, Me.ToolStripSeparator9, Me.ToolStripMenuItem9, Me.ServiceTaxToolStripMenuItem1, Me.ReportOnTravelAgentWiseChalanceToolStripMenuItem, Me.ToolStripMenuItem10, Me.ServiceTaxMasterToolStripMenuItem})
        Me.MnTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MnTD.Name = "MnTD"
        Me.MnTD.Size = New System.Drawing.Size(78, 19)
        Me.MnTD.Text = "Travel Desk"
        '
        'TTChalanOpeningToolStripMenuItem
        '
        Me.TTChalanOpeningToolStripMenuItem.Name = "TTChalanOpeningToolStripMenuItem"
        Me.TTChalanOpeningToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.TTChalanOpeningToolStripMenuItem.Text = "1 - TT Chalan Opening"
        '
        'TicketingChalanOpeningToolStripMenuItem
        '
        Me.TicketingChalanOpeningToolStripMenuItem.Name = "TicketingChalanOpeningToolStripMenuItem"
        Me.TicketingChalanOpeningToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.TicketingChalanOpeningToolStripMenuItem.Text = "2 - Ticketing Chalan Opening"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(282, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(285, 22)
        Me.ToolStripMenuItem9.Text = "3 - TT Register Display"
        '
        'ServiceTaxToolStripMenuItem1
        '
        Me.ServiceTaxToolStripMenuItem1.Name = "ServiceTaxToolStripMenuItem1"
        Me.ServiceTaxToolStripMenuItem1.Size = New System.Drawing.Size(285, 22)
        Me.ServiceTaxToolStripMenuItem1.Text = "4 - Service Tax  Report"
        '
        'ReportOnTravelAgentWiseChalanceToolStripMenuItem
        '
        Me.ReportOnTravelAgentWiseChalanceToolStripMenuItem.Name = "ReportOnTravelAgentWiseChalanceToolStripMenuItem"
        Me.ReportOnTravelAgentWiseChalanceToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ReportOnTravelAgentWiseChalanceToolStripMenuItem.Text = "5 - Report on Travel Agent Wise Chalans"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TravelDeskNewChannelOpeningToolStripMenuItem, Me.ToolStripMenuItem11, Me.TTRateListMasterToolStripMenuItem, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem})
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(285, 22)
        Me.ToolStripMenuItem10.Text = "6 - Travel Desk - Master Tables Creation"
        '
        'TravelDeskNewChannelOpeningToolStripMenuItem
        '
        Me.TravelDeskNewChannelOpeningToolStripMenuItem.Name = "TravelDeskNewChannelOpeningToolStripMenuItem"
        Me.TravelDeskNewChannelOpeningToolStripMenuItem.Size = New System.Drawing.Size(345, 22)
        Me.TravelDeskNewChannelOpeningToolStripMenuItem.Text = "1 - Travel Desk New Channel Opening"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(345, 22)
        Me.ToolStripMenuItem11.Text = "2 - Travel Agent - New Addtion"
        '
        'TTRateListMasterToolStripMenuItem
        '
        Me.TTRateListMasterToolStripMenuItem.Name = "TTRateListMasterToolStripMenuItem"
        Me.TTRateListMasterToolStripMenuItem.Size = New System.Drawing.Size(345, 22)
        Me.TTRateListMasterToolStripMenuItem.Text = "3 - TT Rate List Master"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(345, 22)
        Me.ToolStripMenuItem12.Text = "4 - Managing Ticket Master"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(345, 22)
        Me.ToolStripMenuItem13.Text = "5 - TT Tax Rates and Calculation Setting"
        '
        'AccountSettingForTravelDeskVoucherPostingToolStripMenuItem
        '
        Me.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem.Name = "AccountSettingForTravelDeskVoucherPostingToolStripMenuItem"
        Me.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem.Size = New System.Drawing.Size(345, 22)
        Me.AccountSettingForTravelDeskVoucherPostingToolStripMenuItem.Text = "6 - Account Setting for Travel Desk Voucher Posting"
        '
        'ServiceTaxMasterToolStripMenuItem
        '
        Me.ServiceTaxMasterToolStripMenuItem.Name = "ServiceTaxMasterToolStripMenuItem"
        Me.ServiceTaxMasterToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ServiceTaxMasterToolStripMenuItem.Text = "7 - Service Tax Master"
        '
        'HOTELS
        '
        Me.HOTELS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem, Me.SettingRoomtypeInHotelsToolStripMenuItem, Me.RatePeriodSettingToolStripMenuItem, Me.RentSettingsToolStripMenuItem, Me.CityMasterToolStripMenuItem, Me.CategoryMasterToolStripMenuItem})
        Me.HOTELS.Name = "HOTELS"
        Me.HOTELS.Size = New System.Drawing.Size(53, 19)
        Me.HOTELS.Text = "&Hotels"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ToolBarToolStripMenuItem.Text = "&1 - Hotel && Booking"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.StatusBarToolStripMenuItem.Text = "&2 - Hotel Master"
        '
        'SettingRoomtypeInHotelsToolStripMenuItem
        '
        Me.SettingRoomtypeInHotelsToolStripMenuItem.Name = "SettingRoomtypeInHotelsToolStripMenuItem"
        Me.SettingRoomtypeInHotelsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.SettingRoomtypeInHotelsToolStripMenuItem.Text = "&3 - Setting Roomtype in Hotels"
        '
        'RatePeriodSettingToolStripMenuItem
        '
        Me.RatePeriodSettingToolStripMenuItem.Name = "RatePeriodSettingToolStripMenuItem"
        Me.RatePeriodSettingToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.RatePeriodSettingToolStripMenuItem.Text = "4 - Rate Period Setting"
        '
        'RentSettingsToolStripMenuItem
        '
        Me.RentSettingsToolStripMenuItem.Name = "RentSettingsToolStripMenuItem"
        Me.RentSettingsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.RentSettingsToolStripMenuItem.Text = "5 - Rent Settings"
        '
        'CityMasterToolStripMenuItem
        '
        Me.CityMasterToolStripMenuItem.Name = "CityMasterToolStripMenuItem"
        Me.CityMasterToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.CityMasterToolStripMenuItem.Text = "6 - City Master"
        '
        'CategoryMasterToolStripMenuItem
        '
        Me.CategoryMasterToolStripMenuItem.Name = "CategoryMasterToolStripMenuItem"
        Me.CategoryMasterToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.CategoryMasterToolStripMenuItem.Text = "7 - Category Master"
        '
        'RESTAURANTS
        '
        Me.RESTAURANTS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.RESTAURANTS.Name = "RESTAURANTS"
        Me.RESTAURANTS.Size = New System.Drawing.Size(80, 19)
        Me.RESTAURANTS.Text = "&Restaurants"
        Me.RESTAURANTS.Visible = False
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'GUIDES
        '
        Me.GUIDES.Name = "GUIDES"
        Me.GUIDES.Size = New System.Drawing.Size(55, 19)
        Me.GUIDES.Text = "&Guides"
        Me.GUIDES.Visible = False
        '
        'MnFA
        '
        Me.MnFA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompanyCreateEditLogoToolStripMenuItem, Me.VoucherPostingToolStripMenuItem, Me.FinancialReportsToolStripMenuItem, Me.ContraEntryCheckingToolStripMenuItem, Me.MasterFilesUpdationsToolStripMenuItem, Me.OnAccountEntriesToolStripMenuItem, Me.SearchVouchersByNarrationAmountToolStripMenuItem, Me.BlockingOfFinancialYearTransactionsToolStripMenuItem, Me.ToolStripMenuItem5, Me.DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem, Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem, Me.DToolStripMenuItem, Me.EBankAccountReconciliationToolStripMenuItem})
        Me.MnFA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MnFA.Name = "MnFA"
        Me.MnFA.Size = New System.Drawing.Size(64, 19)
        Me.MnFA.Text = "Fin.A/Cs"
        '
        'CompanyCreateEditLogoToolStripMenuItem
        '
        Me.CompanyCreateEditLogoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateCompanyToolStripMenuItem, Me.EditCompanyDetailsToolStripMenuItem, Me.CompanyLogoSettingToolStripMenuItem, Me.InfoSettingsToolStripMenuItem})
        Me.CompanyCreateEditLogoToolStripMenuItem.Name = "CompanyCreateEditLogoToolStripMenuItem"
        Me.CompanyCreateEditLogoToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.CompanyCreateEditLogoToolStripMenuItem.Text = "1 - Company - Create/Edit/Logo"
        '
        'CreateCompanyToolStripMenuItem
        '
        Me.CreateCompanyToolStripMenuItem.Name = "CreateCompanyToolStripMenuItem"
        Me.CreateCompanyToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.CreateCompanyToolStripMenuItem.Text = "1 - Create Company"
        '
        'EditCompanyDetailsToolStripMenuItem
        '
        Me.EditCompanyDetailsToolStripMenuItem.Name = "EditCompanyDetailsToolStripMenuItem"
        Me.EditCompanyDetailsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.EditCompanyDetailsToolStripMenuItem.Text = "2 - Edit Company Details"
        '
        'CompanyLogoSettingToolStripMenuItem
        '
        Me.CompanyLogoSettingToolStripMenuItem.Name = "CompanyLogoSettingToolStripMenuItem"
        Me.CompanyLogoSettingToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.CompanyLogoSettingToolStripMenuItem.Text = "3 - Company Logo Setting"
        '
        'InfoSettingsToolStripMenuItem
        '
        Me.InfoSettingsToolStripMenuItem.Name = "InfoSettingsToolStripMenuItem"
        Me.InfoSettingsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.InfoSettingsToolStripMenuItem.Text = "4 - Edit TAX Lines (for Bills)"
        '
        'VoucherPostingToolStripMenuItem
        '
        Me.VoucherPostingToolStripMenuItem.Name = "VoucherPostingToolStripMenuItem"
        Me.VoucherPostingToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.VoucherPostingToolStripMenuItem.Text = "2 - Voucher Posting"
        '
        'FinancialReportsToolStripMenuItem
        '
        Me.FinancialReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LedgersToolStripMenuItem, Me.GLTxnMonthwiseToolStripMenuItem, Me.MnSundryDebtorsCollectiveDues, Me.MnCashBook, Me.TrialBalanceDiffFormatToolStripMenuItem, Me.MnTBDiff, Me.MnPettyCash, Me.BalanceSheetToolStripMenuItem, Me.BankBalanceReportToolStripMenuItem, Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem, Me.BTradingProfitLossAccountToolStripMenuItem, Me.CBalanceSheetToolStripMenuItem, Me.FJournalVoucherContinuousPrintingToolStripMenuItem, Me.GLedgerOfAccountsTotalNewFormatToolStripMenuItem, Me.HCashFlowStatementToolStripMenuItem, Me.ICashFlowStatementPLAccountsToolStripMenuItem})
        Me.FinancialReportsToolStripMenuItem.Name = "FinancialReportsToolStripMenuItem"
        Me.FinancialReportsToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.FinancialReportsToolStripMenuItem.Text = "3 - Financial Reports"
        '
        'LedgersToolStripMenuItem
        '
        Me.LedgersToolStripMenuItem.Name = "LedgersToolStripMenuItem"
        Me.LedgersToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.LedgersToolStripMenuItem.Text = "1 - Ledgers"
        '
        'GLTxnMonthwiseToolStripMenuItem
        '
        Me.GLTxnMonthwiseToolStripMenuItem.Name = "GLTxnMonthwiseToolStripMenuItem"
        Me.GLTxnMonthwiseToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.GLTxnMonthwiseToolStripMenuItem.Text = "2 - GL Txn. Monthwise"
        '
        'MnSundryDebtorsCollectiveDues
        '
        Me.MnSundryDebtorsCollectiveDues.Name = "MnSundryDebtorsCollectiveDues"
        Me.MnSundryDebtorsCollectiveDues.Size = New System.Drawing.Size(313, 22)
        Me.MnSundryDebtorsCollectiveDues.Text = "3 - Sundry Debtors - Collective Dues"
        '
        'MnCashBook
        '
        Me.MnCashBook.Name = "MnCashBook"
        Me.MnCashBook.Size = New System.Drawing.Size(313, 22)
        Me.MnCashBook.Text = "4 - Cash Book"
        '
        'TrialBalanceDiffFormatToolStripMenuItem
        '
        Me.TrialBalanceDiffFormatToolStripMenuItem.Name = "TrialBalanceDiffFormatToolStripMenuItem"
        Me.TrialBalanceDiffFormatToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.TrialBalanceDiffFormatToolStripMenuItem.Text = "5 - Trial Balance"
        '
        'MnTBDiff
        '
        Me.MnTBDiff.Name = "MnTBDiff"
        Me.MnTBDiff.Size = New System.Drawing.Size(313, 22)
        Me.MnTBDiff.Text = "6 - Trial Balance - Diff. Format"
        '
        'MnPettyCash
        '
        Me.MnPettyCash.Name = "MnPettyCash"
        Me.MnPettyCash.Size = New System.Drawing.Size(313, 22)
        Me.MnPettyCash.Text = "7 - Petty Cash Book"
        '
        'BalanceSheetToolStripMenuItem
        '
        Me.BalanceSheetToolStripMenuItem.Name = "BalanceSheetToolStripMenuItem"
        Me.BalanceSheetToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.BalanceSheetToolStripMenuItem.Text = "8 - Balance Sheet "
        '
        'BankBalanceReportToolStripMenuItem
        '
        Me.BankBalanceReportToolStripMenuItem.Name = "BankBalanceReportToolStripMenuItem"
        Me.BankBalanceReportToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.BankBalanceReportToolStripMenuItem.Text = "9 - Bank Balance Report"
        '
        'ABalanceInGLAccountsGroupWiseToolStripMenuItem
        '
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem.Name = "ABalanceInGLAccountsGroupWiseToolStripMenuItem"
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.ABalanceInGLAccountsGroupWiseToolStripMenuItem.Text = "A - Balance in GL Accounts - Group-Wise"
        '
        'BTradingProfitLossAccountToolStripMenuItem
        '
        Me.BTradingProfitLossAccountToolStripMenuItem.Name = "BTradingProfitLossAccountToolStripMenuItem"
        Me.BTradingProfitLossAccountToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.BTradingProfitLossAccountToolStripMenuItem.Text = "B - Trading/Profit-Loss Account"
        '
        'CBalanceSheetToolStripMenuItem
        '
        Me.CBalanceSheetToolStripMenuItem.Name = "CBalanceSheetToolStripMenuItem"
        Me.CBalanceSheetToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.CBalanceSheetToolStripMenuItem.Text = "C - Balance Sheet"
        '
        'FJournalVoucherContinuousPrintingToolStripMenuItem
        '
        Me.FJournalVoucherContinuousPrintingToolStripMenuItem.Name = "FJournalVoucherContinuousPrintingToolStripMenuItem"
        Me.FJournalVoucherContinuousPrintingToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.FJournalVoucherContinuousPrintingToolStripMenuItem.Text = "F - Journal/Voucher Continuous Printing "
        '
        'GLedgerOfAccountsTotalNewFormatToolStripMenuItem
        '
        Me.GLedgerOfAccountsTotalNewFormatToolStripMenuItem.Name = "GLedgerOfAccountsTotalNewFormatToolStripMenuItem"
        Me.GLedgerOfAccountsTotalNewFormatToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.GLedgerOfAccountsTotalNewFormatToolStripMenuItem.Text = "G - Ledger of Accounts (Total) - New Format)"
        '
        'HCashFlowStatementToolStripMenuItem
        '
        Me.HCashFlowStatementToolStripMenuItem.Name = "HCashFlowStatementToolStripMenuItem"
        Me.HCashFlowStatementToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.HCashFlowStatementToolStripMenuItem.Text = "H - Cash Flow Statement"
        '
        'ICashFlowStatementPLAccountsToolStripMenuItem
        '
        Me.ICashFlowStatementPLAccountsToolStripMenuItem.Name = "ICashFlowStatementPLAccountsToolStripMenuItem"
        Me.ICashFlowStatementPLAccountsToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.ICashFlowStatementPLAccountsToolStripMenuItem.Text = "I - Funds Flow Statement - P/L Accounts"
        '
        'ContraEntryCheckingToolStripMenuItem
        '
        Me.ContraEntryCheckingToolStripMenuItem.Name = "ContraEntryCheckingToolStripMenuItem"
        Me.ContraEntryCheckingToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ContraEntryCheckingToolStripMenuItem.Text = "4 - Contra Entry Checking"
        '
        'MasterFilesUpdationsToolStripMenuItem
        '
        Me.MasterFilesUpdationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GLAccountOpeningToolStripMenuItem, Me.NewGLGroupAddtionToolStripMenuItem, Me.ChartOfAccountsToolStripMenuItem, Me.EnteringOpeningBalanceToolStripMenuItem, Me.LinkingAccountsForBalanceReportToolStripMenuItem, Me.RewritingOfBooksOnErrorToolStripMenuItem, Me.DeletionOfUnusedGLAccountsToolStripMenuItem, Me.ToolStripMenuItem6, Me.DetachingFinancialYearsToolStripMenuItem, Me.ToolStripMenuItem7, Me.TSISubGroupingPL, Me.ToolStripMenuItem18, Me.ToolStripMenuItem20, Me.ZMnCashBills, Me.YCashBills2ToolStripMenuItem, Me.XSale1ToolStripMenuItem, Me.WSaleA2ToolStripMenuItem, Me.VBils3ToolStripMenuItem})
        Me.MasterFilesUpdationsToolStripMenuItem.Name = "MasterFilesUpdationsToolStripMenuItem"
        Me.MasterFilesUpdationsToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.MasterFilesUpdationsToolStripMenuItem.Text = "5 - Master Files Updations"
        '
        'GLAccountOpeningToolStripMenuItem
        '
        Me.GLAccountOpeningToolStripMenuItem.Name = "GLAccountOpeningToolStripMenuItem"
        Me.GLAccountOpeningToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.GLAccountOpeningToolStripMenuItem.Text = "1-GL Account Opening"
        '
        'NewGLGroupAddtionToolStripMenuItem
        '
        Me.NewGLGroupAddtionToolStripMenuItem.Name = "NewGLGroupAddtionToolStripMenuItem"
        Me.NewGLGroupAddtionToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.NewGLGroupAddtionToolStripMenuItem.Text = "2-New GL Group Addtion"
        '
        'ChartOfAccountsToolStripMenuItem
        '
        Me.ChartOfAccountsToolStripMenuItem.Name = "ChartOfAccountsToolStripMenuItem"
        Me.ChartOfAccountsToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.ChartOfAccountsToolStripMenuItem.Text = "3-Chart of Accounts"
        '
        'EnteringOpeningBalanceToolStripMenuItem
        '
        Me.EnteringOpeningBalanceToolStripMenuItem.Name = "EnteringOpeningBalanceToolStripMenuItem"
        Me.EnteringOpeningBalanceToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.EnteringOpeningBalanceToolStripMenuItem.Text = "4-Entering Opening Balance"
        '
        'LinkingAccountsForBalanceReportToolStripMenuItem
        '
        Me.LinkingAccountsForBalanceReportToolStripMenuItem.Name = "LinkingAccountsForBalanceReportToolStripMenuItem"
        Me.LinkingAccountsForBalanceReportToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.LinkingAccountsForBalanceReportToolStripMenuItem.Text = "5-Linking Accounts for Balance Report"
        '
        'RewritingOfBooksOnErrorToolStripMenuItem
        '
        Me.RewritingOfBooksOnErrorToolStripMenuItem.Name = "RewritingOfBooksOnErrorToolStripMenuItem"
        Me.RewritingOfBooksOnErrorToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.RewritingOfBooksOnErrorToolStripMenuItem.Text = "6-Rewriting of Books (On Error)"
        '
        'DeletionOfUnusedGLAccountsToolStripMenuItem
        '
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem.Name = "DeletionOfUnusedGLAccountsToolStripMenuItem"
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.DeletionOfUnusedGLAccountsToolStripMenuItem.Text = "7-Deletion of Unused GL Accounts"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(332, 22)
        Me.ToolStripMenuItem6.Text = "8-Transfer of Entries From One Account To Other"
        '
        'DetachingFinancialYearsToolStripMenuItem
        '
        Me.DetachingFinancialYearsToolStripMenuItem.Name = "DetachingFinancialYearsToolStripMenuItem"
        Me.DetachingFinancialYearsToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.DetachingFinancialYearsToolStripMenuItem.Text = "9-Detaching Financial Years"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(332, 22)
        Me.ToolStripMenuItem7.Text = "A-Initialize Financial Year (Removing FY)"
        '
        'TSISubGroupingPL
        '
        Me.TSISubGroupingPL.Name = "TSISubGroupingPL"
        Me.TSISubGroupingPL.Size = New System.Drawing.Size(332, 22)
        Me.TSISubGroupingPL.Text = "B-Sub-Grouping for P/L Accounts"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(332, 22)
        Me.ToolStripMenuItem18.Text = "C - GL - Account - Check Consistancy"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(332, 22)
        Me.ToolStripMenuItem20.Text = "D - Activate Deactivated GL Account"
        '
        'ZMnCashBills
        '
        Me.ZMnCashBills.Name = "ZMnCashBills"
        Me.ZMnCashBills.Size = New System.Drawing.Size(332, 22)
        Me.ZMnCashBills.Text = "Z - Cash Bills"
        Me.ZMnCashBills.Visible = False
        '
        'YCashBills2ToolStripMenuItem
        '
        Me.YCashBills2ToolStripMenuItem.Name = "YCashBills2ToolStripMenuItem"
        Me.YCashBills2ToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.YCashBills2ToolStripMenuItem.Text = "Y - Cash Bills 2"
        Me.YCashBills2ToolStripMenuItem.Visible = False
        '
        'XSale1ToolStripMenuItem
        '
        Me.XSale1ToolStripMenuItem.Name = "XSale1ToolStripMenuItem"
        Me.XSale1ToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.XSale1ToolStripMenuItem.Text = "X - Sale A 1"
        Me.XSale1ToolStripMenuItem.Visible = False
        '
        'WSaleA2ToolStripMenuItem
        '
        Me.WSaleA2ToolStripMenuItem.Name = "WSaleA2ToolStripMenuItem"
        Me.WSaleA2ToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.WSaleA2ToolStripMenuItem.Text = "W - Sale A 2"
        Me.WSaleA2ToolStripMenuItem.Visible = False
        '
        'VBils3ToolStripMenuItem
        '
        Me.VBils3ToolStripMenuItem.Name = "VBils3ToolStripMenuItem"
        Me.VBils3ToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
        Me.VBils3ToolStripMenuItem.Text = "V - Bils 3"
        '
        'OnAccountEntriesToolStripMenuItem
        '
        Me.OnAccountEntriesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMOnAcReceipt, Me.TSMOnACRegister, Me.TSMOnAcReverse, Me.TSMOnAcRevive})
        Me.OnAccountEntriesToolStripMenuItem.Name = "OnAccountEntriesToolStripMenuItem"
        Me.OnAccountEntriesToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.OnAccountEntriesToolStripMenuItem.Text = "6 - On Account Entries"
        '
        'TSMOnAcReceipt
        '
        Me.TSMOnAcReceipt.Name = "TSMOnAcReceipt"
        Me.TSMOnAcReceipt.Size = New System.Drawing.Size(207, 22)
        Me.TSMOnAcReceipt.Text = "1 - On A/C Receipts"
        '
        'TSMOnACRegister
        '
        Me.TSMOnACRegister.Name = "TSMOnACRegister"
        Me.TSMOnACRegister.Size = New System.Drawing.Size(207, 22)
        Me.TSMOnACRegister.Text = "2 - On A/C Register"
        '
        'TSMOnAcReverse
        '
        Me.TSMOnAcReverse.Name = "TSMOnAcReverse"
        Me.TSMOnAcReverse.Size = New System.Drawing.Size(207, 22)
        Me.TSMOnAcReverse.Text = "3 - On A/C Entry Reversal"
        '
        'TSMOnAcRevive
        '
        Me.TSMOnAcRevive.Name = "TSMOnAcRevive"
        Me.TSMOnAcRevive.Size = New System.Drawing.Size(207, 22)
        Me.TSMOnAcRevive.Text = "4 - On A/C Entry Revival"
        '
        'SearchVouchersByNarrationAmountToolStripMenuItem
        '
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Name = "SearchVouchersByNarrationAmountToolStripMenuItem"
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Text = "7 - Search vouchers By Narration/Amount"
        '
        'BlockingOfFinancialYearTransactionsToolStripMenuItem
        '
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem.Name = "BlockingOfFinancialYearTransactionsToolStripMenuItem"
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem.Text = "8 - Blocking of Financial Year/Transactions"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(297, 22)
        Me.ToolStripMenuItem5.Text = "A - View Vouchers"
        '
        'DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem
        '
        Me.DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Name = "DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem"
        Me.DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.DAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Text = "B - Agewise Analysis of Sundry Debtors"
        '
        'ECollectiveDuesOfSundryDebtorsToolStripMenuItem
        '
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Name = "ECollectiveDuesOfSundryDebtorsToolStripMenuItem"
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.ECollectiveDuesOfSundryDebtorsToolStripMenuItem.Text = "C - Collective Dues of Sundry Debtors"
        '
        'DToolStripMenuItem
        '
        Me.DToolStripMenuItem.Name = "DToolStripMenuItem"
        Me.DToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.DToolStripMenuItem.Text = "D - Bill Receivable Due-Letter Printing"
        '
        'EBankAccountReconciliationToolStripMenuItem
        '
        Me.EBankAccountReconciliationToolStripMenuItem.Name = "EBankAccountReconciliationToolStripMenuItem"
        Me.EBankAccountReconciliationToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
        Me.EBankAccountReconciliationToolStripMenuItem.Text = "E -  Bank Account Reconciliation"
        '
        'TSMAddIns
        '
        Me.TSMAddIns.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HMSConfigurationToolStripMenuItem, Me.UserMaintanenceToolStripMenuItem, Me.GrantingPermissionToolStripMenuItem, Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem, Me.TelephoneIndexToolStripMenuItem, Me.AddingMachineToolStripMenuItem, Me.AccessLogAnalysisToolStripMenuItem, Me.AccessLogInitializerToolStripMenuItem, Me.ServiceARenumberingToolStripMenuItem, Me.ASetDMPPrinterForReportsToolStripMenuItem, Me.BSMSMenuToolStripMenuItem, Me.CServiceNumberMasterDataToolStripMenuItem, Me.DLoginStatusToolStripMenuItem})
        Me.TSMAddIns.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSMAddIns.Name = "TSMAddIns"
        Me.TSMAddIns.Size = New System.Drawing.Size(61, 19)
        Me.TSMAddIns.Text = "Add-Ins"
        '
        'HMSConfigurationToolStripMenuItem
        '
        Me.HMSConfigurationToolStripMenuItem.Name = "HMSConfigurationToolStripMenuItem"
        Me.HMSConfigurationToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.HMSConfigurationToolStripMenuItem.Text = "1 - HMS Configuration"
        '
        'UserMaintanenceToolStripMenuItem
        '
        Me.UserMaintanenceToolStripMenuItem.Name = "UserMaintanenceToolStripMenuItem"
        Me.UserMaintanenceToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.UserMaintanenceToolStripMenuItem.Text = "2 - User Maintanence"
        '
        'GrantingPermissionToolStripMenuItem
        '
        Me.GrantingPermissionToolStripMenuItem.Name = "GrantingPermissionToolStripMenuItem"
        Me.GrantingPermissionToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.GrantingPermissionToolStripMenuItem.Text = "3 - Granting Permission"
        '
        'SettingPermissibleDaysForVoucherPostingToolStripMenuItem
        '
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Name = "SettingPermissibleDaysForVoucherPostingToolStripMenuItem"
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.SettingPermissibleDaysForVoucherPostingToolStripMenuItem.Text = "4 - Setting Permissible Days for Voucher Posting"
        '
        'TelephoneIndexToolStripMenuItem
        '
        Me.TelephoneIndexToolStripMenuItem.Name = "TelephoneIndexToolStripMenuItem"
        Me.TelephoneIndexToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.TelephoneIndexToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.TelephoneIndexToolStripMenuItem.Text = "5 - Telephone Index"
        '
        'AddingMachineToolStripMenuItem
        '
        Me.AddingMachineToolStripMenuItem.Name = "AddingMachineToolStripMenuItem"
        Me.AddingMachineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.AddingMachineToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AddingMachineToolStripMenuItem.Text = "6 - Adding Machine"
        '
        'AccessLogAnalysisToolStripMenuItem
        '
        Me.AccessLogAnalysisToolStripMenuItem.Name = "AccessLogAnalysisToolStripMenuItem"
        Me.AccessLogAnalysisToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AccessLogAnalysisToolStripMenuItem.Text = "7 - Access Log Analysis"
        '
        'AccessLogInitializerToolStripMenuItem
        '
        Me.AccessLogInitializerToolStripMenuItem.Name = "AccessLogInitializerToolStripMenuItem"
        Me.AccessLogInitializerToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.AccessLogInitializerToolStripMenuItem.Text = "8 - Access Log Initializer"
        '
        'ServiceARenumberingToolStripMenuItem
        '
        Me.ServiceARenumberingToolStripMenuItem.Name = "ServiceARenumberingToolStripMenuItem"
        Me.ServiceARenumberingToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.ServiceARenumberingToolStripMenuItem.Text = "9 - Service 'A' Renumbering"
        '
        'ASetDMPPrinterForReportsToolStripMenuItem
        '
        Me.ASetDMPPrinterForReportsToolStripMenuItem.Name = "ASetDMPPrinterForReportsToolStripMenuItem"
        Me.ASetDMPPrinterForReportsToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.ASetDMPPrinterForReportsToolStripMenuItem.Text = "A - Set DMP Printer for Reports"
        '
        'BSMSMenuToolStripMenuItem
        '
        Me.BSMSMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SMSReportToolStripMenuItem, Me.SMSSchedulingToolStripMenuItem})
        Me.BSMSMenuToolStripMenuItem.Name = "BSMSMenuToolStripMenuItem"
        Me.BSMSMenuToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.BSMSMenuToolStripMenuItem.Text = "B - SMS Menu"
        '
        'SMSReportToolStripMenuItem
        '
        Me.SMSReportToolStripMenuItem.Name = "SMSReportToolStripMenuItem"
        Me.SMSReportToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SMSReportToolStripMenuItem.Text = "1 - SMS Report"
        '
        'SMSSchedulingToolStripMenuItem
        '
        Me.SMSSchedulingToolStripMenuItem.Name = "SMSSchedulingToolStripMenuItem"
        Me.SMSSchedulingToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SMSSchedulingToolStripMenuItem.Text = "2 - SMS - Reminders"
        '
        'CServiceNumberMasterDataToolStripMenuItem
        '
        Me.CServiceNumberMasterDataToolStripMenuItem.Name = "CServiceNumberMasterDataToolStripMenuItem"
        Me.CServiceNumberMasterDataToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.CServiceNumberMasterDataToolStripMenuItem.Text = "C - Service Number Master Data"
        '
        'DLoginStatusToolStripMenuItem
        '
        Me.DLoginStatusToolStripMenuItem.Name = "DLoginStatusToolStripMenuItem"
        Me.DLoginStatusToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.DLoginStatusToolStripMenuItem.Text = "D - Login Status"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 19)
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(165, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'MNLogin
        '
        Me.MNLogin.Name = "MNLogin"
        Me.MNLogin.Size = New System.Drawing.Size(49, 19)
        Me.MNLogin.Text = "&Login"
        '
        'MNExit
        '
        Me.MNExit.Name = "MNExit"
        Me.MNExit.Size = New System.Drawing.Size(37, 19)
        Me.MNExit.Text = "&Exit"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseAllToolStripMenuItem, Me.ToolStripSeparator3})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 19)
        Me.WindowsMenu.Text = "&Windows"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(117, 6)
        '
        'ChangeDatabaseToolStripMenuItem
        '
        Me.ChangeDatabaseToolStripMenuItem.Name = "ChangeDatabaseToolStripMenuItem"
        Me.ChangeDatabaseToolStripMenuItem.Size = New System.Drawing.Size(111, 19)
        Me.ChangeDatabaseToolStripMenuItem.Text = "&Change Database"
        '
        'StatusStrip
        '
        Me.StatusStrip.AutoSize = False
        Me.StatusStrip.BackColor = System.Drawing.Color.Teal
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSL1, Me.TSSL2})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 640)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1008, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'TSSL1
        '
        Me.TSSL1.AutoSize = False
        Me.TSSL1.BackColor = System.Drawing.Color.Gold
        Me.TSSL1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TSSL1.Name = "TSSL1"
        Me.TSSL1.Size = New System.Drawing.Size(200, 17)
        Me.TSSL1.Text = "ToolStripStatusLabel1"
        '
        'TSSL2
        '
        Me.TSSL2.AutoSize = False
        Me.TSSL2.BackColor = System.Drawing.Color.LightBlue
        Me.TSSL2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TSSL2.Name = "TSSL2"
        Me.TSSL2.Size = New System.Drawing.Size(200, 17)
        Me.TSSL2.Text = "ToolStripStatusLabel2"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.CMMain
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'CMMain
        '
        Me.CMMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMHide, Me.CMShow, Me.CMClose})
        Me.CMMain.Name = "CMMain"
        Me.CMMain.Size = New System.Drawing.Size(104, 70)
        '
        'CMHide
        '
        Me.CMHide.Name = "CMHide"
        Me.CMHide.Size = New System.Drawing.Size(103, 22)
        Me.CMHide.Text = "Hide "
        '
        'CMShow
        '
        Me.CMShow.Name = "CMShow"
        Me.CMShow.Size = New System.Drawing.Size(103, 22)
        Me.CMShow.Text = "Show"
        '
        'CMClose
        '
        Me.CMClose.Name = "CMClose"
        Me.CMClose.Size = New System.Drawing.Size(103, 22)
        Me.CMClose.Text = "Close"
        '
        'OnAcREGTSB
        '
        Me.OnAcREGTSB.BackColor = System.Drawing.Color.Yellow
        Me.OnAcREGTSB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OnAcREGTSB.Image = CType(resources.GetObject("OnAcREGTSB.Image"), System.Drawing.Image)
        Me.OnAcREGTSB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OnAcREGTSB.Name = "OnAcREGTSB"
        Me.OnAcREGTSB.Size = New System.Drawing.Size(24, 24)
        Me.OnAcREGTSB.Tag = "fa"
        Me.OnAcREGTSB.Text = "On Account Register"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBVPost, Me.TSBLedger, Me.TSBGLTxn, Me.ToolStripButton12, Me.TSBCashBook, Me.ToolStripButton1, Me.OnAcREGTSB, Me.TSBTally, Me.TSBRewrite, Me.TLSPettyCash, Me.ToolStripSeparator6, Me.ToolStripButton11, Me.ToolStripButton13, Me.ToolStripButton15, Me.ToolStripSeparator7, Me.TSBTeledir, Me.TSBUsers, Me.TSBGrandPermission, Me.TSBHMSConfoguration, Me.TSBSundryDR, Me.ToolStripButton10})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 23)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 27)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSBVPost
        '
        Me.TSBVPost.BackColor = System.Drawing.Color.Yellow
        Me.TSBVPost.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBVPost.Image = CType(resources.GetObject("TSBVPost.Image"), System.Drawing.Image)
        Me.TSBVPost.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBVPost.Name = "TSBVPost"
        Me.TSBVPost.Size = New System.Drawing.Size(24, 24)
        Me.TSBVPost.Tag = "fa"
        Me.TSBVPost.Text = "Voucher Posting"
        Me.TSBVPost.ToolTipText = "Voucher Posting"
        '
        'TSBLedger
        '
        Me.TSBLedger.BackColor = System.Drawing.Color.Yellow
        Me.TSBLedger.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBLedger.Image = CType(resources.GetObject("TSBLedger.Image"), System.Drawing.Image)
        Me.TSBLedger.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBLedger.Name = "TSBLedger"
        Me.TSBLedger.Size = New System.Drawing.Size(24, 24)
        Me.TSBLedger.Tag = "fa"
        Me.TSBLedger.Text = "Ledger"
        Me.TSBLedger.ToolTipText = "Ledgers"
        '
        'TSBGLTxn
        '
        Me.TSBGLTxn.BackColor = System.Drawing.Color.Yellow
        Me.TSBGLTxn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBGLTxn.Image = CType(resources.GetObject("TSBGLTxn.Image"), System.Drawing.Image)
        Me.TSBGLTxn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBGLTxn.Name = "TSBGLTxn"
        Me.TSBGLTxn.Size = New System.Drawing.Size(24, 24)
        Me.TSBGLTxn.Tag = "fa"
        Me.TSBGLTxn.Text = "Ledger - MonthWise"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.BackColor = System.Drawing.Color.Yellow
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton12.Tag = "fa"
        Me.ToolStripButton12.Text = "Trial Balance"
        '
        'TSBCashBook
        '
        Me.TSBCashBook.BackColor = System.Drawing.Color.Yellow
        Me.TSBCashBook.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBCashBook.Image = CType(resources.GetObject("TSBCashBook.Image"), System.Drawing.Image)
        Me.TSBCashBook.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBCashBook.Name = "TSBCashBook"
        Me.TSBCashBook.Size = New System.Drawing.Size(24, 24)
        Me.TSBCashBook.Tag = "fa"
        Me.TSBCashBook.Text = "Cash Book"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Yellow
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton1.Tag = "fa"
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "On Account Receipt"
        '
        'TSBTally
        '
        Me.TSBTally.BackColor = System.Drawing.Color.Yellow
        Me.TSBTally.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBTally.Image = CType(resources.GetObject("TSBTally.Image"), System.Drawing.Image)
        Me.TSBTally.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBTally.Name = "TSBTally"
        Me.TSBTally.Size = New System.Drawing.Size(24, 24)
        Me.TSBTally.Tag = "fa"
        Me.TSBTally.Text = "Contra Entry Checking"
        '
        'TSBRewrite
        '
        Me.TSBRewrite.BackColor = System.Drawing.Color.Yellow
        Me.TSBRewrite.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBRewrite.Image = CType(resources.GetObject("TSBRewrite.Image"), System.Drawing.Image)
        Me.TSBRewrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBRewrite.Name = "TSBRewrite"
        Me.TSBRewrite.Size = New System.Drawing.Size(24, 24)
        Me.TSBRewrite.Tag = "fa"
        Me.TSBRewrite.Text = "Rewriting Financial Books"
        '
        'TLSPettyCash
        '
        Me.TLSPettyCash.BackColor = System.Drawing.Color.Yellow
        Me.TLSPettyCash.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TLSPettyCash.Image = CType(resources.GetObject("TLSPettyCash.Image"), System.Drawing.Image)
        Me.TLSPettyCash.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TLSPettyCash.Name = "TLSPettyCash"
        Me.TLSPettyCash.Size = New System.Drawing.Size(24, 24)
        Me.TLSPettyCash.Tag = "fa"
        Me.TLSPettyCash.Text = "Petty Cash"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.AutoSize = False
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(15, 37)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton11.Tag = "td"
        Me.ToolStripButton11.Text = "TT Chalan Opening"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton13.Tag = "td"
        Me.ToolStripButton13.Text = "Ticketing Chalan Opening"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.BackColor = System.Drawing.Color.Red
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton15.Tag = "td"
        Me.ToolStripButton15.Text = "TT Register Browsing"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.AutoSize = False
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(15, 37)
        '
        'TSBTeledir
        '
        Me.TSBTeledir.BackColor = System.Drawing.Color.Teal
        Me.TSBTeledir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBTeledir.Image = CType(resources.GetObject("TSBTeledir.Image"), System.Drawing.Image)
        Me.TSBTeledir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBTeledir.Name = "TSBTeledir"
        Me.TSBTeledir.Size = New System.Drawing.Size(24, 24)
        Me.TSBTeledir.Text = "Phone Book"
        '
        'TSBUsers
        '
        Me.TSBUsers.BackColor = System.Drawing.Color.Teal
        Me.TSBUsers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBUsers.Image = CType(resources.GetObject("TSBUsers.Image"), System.Drawing.Image)
        Me.TSBUsers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBUsers.Name = "TSBUsers"
        Me.TSBUsers.Size = New System.Drawing.Size(24, 24)
        Me.TSBUsers.Text = "USer/Password Maintanence"
        '
        'TSBGrandPermission
        '
        Me.TSBGrandPermission.BackColor = System.Drawing.Color.Teal
        Me.TSBGrandPermission.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBGrandPermission.Image = CType(resources.GetObject("TSBGrandPermission.Image"), System.Drawing.Image)
        Me.TSBGrandPermission.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBGrandPermission.Name = "TSBGrandPermission"
        Me.TSBGrandPermission.Size = New System.Drawing.Size(24, 24)
        Me.TSBGrandPermission.Text = "Granting Permission"
        '
        'TSBHMSConfoguration
        '
        Me.TSBHMSConfoguration.BackColor = System.Drawing.Color.Teal
        Me.TSBHMSConfoguration.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBHMSConfoguration.Image = CType(resources.GetObject("TSBHMSConfoguration.Image"), System.Drawing.Image)
        Me.TSBHMSConfoguration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBHMSConfoguration.Name = "TSBHMSConfoguration"
        Me.TSBHMSConfoguration.Size = New System.Drawing.Size(24, 24)
        Me.TSBHMSConfoguration.Text = "HMS Configuration"
        '
        'TSBSundryDR
        '
        Me.TSBSundryDR.BackColor = System.Drawing.Color.Teal
        Me.TSBSundryDR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBSundryDR.Image = CType(resources.GetObject("TSBSundryDR.Image"), System.Drawing.Image)
        Me.TSBSundryDR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBSundryDR.Name = "TSBSundryDR"
        Me.TSBSundryDR.Size = New System.Drawing.Size(24, 24)
        Me.TSBSundryDR.Text = "Collective Dues of Sundry Dr.s"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.BackColor = System.Drawing.Color.Teal
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        Me.ToolStripButton10.ToolTipText = "Calculator"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Location = New System.Drawing.Point(0, 50)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(25, 590)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeBackgroundImageToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(219, 26)
        '
        'ChangeBackgroundImageToolStripMenuItem
        '
        Me.ChangeBackgroundImageToolStripMenuItem.Name = "ChangeBackgroundImageToolStripMenuItem"
        Me.ChangeBackgroundImageToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ChangeBackgroundImageToolStripMenuItem.Text = "Change Background Image"
        '
        'OFD1
        '
        Me.OFD1.Filter = """(Image Files)|*.jpg;*.png;*.bmp;*.gif;*.ico|Jpg, | *.jpg|Png, | *.png|Bmp, | *.bm" & _
    "p|Gif, | *.gif"""
        '
        'PowerTA
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1008, 662)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "PowerTA"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PowerTA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.CMMain.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
