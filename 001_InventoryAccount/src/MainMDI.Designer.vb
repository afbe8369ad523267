Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmTransferQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReceiveQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmOutQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmInQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsBalanceCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSalesInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReturnSalesInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PurchasesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmPurchaseInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReturnPurchaseInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AccountingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCardAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmGaidEntry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReceiptVouchersN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmPaymentVouchersN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmActiveSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents البياناتالاساسيهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmUserPerm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator53 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmLogoutUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmBranch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmWarehouse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator56 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmSalesman As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmProvider As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator57 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator58 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmFunds As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmUnit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmExitSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmSystemOp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmAccountingSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCloseFini As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmInventoryStock As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
