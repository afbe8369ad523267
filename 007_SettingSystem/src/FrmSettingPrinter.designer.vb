<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSettingPrinter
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSettingPrinter))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.MDCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrintName = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PrintName1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DeleteR = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DUTypePrint = New System.Windows.Forms.DomainUpDown()
        Me.ChDisplayTypeOrder = New System.Windows.Forms.CheckBox()
        Me.ChSales = New System.Windows.Forms.CheckBox()
        Me.ChReturn = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DuCopy = New System.Windows.Forms.DomainUpDown()
        Me.CmbCashier2 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbCashier1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChCut1 = New System.Windows.Forms.CheckBox()
        Me.ChCut2 = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightCyan
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MDCode, Me.MName, Me.PrintName, Me.PrintName1, Me.DeleteR})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Gray
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 28
        '
        'MDCode
        '
        Me.MDCode.DataPropertyName = "MDCode"
        Me.MDCode.Frozen = True
        resources.ApplyResources(Me.MDCode, "MDCode")
        Me.MDCode.Name = "MDCode"
        '
        'MName
        '
        Me.MName.DataPropertyName = "MName"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MName.DefaultCellStyle = DataGridViewCellStyle4
        Me.MName.Frozen = True
        resources.ApplyResources(Me.MName, "MName")
        Me.MName.Name = "MName"
        Me.MName.ReadOnly = True
        Me.MName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PrintName
        '
        Me.PrintName.DataPropertyName = "PrintName"
        Me.PrintName.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.PrintName, "PrintName")
        Me.PrintName.Name = "PrintName"
        Me.PrintName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'PrintName1
        '
        Me.PrintName1.DataPropertyName = "PrintName1"
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Navy
        Me.PrintName1.DefaultCellStyle = DataGridViewCellStyle5
        Me.PrintName1.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.PrintName1, "PrintName1")
        Me.PrintName1.Name = "PrintName1"
        '
        'DeleteR
        '
        Me.DeleteR.DataPropertyName = "DeleteR"
        resources.ApplyResources(Me.DeleteR, "DeleteR")
        Me.DeleteR.Image = My.Resources.Resources.error_32x32
        Me.DeleteR.Name = "DeleteR"
        Me.DeleteR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DeleteR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.DUTypePrint)
        Me.TabPage2.Controls.Add(Me.ChDisplayTypeOrder)
        Me.TabPage2.Controls.Add(Me.ChSales)
        Me.TabPage2.Controls.Add(Me.ChReturn)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.DuCopy)
        Me.TabPage2.Controls.Add(Me.CmbCashier2)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.CmbCashier1)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.ChCut1)
        Me.TabPage2.Controls.Add(Me.ChCut2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'DUTypePrint
        '
        resources.ApplyResources(Me.DUTypePrint, "DUTypePrint")
        Me.DUTypePrint.Items.Add(resources.GetString("DUTypePrint.Items"))
        Me.DUTypePrint.Items.Add(resources.GetString("DUTypePrint.Items1"))
        Me.DUTypePrint.Items.Add(resources.GetString("DUTypePrint.Items2"))
        Me.DUTypePrint.Items.Add(resources.GetString("DUTypePrint.Items3"))
        Me.DUTypePrint.Name = "DUTypePrint"
        Me.DUTypePrint.ReadOnly = True
        '
        'ChDisplayTypeOrder
        '
        resources.ApplyResources(Me.ChDisplayTypeOrder, "ChDisplayTypeOrder")
        Me.ChDisplayTypeOrder.BackColor = System.Drawing.Color.Transparent
        Me.ChDisplayTypeOrder.ForeColor = System.Drawing.Color.Navy
        Me.ChDisplayTypeOrder.Name = "ChDisplayTypeOrder"
        Me.ChDisplayTypeOrder.UseVisualStyleBackColor = False
        '
        'ChSales
        '
        resources.ApplyResources(Me.ChSales, "ChSales")
        Me.ChSales.BackColor = System.Drawing.Color.Transparent
        Me.ChSales.ForeColor = System.Drawing.Color.Navy
        Me.ChSales.Name = "ChSales"
        Me.ChSales.UseVisualStyleBackColor = False
        '
        'ChReturn
        '
        resources.ApplyResources(Me.ChReturn, "ChReturn")
        Me.ChReturn.BackColor = System.Drawing.Color.Transparent
        Me.ChReturn.ForeColor = System.Drawing.Color.Maroon
        Me.ChReturn.Name = "ChReturn"
        Me.ChReturn.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'DuCopy
        '
        resources.ApplyResources(Me.DuCopy, "DuCopy")
        Me.DuCopy.Items.Add(resources.GetString("DuCopy.Items"))
        Me.DuCopy.Items.Add(resources.GetString("DuCopy.Items1"))
        Me.DuCopy.Items.Add(resources.GetString("DuCopy.Items2"))
        Me.DuCopy.Name = "DuCopy"
        Me.DuCopy.ReadOnly = True
        '
        'CmbCashier2
        '
        Me.CmbCashier2.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCashier2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbCashier2, "CmbCashier2")
        Me.CmbCashier2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbCashier2.FormattingEnabled = True
        Me.CmbCashier2.Name = "CmbCashier2"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'CmbCashier1
        '
        Me.CmbCashier1.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCashier1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbCashier1, "CmbCashier1")
        Me.CmbCashier1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbCashier1.FormattingEnabled = True
        Me.CmbCashier1.Name = "CmbCashier1"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'ChCut1
        '
        resources.ApplyResources(Me.ChCut1, "ChCut1")
        Me.ChCut1.BackColor = System.Drawing.Color.Transparent
        Me.ChCut1.ForeColor = System.Drawing.Color.Navy
        Me.ChCut1.Name = "ChCut1"
        Me.ChCut1.UseVisualStyleBackColor = False
        '
        'ChCut2
        '
        resources.ApplyResources(Me.ChCut2, "ChCut2")
        Me.ChCut2.BackColor = System.Drawing.Color.Transparent
        Me.ChCut2.ForeColor = System.Drawing.Color.Maroon
        Me.ChCut2.Name = "ChCut2"
        Me.ChCut2.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Glyphish-Glyphish-20-gear-2.ico")
        Me.ImageList1.Images.SetKeyName(1, "Printer.ico")
        '
        'FrmSettingPrinter
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSettingPrinter"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ChCut1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChCut2 As System.Windows.Forms.CheckBox
    Friend WithEvents CmbCashier1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbCashier2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DuCopy As System.Windows.Forms.DomainUpDown
    Friend WithEvents ChReturn As System.Windows.Forms.CheckBox
    Friend WithEvents ChSales As System.Windows.Forms.CheckBox
    Friend WithEvents ChDisplayTypeOrder As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DUTypePrint As System.Windows.Forms.DomainUpDown
    Friend WithEvents MDCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrintName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents PrintName1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DeleteR As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
