Imports System.Data.SqlClient
Imports Classes.Logic_Class
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are WithEvents fields, so Handles clauses elsewhere in this partial class bind to them
    ''' by name. Renaming one here breaks those clauses at compile time. Assigning a different
    ''' control to one moves its handlers to the new instance. The Windows Forms designer rewrites
    ''' this member list when the layout changes, so hand edits among these control fields can be
    ''' overwritten.
    ''' </summary>
    Friend WithEvents TxtIDDe As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DataGridView cell values come back as Object, and a cell bound to a database null holds
    ''' DBNull.Value rather than Nothing. Reading such a cell with CStr or CDbl throws
    ''' InvalidCastException unless that case is checked first.
    ''' </summary>
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' With the default DropDown style, a ComboBox lets the user type text that matches none of its
    ''' items. Text can then be filled while SelectedIndex is -1 and SelectedItem is Nothing, so
    ''' reading the text and reading the selection can give different answers.
    ''' </summary>
    Friend WithEvents CmbItemName As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' TextBox.Text returns an empty string, not Nothing, when the box is empty. CDbl("") throws
    ''' InvalidCastException, while Val("") gives 0 and Val("3.5kg") gives 3.5, so the conversion
    ''' used decides whether blank or mixed input fails or quietly becomes a number.
    ''' </summary>
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Button raises Click both from the mouse and from the keyboard when it has focus, and a
    ''' Handles clause on this field receives all of them alike.
    ''' </summary>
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
    ''' <summary>
    ''' A disabled or hidden button ignores the user, and PerformClick on it raises no Click either.
    ''' Code that drives these buttons through PerformClick therefore depends on their Enabled and
    ''' Visible state at that moment.
    ''' </summary>
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents CmbItemNo As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtTime As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TextBox limits typed input to MaxLength, 32767 characters by default, but text assigned
    ''' from code is not cut to that limit. A value loaded into it can be longer than anything a
    ''' user could type.
    ''' </summary>
    Friend WithEvents TxtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' An image column shows a placeholder error image by default in cells whose value is null.
    ''' Rows added without an image value still display something unless the column's cell style
    ''' NullValue is changed.
    ''' </summary>
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' This is declared as a Label, not a TextBox, despite its prefix. It has no user input, and
    ''' any code that needs TextBox members on it will not compile.
    ''' </summary>
    Friend WithEvents TxtQtyFill As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents RECORDSLABEL As System.Windows.Forms.Label
    Friend WithEvents BtnFirst As System.Windows.Forms.Button
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    ''' <summary>
    ''' One ToolTip instance can serve every control on the form, each with its own caption set
    ''' through SetToolTip. A control whose caption is empty shows no tip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Val reads only '.' as a decimal point and stops at the first other character. CDbl uses the
    ''' current culture. For the text "1,5", Val gives 1, CDbl gives 15 under a culture where the
    ''' comma is a thousands separator, and 1.5 under one where it is the decimal mark.
    ''' </summary>
    Friend WithEvents TxtPriceCost As System.Windows.Forms.TextBox
    Friend WithEvents TxtQutNo As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' Every image in an ImageList is scaled to the list's ImageSize, 16 by 16 pixels by default,
    ''' so a 64 by 64 source is shown at 16 by 16. Reading an index at or past Images.Count throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' A TabControl shows one page at a time. Controls on a page that is not selected report
    ''' Visible as False even when their own setting is True, because the Visible getter also checks
    ''' the parent chain.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This grid has its own Columns and Rows collections, separate from DGVINVOICE. A
    ''' DataGridViewColumn instance can belong to only one grid at a time, and adding a column that
    ''' is already in another grid throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents DGVINVOICER As System.Windows.Forms.DataGridView
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnBrowseGaid As System.Windows.Forms.Button
    Friend WithEvents BtnEditPrice As System.Windows.Forms.Button
    ''' <summary>
    ''' The numbers in these generic column names do not set where the columns appear. A grid orders
    ''' its columns by each column's DisplayIndex, so code should reach a column by its Name or
    ''' through its field rather than by the digit in the name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn66 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' SelectedIndexChanged on a ComboBox also fires when code sets SelectedIndex, SelectedValue or
    ''' DataSource, not only when the user picks an item. A handler on this box can therefore run
    ''' while the form is still filling its lists.
    ''' </summary>
    Friend WithEvents CmbUpdatePrice As System.Windows.Forms.ComboBox
    Friend WithEvents SC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitIDC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseIDC As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unless a column's ValueType is set, a value typed into one of its cells is stored as a
    ''' String. A user who enters 2 leaves "2" in the cell, so any sum over these cells needs an
    ''' explicit conversion, while values from a bound table keep that table's types.
    ''' </summary>
    Friend WithEvents PriceC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNoC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFullC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetailsC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherPriceC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetailsC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetailsC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItemC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPercent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notes As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column raises no click event of its own. Clicks on its cells arrive through the
    ''' grid's CellClick and CellContentClick events, with ColumnIndex set to this column's index,
    ''' and that index is what a handler must compare against.
    ''' </summary>
    Friend WithEvents DelE As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents SR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is a text box column despite its prefix, so cells in it take free text with no list
    ''' check.
    ''' </summary>
    Friend WithEvents CmbWarehouse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitIDR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseIDR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNoR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFullR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityBounsR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetailsR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItemR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherPriceR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetailsR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetailsR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItemR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferItemR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblBrCode As System.Windows.Forms.Label

    ''' <summary>
    ''' Fields with New initializers run on every construction of the form, after the base
    ''' constructor call and before the constructor's remaining statements. The constructors of both
    ''' classes created here run for each instance of this form, and an exception in either stops
    ''' the form from being created at all.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim X As Boolean
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder makes insert, update and delete commands only for the one adapter it is
    ''' attached to, and it derives them from that adapter's select. If that select returns no key
    ''' or unique column, updates through the adapter throw.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Each table starts with no columns. SqlDataAdapter.Fill adds the query's columns to a table
    ''' that has none, and on later calls it appends rows. If a query returns 3 rows and is filled
    ''' twice into a table with no primary key, the table holds 6 rows unless Clear is called first;
    ''' with a primary key, matching rows are overwritten instead.
    ''' </summary>
    Dim TbD As New DataTable
    Dim TbE As New DataTable
    ''' <summary>
    ''' DataTable.Clear removes rows but keeps the columns. A later Fill from a query with a
    ''' different column list adds the new columns beside the old ones, and only Reset drops the old
    ''' schema.
    ''' </summary>
    Dim TbR As New DataTable
    Dim TbC As New DataTable
    Dim TbU As New DataTable
    ''' <summary>
    ''' This adapter and the builder below are separate instances from the pair above, so each pair
    ''' keeps its own generated commands.
    ''' </summary>
    Dim AdU As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder generates its commands from the adapter's SelectCommand as it stands at
    ''' the first update. If the SelectCommand text is changed afterwards, RefreshSchema must be
    ''' called, or later updates still use the column list of the earlier query.
    ''' </summary>
    Dim cmdU As SqlCommandBuilder
    ''' <summary>
    ''' A class-level String starts as Nothing, not as an empty string. VB's = operator treats
    ''' Nothing and "" as equal, but calling a String method on it while it is Nothing throws.
    ''' </summary>
    Dim UpdatePr As String

    ''' <summary>
    ''' A class-level Boolean starts as False, and each open instance of this form keeps its own
    ''' copy.
    ''' </summary>
    Dim mRecreating As Boolean
    ''' <summary>
    ''' Like UpdatePr, these start as Nothing and hold values as text. A value read from them must
    ''' be converted before any numeric comparison or arithmetic.
    ''' </summary>
    Dim DeleteROW As String
    ''' <summary>
    ''' If Option Strict is Off, comparing this String with a number converts the text implicitly at
    ''' run time, and text that is not numeric then throws InvalidCastException. With Option Strict
    ''' On, such a comparison does not compile, so the conversion has to be written out.
    ''' </summary>
    Dim WareID As String

End Class
