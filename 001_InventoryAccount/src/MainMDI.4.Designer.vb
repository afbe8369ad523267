Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents FrmTypeStatsProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator70 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmProductionOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator71 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmRecipetProdctionOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmTypeCostProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSupportTv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmStatRecord As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCurrentSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmEditCostSalesInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMantCostItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMoveFundCash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator75 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmSytemArams As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmCars As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMainQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMantanChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator79 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmPlanProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSortedOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator88 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmExpenessDistribution As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator91 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator92 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmMovementItemsAnlysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator93 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmExportItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmJobOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportInventoryCashier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReceiptVouchersC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmPaymentVouchersC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator83 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator82 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmVirualBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmColorForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmDesignCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator95 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator96 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmMantFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator99 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmDesgnReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator103 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmMovementVAT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmFormVAT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator97 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator105 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReturnJobOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportStockTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator107 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportStockDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
End Namespace
