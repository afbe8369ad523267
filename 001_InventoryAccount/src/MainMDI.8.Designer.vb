Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator94 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmMultiAcc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportRece As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportRecVochTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator85 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportRecVochDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportPay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportPayVochTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator84 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportPayVochDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportDisVochTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMoveCostCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator51 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmFundBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportPormVoch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCostCenterBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator61 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportFiexidData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportDeprtion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmRemoveFiexid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportDebit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator77 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportCredit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator78 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportDebitCredit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator44 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmLedgerGAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmLedgerDAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator74 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmTradingAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmLoessAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmGenralBedget As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator81 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReviewAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReviewMoveAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReviewBalanceAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmListFinicial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmListIncomingAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator80 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TheGeneralBudgetV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmBedgetVirualBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmNetworkBank As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportTranasferQty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCustomerItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmProfitItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmProfitItemTotal As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
