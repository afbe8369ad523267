Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents PList As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmTransferFinger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents P7 As System.Windows.Forms.Panel
    Friend WithEvents P6 As System.Windows.Forms.Panel
    Friend WithEvents P0 As System.Windows.Forms.Panel
    Friend WithEvents P5 As System.Windows.Forms.Panel
    Friend WithEvents P4 As System.Windows.Forms.Panel
    Friend WithEvents P3 As System.Windows.Forms.Panel
    Friend WithEvents P1 As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents TsBranchName As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TsBranchNameR As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TsUserName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TsUserNameR As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TsDateM As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TsDateH As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TsMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnSyn As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnInformation As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator127 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmImportItems As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmImportCustPoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmImportCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmImportProvider As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmImportEmpl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCalnderEvenvt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmAboutSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator128 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmProviderG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmClasses As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmSizes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmModels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator110 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmDeparments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmJobsEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmQulfcationEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmStatsEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator134 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmReportEmployess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator133 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmAttandanceWezird As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmAttendanceEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmAttandanceTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator111 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmAttandanceDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator132 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmComiiEmpolyee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmDiscountEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator129 As System.Windows.Forms.ToolStripSeparator

End Class
End Namespace
