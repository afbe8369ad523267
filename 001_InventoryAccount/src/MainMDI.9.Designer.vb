Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator39 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmProfitItemDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator49 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmProfitItemAnlysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator52 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmProfitItemsMontly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator101 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportSalesQtyReceipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSalesmnComission As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportJobOrderQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmIncomingSalesQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesmnComissionTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator102 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalesmnComissionDetials As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMovementSalesman As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmRqustedQtyPoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmRqustedQtySales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmStatementItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmItemsProvider As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmStockBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportBankDispot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmChartBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmSearchDoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMantanChartF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMantanChartS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator59 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmPromissoryVouchers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator106 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmDopistBank As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator118 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmYearAcc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmStatemenFlowCash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator125 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator119 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator126 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator120 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator135 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportGaidTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator136 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportGaidDetials As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportPormVochTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator137 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportPormVochDetials As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator138 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator141 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator142 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator139 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator140 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents P2 As System.Windows.Forms.Panel
    Friend WithEvents P8 As System.Windows.Forms.Panel
End Class
End Namespace
