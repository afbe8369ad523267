Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents FrmPostSalary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSalaryEm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSaleryEmployees As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSalaryTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator112 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmSalaryDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator131 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmEmployeeBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator130 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmPlanEmployees As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmMovementEmployess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator114 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmFormExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmLoansOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmLeaveOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator113 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmFormsLetter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCompliexOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReturnCompliexOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportCompanantItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator87 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportComplexItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReporatSortedProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportSortedProductionT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator90 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportSortedProductionD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator121 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportPlanProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportProductionOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportReceiptProductionOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator89 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportExpenssDis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator73 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportMovementProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportMovementProductionSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator108 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportMovementProductionDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportStatProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportLossProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportQtyProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator122 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportCostProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator104 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmDeviationProduction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmDeviationProductionT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator86 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmDeviationProductionD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSalesInvoiceCashierD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator123 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
