Namespace Inventory_Account
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmArams
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmArams))
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtDueDateCuNo = New System.Windows.Forms.Label
        Me.TxtLimiCustomerNo = New System.Windows.Forms.Label
        Me.TxtExpierDataNo = New System.Windows.Forms.Label
        Me.TxtItemOrderNo = New System.Windows.Forms.Label
        Me.TxtTransferNo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtBookingInvoice = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtLimiProviderNo = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtDueDatePrNo = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtMinBranch = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtPaymentDueDate = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Name = "Label17"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Name = "Label6"
        '
        'TxtDueDateCuNo
        '
        resources.ApplyResources(Me.TxtDueDateCuNo, "TxtDueDateCuNo")
        Me.TxtDueDateCuNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDueDateCuNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDueDateCuNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtDueDateCuNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDueDateCuNo.Name = "TxtDueDateCuNo"
        '
        'TxtLimiCustomerNo
        '
        resources.ApplyResources(Me.TxtLimiCustomerNo, "TxtLimiCustomerNo")
        Me.TxtLimiCustomerNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtLimiCustomerNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLimiCustomerNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtLimiCustomerNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtLimiCustomerNo.Name = "TxtLimiCustomerNo"
        '
        'TxtExpierDataNo
        '
        resources.ApplyResources(Me.TxtExpierDataNo, "TxtExpierDataNo")
        Me.TxtExpierDataNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtExpierDataNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtExpierDataNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtExpierDataNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtExpierDataNo.Name = "TxtExpierDataNo"
        '
        'TxtItemOrderNo
        '
        resources.ApplyResources(Me.TxtItemOrderNo, "TxtItemOrderNo")
        Me.TxtItemOrderNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtItemOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemOrderNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtItemOrderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtItemOrderNo.Name = "TxtItemOrderNo"
        '
        'TxtTransferNo
        '
        resources.ApplyResources(Me.TxtTransferNo, "TxtTransferNo")
        Me.TxtTransferNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtTransferNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTransferNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtTransferNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTransferNo.Name = "TxtTransferNo"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'TxtBookingInvoice
        '
        resources.ApplyResources(Me.TxtBookingInvoice, "TxtBookingInvoice")
        Me.TxtBookingInvoice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtBookingInvoice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBookingInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtBookingInvoice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtBookingInvoice.Name = "TxtBookingInvoice"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'TxtLimiProviderNo
        '
        resources.ApplyResources(Me.TxtLimiProviderNo, "TxtLimiProviderNo")
        Me.TxtLimiProviderNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtLimiProviderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLimiProviderNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtLimiProviderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtLimiProviderNo.Name = "TxtLimiProviderNo"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Name = "Label7"
        '
        'TxtDueDatePrNo
        '
        resources.ApplyResources(Me.TxtDueDatePrNo, "TxtDueDatePrNo")
        Me.TxtDueDatePrNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDueDatePrNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDueDatePrNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtDueDatePrNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDueDatePrNo.Name = "TxtDueDatePrNo"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Name = "Label8"
        '
        'TxtMinBranch
        '
        resources.ApplyResources(Me.TxtMinBranch, "TxtMinBranch")
        Me.TxtMinBranch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtMinBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMinBranch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtMinBranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtMinBranch.Name = "TxtMinBranch"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Name = "Label9"
        '
        'TxtPaymentDueDate
        '
        resources.ApplyResources(Me.TxtPaymentDueDate, "TxtPaymentDueDate")
        Me.TxtPaymentDueDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPaymentDueDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPaymentDueDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtPaymentDueDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtPaymentDueDate.Name = "TxtPaymentDueDate"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Name = "Label10"
        '
        'FrmArams
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.TxtPaymentDueDate)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtMinBranch)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtDueDatePrNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtLimiProviderNo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtBookingInvoice)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtTransferNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtDueDateCuNo)
        Me.Controls.Add(Me.TxtLimiCustomerNo)
        Me.Controls.Add(Me.TxtExpierDataNo)
        Me.Controls.Add(Me.TxtItemOrderNo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label17)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmArams"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDueDateCuNo As System.Windows.Forms.Label
    Friend WithEvents TxtLimiCustomerNo As System.Windows.Forms.Label
    Friend WithEvents TxtExpierDataNo As System.Windows.Forms.Label
    Friend WithEvents TxtItemOrderNo As System.Windows.Forms.Label
    Friend WithEvents TxtTransferNo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtBookingInvoice As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtLimiProviderNo As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtDueDatePrNo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtMinBranch As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtPaymentDueDate As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
End Namespace
