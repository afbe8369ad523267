Partial Public Class FrmProductionExpenses
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim HeaderStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.LblBrCode = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTInvoice = New Classes.NullableDateTimePicker2()
        Me.TxtTime = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbTypeInvoice = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.DTFrom = New Classes.NullableDateTimePicker1()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTTo = New Classes.NullableDateTimePicker1()
        Me.BtnAddCostPrice = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtNote = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DGVINVOICEE = New System.Windows.Forms.DataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DGVINVOICM = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DGVINVOICEC = New System.Windows.Forms.DataGridView()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnFirst = New System.Windows.Forms.Button()
        Me.BtnPrevious = New System.Windows.Forms.Button()
        Me.RECORDSLABEL = New System.Windows.Forms.Label()
        Me.BtnNext = New System.Windows.Forms.Button()
        Me.BtnLast = New System.Windows.Forms.Button()
        Me.LisNo = New System.Windows.Forms.ListBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TxtCustomerBalance = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel12 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsMaxCreditCustomers = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TsPeriodCustomer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel19 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.SE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostPercent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CostAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DelE = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceCodeR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceIDR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateGrR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalInvR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscountInvR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NetInvR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BonusPercentR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProvInvNoR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Warehouse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WarehouseID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Price = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityFull = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TotalDetails = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiscountDetails = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NetDetails = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BonusPercent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGVINVOICEE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVINVOICM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVINVOICEC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'HeaderStyle, CellStyle
        '
        HeaderStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        HeaderStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        HeaderStyle.ForeColor = System.Drawing.Color.White
        HeaderStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        CellStyle.BackColor = System.Drawing.SystemColors.Window
        CellStyle.Font = New System.Drawing.Font("Tahoma", 9.0!)
        CellStyle.ForeColor = System.Drawing.Color.Navy
        CellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(800, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 23)
        Me.Label11.Text = "رقم المستند"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtInvoiceNo
        '
        Me.TxtInvoiceNo.BackColor = System.Drawing.Color.White
        Me.TxtInvoiceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvoiceNo.ForeColor = System.Drawing.Color.Maroon
        Me.TxtInvoiceNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtInvoiceNo.Location = New System.Drawing.Point(690, 12)
        Me.TxtInvoiceNo.Name = "TxtInvoiceNo"
        Me.TxtInvoiceNo.Size = New System.Drawing.Size(105, 23)
        Me.TxtInvoiceNo.TabIndex = 0
        '
        'LblBrCode
        '
        Me.LblBrCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBrCode.ForeColor = System.Drawing.Color.Maroon
        Me.LblBrCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblBrCode.Location = New System.Drawing.Point(636, 12)
        Me.LblBrCode.Name = "LblBrCode"
        Me.LblBrCode.Size = New System.Drawing.Size(50, 23)
        Me.LblBrCode.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(545, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 23)
        Me.Label5.Text = "التاريخ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTInvoice
        '
        Me.DTInvoice.Location = New System.Drawing.Point(430, 12)
        Me.DTInvoice.Name = "DTInvoice"
        Me.DTInvoice.Size = New System.Drawing.Size(110, 23)
        Me.DTInvoice.TabIndex = 2
        '
        'TxtTime
        '
        Me.TxtTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtTime.Location = New System.Drawing.Point(370, 12)
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.Size = New System.Drawing.Size(55, 23)
        Me.TxtTime.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(265, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 23)
        Me.Label2.Text = "طريقة التوزيع"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbTypeInvoice
        '
        Me.CmbTypeInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTypeInvoice.FormattingEnabled = True
        Me.CmbTypeInvoice.Items.AddRange(New Object() {"= اختر طريقة التوزيع =", "حسب وقت الإنتاج", "حسب إجمالي التكلفة"})
        Me.CmbTypeInvoice.Location = New System.Drawing.Point(12, 12)
        Me.CmbTypeInvoice.Name = "CmbTypeInvoice"
        Me.CmbTypeInvoice.Size = New System.Drawing.Size(248, 23)
        Me.CmbTypeInvoice.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(800, 44)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 23)
        Me.Label20.Text = "من تاريخ"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTFrom
        '
        Me.DTFrom.Location = New System.Drawing.Point(685, 44)
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Size = New System.Drawing.Size(110, 23)
        Me.DTFrom.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(545, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 23)
        Me.Label1.Text = "إلى تاريخ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTTo
        '
        Me.DTTo.Location = New System.Drawing.Point(430, 44)
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Size = New System.Drawing.Size(110, 23)
        Me.DTTo.TabIndex = 6
        '
        'BtnAddCostPrice
        '
        Me.BtnAddCostPrice.Image = Global.PointOfSales.My.Resources.Resources.refresh_icon
        Me.BtnAddCostPrice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddCostPrice.Text = "احتساب"
        Me.BtnAddCostPrice.UseVisualStyleBackColor = True
        Me.BtnAddCostPrice.Location = New System.Drawing.Point(330, 41)
        Me.BtnAddCostPrice.Name = "BtnAddCostPrice"
        Me.BtnAddCostPrice.Size = New System.Drawing.Size(95, 29)
        Me.BtnAddCostPrice.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.BtnAddCostPrice, "احتساب المصروفات وتوزيعها")
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(800, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 23)
        Me.Label4.Text = "ملاحظات"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtNote
        '
        Me.TxtNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNote.Location = New System.Drawing.Point(12, 76)
        Me.TxtNote.Name = "TxtNote"
        Me.TxtNote.Size = New System.Drawing.Size(783, 23)
        Me.TxtNote.TabIndex = 8
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Location = New System.Drawing.Point(12, 108)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(876, 390)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel2)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Text = "بنود المصروفات"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DGVINVOICM)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Text = "أوامر الإنتاج"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DGVINVOICEC)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Text = "أصناف الأوامر"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DGVINVOICEE)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        '
        'DGVINVOICEE
        '
        Me.DGVINVOICEE.AllowUserToAddRows = False
        Me.DGVINVOICEE.AllowUserToDeleteRows = False
        Me.DGVINVOICEE.AllowUserToResizeRows = False
        Me.DGVINVOICEE.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICEE.ColumnHeadersDefaultCellStyle = HeaderStyle
        Me.DGVINVOICEE.ColumnHeadersHeight = 30
        Me.DGVINVOICEE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICEE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SE, Me.CostNo, Me.AccID, Me.CostName, Me.CostPercent, Me.CostAmount, Me.Notes, Me.DelE})
        Me.DGVINVOICEE.DefaultCellStyle = CellStyle
        Me.DGVINVOICEE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVINVOICEE.EnableHeadersVisualStyles = False
        Me.DGVINVOICEE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICEE.Name = "DGVINVOICEE"
        Me.DGVINVOICEE.RowHeadersVisible = False
        Me.DGVINVOICEE.RowTemplate.Height = 26
        Me.DGVINVOICEE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVINVOICEE.TabIndex = 10
        '
        'SE
        '
        Me.SE.HeaderText = "م"
        Me.SE.Name = "SE"
        Me.SE.ReadOnly = True
        Me.SE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SE.Width = 40
        '
        'CostNo
        '
        Me.CostNo.DataPropertyName = "CostNo"
        Me.CostNo.HeaderText = ""
        Me.CostNo.Name = "CostNo"
        Me.CostNo.ReadOnly = True
        Me.CostNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CostNo.Visible = False
        '
        'AccID
        '
        Me.AccID.DataPropertyName = "AccID"
        Me.AccID.HeaderText = ""
        Me.AccID.Name = "AccID"
        Me.AccID.ReadOnly = True
        Me.AccID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AccID.Visible = False
        '
        'CostName
        '
        Me.CostName.DataPropertyName = "CostName"
        Me.CostName.HeaderText = "بند المصروف"
        Me.CostName.Name = "CostName"
        Me.CostName.ReadOnly = True
        Me.CostName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CostName.Width = 300
        '
        'CostPercent
        '
        Me.CostPercent.DataPropertyName = "CostPercent"
        Me.CostPercent.HeaderText = "النسبة"
        Me.CostPercent.Name = "CostPercent"
        Me.CostPercent.ReadOnly = True
        Me.CostPercent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CostPercent.Width = 80
        '
        'CostAmount
        '
        Me.CostAmount.DataPropertyName = "CostAmount"
        Me.CostAmount.HeaderText = "المبلغ"
        Me.CostAmount.Name = "CostAmount"
        Me.CostAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CostAmount.Width = 110
        '
        'Notes
        '
        Me.Notes.DataPropertyName = "Notes"
        Me.Notes.HeaderText = "ملاحظات"
        Me.Notes.Name = "Notes"
        Me.Notes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Notes.Width = 240
        '
        'DelE
        '
        Me.DelE.Image = Global.PointOfSales.My.Resources.Resources.error_32x32
        Me.DelE.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DelE.HeaderText = "حذف"
        Me.DelE.Name = "DelE"
        Me.DelE.ReadOnly = True
        Me.DelE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DelE.Width = 45
        '
        'DGVINVOICM
        '
        Me.DGVINVOICM.AllowUserToAddRows = False
        Me.DGVINVOICM.AllowUserToDeleteRows = False
        Me.DGVINVOICM.AllowUserToResizeRows = False
        Me.DGVINVOICM.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICM.ColumnHeadersDefaultCellStyle = HeaderStyle
        Me.DGVINVOICM.ColumnHeadersHeight = 30
        Me.DGVINVOICM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.InvoiceCodeR, Me.InvoiceIDR, Me.DateGrR, Me.TotalInvR, Me.DiscountInvR, Me.NetInvR, Me.BonusPercentR, Me.ProvInvNoR})
        Me.DGVINVOICM.DefaultCellStyle = CellStyle
        Me.DGVINVOICM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVINVOICM.EnableHeadersVisualStyles = False
        Me.DGVINVOICM.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICM.Name = "DGVINVOICM"
        Me.DGVINVOICM.ReadOnly = True
        Me.DGVINVOICM.RowHeadersVisible = False
        Me.DGVINVOICM.RowTemplate.Height = 26
        Me.DGVINVOICM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVINVOICM.TabIndex = 11
        '
        'Sr
        '
        Me.Sr.HeaderText = "م"
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = True
        Me.Sr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Sr.Width = 40
        '
        'InvoiceCodeR
        '
        Me.InvoiceCodeR.DataPropertyName = "InvoiceCodeR"
        Me.InvoiceCodeR.HeaderText = ""
        Me.InvoiceCodeR.Name = "InvoiceCodeR"
        Me.InvoiceCodeR.ReadOnly = True
        Me.InvoiceCodeR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.InvoiceCodeR.Visible = False
        '
        'InvoiceIDR
        '
        Me.InvoiceIDR.DataPropertyName = "InvoiceIDR"
        Me.InvoiceIDR.HeaderText = "رقم الأمر"
        Me.InvoiceIDR.Name = "InvoiceIDR"
        Me.InvoiceIDR.ReadOnly = True
        Me.InvoiceIDR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.InvoiceIDR.Width = 90
        '
        'DateGrR
        '
        Me.DateGrR.DataPropertyName = "DateGrR"
        Me.DateGrR.HeaderText = "التاريخ"
        Me.DateGrR.Name = "DateGrR"
        Me.DateGrR.ReadOnly = True
        Me.DateGrR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DateGrR.Width = 100
        '
        'TotalInvR
        '
        Me.TotalInvR.DataPropertyName = "TotalInvR"
        Me.TotalInvR.HeaderText = "إجمالي التكلفة"
        Me.TotalInvR.Name = "TotalInvR"
        Me.TotalInvR.ReadOnly = True
        Me.TotalInvR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TotalInvR.Width = 120
        '
        'DiscountInvR
        '
        Me.DiscountInvR.DataPropertyName = "DiscountInvR"
        Me.DiscountInvR.HeaderText = "المصروفات"
        Me.DiscountInvR.Name = "DiscountInvR"
        Me.DiscountInvR.ReadOnly = True
        Me.DiscountInvR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DiscountInvR.Width = 110
        '
        'NetInvR
        '
        Me.NetInvR.DataPropertyName = "NetInvR"
        Me.NetInvR.HeaderText = "الصافي"
        Me.NetInvR.Name = "NetInvR"
        Me.NetInvR.ReadOnly = True
        Me.NetInvR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NetInvR.Width = 120
        '
        'BonusPercentR
        '
        Me.BonusPercentR.DataPropertyName = "BonusPercentR"
        Me.BonusPercentR.HeaderText = "وقت الإنتاج"
        Me.BonusPercentR.Name = "BonusPercentR"
        Me.BonusPercentR.ReadOnly = True
        Me.BonusPercentR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BonusPercentR.Width = 100
        '
        'ProvInvNoR
        '
        Me.ProvInvNoR.DataPropertyName = "ProvInvNoR"
        Me.ProvInvNoR.HeaderText = "رقم التشغيلة"
        Me.ProvInvNoR.Name = "ProvInvNoR"
        Me.ProvInvNoR.ReadOnly = True
        Me.ProvInvNoR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ProvInvNoR.Width = 120
        '
        'DGVINVOICEC
        '
        Me.DGVINVOICEC.AllowUserToAddRows = False
        Me.DGVINVOICEC.AllowUserToDeleteRows = False
        Me.DGVINVOICEC.AllowUserToResizeRows = False
        Me.DGVINVOICEC.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICEC.ColumnHeadersDefaultCellStyle = HeaderStyle
        Me.DGVINVOICEC.ColumnHeadersHeight = 30
        Me.DGVINVOICEC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICEC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SC, Me.ID, Me.InvoiceCode, Me.InvoiceID, Me.ItemID, Me.ItemName, Me.Unit, Me.Warehouse, Me.UnitID, Me.WarehouseID, Me.Price, Me.Quantity, Me.QuantityFull, Me.TotalDetails, Me.DiscountDetails, Me.NetDetails, Me.ProductItem, Me.BonusPercent})
        Me.DGVINVOICEC.DefaultCellStyle = CellStyle
        Me.DGVINVOICEC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVINVOICEC.EnableHeadersVisualStyles = False
        Me.DGVINVOICEC.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICEC.Name = "DGVINVOICEC"
        Me.DGVINVOICEC.ReadOnly = True
        Me.DGVINVOICEC.RowHeadersVisible = False
        Me.DGVINVOICEC.RowTemplate.Height = 26
        Me.DGVINVOICEC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVINVOICEC.TabIndex = 12
        '
        'SC
        '
        Me.SC.HeaderText = "م"
        Me.SC.Name = "SC"
        Me.SC.ReadOnly = True
        Me.SC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SC.Width = 40
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = ""
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID.Visible = False
        '
        'InvoiceCode
        '
        Me.InvoiceCode.DataPropertyName = "InvoiceCode"
        Me.InvoiceCode.HeaderText = ""
        Me.InvoiceCode.Name = "InvoiceCode"
        Me.InvoiceCode.ReadOnly = True
        Me.InvoiceCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.InvoiceCode.Visible = False
        '
        'InvoiceID
        '
        Me.InvoiceID.DataPropertyName = "InvoiceID"
        Me.InvoiceID.HeaderText = "رقم الأمر"
        Me.InvoiceID.Name = "InvoiceID"
        Me.InvoiceID.ReadOnly = True
        Me.InvoiceID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.InvoiceID.Width = 80
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        Me.ItemID.HeaderText = "رقم الصنف"
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ItemID.Width = 90
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        Me.ItemName.HeaderText = "اسم الصنف"
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ItemName.Width = 200
        '
        'Unit
        '
        Me.Unit.DataPropertyName = "Unit"
        Me.Unit.HeaderText = "الوحدة"
        Me.Unit.Name = "Unit"
        Me.Unit.ReadOnly = True
        Me.Unit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Unit.Width = 70
        '
        'Warehouse
        '
        Me.Warehouse.DataPropertyName = "Warehouse"
        Me.Warehouse.HeaderText = ""
        Me.Warehouse.Name = "Warehouse"
        Me.Warehouse.ReadOnly = True
        Me.Warehouse.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Warehouse.Visible = False
        '
        'UnitID
        '
        Me.UnitID.DataPropertyName = "UnitID"
        Me.UnitID.HeaderText = ""
        Me.UnitID.Name = "UnitID"
        Me.UnitID.ReadOnly = True
        Me.UnitID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UnitID.Visible = False
        '
        'WarehouseID
        '
        Me.WarehouseID.DataPropertyName = "WarehouseID"
        Me.WarehouseID.HeaderText = ""
        Me.WarehouseID.Name = "WarehouseID"
        Me.WarehouseID.ReadOnly = True
        Me.WarehouseID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.WarehouseID.Visible = False
        '
        'Price
        '
        Me.Price.DataPropertyName = "Price"
        Me.Price.HeaderText = "السعر"
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        Me.Price.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Price.Width = 80
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        Me.Quantity.HeaderText = "الكمية"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Quantity.Width = 70
        '
        'QuantityFull
        '
        Me.QuantityFull.DataPropertyName = "QuantityFull"
        Me.QuantityFull.HeaderText = ""
        Me.QuantityFull.Name = "QuantityFull"
        Me.QuantityFull.ReadOnly = True
        Me.QuantityFull.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.QuantityFull.Visible = False
        '
        'TotalDetails
        '
        Me.TotalDetails.DataPropertyName = "TotalDetails"
        Me.TotalDetails.HeaderText = "الإجمالي"
        Me.TotalDetails.Name = "TotalDetails"
        Me.TotalDetails.ReadOnly = True
        Me.TotalDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TotalDetails.Width = 90
        '
        'DiscountDetails
        '
        Me.DiscountDetails.DataPropertyName = "DiscountDetails"
        Me.DiscountDetails.HeaderText = "المصروفات"
        Me.DiscountDetails.Name = "DiscountDetails"
        Me.DiscountDetails.ReadOnly = True
        Me.DiscountDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DiscountDetails.Width = 90
        '
        'NetDetails
        '
        Me.NetDetails.DataPropertyName = "NetDetails"
        Me.NetDetails.HeaderText = "الصافي"
        Me.NetDetails.Name = "NetDetails"
        Me.NetDetails.ReadOnly = True
        Me.NetDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NetDetails.Width = 90
        '
        'ProductItem
        '
        Me.ProductItem.DataPropertyName = "ProductItem"
        Me.ProductItem.HeaderText = ""
        Me.ProductItem.Name = "ProductItem"
        Me.ProductItem.ReadOnly = True
        Me.ProductItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ProductItem.Visible = False
        '
        'BonusPercent
        '
        Me.BonusPercent.DataPropertyName = "BonusPercent"
        Me.BonusPercent.HeaderText = ""
        Me.BonusPercent.Name = "BonusPercent"
        Me.BonusPercent.ReadOnly = True
        Me.BonusPercent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BonusPercent.Visible = False
        '
        'BtnNew
        '
        Me.BtnNew.Image = Global.PointOfSales.My.Resources.Resources.add_32x32
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnNew.Text = "جديد F2"
        Me.BtnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.BtnNew.Location = New System.Drawing.Point(816, 506)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(72, 60)
        Me.BtnNew.TabIndex = 13
        '
        'BtnEdit
        '
        Me.BtnEdit.Image = Global.PointOfSales.My.Resources.Resources.edit_32x32
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnEdit.Text = "تعديل F3"
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnEdit.UseVisualStyleBackColor = True
        Me.BtnEdit.Location = New System.Drawing.Point(742, 506)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(72, 60)
        Me.BtnEdit.TabIndex = 14
        '
        'BtnSave
        '
        Me.BtnSave.Image = Global.PointOfSales.My.Resources.Resources.save_32x32
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSave.Text = "حفظ F5"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Location = New System.Drawing.Point(668, 506)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(72, 60)
        Me.BtnSave.TabIndex = 15
        '
        'BtnUndo
        '
        Me.BtnUndo.Image = Global.PointOfSales.My.Resources.Resources.undo_32x32
        Me.BtnUndo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnUndo.Text = "تراجع F6"
        Me.BtnUndo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnUndo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnUndo.UseVisualStyleBackColor = True
        Me.BtnUndo.Location = New System.Drawing.Point(594, 506)
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.Size = New System.Drawing.Size(72, 60)
        Me.BtnUndo.TabIndex = 16
        '
        'BtnDelete
        '
        Me.BtnDelete.Image = Global.PointOfSales.My.Resources.Resources.delete_32x32
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnDelete.Text = "حذف F8"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnDelete.UseVisualStyleBackColor = True
        Me.BtnDelete.Location = New System.Drawing.Point(520, 506)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(72, 60)
        Me.BtnDelete.TabIndex = 17
        '
        'BtnPrint
        '
        Me.BtnPrint.Image = Global.PointOfSales.My.Resources.Resources.print_32x32
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnPrint.Text = "طباعة F4"
        Me.BtnPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnPrint.UseVisualStyleBackColor = True
        Me.BtnPrint.Location = New System.Drawing.Point(446, 506)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(72, 60)
        Me.BtnPrint.TabIndex = 18
        '
        'BtnFind
        '
        Me.BtnFind.Image = Global.PointOfSales.My.Resources.Resources.lens_32x32
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnFind.Text = "بحث F7"
        Me.BtnFind.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnFind.UseVisualStyleBackColor = True
        Me.BtnFind.Location = New System.Drawing.Point(372, 506)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(72, 60)
        Me.BtnFind.TabIndex = 19
        '
        'BtnExit
        '
        Me.BtnExit.Image = Global.PointOfSales.My.Resources.Resources.Exit_32x32
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Location = New System.Drawing.Point(298, 506)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(72, 60)
        Me.BtnExit.TabIndex = 20
        '
        'BtnFirst
        '
        Me.BtnFirst.ForeColor = System.Drawing.Color.Navy
        Me.BtnFirst.Text = "الأول"
        Me.BtnFirst.UseVisualStyleBackColor = True
        Me.BtnFirst.Location = New System.Drawing.Point(250, 520)
        Me.BtnFirst.Name = "BtnFirst"
        Me.BtnFirst.Size = New System.Drawing.Size(46, 30)
        Me.BtnFirst.TabIndex = 21
        '
        'BtnPrevious
        '
        Me.BtnPrevious.ForeColor = System.Drawing.Color.Navy
        Me.BtnPrevious.Text = "السابق"
        Me.BtnPrevious.UseVisualStyleBackColor = True
        Me.BtnPrevious.Location = New System.Drawing.Point(202, 520)
        Me.BtnPrevious.Name = "BtnPrevious"
        Me.BtnPrevious.Size = New System.Drawing.Size(46, 30)
        Me.BtnPrevious.TabIndex = 22
        '
        'BtnNext
        '
        Me.BtnNext.ForeColor = System.Drawing.Color.Navy
        Me.BtnNext.Text = "التالي"
        Me.BtnNext.UseVisualStyleBackColor = True
        Me.BtnNext.Location = New System.Drawing.Point(60, 520)
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.Size = New System.Drawing.Size(46, 30)
        Me.BtnNext.TabIndex = 23
        '
        'BtnLast
        '
        Me.BtnLast.ForeColor = System.Drawing.Color.Navy
        Me.BtnLast.Text = "الأخير"
        Me.BtnLast.UseVisualStyleBackColor = True
        Me.BtnLast.Location = New System.Drawing.Point(12, 520)
        Me.BtnLast.Name = "BtnLast"
        Me.BtnLast.Size = New System.Drawing.Size(46, 30)
        Me.BtnLast.TabIndex = 24
        '
        'RECORDSLABEL
        '
        Me.RECORDSLABEL.BackColor = System.Drawing.Color.White
        Me.RECORDSLABEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RECORDSLABEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RECORDSLABEL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RECORDSLABEL.Location = New System.Drawing.Point(108, 520)
        Me.RECORDSLABEL.Name = "RECORDSLABEL"
        Me.RECORDSLABEL.Size = New System.Drawing.Size(92, 30)
        Me.RECORDSLABEL.TabIndex = 25
        '
        'LisNo
        '
        Me.LisNo.FormattingEnabled = True
        Me.LisNo.Visible = False
        Me.LisNo.Location = New System.Drawing.Point(12, 108)
        Me.LisNo.Name = "LisNo"
        Me.LisNo.Size = New System.Drawing.Size(100, 40)
        Me.LisNo.TabIndex = 26
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel8, Me.TxtCustomerBalance, Me.ToolStripStatusLabel12, Me.TsMaxCreditCustomers, Me.ToolStripStatusLabel10, Me.TsPeriodCustomer, Me.ToolStripStatusLabel19})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Text = "F2 جديد   F3 تعديل   F5 حفظ   F6 تراجع   F8 حذف   F4 طباعة   F7 بحث"
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Text = "الرصيد :"
        Me.TxtCustomerBalance.Name = "TxtCustomerBalance"
        Me.TxtCustomerBalance.Text = "0"
        Me.ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        Me.ToolStripStatusLabel12.Text = "الحد :"
        Me.TsMaxCreditCustomers.Name = "TsMaxCreditCustomers"
        Me.TsMaxCreditCustomers.Text = "0"
        Me.ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        Me.ToolStripStatusLabel10.Text = "المدة :"
        Me.TsPeriodCustomer.Name = "TsPeriodCustomer"
        Me.TsPeriodCustomer.Text = "0"
        Me.ToolStripStatusLabel19.Name = "ToolStripStatusLabel19"
        Me.ToolStripStatusLabel19.Text = ""
        Me.ToolStripStatusLabel2.Spring = True
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'FrmProductionExpenses
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(900, 598)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.LisNo)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtInvoiceNo)
        Me.Controls.Add(Me.LblBrCode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DTInvoice)
        Me.Controls.Add(Me.TxtTime)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbTypeInvoice)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.DTFrom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTTo)
        Me.Controls.Add(Me.BtnAddCostPrice)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtNote)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnFind)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnFirst)
        Me.Controls.Add(Me.BtnPrevious)
        Me.Controls.Add(Me.RECORDSLABEL)
        Me.Controls.Add(Me.BtnNext)
        Me.Controls.Add(Me.BtnLast)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmProductionExpenses"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "توزيع مصروفات الإنتاج"
        CType(Me.DGVINVOICEE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVINVOICM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVINVOICEC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
