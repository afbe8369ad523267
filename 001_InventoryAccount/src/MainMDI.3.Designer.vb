Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents FrmCompany As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmPostDoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator55 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmRecordMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator60 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmCostCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmOpenQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportSalesmanQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmQuotation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator43 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmOrderPurchase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator64 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator65 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportSalesInvoiceDue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmBarcodeStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmStockPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator62 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmSettingSyn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSysRecord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmImportData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmLimitDebit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReturnSalesInvoiceCashier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator67 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmCurrency As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReciveSalesInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator68 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmCustomerG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmArchive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmBachground As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmRotatAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmGroupsAssets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCardsAssets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents FrmSpecialOffer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCustomerCash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmBalanceCustomerCash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmExpiredItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmEmail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmIndexTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator63 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmIndexDetalis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMovementItemsTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator66 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmMovementItemsDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmComponentsItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator69 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
