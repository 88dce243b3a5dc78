Partial Class RMSMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents SundryDebtorsCollectiveDuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSBRunningOrder As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSBDirect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoreItemsIssueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoreItemsPurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CDirtectAdjustmentOfStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DReportsStoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewStoreOpeningToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGroupsDepartmentForStoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockItemMasterTableUpdationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectingStoreItemsToOutletItemsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuppliersAccountMaintenanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnableDisableOrderIndentingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RewriteStockRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CSalesReportDoorDeliveryAnalysisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseIssueReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuppliersDueListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportOnPurchaseItemwiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportInPurchaseIssueDepartmentWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VATReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DVAT31VATReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemVsOutletIssueReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashBookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrialBalanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrialBalanceDiffFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PettyCashToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankBalanceReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABalanceInGLAccountsGroupWiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BTadingProfitLossAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
