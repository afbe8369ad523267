' Sets up the point-of-sale invoice form when it loads. The Load handler fills the grid's unit and
' warehouse combo columns and builds the company header text in the current UI language. It then
' sets item autocomplete, loads the user's cash-discount value and the other settings, and finally
' calls GetCurrency. GetCurrency opens its own connection, reads the Currency row flagged
' LocalOrForiegn=0 and stores its name, part and code in form-level fields. Only "ar-Sa" and
' "en-Us" are handled; any other language leaves the combos, NameCompany and the currency fields
' untouched.
Imports System.Data.SqlClient
Imports BasicData.Master
Imports System.Drawing.Printing
Imports Accounting
Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnOpenCash As System.Windows.Forms.Button
    Friend WithEvents BtnBrowseCustomer As System.Windows.Forms.Button
    Friend WithEvents BtnIUp As System.Windows.Forms.Button
    Friend WithEvents BtnIDown As System.Windows.Forms.Button
    Friend WithEvents LblInfor As System.Windows.Forms.Label
    Friend WithEvents TxtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Addressed by name through DGVINVOICE in the Load handler, which turns on text wrapping for
    ''' it.
    ''' </summary>
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Filled in the Load handler from ViewUnitItems, with MDCode as the value and a display column
    ''' picked by language.
    ''' </summary>
    Friend WithEvents CmbUnitD As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' Filled in the Load handler from BranchsAndWarehouse, with BWCode as the value and BWType and
    ''' 1 also passed to the fill helper.
    ''' </summary>
    Friend WithEvents CmbWare As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents UnitID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Min As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents QuantityBouns As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantitySpFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmployeeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComisEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents St As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGroNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnAddItems As System.Windows.Forms.Button
    Friend WithEvents SR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDU As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Addressed by name through DataGridView2 in the Load handler, so renaming this column breaks
    ''' that lookup.
    ''' </summary>
    Friend WithEvents ItemNameU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitIDU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNameU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyActual As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceAverage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyActual1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddU As System.Windows.Forms.DataGridViewImageColumn

    Private Sub FrmSalesInvoicesPos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ObInformation is set first, before any of the language-dependent setup below runs.
        ObInformation = Clsmain.GetEmailCompany()

        If currentLanguage = "ar-Sa" Then
            'BranchsAndWarehouse
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", Me.CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
            ' The header is the Arabic company name, a line break, then whatever GetCampanyData
            ' returns.
            NameCompany = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & Clsmain.GetCampanyData()

        ElseIf currentLanguage = "en-Us" Then
            'BranchsAndWarehouse
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", Me.CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            ' Same as the Arabic branch except it reads the English display columns and the
            ' English company name.
            NameCompany = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbCrLf & Clsmain.GetCampanyData()

        End If

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName)

        ' DisUser is assigned before DisplayDiscount runs, so that call sees this user's value for
        ' the DiscountCash setting.
        DisUser = Clsmain.DiscountUser(UserLoginID, "DiscountCash", 0)
        DisplayDiscount()
        GetScaleSetting()
        GetOptions()
        GetCurrency()

        ' Wrapping lets long item names span several lines in the cell instead of being cut off at
        ' the column width.
        DGVINVOICE.Columns("CmbItemNameD").DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView2.Columns("ItemNameU").DefaultCellStyle.WrapMode = DataGridViewTriState.True
    End Sub

    Sub GetCurrency()
        ' Each call creates and closes its own connection, so no connection state is shared with
        ' other methods.
        Dim conn As New SqlConnection
        conn.ConnectionString = SqlConstring

        Dim cmd As New SqlCommand
        cmd.Connection = conn
        ' The reader stays Nothing if Open or ExecuteReader throws; the Finally block checks for
        ' this before closing it.
        Dim reader As SqlDataReader

        Try
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If

        ' Only the first matching row is read. If no row matches, CurrName, PartCurr and CurrCode
        ' keep their previous values.
        cmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        reader = cmd.ExecuteReader

        If reader.Read Then
            ' The Arabic and English column sets are stored in the same three fields, so later
            ' code does not need to know the language.
            If currentLanguage = "ar-Sa" Then
                CurrName = reader("CurrencyName")
                PartCurr = reader("CurrencyPart")
                CurrCode = reader("CurrencyCode")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = reader("CurrencyNameEng")
                PartCurr = reader("CurrencyPartEng")
                CurrCode = reader("CurrencyCodeEng")
            End If
        End If
        Finally
        ' With no Catch block, any database error reaches the Load handler only after the command,
        ' reader and connection have been released here.
        cmd.Dispose()
        If reader IsNot Nothing Then reader.Close()
        conn.Close()
        End Try
    End Sub

End Class
