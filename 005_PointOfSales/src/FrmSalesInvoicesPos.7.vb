' Sales-invoice screen logic for a point of sale: it renumbers grid rows, prints receipts and
' edits the line-entry fields. Printing loads the invoice lines and a company header into one
' DSReport dataset and prints it to the cashier printer. It can then print a second receipt, or
' route lines by PrintName or MDCodeGroup through LoadDisplayPrinters, which calls
' BTNPRINTEDMULTYPRINTER once per group. Line entry fills item, unit and warehouse from a scanned
' code. The quantity, price and discount boxes feed one handler that recomputes line tax and net,
' so they stay in step.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.SqlClient
Imports Reports
Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled per item by GetBarcodeUnitItems and preset to the POS warehouse when WarehousePosID
    ''' is not "0".
    ''' </summary>
    Friend WithEvents CmbWarehoseName As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Line total after discount plus tax, rewritten by TxtQty_TextChanged on every edit.
    ''' </summary>
    Friend WithEvents TxtNetItems As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds either an amount or a percent text such as "10%", which ShowAmountPercent turns into
    ''' an amount.
    ''' </summary>
    Friend WithEvents TxtDiscountItems As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Renumbers the "S" column from 1 over every non-new row on each add, so numbering stays
    ''' continuous whatever position rows are added at.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim j As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    r.Cells("S").Value = j
                    j += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' MdiParent is copied from this form before it closes, so the report form opens in the same
    ''' MDI container.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim Frm As New FrmReportOfSalesInvoices
        Frm.GetTypeAddjR(1)
        Frm.MdiParent = Me.MdiParent
        Me.Close()
        Frm.Show()
    End Sub

    ''' <summary>
    ''' Each step adds its own table to the same dataset, so both report layouts read invoice lines
    ''' and header together.
    ''' </summary>
    Public Function BTNPRINTEDC()
        Try
            Dim sql As String = ""
            Dim sqlconn As New SqlConnection
            sqlconn.ConnectionString = SqlConstring
            Dim da As SqlDataAdapter
            Dim ds As DSReport = New DSReport
            ' Only rows with ProductItem='0' for this invoice and branch go on the receipt.
            sql = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID and ProductItem='0'"
            da = New SqlDataAdapter(sql, sqlconn)
            da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            da.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            da.Fill(ds, "ViewAllInvoice_InvoiceDetails")

            'Company Data
            Dim da2 As SqlDataAdapter
            ' Builds the receipt header. The branch phone and fax are appended to the company's.
            ' The branch image is used unless it is null, and the branch VAT number is used unless
            ' it is null or an empty string.
            sql = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When ISNULL((Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID),'')='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo FROM ViewCompanyData"
            da2 = New SqlDataAdapter(sql, sqlconn)
            da2.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            da2.Fill(ds, "ViewCompanyData")

            Dim Names As String = ""
            Dim Names1 As String = ""
            ' Picks the main and second-receipt layouts by UI language; any other language leaves
            ' both paths empty.
            If currentLanguage = "ar-Sa" Then
                Names = Application.StartupPath & "\SalesInvoicesCash.rpt"
                Names1 = Application.StartupPath & "\SalesInvoicesCash1.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Names = Application.StartupPath & "\SalesInvoicesCashEng.rpt"
                Names1 = Application.StartupPath & "\SalesInvoicesCash1Eng.rpt"
            End If
            ' Footer text passed to the report as "Per2": an optional line with the customer's
            ' point count, followed by the footer stored in the registry.
            Dim Foo As String = ""
            ' The points line is added only when objDis(2) evaluates to 1 and a card number is
            ' present.
            If Val(objDis(2)) = 1 Then
                If NewCardNo <> "" Then
                    Foo += "لقد حصلت على عـدد  " & GetPointCustomer("Po") & " نقطـة على الاقل" & vbNewLine & "------------------------------" & vbNewLine
                End If

            End If
            Foo = Foo & CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "CashierFooter"))
            Report.Load(Names)
            Report.SetDataSource(ds) '////////// For Fill Reports
            paramFields = Report.DataDefinition.ParameterFields
            SetParameter(paramFields, "Per", 0)         ' For Print Note
            SetParameter(paramFields, "Per1", NameCompany)
            SetParameter(paramFields, "Per2", Foo)
            ' Errors on the first printer are swallowed here, so the second-printer and routed
            ' printing below still run.
            Try
                ' Prints only when a cashier printer name is stored; the copy count is not updated
                ' otherwise.
                If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")) <> "" Then
                    Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")
                    ' Prints the stored "Copy" value plus one times, e.g. Copy = 2 gives 3 prints;
                    ' an empty value gives 1.
                    For i = 1 To Val(Clsmain.GetRegValue(Clsmain.GetApplicationName, "Copy")) + 1
                        Report.PrintToPrinter(1, True, 0, 0)
                    Next
                    Clsmain.UpdateCopayNo(TxtInvoiceNo.Text, BranchID, "9", "")
                End If
            Catch ex As Exception
            End Try

            ' The second stage runs only when "printcashier1" is set; the CUPE flags then choose
            ' routed printing over a single second receipt.
            If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier1")) <> "" Then
                If RegFlag("CUPE1") Or RegFlag("CUPE2") Then
                    ' CUPE1 wins when both flags are set: lines are grouped by PrintName; CUPE2
                    ' alone groups by MDCodeGroup.
                    If RegFlag("CUPE1") Then
                        LoadDisplayPrinters("0")
                    Else
                        LoadDisplayPrinters("1")
                    End If
                Else
                    Try
                        ' The report object is reloaded with the second layout, so the parameters
                        ' must be set again for it.
                        Report.Load(Names1)
                        Report.SetDataSource(ds) '////////// For Fill Reports
                        paramFields = Report.DataDefinition.ParameterFields
                        SetParameter(paramFields, "Per", 0)         ' For Print Note
                        SetParameter(paramFields, "Per1", NameCompany)
                        SetParameter(paramFields, "Per2", Foo)
                        Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier1")
                        Report.PrintToPrinter(1, True, 0, 0)
                    Catch ex As Exception
                    End Try
                End If
            End If
            ' The "Sales" flag adds routing by PrintName on top of the printing above, whether or
            ' not the second printer is set.
            If RegFlag("Sales") Then
                LoadDisplayPrinters("0")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' P selects the meaning of T: with "0" T is a printer name, used both to filter lines by
    ''' PrintName and as the target printer; with "1" T is an MDCodeGroup value and the lines print
    ''' on "printcashier1".
    ''' </summary>
    Public Function BTNPRINTEDMULTYPRINTER(ByVal T As String, ByVal Footer As String, ByVal P As String)
        Try

            Dim sql As String = ""
            Dim sqlconn As New SqlConnection
            sqlconn.ConnectionString = SqlConstring
            Dim da As SqlDataAdapter
            Dim ds As DSReport = New DSReport
            If P = "0" Then
                ' The extra filter on @T keeps only the invoice lines that belong to this printer
                ' or group.
                sql = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID and PrintName=@T and ProductItem='0'"
            ElseIf P = "1" Then
                sql = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID and MDCodeGroup=@T and ProductItem='0'"
            End If
            da = New SqlDataAdapter(sql, sqlconn)
            da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            da.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            da.SelectCommand.Parameters.AddWithValue("@T", T)
            da.Fill(ds, "ViewAllInvoice_InvoiceDetails")
            Dim Names As String = ""
            If currentLanguage = "ar-Sa" Then
                Names = Application.StartupPath & "\SalesInvoicesCashSub.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Names = Application.StartupPath & "\SalesInvoicesCashSubEng.rpt"
            End If
            Report.Load(Names)
            Report.SetDataSource(ds) '////////// For Fill Reports
            paramFields = Report.DataDefinition.ParameterFields
            SetParameter(paramFields, "Per", 0)         ' For Print Note
            SetParameter(paramFields, "Per1", NameCompany)
            ' Footer comes from the caller; LoadDisplayPrinters passes only the registry footer,
            ' without the points line.
            SetParameter(paramFields, "Per2", Footer)
            If P = "0" Then
                Report.PrintOptions.PrinterName = T
                Report.PrintToPrinter(1, True, 0, 0)
            ElseIf P = "1" Then
                ' For group routing nothing prints unless the second cashier printer is
                ' configured.
                If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier1")) <> "" Then
                    Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier1")
                    Report.PrintToPrinter(1, True, 0, 0)
                End If
            End If
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Reads the distinct PrintName or MDCodeGroup values among this invoice's lines and prints one
    ''' sub-receipt per non-empty value. T is "0" for printer names and "1" for groups, and is
    ''' passed on as P.
    ''' </summary>
    Public Function LoadDisplayPrinters(ByVal T As String)
        Try
            Dim Foo As String = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CashierFooter")
            Dim sqlconn As New SqlConnection
            sqlconn.ConnectionString = SqlConstring
            If sqlconn.State = ConnectionState.Closed Then
                sqlconn.Open()
            End If

            Dim sqlcomm As New SqlCommand
            sqlcomm.Connection = sqlconn

            If T = "0" Then
                ' GROUP BY makes each value appear once, so each printer or group gets a single
                ' sub-receipt.
                sqlcomm.CommandText = "SELECT InvoiceCode,PrintName from ViewAllInvoice_InvoiceDetails WHERE   InvoiceCode=@InvoiceCode and BranchID=@BranchID and ProductItem='0'  group by InvoiceCode,PrintName "
            ElseIf T = "1" Then
                sqlcomm.CommandText = "SELECT InvoiceCode,MDCodeGroup from ViewAllInvoice_InvoiceDetails WHERE   InvoiceCode=@InvoiceCode and BranchID=@BranchID and ProductItem='0'  group by InvoiceCode,MDCodeGroup "
            End If
            sqlcomm.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            sqlcomm.Parameters.AddWithValue("@BranchID", BranchID)

            ' The reader stays open during the loop; each BTNPRINTEDMULTYPRINTER call fills its
            ' dataset through its own SqlConnection.
            Dim sqlread As SqlDataReader = sqlcomm.ExecuteReader
            While sqlread.Read
                If T = "0" Then
                    ' Lines with an empty PrintName or MDCodeGroup are not routed to any printer.
                    If Not sqlread("PrintName").ToString = "" Then
                        BTNPRINTEDMULTYPRINTER(sqlread("PrintName").ToString, Foo, T)
                    End If
                ElseIf T = "1" Then
                    If Not sqlread("MDCodeGroup").ToString = "" Then
                        BTNPRINTEDMULTYPRINTER(sqlread("MDCodeGroup").ToString, Foo, T)
                    End If
                End If
            End While
            sqlcomm.Dispose()
            sqlread.Close()
            sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function

#Region "Text Changed"

    ''' <summary>
    ''' Suppressing Enter keeps it from producing a key press in the invoice number box.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Lets through only digits, Enter (13), Backspace (8) and character 0; all other keys are
    ''' discarded.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Switches input to English while the item code box has focus, so scanned or typed codes
    ''' arrive as Latin characters.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Ty "0" looks the code up as a unit barcode; any other value looks it up as a batch number.
    ''' Returns True only when a row is found and the fields are filled; no match or any error
    ''' returns False.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Dim res As Boolean = False
        Try
            Dim sqlconn As New SqlConnection
            sqlconn.ConnectionString = SqlConstring
            Dim sqlcomm As New SqlCommand
            sqlcomm.Connection = sqlconn

            If sqlconn.State = ConnectionState.Closed Then
                sqlconn.Open()
            End If
            If Ty = "0" Then
                sqlcomm.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                sqlcomm.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            ' The parameter takes the scanned code before CmbItemNo.Text is replaced by the item
            ' ID below.
            sqlcomm.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            sqlcomm.Parameters.AddWithValue("@BranchID", BranchID)

            Dim sqlread As SqlDataReader = sqlcomm.ExecuteReader
            If sqlread.Read Then
                ' CmbItemNo must hold the item ID before the combo fills, because both FILL calls
                ' filter by CmbItemNo.Text.
                CmbItemNo.Text = sqlread("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = sqlread("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = sqlread("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' The scanned unit, once the item's units are filled.
                CmbUnitName.SelectedValue = CInt(sqlread("UnitID"))

                ' AmountVan becomes the line's tax percent, used by TxtQty_TextChanged for the tax
                ' amount.
                TxtTaxPerItem.Text = Val(sqlread("AmountVan").ToString)
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                End If
                ' Setting quantity to 1 raises TextChanged, so tax and net are computed for the
                ' new line at once.
                TxtQty.Text = 1
                res = True
            End If
            sqlcomm.Dispose()
            sqlread.Close()
            sqlconn.Close()

        Catch ex As Exception
        End Try

        Return res
    End Function
    ''' <summary>
    ''' Keyboard follows the UI language for typing item names: Arabic layout for "ar-Sa", English
    ''' for "en-Us".
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Runs the discount limit check when the user leaves the discount box.
    ''' </summary>
    Private Sub TxtDiscountItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountItems.Leave
        Try

            PriceCustomer()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Accepts digits, ".", Backspace and "%", so a discount can be typed as an amount or as a
    ''' percent.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountItems.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57
            Case 46, 8
            Case 37 ' "%"
            Case Else
                e.Handled = True
        End Select

    End Sub
    ''' <summary>
    ''' Converts a percent discount to an amount first, then caps it at the user's allowed discount
    ''' percent of qty × price. Example: qty 2, price 50, allowed 10 gives Ms = 10; a discount of 15
    ''' shows the message, is reset to 10 and focus returns to the box.
    ''' </summary>
    Sub PriceCustomer()
        ShowAmountPercent(TxtDiscountItems.Text)
        Dim Ms As String
        Dim Percente As String = Clsmain.DiscountUser(UserLoginID, BranchID, 0)
        Ms = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(Percente) * 0.01, 3)
        If Val(TxtDiscountItems.Text) > Val(Ms) Then
            MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & Ms & "")
            TxtDiscountItems.Text = Val(Ms)
            TxtDiscountItems.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the text contains "%". The number is taken from before the "%" if it compares
    ''' above "0" as a string, otherwise from after it. Example: qty 2, price 50, "10%" gives 10 and
    ''' "%5" gives 5. A lone "%" gives 0. Text without "%" is left as typed.
    ''' </summary>
    Function ShowAmountPercent(ByVal s As String)
        Dim DS() As String = s.ToString.Split("%")
        If DS.Length - 1 > 0 Then
            If DS(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * DS(0) * 0.01, 3)
            Else
                If DS(1) > "0" Then
                    TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * DS(1) * 0.01, 3)
                Else
                    TxtDiscountItems.Text = 0
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Shared by price, quantity and discount. Tax is (price × qty − discount) × tax percent ×
    ''' 0.01, and net is price × qty − discount + tax, each rounded to 3 places. Example: price 50,
    ''' qty 2, discount 10, tax 15 gives tax 13.5 and net 103.5.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.TextChanged, TxtQty.TextChanged, TxtDiscountItems.TextChanged
        Try
            TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(TxtDiscountItems.Text)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
            Dim s As String = TxtDiscountItems.Text
            Dim DS() As String = s.ToString.Split("%")
            ' When the discount still holds "%", net takes the discount as a percent of price ×
            ' qty, from the text before the "%" or, when that is empty, from the text after it.
            If DS.Length - 1 > 0 Then
                If DS(0) >= "0" Then
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - (Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(DS(0)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - (Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(DS(1)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(TxtDiscountItems.Text) + Val(TxtTaxItem.Text), 3)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the warehouse box moves on to quantity.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter leaves focus on the item name while it is blank and moves on to the unit otherwise.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves on to price only when quantity is above zero; otherwise focus stays on quantity.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
        End Select
    End Sub
#End Region

End Class
