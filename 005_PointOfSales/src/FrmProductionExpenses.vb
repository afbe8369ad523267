' Declares the instance state and controls of a Windows Forms window. It holds SQL Server
' data-access objects, four in-memory tables, flags, and the buttons, grids, date pickers and
' status labels it displays. Every control field is declared WithEvents, so methods with Handles
' clauses can receive its events. The constructor calls InitializeComponent before anything else.
' Dispose releases the component container and then always hands off to the base Form.
Imports System.Data.SqlClient
Imports Classes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmProductionExpenses
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both helper objects are created with New per form instance, so two open copies of this
    ''' window never share them.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim X As Boolean = True
    ''' <summary>
    ''' Both start as Nothing. A SqlCommandBuilder derives INSERT, UPDATE and DELETE commands from
    ''' the SELECT command of the adapter it is attached to, so it only works once an adapter with a
    ''' select command exists.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Each table is created empty with the form, so these fields are never Nothing even before any
    ''' query fills them.
    ''' </summary>
    Dim TbD As New DataTable
    Dim TbE As New DataTable
    Dim TbR As New DataTable
    Dim TbC As New DataTable
    ''' <summary>
    ''' Boolean fields default to False in Visual Basic, so this starts False until code sets it.
    ''' </summary>
    Dim mRecreating As Boolean
    Dim DeleteROW As String = ""

    ''' <summary>
    ''' Any setup added to this constructor belongs after InitializeComponent. The control fields
    ''' have no New, so they stay Nothing until they are assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form dispose its handle and child controls even if the
        ' container's Dispose throws.
        Try
            ' The disposing argument is False when the call comes from the finalizer, where other
            ' managed objects may already be gone. Only a True call touches the container, and a
            ' form without designer components leaves it Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new object to one of these fields moves its Handles-bound event
    ''' handlers to that object and detaches them from the old one.
    ''' </summary>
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
    Friend WithEvents TxtTime As System.Windows.Forms.TextBox
    Friend WithEvents TxtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents RECORDSLABEL As System.Windows.Forms.Label
    Friend WithEvents BtnFirst As System.Windows.Forms.Button
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    Friend WithEvents LisNo As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TxtCustomerBalance As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TsMaxCreditCustomers As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TsPeriodCustomer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel19 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DTTo As Classes.NullableDateTimePicker1
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTFrom As Classes.NullableDateTimePicker1
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DGVINVOICEE As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAddCostPrice As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbTypeInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DGVINVOICEC As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DGVINVOICM As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Holding each grid column as a field lets code read its position through the Index property
    ''' instead of a hard-coded number. Inserting or reordering columns then does not shift cell
    ''' lookups.
    ''' </summary>
    Friend WithEvents SC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Warehouse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BonusPercent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPercent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notes As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells of an image column only display a picture and raise no click event of their own. A
    ''' click on them arrives through the owning grid's cell events, which report the column and row
    ''' indexes.
    ''' </summary>
    Friend WithEvents DelE As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCodeR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceIDR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateGrR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalInvR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountInvR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetInvR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BonusPercentR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProvInvNoR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblBrCode As System.Windows.Forms.Label
End Class
