' Declares the controls and class-level state of a Windows Forms form for an order record. It has
' header fields for the invoice number, date, time, status, note and net amount, combo boxes for
' item entry, and navigation and action buttons. It also defines grid columns in four sets, each
' with its own name suffix. Class-level DataTables, a SqlDataAdapter and a SqlCommandBuilder are
' declared for moving rows between these grids and SQL Server through ADO.NET. Importing
' System.Math lets code in this class call Round, Abs and the other Math members without the Math
' prefix.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.Math

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmOrderProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An IContainer is the kind of object that tracks non-visual components, such as the tool tip
    ''' and image lists declared below, so they can be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring each control Friend WithEvents lets a method subscribe to the control's events
    ''' with a Handles clause. Assigning a new object to the field moves those subscriptions to that
    ''' object.
    ''' </summary>
    Friend WithEvents TxtIDDe As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This grid is the only DataGridView declared here. The column fields below are separate
    ''' objects, and this declaration alone does not show which grid holds each set.
    ''' </summary>
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents CmbItemName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents CmbUnitName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbWarehoseName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents CmbItemNo As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtTime As System.Windows.Forms.TextBox
    Friend WithEvents TxtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbStats As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' The Txt prefix does not match the type: this is a Label, so it shows text but the user
    ''' cannot type into it.
    ''' </summary>
    Friend WithEvents TxtQtyFill As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents RECORDSLABEL As System.Windows.Forms.Label
    Friend WithEvents BtnFirst As System.Windows.Forms.Button
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    ''' <summary>
    ''' The invoice date uses NullableDateTimePicker2, while DTStart and DtEnd use
    ''' NullableDateTimePicker1. Code that reads dates from all three must allow for the two
    ''' different types.
    ''' </summary>
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' These menu entries are ToolStripMenuItem objects inside MenuStrip1, not Buttons, even though
    ''' they carry the Btn prefix. Their click events therefore come from the menu item type.
    ''' </summary>
    Friend WithEvents BtnOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnRepetInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TSDeliveryReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtPriceCost As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DtEnd As Classes.NullableDateTimePicker1
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTStart As Classes.NullableDateTimePicker1
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CmbItemNoMr As System.Windows.Forms.ComboBox
    Friend WithEvents CmbItemNameMr As System.Windows.Forms.ComboBox
    Friend WithEvents CmbUnitNameMr As System.Windows.Forms.ComboBox
    Friend WithEvents TxtQtyFillMr As System.Windows.Forms.TextBox
    Friend WithEvents TxtPriceMr As System.Windows.Forms.TextBox
    Friend WithEvents BtnAddCostPriceMr As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents LblSecurityInNo As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents LblCopyNo As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LblCustomerBalance As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents LblReturnInNo As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents LblUserNo As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents LblCountNo As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LbLItemQty As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LblGaidNo As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LisNo As System.Windows.Forms.ListBox
    Friend WithEvents LblBatchNo As System.Windows.Forms.Label
    Friend WithEvents CmbBatchNo As System.Windows.Forms.ComboBox
    Friend WithEvents LblBatchNoR As System.Windows.Forms.Label
    Friend WithEvents CmbBatchNoR As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' First column set: detail lines with item, unit, warehouse, batch, quantity (plain, bonus and
    ''' full), price, total, discount, net, cost, tax, serial number and notes. Unit and warehouse
    ''' appear twice, as combo box columns (CmbUnitD, CmbWare) for choosing from a list and as text
    ''' ID columns (UnitID, WarehouseID).
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewComboBoxColumn only accepts a cell value that is present in its item list or
    ''' data source. If a loaded row holds a value outside that list, the grid raises a DataError.
    ''' </summary>
    Friend WithEvents CmbUnitD As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CmbWare As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents UnitID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityBouns As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column shows a picture in each row instead of text. Its cells hold image values, so
    ''' code should not parse them as numbers or strings.
    ''' </summary>
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents rowguid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Second column set, marked by the R suffix. It repeats the item, unit, warehouse, batch,
    ''' quantity, price, total, discount and net fields of the first set and adds QtyAv. Here unit
    ''' and warehouse are text columns, not combo boxes.
    ''' </summary>
    Friend WithEvents SR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitIDR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseIDR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Warehouse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNoR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyAv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFullR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetailsR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetailsR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetailsR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItemR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferItemR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherPriceR As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Delete image column for the second set. Its name ends in Mr to match the Mr-suffixed entry
    ''' controls, not the R suffix of its own set.
    ''' </summary>
    Friend WithEvents DeleteMr As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' Third column set, marked by the C suffix. It covers item, unit, warehouse, batch, price,
    ''' quantity, total, discount, net and ProductItemC, and it has no delete image column.
    ''' </summary>
    Friend WithEvents SC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitIDC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseIDC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNoC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFullC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetailsC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetailsC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetailsC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItemC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnBrowseGaid As System.Windows.Forms.Button
    Friend WithEvents LblCo As System.Windows.Forms.Label
    Friend WithEvents TxtNet As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents BtbJobOrderNo As System.Windows.Forms.Button
    ''' <summary>
    ''' Fourth column set for cost lines: a number, name, percent and amount, with notes, a
    ''' CostStats value and the DelE image column.
    ''' </summary>
    Friend WithEvents SE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPercent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelE As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CostStats As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblQtyUnit As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LblBrCode As System.Windows.Forms.Label

#Region "Class Variables"

    ''' <summary>
    ''' Both helper objects are created as soon as the form is constructed, so each form instance
    ''' gets its own copies.
    ''' </summary>
    Private Clsmain As New Classes.ClsClasses
    Private ClsPer As New Classes.ClsPermissions
    Private X As Boolean
    Private Ad As SqlDataAdapter
    ''' <summary>
    ''' When a SqlCommandBuilder is built over a SqlDataAdapter, it generates INSERT, UPDATE and
    ''' DELETE commands from the adapter's SELECT. The SELECT must return a primary key or unique
    ''' column. Neither field is created here, so both stay Nothing until code assigns them.
    ''' </summary>
    Private cmd As SqlCommandBuilder
    ''' <summary>
    ''' These four tables are created when the form is constructed, so they are never Nothing at
    ''' startup. They start with no columns and no rows until something fills them or gives them a
    ''' schema.
    ''' </summary>
    Private TbD As New DataTable
    Private TbE As New DataTable
    Private TbR As New DataTable
    Private TbC As New DataTable
    ''' <summary>
    ''' A Boolean field starts as False when the form is constructed.
    ''' </summary>
    Private mRecreating As Boolean
    ''' <summary>
    ''' At class level, Dim declares a Private field. Both strings start as Nothing, so code that
    ''' reads them before assignment must handle Nothing.
    ''' </summary>
    Dim DeleteROW As String
    Dim WareID As String

#End Region

End Class
