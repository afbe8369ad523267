<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPOSOk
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPOSOk))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.BtnUndo = New System.Windows.Forms.Button
        Me.BtnPrinter1 = New System.Windows.Forms.Button
        Me.BtnPrinter2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Name = "Panel1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Khaki
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'BtnUndo
        '
        resources.ApplyResources(Me.BtnUndo, "BtnUndo")
        Me.BtnUndo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUndo.ForeColor = System.Drawing.Color.Black
        Me.BtnUndo.Image = My.Resources.Resources.Exit_32x32
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.UseVisualStyleBackColor = False
        '
        'BtnPrinter1
        '
        resources.ApplyResources(Me.BtnPrinter1, "BtnPrinter1")
        Me.BtnPrinter1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPrinter1.ForeColor = System.Drawing.Color.Black
        Me.BtnPrinter1.Image = My.Resources.Resources.print_32x32
        Me.BtnPrinter1.Name = "BtnPrinter1"
        Me.BtnPrinter1.UseVisualStyleBackColor = False
        '
        'BtnPrinter2
        '
        resources.ApplyResources(Me.BtnPrinter2, "BtnPrinter2")
        Me.BtnPrinter2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPrinter2.ForeColor = System.Drawing.Color.Black
        Me.BtnPrinter2.Image = My.Resources.Resources.print_32x32
        Me.BtnPrinter2.Name = "BtnPrinter2"
        Me.BtnPrinter2.UseVisualStyleBackColor = False
        '
        'FrmPOSOk
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.BtnPrinter2)
        Me.Controls.Add(Me.BtnPrinter1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnUndo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPOSOk"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnPrinter1 As System.Windows.Forms.Button
    Friend WithEvents BtnPrinter2 As System.Windows.Forms.Button
End Class
