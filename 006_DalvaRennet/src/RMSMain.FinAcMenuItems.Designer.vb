Partial Class RMSMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents SalesReportConsolidatedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSalesReportTimewiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DSalesReportComplemetaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ESalesReportWaiterwiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FSalesReportDaywisewithTaxDisocuntDetailesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GSalesReportDoorDelivaeryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyCreateEditLogoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateNewCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCompanyDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoucherPostingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinancialReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContraEntryCheckingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterFilesUpdationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GLAccountOpeningEditingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnAccountEntriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnAccountReceiptsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnACEntryReversalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnACEntryRevivalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchVouchersByNarrationAmountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlockingOfFinancialYyearTransactionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ALastPostedVoucjersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ECollectiveDuesOfSundryDebtorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RMSConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserMaintanenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrantingPermissionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingPermissibleDaysForVoucherPostingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelephoneIndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddingMAchineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccessLogAnalysisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccessLogInitializerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceARenumberingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ASetDMPPrintersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateEditItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuListPrintingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedgersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GLTxnMonthwiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
