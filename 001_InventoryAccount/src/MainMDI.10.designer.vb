Namespace Inventory_Account
    Partial Class MainMDI
        Inherits System.Windows.Forms.Form

        Friend WithEvents FrmReportOfSalesInvoiceProfit As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents MinCurrentFile As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator109 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents MinUpdateFile As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator143 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents DeleteAllDoc As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator144 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents ToolStripSeparator145 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents ToolStripSeparator146 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents ToolIcons As System.Windows.Forms.ToolStrip
        Friend WithEvents TInventoryDiff As System.Windows.Forms.ToolStripButton
        Friend WithEvents TCusomerD As System.Windows.Forms.ToolStripButton
        Friend WithEvents TExit As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator149 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents TRPurch As System.Windows.Forms.ToolStripButton
        Friend WithEvents TSupport As System.Windows.Forms.ToolStripButton
        Friend WithEvents TSupplierD As System.Windows.Forms.ToolStripButton
        Friend WithEvents TProdction As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator150 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents TArams As System.Windows.Forms.ToolStripButton
        Friend WithEvents TUsers As System.Windows.Forms.ToolStripButton
        Friend WithEvents TRecPro As System.Windows.Forms.ToolStripButton
        Friend WithEvents TQutotaion As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator151 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents TComProd As System.Windows.Forms.ToolStripButton
        Friend WithEvents THelp As System.Windows.Forms.ToolStripButton
        Friend WithEvents TOutCom As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator152 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents TIncome As System.Windows.Forms.ToolStripButton
        Friend WithEvents TComissionOrder As System.Windows.Forms.ToolStripButton
        Friend WithEvents TItemsD As System.Windows.Forms.ToolStripButton
        Friend WithEvents TPlanPro As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator153 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents TPurch As System.Windows.Forms.ToolStripButton
        Friend WithEvents TDeviceFP As System.Windows.Forms.ToolStripButton
        Friend WithEvents TPayVo As System.Windows.Forms.ToolStripButton
        Friend WithEvents TSalesIn As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator154 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents TJourEn As System.Windows.Forms.ToolStripButton
        Friend WithEvents TRecordSy As System.Windows.Forms.ToolStripButton
        Friend WithEvents TSettingSy As System.Windows.Forms.ToolStripButton
        Friend WithEvents TPurchOrder As System.Windows.Forms.ToolStripButton
        Friend WithEvents TColuc As System.Windows.Forms.ToolStripButton
        Friend WithEvents TSalarySet As System.Windows.Forms.ToolStripButton
        Friend WithEvents TEmployeeD As System.Windows.Forms.ToolStripButton
        Friend WithEvents TAccounts As System.Windows.Forms.ToolStripButton
        Friend WithEvents TRSalesIn As System.Windows.Forms.ToolStripButton
        Friend WithEvents TRecVo As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator148 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents ToolStripSeparator156 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents ToolStripSeparator155 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents PIcons As System.Windows.Forms.Panel
        Friend WithEvents FrmPrintSett As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents FrmDocSystem As System.Windows.Forms.ToolStripMenuItem
    End Class
End Namespace
