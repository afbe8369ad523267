Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator147 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmElectronicscales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmBarcodeItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator157 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmDisCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmDisplayCashier As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator158 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator159 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmDiscountCards As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmItemJoins As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmItemAlternative As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportItemsJoin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSSalesTypePeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator160 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSalesTypeClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator161 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSalesTypeGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator162 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSalesTypeCompanis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator163 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSalesTypeItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator164 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSalesTypeWarehous As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSPurchaseTypePeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator165 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSPurchaseClassPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator166 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSPurchaseGroupPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator167 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSPurchaseCompanisPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator168 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSPurchaseItemsPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator169 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSPurchaseWarehousePeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSLoans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsReportOfLoans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator170 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator171 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSSalesTypeCustomers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator172 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSPurchaseSupplierPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmPreparationOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmReportPreparationOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator173 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmSettingEmailInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sup_Tm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator174 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Sup_Ad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmUserGroups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
End Namespace
