Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents FrmEditPaymentInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator124 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmLackQtyOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSearchBarcodeNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmItemBatchNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportQuotation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportSptiaclOffer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportJobOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportReturnJobOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportSalesInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportReturnSalesInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportSalesInvoiceReceipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportCashier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCashierSalesTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmCashierSalesDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator100 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmCashierSalesAnlysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator46 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmSalesPriceItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMovementSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCustomersBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmOrderLackInventory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportOrderPur As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator117 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportPurchasesInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportReturnPurchases As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator116 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmPricePurchase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMovementPurchase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator72 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportPurchaseInvoicePaynent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportPurchaseDue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator98 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmProviderBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator115 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmExpPuarchase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportPurchaseExpTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportPurchaseExpDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmStatmentAcc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmStatAccDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator76 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmStatAccTotal As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
