Partial Class RMSMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents CBalanceSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FJournalVoucherContinuosPrintingWINToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GLedgerOfAccountTotalNewFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HFundsFlowStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGLGroupAdditionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartOfAccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnteringOpeningBalanceFirstYearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkingAccountsForBalanceReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RewritingOfBooksOnErrorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeletionOfUnusedGLAccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferOfEntiresFromOneAccountToOtherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetachingFinancialYearsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents APermissionForAllowingCheckoutOnGLAccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XSale1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WSaleA2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DBillsReceivableDueLetterPrintingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSCTouchME As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSMPortFolio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnBanquet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCompanyDetailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyLogoSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookingForFunctionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BanquetAdvanceRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
