Partial Class RMSMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents BanquetRegisterViewAdvanceReceiveEditCancelEtcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BanquetMenuListMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BanquetHallMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BanquetMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BanquetBillAccpintSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BanquetTaxNumbersSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceTaxMasterTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseReportSupplierVatGroupingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AOrderIndentingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSSL1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSLImage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DDVAT31onSalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EBankAccountReconciliationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadFormFrmPLCashFlowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ERevenueReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BServiceNumberMasterDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CLoginStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DAllowedComputerListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ERawDataFromSQLTablesExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FSMSTextEditingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSSLServer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GEMAilTextEditingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ARemovingSERVICEAOldDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DPOSBillPrintingContinuousToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AConnectionTimeoutSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVATTableSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGSTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TALLYToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMExportMasters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMExportVouchers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents INEWSUBGLAccountsMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckSUBGLAccountOSEntriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoReverseSUBGLOnAccountEntriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SUBGLOnAccountEntriesRevivalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbrewrite As System.Windows.Forms.ToolStripButton
End Class
