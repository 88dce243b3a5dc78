<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PbAccMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PbAccMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ServiceTaxReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MailerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCompanyDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetLogoForCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TradingPLAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LedgerContinuousPrintingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceInGLAccountGroupwiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrialBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrialBalanceType2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartOfAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InititalizeFinAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLAccountOpeningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveGLAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceTreansferFrom1ToOtherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaxNumberSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLLINKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RewriteGLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnmatchedJoournalEntriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AEnterOpeningBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnAccountReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnACReceiptReversalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchVouchersByNarrationAmountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AViewVouchersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CCollectiveDuesOfSundryDebtorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DBillReceivableDueLetterPrintingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ERewritingFInancialYearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrantingPermissionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GSTExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccessLogAnalyserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoucherPostingTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingPermissibleDaysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.TALLYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoucherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TSBBillsClientWise = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.TSBLedgerTotal = New System.Windows.Forms.ToolStripButton()
        Me.TSBPL = New System.Windows.Forms.ToolStripButton()
        Me.TSBGLOpen = New System.Windows.Forms.ToolStripButton()
        Me.TSBOnAcRc = New System.Windows.Forms.ToolStripButton()
        Me.TSBONACREgister = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusDBName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ViewMenu, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu, Me.MNLogin, Me.TALLYToolStripMenuItem, Me.DatabaseToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem1, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem, Me.ToolStripButton2, Me.ServiceTaxReportToolStripMenuItem, Me.MailerToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(55, 20)
        Me.FileMenu.Text = "&Billing "
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NewToolStripMenuItem.Text = "&Billing Clients"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.OpenToolStripMenuItem.Text = "&Edit Clients"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(186, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SaveToolStripMenuItem.Text = "&Bills Report"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SaveAsToolStripMenuItem.Text = "Bills Client-Wise"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(186, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.ToolStripMenuItem1.Text = "Service Tax Master"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(186, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'ServiceTaxReportToolStripMenuItem
        '
        Me.ServiceTaxReportToolStripMenuItem.Name = "ServiceTaxReportToolStripMenuItem"
        Me.ServiceTaxReportToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ServiceTaxReportToolStripMenuItem.Text = "Service Tax Report"
        '
        'MailerToolStripMenuItem
        '
        Me.MailerToolStripMenuItem.Name = "MailerToolStripMenuItem"
        Me.MailerToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.MailerToolStripMenuItem.Text = "Mailer"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator6, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator7, Me.SelectAllToolStripMenuItem, Me.SearchVouchersByNarrationAmountToolStripMenuItem, Me.BlockingOfFinancialYearTransactionsToolStripMenuItem, Me.AViewVouchersToolStripMenuItem, Me.BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem, Me.CCollectiveDuesOfSundryDebtorsToolStripMenuItem, Me.DBillReceivableDueLetterPrintingToolStripMenuItem, Me.ERewritingFInancialYearToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(119, 20)
        Me.EditMenu.Text = "&Financial Accounts"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateCompanyToolStripMenuItem, Me.EditCompanyDetailsToolStripMenuItem, Me.SetLogoForCompanyToolStripMenuItem})
        Me.UndoToolStripMenuItem.Image = CType(resources.GetObject("UndoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShowShortcutKeys = False
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.UndoToolStripMenuItem.Text = "&1 - Company - Create/Edit/Logo"
        '
        'CreateCompanyToolStripMenuItem
        '
        Me.CreateCompanyToolStripMenuItem.Name = "CreateCompanyToolStripMenuItem"
        Me.CreateCompanyToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.CreateCompanyToolStripMenuItem.Text = "1-Create Company"
        '
        'EditCompanyDetailsToolStripMenuItem
        '
        Me.EditCompanyDetailsToolStripMenuItem.Name = "EditCompanyDetailsToolStripMenuItem"
        Me.EditCompanyDetailsToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.EditCompanyDetailsToolStripMenuItem.Text = "2-Edit Company Details"
        '
        'SetLogoForCompanyToolStripMenuItem
        '
        Me.SetLogoForCompanyToolStripMenuItem.Name = "SetLogoForCompanyToolStripMenuItem"
        Me.SetLogoForCompanyToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.SetLogoForCompanyToolStripMenuItem.Text = "3-Set Logo for Company"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Image = CType(resources.GetObject("RedoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShowShortcutKeys = False
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.RedoToolStripMenuItem.Text = "&2 - Voucher Posting"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(293, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TradingPLAccountsToolStripMenuItem, Me.LedgerContinuousPrintingToolStripMenuItem, Me.BalanceInGLAccountGroupwiseToolStripMenuItem, Me.TrialBalanceToolStripMenuItem, Me.TrialBalanceType2ToolStripMenuItem, Me.BalanceSheetToolStripMenuItem})
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.CutToolStripMenuItem.Text = "&3 - Financial Reports"
        '
        'TradingPLAccountsToolStripMenuItem
        '
        Me.TradingPLAccountsToolStripMenuItem.Name = "TradingPLAccountsToolStripMenuItem"
        Me.TradingPLAccountsToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.TradingPLAccountsToolStripMenuItem.Text = "1 - Trading &&  P/L Accounts"
        '
        'LedgerContinuousPrintingToolStripMenuItem
        '
        Me.LedgerContinuousPrintingToolStripMenuItem.Name = "LedgerContinuousPrintingToolStripMenuItem"
        Me.LedgerContinuousPrintingToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.LedgerContinuousPrintingToolStripMenuItem.Text = "2 - Ledger - Continuous Printing"
        '
        'BalanceInGLAccountGroupwiseToolStripMenuItem
        '
        Me.BalanceInGLAccountGroupwiseToolStripMenuItem.Name = "BalanceInGLAccountGroupwiseToolStripMenuItem"
        Me.BalanceInGLAccountGroupwiseToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.BalanceInGLAccountGroupwiseToolStripMenuItem.Text = "3 - Balance in GL account - Groupwise"
        '
        'TrialBalanceToolStripMenuItem
        '
        Me.TrialBalanceToolStripMenuItem.Name = "TrialBalanceToolStripMenuItem"
        Me.TrialBalanceToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.TrialBalanceToolStripMenuItem.Text = "4 - Trial Balance"
        '
        'TrialBalanceType2ToolStripMenuItem
        '
        Me.TrialBalanceType2ToolStripMenuItem.Name = "TrialBalanceType2ToolStripMenuItem"
        Me.TrialBalanceType2ToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.TrialBalanceType2ToolStripMenuItem.Text = "5 - Trial Balance (Type 2)"
        '
        'BalanceSheetToolStripMenuItem
        '
        Me.BalanceSheetToolStripMenuItem.Name = "BalanceSheetToolStripMenuItem"
        Me.BalanceSheetToolStripMenuItem.Size = New System.Drawing.Size(275, 22)
        Me.BalanceSheetToolStripMenuItem.Text = "6 -  Balance Sheet"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.CopyToolStripMenuItem.Text = "&4 - Contra Entry Checking"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChartOfAccountsToolStripMenuItem, Me.InititalizeFinAccountToolStripMenuItem, Me.GLAccountOpeningToolStripMenuItem, Me.RemoveGLAccountsToolStripMenuItem, Me.BalanceTreansferFrom1ToOtherToolStripMenuItem, Me.TaxNumberSettingsToolStripMenuItem, Me.GLLINKToolStripMenuItem, Me.RewriteGLToolStripMenuItem, Me.UnmatchedJoournalEntriesToolStripMenuItem, Me.AEnterOpeningBalanceToolStripMenuItem})
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.PasteToolStripMenuItem.Text = "&5 - Master Files Updations"
        '
        'ChartOfAccountsToolStripMenuItem
        '
        Me.ChartOfAccountsToolStripMenuItem.Name = "ChartOfAccountsToolStripMenuItem"
        Me.ChartOfAccountsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ChartOfAccountsToolStripMenuItem.Text = "1 - Chart of Accounts"
        '
        'InititalizeFinAccountToolStripMenuItem
        '
        Me.InititalizeFinAccountToolStripMenuItem.Name = "InititalizeFinAccountToolStripMenuItem"
        Me.InititalizeFinAccountToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.InititalizeFinAccountToolStripMenuItem.Text = "2 - Inititalize Fin. Account"
        '
        'GLAccountOpeningToolStripMenuItem
        '
        Me.GLAccountOpeningToolStripMenuItem.Name = "GLAccountOpeningToolStripMenuItem"
        Me.GLAccountOpeningToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.GLAccountOpeningToolStripMenuItem.Text = "3 - GL AccountOpening"
        '
        'RemoveGLAccountsToolStripMenuItem
        '
        Me.RemoveGLAccountsToolStripMenuItem.Name = "RemoveGLAccountsToolStripMenuItem"
        Me.RemoveGLAccountsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.RemoveGLAccountsToolStripMenuItem.Text = "4 - Remove GL Accounts"
        '
        'BalanceTreansferFrom1ToOtherToolStripMenuItem
        '
        Me.BalanceTreansferFrom1ToOtherToolStripMenuItem.Name = "BalanceTreansferFrom1ToOtherToolStripMenuItem"
        Me.BalanceTreansferFrom1ToOtherToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.BalanceTreansferFrom1ToOtherToolStripMenuItem.Text = "5 - Balance Transfer from 1 to other"
        '
        'TaxNumberSettingsToolStripMenuItem
        '
        Me.TaxNumberSettingsToolStripMenuItem.Name = "TaxNumberSettingsToolStripMenuItem"
        Me.TaxNumberSettingsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.TaxNumberSettingsToolStripMenuItem.Text = "6 - Tax Number Settings"
        '
        'GLLINKToolStripMenuItem
        '
        Me.GLLINKToolStripMenuItem.Name = "GLLINKToolStripMenuItem"
        Me.GLLINKToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.GLLINKToolStripMenuItem.Text = "7 - GL - LINK"
        '
        'RewriteGLToolStripMenuItem
        '
        Me.RewriteGLToolStripMenuItem.Name = "RewriteGLToolStripMenuItem"
        Me.RewriteGLToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.RewriteGLToolStripMenuItem.Text = "8 - Rewrite GL"
        '
        'UnmatchedJoournalEntriesToolStripMenuItem
        '
        Me.UnmatchedJoournalEntriesToolStripMenuItem.Name = "UnmatchedJoournalEntriesToolStripMenuItem"
        Me.UnmatchedJoournalEntriesToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.UnmatchedJoournalEntriesToolStripMenuItem.Text = "9 -- Unmatched Joournal Entries"
        '
        'AEnterOpeningBalanceToolStripMenuItem
        '
        Me.AEnterOpeningBalanceToolStripMenuItem.Name = "AEnterOpeningBalanceToolStripMenuItem"
        Me.AEnterOpeningBalanceToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.AEnterOpeningBalanceToolStripMenuItem.Text = "A - Enter opening balance"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(293, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnAccountReceiptToolStripMenuItem, Me.OnACReceiptReversalToolStripMenuItem})
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.SelectAllToolStripMenuItem.Text = "&6 - On Account Entries"
        '
        'OnAccountReceiptToolStripMenuItem
        '
        Me.OnAccountReceiptToolStripMenuItem.Name = "OnAccountReceiptToolStripMenuItem"
        Me.OnAccountReceiptToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.OnAccountReceiptToolStripMenuItem.Text = "1-On Account Receipt"
        '
        'OnACReceiptReversalToolStripMenuItem
        '
        Me.OnACReceiptReversalToolStripMenuItem.Name = "OnACReceiptReversalToolStripMenuItem"
        Me.OnACReceiptReversalToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.OnACReceiptReversalToolStripMenuItem.Text = "2-On A/C Register"
        '
        'SearchVouchersByNarrationAmountToolStripMenuItem
        '
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Name = "SearchVouchersByNarrationAmountToolStripMenuItem"
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.SearchVouchersByNarrationAmountToolStripMenuItem.Text = "&7 - Search Vouchers By Narration/Amount"
        '
        'BlockingOfFinancialYearTransactionsToolStripMenuItem
        '
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem.Name = "BlockingOfFinancialYearTransactionsToolStripMenuItem"
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.BlockingOfFinancialYearTransactionsToolStripMenuItem.Text = "&8 - Blocking of Financial Year/Transactions"
        '
        'AViewVouchersToolStripMenuItem
        '
        Me.AViewVouchersToolStripMenuItem.Name = "AViewVouchersToolStripMenuItem"
        Me.AViewVouchersToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.AViewVouchersToolStripMenuItem.Text = "&A - View Vouchers"
        '
        'BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem
        '
        Me.BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Name = "BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem"
        Me.BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem.Text = "&B - Agewise Analysis of Sundry Debtors"
        '
        'CCollectiveDuesOfSundryDebtorsToolStripMenuItem
        '
        Me.CCollectiveDuesOfSundryDebtorsToolStripMenuItem.Name = "CCollectiveDuesOfSundryDebtorsToolStripMenuItem"
        Me.CCollectiveDuesOfSundryDebtorsToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.CCollectiveDuesOfSundryDebtorsToolStripMenuItem.Text = "&C - Collective Dues of Sundry Debtors"
        '
        'DBillReceivableDueLetterPrintingToolStripMenuItem
        '
        Me.DBillReceivableDueLetterPrintingToolStripMenuItem.Name = "DBillReceivableDueLetterPrintingToolStripMenuItem"
        Me.DBillReceivableDueLetterPrintingToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.DBillReceivableDueLetterPrintingToolStripMenuItem.Text = "&D - Bill Receivable Due-Letter Printing"
        '
        'ERewritingFInancialYearToolStripMenuItem
        '
        Me.ERewritingFInancialYearToolStripMenuItem.Name = "ERewritingFInancialYearToolStripMenuItem"
        Me.ERewritingFInancialYearToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
        Me.ERewritingFInancialYearToolStripMenuItem.Text = "&E -  Rewriting FInancial year"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserAccountsToolStripMenuItem, Me.GrantingPermissionToolStripMenuItem, Me.GSTExportToolStripMenuItem, Me.AccessLogAnalyserToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(61, 20)
        Me.ViewMenu.Text = "&Add-Ins"
        '
        'UserAccountsToolStripMenuItem
        '
        Me.UserAccountsToolStripMenuItem.Name = "UserAccountsToolStripMenuItem"
        Me.UserAccountsToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.UserAccountsToolStripMenuItem.Text = "&1 - User Accounts"
        '
        'GrantingPermissionToolStripMenuItem
        '
        Me.GrantingPermissionToolStripMenuItem.Name = "GrantingPermissionToolStripMenuItem"
        Me.GrantingPermissionToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.GrantingPermissionToolStripMenuItem.Text = "&2 - Granting Permission"
        '
        'GSTExportToolStripMenuItem
        '
        Me.GSTExportToolStripMenuItem.Name = "GSTExportToolStripMenuItem"
        Me.GSTExportToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.GSTExportToolStripMenuItem.Text = "3 - GST Export"
        '
        'AccessLogAnalyserToolStripMenuItem
        '
        Me.AccessLogAnalyserToolStripMenuItem.Name = "AccessLogAnalyserToolStripMenuItem"
        Me.AccessLogAnalyserToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AccessLogAnalyserToolStripMenuItem.Text = "4 - Access log Analyser"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.VoucherPostingTestToolStripMenuItem, Me.SettingPermissibleDaysToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(46, 20)
        Me.ToolsMenu.Text = "&Tools"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.OptionsToolStripMenuItem.Text = "PBACC Configuration"
        '
        'VoucherPostingTestToolStripMenuItem
        '
        Me.VoucherPostingTestToolStripMenuItem.Name = "VoucherPostingTestToolStripMenuItem"
        Me.VoucherPostingTestToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.VoucherPostingTestToolStripMenuItem.Text = "Voucher Posting Test"
        '
        'SettingPermissibleDaysToolStripMenuItem
        '
        Me.SettingPermissibleDaysToolStripMenuItem.Name = "SettingPermissibleDaysToolStripMenuItem"
        Me.SettingPermissibleDaysToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.SettingPermissibleDaysToolStripMenuItem.Text = "Setting Permissible Days"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'NewWindowToolStripMenuItem
        '
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.NewWindowToolStripMenuItem.Text = "&New Window"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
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
        Me.MNLogin.Size = New System.Drawing.Size(49, 20)
        Me.MNLogin.Text = "Login"
        '
        'TALLYToolStripMenuItem
        '
        Me.TALLYToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MasterToolStripMenuItem, Me.VoucherToolStripMenuItem})
        Me.TALLYToolStripMenuItem.Name = "TALLYToolStripMenuItem"
        Me.TALLYToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.TALLYToolStripMenuItem.Text = "TALLY"
        '
        'MasterToolStripMenuItem
        '
        Me.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem"
        Me.MasterToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.MasterToolStripMenuItem.Text = "1. Master"
        '
        'VoucherToolStripMenuItem
        '
        Me.VoucherToolStripMenuItem.Name = "VoucherToolStripMenuItem"
        Me.VoucherToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.VoucherToolStripMenuItem.Text = "2. Voucher"
        '
        'DatabaseToolStripMenuItem
        '
        Me.DatabaseToolStripMenuItem.Name = "DatabaseToolStripMenuItem"
        Me.DatabaseToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.DatabaseToolStripMenuItem.Text = "Database"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.ToolStripButton5, Me.SaveToolStripButton, Me.TSBBillsClientWise, Me.ToolStripSeparator1, Me.PrintToolStripButton, Me.PrintPreviewToolStripButton, Me.ToolStripSeparator2, Me.HelpToolStripButton, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton4, Me.TSBLedgerTotal, Me.TSBPL, Me.TSBGLOpen, Me.TSBOnAcRc, Me.TSBONACREgister, Me.ToolStripSeparator9, Me.ToolStripButton6, Me.ToolStripButton7})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1008, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "Billing"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Bills - List"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Invoice Show"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Create New Client"
        '
        'TSBBillsClientWise
        '
        Me.TSBBillsClientWise.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBBillsClientWise.Image = CType(resources.GetObject("TSBBillsClientWise.Image"), System.Drawing.Image)
        Me.TSBBillsClientWise.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBBillsClientWise.Name = "TSBBillsClientWise"
        Me.TSBBillsClientWise.Size = New System.Drawing.Size(23, 22)
        Me.TSBBillsClientWise.Text = "Bills View - Clientwise"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "Voucher Posting"
        '
        'PrintPreviewToolStripButton
        '
        Me.PrintPreviewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreviewToolStripButton.Image = CType(resources.GetObject("PrintPreviewToolStripButton.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripButton.Name = "PrintPreviewToolStripButton"
        Me.PrintPreviewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintPreviewToolStripButton.Text = "Ledger"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Ledger - GL Txn. Wise"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Trial Balance"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Telephone Index Book"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Fin.A/c - Rewrite Financial Books"
        '
        'TSBLedgerTotal
        '
        Me.TSBLedgerTotal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBLedgerTotal.Image = CType(resources.GetObject("TSBLedgerTotal.Image"), System.Drawing.Image)
        Me.TSBLedgerTotal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBLedgerTotal.Name = "TSBLedgerTotal"
        Me.TSBLedgerTotal.Size = New System.Drawing.Size(23, 22)
        Me.TSBLedgerTotal.Text = "Ledger Total"
        '
        'TSBPL
        '
        Me.TSBPL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBPL.Image = CType(resources.GetObject("TSBPL.Image"), System.Drawing.Image)
        Me.TSBPL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBPL.Name = "TSBPL"
        Me.TSBPL.Size = New System.Drawing.Size(23, 22)
        Me.TSBPL.Text = "P/L Account"
        '
        'TSBGLOpen
        '
        Me.TSBGLOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBGLOpen.Image = CType(resources.GetObject("TSBGLOpen.Image"), System.Drawing.Image)
        Me.TSBGLOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBGLOpen.Name = "TSBGLOpen"
        Me.TSBGLOpen.Size = New System.Drawing.Size(23, 22)
        Me.TSBGLOpen.Text = "GL Account Opening/Editing"
        '
        'TSBOnAcRc
        '
        Me.TSBOnAcRc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBOnAcRc.Image = CType(resources.GetObject("TSBOnAcRc.Image"), System.Drawing.Image)
        Me.TSBOnAcRc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBOnAcRc.Name = "TSBOnAcRc"
        Me.TSBOnAcRc.Size = New System.Drawing.Size(23, 22)
        Me.TSBOnAcRc.Text = "On Account Receipt"
        '
        'TSBONACREgister
        '
        Me.TSBONACREgister.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBONACREgister.Image = CType(resources.GetObject("TSBONACREgister.Image"), System.Drawing.Image)
        Me.TSBONACREgister.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBONACREgister.Name = "TSBONACREgister"
        Me.TSBONACREgister.Size = New System.Drawing.Size(23, 22)
        Me.TSBONACREgister.Text = "On Account Register"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusDBName})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 650)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1008, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusDBName
        '
        Me.ToolStripStatusDBName.AutoSize = False
        Me.ToolStripStatusDBName.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ToolStripStatusDBName.Name = "ToolStripStatusDBName"
        Me.ToolStripStatusDBName.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusDBName.Text = "Status"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(501, 574)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'PbAccMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1008, 672)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "PbAccMain"
        Me.Text = "JalleLin Software (India)"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintPreviewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusDBName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchVouchersByNarrationAmountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlockingOfFinancialYearTransactionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AViewVouchersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BAgewiseAnalysisOfSundryDebtorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CCollectiveDuesOfSundryDebtorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DBillReceivableDueLetterPrintingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents MNLogin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBLedgerTotal As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBPL As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBBillsClientWise As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBGLOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBOnAcRc As System.Windows.Forms.ToolStripButton
    Friend WithEvents CreateCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCompanyDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetLogoForCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnAccountReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnACReceiptReversalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBONACREgister As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChartOfAccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InititalizeFinAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserAccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrantingPermissionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TradingPLAccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GLAccountOpeningToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveGLAccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedgerContinuousPrintingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoucherPostingTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BalanceTreansferFrom1ToOtherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceInGLAccountGroupwiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceTaxReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaxNumberSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GSTExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GLLINKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RewriteGLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrialBalanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrialBalanceType2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TALLYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoucherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingPermissibleDaysToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmatchedJoournalEntriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccessLogAnalyserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AEnterOpeningBalanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ERewritingFInancialYearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
