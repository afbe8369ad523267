Partial Class FrmSalesInvoicesReturnPos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSalesInvoicesReturnPos))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TxtInvoiceNo = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtNet = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmbItemName = New System.Windows.Forms.ComboBox
        Me.CmbItemNo = New System.Windows.Forms.ComboBox
        Me.PanelItem = New System.Windows.Forms.Panel
        Me.PanelGroup = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtTotals = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtDiscountAmount = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtOrderNo = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.CmbUnitName = New System.Windows.Forms.ComboBox
        Me.CmbWarehoseName = New System.Windows.Forms.ComboBox
        Me.TxtPrice = New System.Windows.Forms.TextBox
        Me.TxtQty = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtNetItems = New System.Windows.Forms.TextBox
        Me.TxtDiscountItems = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtQtyFill = New System.Windows.Forms.Label
        Me.TxtIDDe = New System.Windows.Forms.TextBox
        Me.TxtID = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.SR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitIDU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNameU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyActual = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitPriceAverage = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyActual1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AddU = New System.Windows.Forms.DataGridViewImageColumn
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InvoiceCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmbItemNameD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmbUnitD = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CmbWare = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.UnitID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WarehouseID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Min = New System.Windows.Forms.DataGridViewImageColumn
        Me.QuantityBouns = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityFull = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Price = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiscountDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NetDetails = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Delete = New System.Windows.Forms.DataGridViewImageColumn
        Me.NotesItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProductItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OfferItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerItem = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemSpID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitSpID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantitySpFull = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmployeeID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComisEmp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BatchNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.St = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SGroNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BtnBrowse = New System.Windows.Forms.Button
        Me.TxtTaxPerItem = New System.Windows.Forms.TextBox
        Me.LblPerTax = New System.Windows.Forms.Label
        Me.TxtTaxItem = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtTaxTotal = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.C9 = New System.Windows.Forms.Button
        Me.C0 = New System.Windows.Forms.Button
        Me.CC = New System.Windows.Forms.Button
        Me.C1 = New System.Windows.Forms.Button
        Me.C2 = New System.Windows.Forms.Button
        Me.C3 = New System.Windows.Forms.Button
        Me.C4 = New System.Windows.Forms.Button
        Me.C5 = New System.Windows.Forms.Button
        Me.C6 = New System.Windows.Forms.Button
        Me.C7 = New System.Windows.Forms.Button
        Me.C8 = New System.Windows.Forms.Button
        Me.TxtQtyNo = New System.Windows.Forms.TextBox
        Me.BtnBrowseOrder = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ItemIDJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitIDJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WarehouseIDJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityBounsJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QuantityFullJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalDetailsJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiscountDetailsJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxDetailsJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NetDetailsJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostPricej = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProductItemJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerItemJ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TxtDiscountPer = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtReturnNo = New System.Windows.Forms.TextBox
        Me.BtnIUp = New System.Windows.Forms.Button
        Me.BtnIDown = New System.Windows.Forms.Button
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn
        Me.LblInfor = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtInvoiceNo
        '
        resources.ApplyResources(Me.TxtInvoiceNo, "TxtInvoiceNo")
        Me.TxtInvoiceNo.BackColor = System.Drawing.Color.White
        Me.TxtInvoiceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvoiceNo.ForeColor = System.Drawing.Color.Navy
        Me.TxtInvoiceNo.Name = "TxtInvoiceNo"
        Me.TxtInvoiceNo.ReadOnly = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'TxtNet
        '
        resources.ApplyResources(Me.TxtNet, "TxtNet")
        Me.TxtNet.BackColor = System.Drawing.Color.White
        Me.TxtNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNet.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtNet.ForeColor = System.Drawing.Color.Black
        Me.TxtNet.Name = "TxtNet"
        Me.TxtNet.ReadOnly = True
        '
        'CmbItemName
        '
        Me.CmbItemName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbItemName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemName.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CmbItemName, "CmbItemName")
        Me.CmbItemName.FormattingEnabled = True
        Me.CmbItemName.Name = "CmbItemName"
        Me.ToolTip1.SetToolTip(Me.CmbItemName, resources.GetString("CmbItemName.ToolTip"))
        '
        'CmbItemNo
        '
        Me.CmbItemNo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbItemNo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItemNo.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.CmbItemNo, "CmbItemNo")
        Me.CmbItemNo.FormattingEnabled = True
        Me.CmbItemNo.Name = "CmbItemNo"
        Me.ToolTip1.SetToolTip(Me.CmbItemNo, resources.GetString("CmbItemNo.ToolTip"))
        '
        'PanelItem
        '
        resources.ApplyResources(Me.PanelItem, "PanelItem")
        Me.PanelItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelItem.Name = "PanelItem"
        '
        'PanelGroup
        '
        resources.ApplyResources(Me.PanelGroup, "PanelGroup")
        Me.PanelGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelGroup.Name = "PanelGroup"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'TxtTotals
        '
        resources.ApplyResources(Me.TxtTotals, "TxtTotals")
        Me.TxtTotals.BackColor = System.Drawing.Color.White
        Me.TxtTotals.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotals.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtTotals.ForeColor = System.Drawing.Color.Black
        Me.TxtTotals.Name = "TxtTotals"
        Me.TxtTotals.ReadOnly = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        '
        'TxtDiscountAmount
        '
        resources.ApplyResources(Me.TxtDiscountAmount, "TxtDiscountAmount")
        Me.TxtDiscountAmount.BackColor = System.Drawing.Color.White
        Me.TxtDiscountAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscountAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtDiscountAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDiscountAmount.Name = "TxtDiscountAmount"
        Me.TxtDiscountAmount.ReadOnly = True
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Name = "Panel4"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'TxtOrderNo
        '
        resources.ApplyResources(Me.TxtOrderNo, "TxtOrderNo")
        Me.TxtOrderNo.BackColor = System.Drawing.SystemColors.Info
        Me.TxtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOrderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOrderNo.Name = "TxtOrderNo"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Name = "Label12"
        '
        'CmbUnitName
        '
        Me.CmbUnitName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbUnitName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbUnitName, "CmbUnitName")
        Me.CmbUnitName.ForeColor = System.Drawing.Color.Maroon
        Me.CmbUnitName.FormattingEnabled = True
        Me.CmbUnitName.Name = "CmbUnitName"
        '
        'CmbWarehoseName
        '
        Me.CmbWarehoseName.BackColor = System.Drawing.Color.White
        Me.CmbWarehoseName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbWarehoseName, "CmbWarehoseName")
        Me.CmbWarehoseName.ForeColor = System.Drawing.Color.Navy
        Me.CmbWarehoseName.FormattingEnabled = True
        Me.CmbWarehoseName.Name = "CmbWarehoseName"
        '
        'TxtPrice
        '
        Me.TxtPrice.BackColor = System.Drawing.Color.White
        Me.TxtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtPrice, "TxtPrice")
        Me.TxtPrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtPrice.Name = "TxtPrice"
        '
        'TxtQty
        '
        Me.TxtQty.BackColor = System.Drawing.Color.White
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtQty, "TxtQty")
        Me.TxtQty.ForeColor = System.Drawing.Color.Black
        Me.TxtQty.Name = "TxtQty"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Name = "Label33"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Name = "Label32"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Name = "Label29"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Name = "Label18"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Name = "Label13"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Name = "Label19"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Name = "Label10"
        '
        'TxtNetItems
        '
        Me.TxtNetItems.BackColor = System.Drawing.Color.White
        Me.TxtNetItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtNetItems, "TxtNetItems")
        Me.TxtNetItems.ForeColor = System.Drawing.Color.Navy
        Me.TxtNetItems.Name = "TxtNetItems"
        Me.TxtNetItems.ReadOnly = True
        '
        'TxtDiscountItems
        '
        Me.TxtDiscountItems.BackColor = System.Drawing.Color.White
        Me.TxtDiscountItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtDiscountItems, "TxtDiscountItems")
        Me.TxtDiscountItems.ForeColor = System.Drawing.Color.Maroon
        Me.TxtDiscountItems.Name = "TxtDiscountItems"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'TxtQtyFill
        '
        Me.TxtQtyFill.BackColor = System.Drawing.Color.White
        Me.TxtQtyFill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TxtQtyFill.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TxtQtyFill, "TxtQtyFill")
        Me.TxtQtyFill.Name = "TxtQtyFill"
        '
        'TxtIDDe
        '
        Me.TxtIDDe.BackColor = System.Drawing.Color.White
        Me.TxtIDDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtIDDe, "TxtIDDe")
        Me.TxtIDDe.ForeColor = System.Drawing.Color.Maroon
        Me.TxtIDDe.Name = "TxtIDDe"
        Me.TxtIDDe.ReadOnly = True
        '
        'TxtID
        '
        Me.TxtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtID, "TxtID")
        Me.TxtID.Name = "TxtID"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DataGridView2)
        Me.Panel2.Controls.Add(Me.DGVINVOICE)
        Me.Panel2.Controls.Add(Me.TxtIDDe)
        Me.Panel2.Controls.Add(Me.TxtQtyFill)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TxtDiscountItems)
        Me.Panel2.Controls.Add(Me.BtnBrowse)
        Me.Panel2.Controls.Add(Me.TxtNetItems)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.TxtQty)
        Me.Panel2.Controls.Add(Me.TxtPrice)
        Me.Panel2.Controls.Add(Me.CmbItemNo)
        Me.Panel2.Controls.Add(Me.CmbItemName)
        Me.Panel2.Controls.Add(Me.CmbWarehoseName)
        Me.Panel2.Controls.Add(Me.CmbUnitName)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.TxtID)
        Me.Panel2.Controls.Add(Me.TxtTaxPerItem)
        Me.Panel2.Controls.Add(Me.LblPerTax)
        Me.Panel2.Controls.Add(Me.TxtTaxItem)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Name = "Panel2"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.Linen
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridView2, "DataGridView2")
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SR, Me.ItemIDU, Me.ItemNameU, Me.UnitIDU, Me.UnitNameU, Me.PriceU, Me.QuantityU, Me.QtyActual, Me.UnitPriceAverage, Me.QtyActual1, Me.AddU})
        Me.DataGridView2.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LemonChiffon
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.GridColor = System.Drawing.Color.Gray
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.RowTemplate.Height = 36
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'SR
        '
        Me.SR.DataPropertyName = "SR"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SR.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.SR, "SR")
        Me.SR.Name = "SR"
        Me.SR.ReadOnly = True
        Me.SR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemIDU
        '
        Me.ItemIDU.DataPropertyName = "ItemIDU"
        resources.ApplyResources(Me.ItemIDU, "ItemIDU")
        Me.ItemIDU.Name = "ItemIDU"
        Me.ItemIDU.ReadOnly = True
        Me.ItemIDU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemNameU
        '
        Me.ItemNameU.DataPropertyName = "ItemNameU"
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ItemNameU.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.ItemNameU, "ItemNameU")
        Me.ItemNameU.Name = "ItemNameU"
        Me.ItemNameU.ReadOnly = True
        Me.ItemNameU.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemNameU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitIDU
        '
        Me.UnitIDU.DataPropertyName = "UnitIDU"
        resources.ApplyResources(Me.UnitIDU, "UnitIDU")
        Me.UnitIDU.Name = "UnitIDU"
        Me.UnitIDU.ReadOnly = True
        '
        'UnitNameU
        '
        Me.UnitNameU.DataPropertyName = "UnitNameU"
        resources.ApplyResources(Me.UnitNameU, "UnitNameU")
        Me.UnitNameU.Name = "UnitNameU"
        Me.UnitNameU.ReadOnly = True
        Me.UnitNameU.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UnitNameU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PriceU
        '
        Me.PriceU.DataPropertyName = "PriceU"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.PriceU.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.PriceU, "PriceU")
        Me.PriceU.Name = "PriceU"
        Me.PriceU.ReadOnly = True
        Me.PriceU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityU
        '
        Me.QuantityU.DataPropertyName = "QuantityU"
        resources.ApplyResources(Me.QuantityU, "QuantityU")
        Me.QuantityU.Name = "QuantityU"
        Me.QuantityU.ReadOnly = True
        '
        'QtyActual
        '
        Me.QtyActual.DataPropertyName = "QtyActual"
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightGreen
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle7.NullValue = Nothing
        Me.QtyActual.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.QtyActual, "QtyActual")
        Me.QtyActual.Name = "QtyActual"
        Me.QtyActual.ReadOnly = True
        Me.QtyActual.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitPriceAverage
        '
        Me.UnitPriceAverage.DataPropertyName = "UnitPriceAverage"
        resources.ApplyResources(Me.UnitPriceAverage, "UnitPriceAverage")
        Me.UnitPriceAverage.Name = "UnitPriceAverage"
        Me.UnitPriceAverage.ReadOnly = True
        '
        'QtyActual1
        '
        Me.QtyActual1.DataPropertyName = "QtyActual1"
        resources.ApplyResources(Me.QtyActual1, "QtyActual1")
        Me.QtyActual1.Name = "QtyActual1"
        Me.QtyActual1.ReadOnly = True
        '
        'AddU
        '
        Me.AddU.DataPropertyName = "AddU"
        resources.ApplyResources(Me.AddU, "AddU")
        Me.AddU.Image = Global.PointOfSales.My.Resources.Resources.down_32
        Me.AddU.Name = "AddU"
        Me.AddU.ReadOnly = True
        '
        'DGVINVOICE
        '
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.AllowUserToResizeColumns = False
        Me.DGVINVOICE.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        Me.DGVINVOICE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVINVOICE.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.InvoiceCode, Me.S, Me.ItemID, Me.CmbItemNameD, Me.CmbUnitD, Me.CmbWare, Me.UnitID, Me.WarehouseID, Me.Quantity, Me.Min, Me.QuantityBouns, Me.QuantityFull, Me.Price, Me.TotalDetails, Me.DiscountDetails, Me.TaxDetails, Me.NetDetails, Me.CostPrice, Me.OtherPrice, Me.Delete, Me.NotesItem, Me.ProductItem, Me.OfferItem, Me.TaxPerItem, Me.ItemSpID, Me.UnitSpID, Me.QuantitySpFull, Me.EmployeeID, Me.ComisEmp, Me.BatchNo, Me.SNo, Me.PriceS, Me.QuantityS, Me.St, Me.SGroNo})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LemonChiffon
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle10
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGVINVOICE.RowHeadersVisible = False
        Me.DGVINVOICE.RowTemplate.Height = 37
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        resources.ApplyResources(Me.ID, "ID")
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        '
        'InvoiceCode
        '
        Me.InvoiceCode.DataPropertyName = "InvoiceCode"
        resources.ApplyResources(Me.InvoiceCode, "InvoiceCode")
        Me.InvoiceCode.Name = "InvoiceCode"
        Me.InvoiceCode.ReadOnly = True
        '
        'S
        '
        Me.S.DataPropertyName = "S"
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.S.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.S, "S")
        Me.S.Name = "S"
        Me.S.ReadOnly = True
        Me.S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CmbItemNameD
        '
        Me.CmbItemNameD.DataPropertyName = "CmbItemNameD"
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmbItemNameD.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.CmbItemNameD, "CmbItemNameD")
        Me.CmbItemNameD.Name = "CmbItemNameD"
        Me.CmbItemNameD.ReadOnly = True
        Me.CmbItemNameD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CmbItemNameD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CmbUnitD
        '
        Me.CmbUnitD.DataPropertyName = "CmbUnitD"
        Me.CmbUnitD.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.CmbUnitD, "CmbUnitD")
        Me.CmbUnitD.Name = "CmbUnitD"
        Me.CmbUnitD.ReadOnly = True
        Me.CmbUnitD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'CmbWare
        '
        Me.CmbWare.DataPropertyName = "CmbWare"
        Me.CmbWare.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(Me.CmbWare, "CmbWare")
        Me.CmbWare.Name = "CmbWare"
        Me.CmbWare.ReadOnly = True
        Me.CmbWare.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'UnitID
        '
        Me.UnitID.DataPropertyName = "UnitID"
        resources.ApplyResources(Me.UnitID, "UnitID")
        Me.UnitID.Name = "UnitID"
        Me.UnitID.ReadOnly = True
        '
        'WarehouseID
        '
        Me.WarehouseID.DataPropertyName = "WarehouseID"
        resources.ApplyResources(Me.WarehouseID, "WarehouseID")
        Me.WarehouseID.Name = "WarehouseID"
        Me.WarehouseID.ReadOnly = True
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle14.NullValue = Nothing
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Quantity, "Quantity")
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Min
        '
        Me.Min.DataPropertyName = "Min"
        resources.ApplyResources(Me.Min, "Min")
        Me.Min.Image = Global.PointOfSales.My.Resources.Resources._0008_Minus_icon
        Me.Min.Name = "Min"
        Me.Min.ReadOnly = True
        '
        'QuantityBouns
        '
        Me.QuantityBouns.DataPropertyName = "QuantityBouns"
        resources.ApplyResources(Me.QuantityBouns, "QuantityBouns")
        Me.QuantityBouns.Name = "QuantityBouns"
        Me.QuantityBouns.ReadOnly = True
        '
        'QuantityFull
        '
        Me.QuantityFull.DataPropertyName = "QuantityFull"
        resources.ApplyResources(Me.QuantityFull, "QuantityFull")
        Me.QuantityFull.Name = "QuantityFull"
        Me.QuantityFull.ReadOnly = True
        '
        'Price
        '
        Me.Price.DataPropertyName = "Price"
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Price.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Price, "Price")
        Me.Price.Name = "Price"
        Me.Price.ReadOnly = True
        Me.Price.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TotalDetails
        '
        Me.TotalDetails.DataPropertyName = "TotalDetails"
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.TotalDetails.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.TotalDetails, "TotalDetails")
        Me.TotalDetails.Name = "TotalDetails"
        Me.TotalDetails.ReadOnly = True
        Me.TotalDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountDetails
        '
        Me.DiscountDetails.DataPropertyName = "DiscountDetails"
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = "0"
        Me.DiscountDetails.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.DiscountDetails, "DiscountDetails")
        Me.DiscountDetails.Name = "DiscountDetails"
        Me.DiscountDetails.ReadOnly = True
        Me.DiscountDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxDetails
        '
        Me.TaxDetails.DataPropertyName = "TaxDetails"
        resources.ApplyResources(Me.TaxDetails, "TaxDetails")
        Me.TaxDetails.Name = "TaxDetails"
        Me.TaxDetails.ReadOnly = True
        '
        'NetDetails
        '
        Me.NetDetails.DataPropertyName = "NetDetails"
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle18.Format = "N2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.NetDetails.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.NetDetails, "NetDetails")
        Me.NetDetails.Name = "NetDetails"
        Me.NetDetails.ReadOnly = True
        Me.NetDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CostPrice
        '
        Me.CostPrice.DataPropertyName = "CostPrice"
        resources.ApplyResources(Me.CostPrice, "CostPrice")
        Me.CostPrice.Name = "CostPrice"
        Me.CostPrice.ReadOnly = True
        '
        'OtherPrice
        '
        Me.OtherPrice.DataPropertyName = "OtherPrice"
        resources.ApplyResources(Me.OtherPrice, "OtherPrice")
        Me.OtherPrice.Name = "OtherPrice"
        Me.OtherPrice.ReadOnly = True
        '
        'Delete
        '
        Me.Delete.DataPropertyName = "Delete"
        resources.ApplyResources(Me.Delete, "Delete")
        Me.Delete.Image = Global.PointOfSales.My.Resources.Resources._0006_Cross_icon
        Me.Delete.Name = "Delete"
        Me.Delete.ReadOnly = True
        '
        'NotesItem
        '
        Me.NotesItem.DataPropertyName = "NotesItem"
        resources.ApplyResources(Me.NotesItem, "NotesItem")
        Me.NotesItem.Name = "NotesItem"
        Me.NotesItem.ReadOnly = True
        '
        'ProductItem
        '
        Me.ProductItem.DataPropertyName = "ProductItem"
        resources.ApplyResources(Me.ProductItem, "ProductItem")
        Me.ProductItem.Name = "ProductItem"
        Me.ProductItem.ReadOnly = True
        '
        'OfferItem
        '
        Me.OfferItem.DataPropertyName = "OfferItem"
        resources.ApplyResources(Me.OfferItem, "OfferItem")
        Me.OfferItem.Name = "OfferItem"
        Me.OfferItem.ReadOnly = True
        '
        'TaxPerItem
        '
        Me.TaxPerItem.DataPropertyName = "TaxPerItem"
        resources.ApplyResources(Me.TaxPerItem, "TaxPerItem")
        Me.TaxPerItem.Name = "TaxPerItem"
        Me.TaxPerItem.ReadOnly = True
        '
        'ItemSpID
        '
        Me.ItemSpID.DataPropertyName = "ItemSpID"
        resources.ApplyResources(Me.ItemSpID, "ItemSpID")
        Me.ItemSpID.Name = "ItemSpID"
        Me.ItemSpID.ReadOnly = True
        '
        'UnitSpID
        '
        Me.UnitSpID.DataPropertyName = "UnitSpID"
        resources.ApplyResources(Me.UnitSpID, "UnitSpID")
        Me.UnitSpID.Name = "UnitSpID"
        Me.UnitSpID.ReadOnly = True
        '
        'QuantitySpFull
        '
        Me.QuantitySpFull.DataPropertyName = "QuantitySpFull"
        resources.ApplyResources(Me.QuantitySpFull, "QuantitySpFull")
        Me.QuantitySpFull.Name = "QuantitySpFull"
        Me.QuantitySpFull.ReadOnly = True
        '
        'EmployeeID
        '
        Me.EmployeeID.DataPropertyName = "EmployeeID"
        resources.ApplyResources(Me.EmployeeID, "EmployeeID")
        Me.EmployeeID.Name = "EmployeeID"
        Me.EmployeeID.ReadOnly = True
        '
        'ComisEmp
        '
        Me.ComisEmp.DataPropertyName = "ComisEmp"
        resources.ApplyResources(Me.ComisEmp, "ComisEmp")
        Me.ComisEmp.Name = "ComisEmp"
        Me.ComisEmp.ReadOnly = True
        '
        'BatchNo
        '
        Me.BatchNo.DataPropertyName = "BatchNo"
        resources.ApplyResources(Me.BatchNo, "BatchNo")
        Me.BatchNo.Name = "BatchNo"
        Me.BatchNo.ReadOnly = True
        '
        'SNo
        '
        Me.SNo.DataPropertyName = "SNo"
        resources.ApplyResources(Me.SNo, "SNo")
        Me.SNo.Name = "SNo"
        Me.SNo.ReadOnly = True
        '
        'PriceS
        '
        Me.PriceS.DataPropertyName = "PriceS"
        resources.ApplyResources(Me.PriceS, "PriceS")
        Me.PriceS.Name = "PriceS"
        Me.PriceS.ReadOnly = True
        '
        'QuantityS
        '
        Me.QuantityS.DataPropertyName = "QuantityS"
        resources.ApplyResources(Me.QuantityS, "QuantityS")
        Me.QuantityS.Name = "QuantityS"
        Me.QuantityS.ReadOnly = True
        '
        'St
        '
        Me.St.DataPropertyName = "St"
        resources.ApplyResources(Me.St, "St")
        Me.St.Name = "St"
        Me.St.ReadOnly = True
        '
        'SGroNo
        '
        Me.SGroNo.DataPropertyName = "SGroNo"
        resources.ApplyResources(Me.SGroNo, "SGroNo")
        Me.SGroNo.Name = "SGroNo"
        Me.SGroNo.ReadOnly = True
        '
        'BtnBrowse
        '
        Me.BtnBrowse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnBrowse, "BtnBrowse")
        Me.BtnBrowse.Image = Global.PointOfSales.My.Resources.Resources.props
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.UseVisualStyleBackColor = False
        '
        'TxtTaxPerItem
        '
        Me.TxtTaxPerItem.BackColor = System.Drawing.Color.White
        Me.TxtTaxPerItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTaxPerItem, "TxtTaxPerItem")
        Me.TxtTaxPerItem.ForeColor = System.Drawing.Color.Green
        Me.TxtTaxPerItem.Name = "TxtTaxPerItem"
        '
        'LblPerTax
        '
        Me.LblPerTax.BackColor = System.Drawing.Color.Transparent
        Me.LblPerTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblPerTax, "LblPerTax")
        Me.LblPerTax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblPerTax.Name = "LblPerTax"
        '
        'TxtTaxItem
        '
        Me.TxtTaxItem.BackColor = System.Drawing.Color.White
        Me.TxtTaxItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTaxItem, "TxtTaxItem")
        Me.TxtTaxItem.ForeColor = System.Drawing.Color.Green
        Me.TxtTaxItem.Name = "TxtTaxItem"
        Me.TxtTaxItem.ReadOnly = True
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Name = "Label22"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'TxtTaxTotal
        '
        resources.ApplyResources(Me.TxtTaxTotal, "TxtTaxTotal")
        Me.TxtTaxTotal.BackColor = System.Drawing.Color.White
        Me.TxtTaxTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTaxTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTaxTotal.Name = "TxtTaxTotal"
        Me.TxtTaxTotal.ReadOnly = True
        '
        'Panel7
        '
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Name = "Panel7"
        '
        'C9
        '
        resources.ApplyResources(Me.C9, "C9")
        Me.C9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C9.Name = "C9"
        Me.C9.UseVisualStyleBackColor = False
        '
        'C0
        '
        resources.ApplyResources(Me.C0, "C0")
        Me.C0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C0.Name = "C0"
        Me.C0.UseVisualStyleBackColor = False
        '
        'CC
        '
        resources.ApplyResources(Me.CC, "CC")
        Me.CC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CC.Name = "CC"
        Me.CC.UseVisualStyleBackColor = False
        '
        'C1
        '
        resources.ApplyResources(Me.C1, "C1")
        Me.C1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C1.Name = "C1"
        Me.C1.UseVisualStyleBackColor = False
        '
        'C2
        '
        resources.ApplyResources(Me.C2, "C2")
        Me.C2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C2.Name = "C2"
        Me.C2.UseVisualStyleBackColor = False
        '
        'C3
        '
        resources.ApplyResources(Me.C3, "C3")
        Me.C3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C3.Name = "C3"
        Me.C3.UseVisualStyleBackColor = False
        '
        'C4
        '
        resources.ApplyResources(Me.C4, "C4")
        Me.C4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C4.Name = "C4"
        Me.C4.UseVisualStyleBackColor = False
        '
        'C5
        '
        resources.ApplyResources(Me.C5, "C5")
        Me.C5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C5.Name = "C5"
        Me.C5.UseVisualStyleBackColor = False
        '
        'C6
        '
        resources.ApplyResources(Me.C6, "C6")
        Me.C6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C6.Name = "C6"
        Me.C6.UseVisualStyleBackColor = False
        '
        'C7
        '
        resources.ApplyResources(Me.C7, "C7")
        Me.C7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C7.Name = "C7"
        Me.C7.UseVisualStyleBackColor = False
        '
        'C8
        '
        resources.ApplyResources(Me.C8, "C8")
        Me.C8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C8.Name = "C8"
        Me.C8.UseVisualStyleBackColor = False
        '
        'TxtQtyNo
        '
        resources.ApplyResources(Me.TxtQtyNo, "TxtQtyNo")
        Me.TxtQtyNo.BackColor = System.Drawing.Color.White
        Me.TxtQtyNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQtyNo.ForeColor = System.Drawing.Color.Black
        Me.TxtQtyNo.Name = "TxtQtyNo"
        Me.TxtQtyNo.ReadOnly = True
        '
        'BtnBrowseOrder
        '
        resources.ApplyResources(Me.BtnBrowseOrder, "BtnBrowseOrder")
        Me.BtnBrowseOrder.BackColor = System.Drawing.Color.Gainsboro
        Me.BtnBrowseOrder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBrowseOrder.ForeColor = System.Drawing.Color.Black
        Me.BtnBrowseOrder.Name = "BtnBrowseOrder"
        Me.BtnBrowseOrder.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        resources.ApplyResources(Me.BtnPrint, "BtnPrint")
        Me.BtnPrint.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrint.ForeColor = System.Drawing.Color.Black
        Me.BtnPrint.Image = Global.PointOfSales.My.Resources.Resources.print_32x32
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = Global.PointOfSales.My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = Global.PointOfSales.My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.White
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemIDJ, Me.UnitIDJ, Me.WarehouseIDJ, Me.QuantityJ, Me.QuantityBounsJ, Me.QuantityFullJ, Me.PriceJ, Me.TotalDetailsJ, Me.DiscountDetailsJ, Me.TaxDetailsJ, Me.NetDetailsJ, Me.CostPricej, Me.ProductItemJ, Me.TaxPerItemJ})
        Me.DataGridView1.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LemonChiffon
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Navy
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridView1.RowTemplate.DividerHeight = 1
        Me.DataGridView1.RowTemplate.Height = 36
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'ItemIDJ
        '
        Me.ItemIDJ.DataPropertyName = "ItemIDJ"
        resources.ApplyResources(Me.ItemIDJ, "ItemIDJ")
        Me.ItemIDJ.Name = "ItemIDJ"
        Me.ItemIDJ.ReadOnly = True
        Me.ItemIDJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitIDJ
        '
        Me.UnitIDJ.DataPropertyName = "UnitIDJ"
        resources.ApplyResources(Me.UnitIDJ, "UnitIDJ")
        Me.UnitIDJ.Name = "UnitIDJ"
        Me.UnitIDJ.ReadOnly = True
        '
        'WarehouseIDJ
        '
        Me.WarehouseIDJ.DataPropertyName = "WarehouseIDJ"
        resources.ApplyResources(Me.WarehouseIDJ, "WarehouseIDJ")
        Me.WarehouseIDJ.Name = "WarehouseIDJ"
        Me.WarehouseIDJ.ReadOnly = True
        '
        'QuantityJ
        '
        Me.QuantityJ.DataPropertyName = "QuantityJ"
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle24.NullValue = Nothing
        Me.QuantityJ.DefaultCellStyle = DataGridViewCellStyle24
        resources.ApplyResources(Me.QuantityJ, "QuantityJ")
        Me.QuantityJ.Name = "QuantityJ"
        Me.QuantityJ.ReadOnly = True
        Me.QuantityJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityBounsJ
        '
        Me.QuantityBounsJ.DataPropertyName = "QuantityBounsJ"
        resources.ApplyResources(Me.QuantityBounsJ, "QuantityBounsJ")
        Me.QuantityBounsJ.Name = "QuantityBounsJ"
        Me.QuantityBounsJ.ReadOnly = True
        '
        'QuantityFullJ
        '
        Me.QuantityFullJ.DataPropertyName = "QuantityFullJ"
        resources.ApplyResources(Me.QuantityFullJ, "QuantityFullJ")
        Me.QuantityFullJ.Name = "QuantityFullJ"
        Me.QuantityFullJ.ReadOnly = True
        '
        'PriceJ
        '
        Me.PriceJ.DataPropertyName = "PriceJ"
        DataGridViewCellStyle25.Format = "N2"
        DataGridViewCellStyle25.NullValue = Nothing
        Me.PriceJ.DefaultCellStyle = DataGridViewCellStyle25
        resources.ApplyResources(Me.PriceJ, "PriceJ")
        Me.PriceJ.Name = "PriceJ"
        Me.PriceJ.ReadOnly = True
        Me.PriceJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TotalDetailsJ
        '
        Me.TotalDetailsJ.DataPropertyName = "TotalDetailsJ"
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle26.Format = "N2"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.TotalDetailsJ.DefaultCellStyle = DataGridViewCellStyle26
        resources.ApplyResources(Me.TotalDetailsJ, "TotalDetailsJ")
        Me.TotalDetailsJ.Name = "TotalDetailsJ"
        Me.TotalDetailsJ.ReadOnly = True
        Me.TotalDetailsJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DiscountDetailsJ
        '
        Me.DiscountDetailsJ.DataPropertyName = "DiscountDetailsJ"
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle27.Format = "N2"
        DataGridViewCellStyle27.NullValue = "0"
        Me.DiscountDetailsJ.DefaultCellStyle = DataGridViewCellStyle27
        resources.ApplyResources(Me.DiscountDetailsJ, "DiscountDetailsJ")
        Me.DiscountDetailsJ.Name = "DiscountDetailsJ"
        Me.DiscountDetailsJ.ReadOnly = True
        Me.DiscountDetailsJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TaxDetailsJ
        '
        Me.TaxDetailsJ.DataPropertyName = "TaxDetailsJ"
        resources.ApplyResources(Me.TaxDetailsJ, "TaxDetailsJ")
        Me.TaxDetailsJ.Name = "TaxDetailsJ"
        Me.TaxDetailsJ.ReadOnly = True
        '
        'NetDetailsJ
        '
        Me.NetDetailsJ.DataPropertyName = "NetDetailsJ"
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle28.Format = "N2"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.NetDetailsJ.DefaultCellStyle = DataGridViewCellStyle28
        resources.ApplyResources(Me.NetDetailsJ, "NetDetailsJ")
        Me.NetDetailsJ.Name = "NetDetailsJ"
        Me.NetDetailsJ.ReadOnly = True
        Me.NetDetailsJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CostPricej
        '
        Me.CostPricej.DataPropertyName = "CostPricej"
        resources.ApplyResources(Me.CostPricej, "CostPricej")
        Me.CostPricej.Name = "CostPricej"
        Me.CostPricej.ReadOnly = True
        '
        'ProductItemJ
        '
        Me.ProductItemJ.DataPropertyName = "ProductItemJ"
        resources.ApplyResources(Me.ProductItemJ, "ProductItemJ")
        Me.ProductItemJ.Name = "ProductItemJ"
        Me.ProductItemJ.ReadOnly = True
        '
        'TaxPerItemJ
        '
        Me.TaxPerItemJ.DataPropertyName = "TaxPerItemJ"
        resources.ApplyResources(Me.TaxPerItemJ, "TaxPerItemJ")
        Me.TaxPerItemJ.Name = "TaxPerItemJ"
        Me.TaxPerItemJ.ReadOnly = True
        '
        'TxtDiscountPer
        '
        resources.ApplyResources(Me.TxtDiscountPer, "TxtDiscountPer")
        Me.TxtDiscountPer.BackColor = System.Drawing.Color.White
        Me.TxtDiscountPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscountPer.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtDiscountPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDiscountPer.Name = "TxtDiscountPer"
        Me.TxtDiscountPer.ReadOnly = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'TxtReturnNo
        '
        resources.ApplyResources(Me.TxtReturnNo, "TxtReturnNo")
        Me.TxtReturnNo.BackColor = System.Drawing.Color.White
        Me.TxtReturnNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtReturnNo.ForeColor = System.Drawing.Color.Black
        Me.TxtReturnNo.Name = "TxtReturnNo"
        Me.TxtReturnNo.ReadOnly = True
        '
        'BtnIUp
        '
        resources.ApplyResources(Me.BtnIUp, "BtnIUp")
        Me.BtnIUp.BackColor = System.Drawing.Color.Transparent
        Me.BtnIUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnIUp.ForeColor = System.Drawing.Color.Navy
        Me.BtnIUp.Image = Global.PointOfSales.My.Resources.Resources.arrow_up_icon
        Me.BtnIUp.Name = "BtnIUp"
        Me.BtnIUp.UseVisualStyleBackColor = False
        '
        'BtnIDown
        '
        resources.ApplyResources(Me.BtnIDown, "BtnIDown")
        Me.BtnIDown.BackColor = System.Drawing.Color.Transparent
        Me.BtnIDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnIDown.ForeColor = System.Drawing.Color.Navy
        Me.BtnIDown.Image = Global.PointOfSales.My.Resources.Resources.arrow_down_icon
        Me.BtnIDown.Name = "BtnIDown"
        Me.BtnIDown.UseVisualStyleBackColor = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = Global.PointOfSales.My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn2, "DataGridViewImageColumn2")
        Me.DataGridViewImageColumn2.Image = Global.PointOfSales.My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn3, "DataGridViewImageColumn3")
        Me.DataGridViewImageColumn3.Image = Global.PointOfSales.My.Resources.Resources._0006_Cross_icon
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.ReadOnly = True
        '
        'LblInfor
        '
        resources.ApplyResources(Me.LblInfor, "LblInfor")
        Me.LblInfor.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblInfor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInfor.ForeColor = System.Drawing.Color.GreenYellow
        Me.LblInfor.Name = "LblInfor"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Disc")
        Me.ImageList1.Images.SetKeyName(1, "Dele")
        '
        'FrmSalesInvoicesReturnPos
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.LblInfor)
        Me.Controls.Add(Me.BtnIUp)
        Me.Controls.Add(Me.BtnIDown)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtTaxTotal)
        Me.Controls.Add(Me.TxtDiscountPer)
        Me.Controls.Add(Me.TxtQtyNo)
        Me.Controls.Add(Me.C0)
        Me.Controls.Add(Me.CC)
        Me.Controls.Add(Me.C1)
        Me.Controls.Add(Me.C2)
        Me.Controls.Add(Me.C3)
        Me.Controls.Add(Me.C4)
        Me.Controls.Add(Me.C5)
        Me.Controls.Add(Me.C6)
        Me.Controls.Add(Me.C7)
        Me.Controls.Add(Me.C8)
        Me.Controls.Add(Me.C9)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.BtnBrowseOrder)
        Me.Controls.Add(Me.TxtOrderNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.TxtNet)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtDiscountAmount)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtTotals)
        Me.Controls.Add(Me.PanelItem)
        Me.Controls.Add(Me.PanelGroup)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TxtInvoiceNo)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TxtReturnNo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSalesInvoicesReturnPos"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
