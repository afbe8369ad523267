Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmEditAddQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmEditSubQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmPageStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmChartOfAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmChangePass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmPriceItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCloseForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmBranchWare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmIconsForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrnCal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmDiscountVouchares As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportInventoryStocks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportEditStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportIncomQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportTransferQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportReceiveQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmRqustedQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmIndexItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmOpenBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmEngLang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmInfoSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmStagnantItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCopyItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportSalesInvoicePaynent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmExpSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmExSalesTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmExSalesDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSalesInvoiceCashier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator47 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmSettingSMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSendSMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator50 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmInventoryCashier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator54 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportProCuItems As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
