' Supports the point-of-sale sales-return form. It prints the return's detail lines through
' Crystal Reports, looks up items by unit barcode or batch number, and filters keystrokes and
' moves focus on Enter across the entry fields. It also recalculates each line's discount, tax and
' net, loads a chosen sales invoice as the basis for a return, and shows a unit picker grid. The
' methods share form state: BranchID, FinancialID, PosNo, Report, paramFields, TbU and the text
' boxes. LoadDispayInvoices calls ReturnInvoice before copying anything, and after a load it runs
' FillGridAdju and SUMTotal.
Imports System
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Globalization.CultureInfo
Imports System.IO

Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Text.ASCIIEncoding

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Reports
Imports Reports.clsReports


Imports System.Net.Mail

Imports System.Security.Cryptography

Imports System.Drawing.Drawing2D
Imports System.Drawing

Imports System.Drawing.Image

Imports Purchases
Imports System.Windows
Imports BasicData.Clath

Imports System.Text.Encoding

Partial Public Class FrmSalesInvoicesReturnPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' P chooses the mode. With "0", detail rows are filtered by PrintName = T and printed on the
    ''' printer named T. With "1", they are filtered by MDCodeGroup = T and printed on the printer
    ''' in registry value printcashier1, or not printed if that value is empty. Both modes keep only
    ''' rows whose ProductItem is '0'. Any other P leaves the query text empty, so the fill fails
    ''' into the message box.
    ''' </summary>
    Public Function BTNPRINTEDMULTYPRINTER(ByVal T As String, ByVal Footer As String, ByVal P As String)
        Try
            Dim cmd As String = ""


            Dim MyConnection As SqlConnection
            MyConnection = New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            ' The table name given to Fill must match the table the .rpt files bind to in the
            ' typed DSReport dataset.
            Dim dt As New DSReport

            If P = "0" Then
                cmd = "Select * from ViewAllInvoice_InvoiceDetails" _
                    & " where InvoiceCode=@InvoiceCode and BranchID=@BranchID and PrintName=@Print and ProductItem='0'"

            ElseIf P = "1" Then
                cmd = "Select * from ViewAllInvoice_InvoiceDetails" _
                & " where InvoiceCode=@InvoiceCode and BranchID=@BranchID and MDCodeGroup=@Print and ProductItem='0'"

            End If

            ' The connection is never opened here, so SqlDataAdapter.Fill opens and closes it
            ' itself.
            Dim da As New SqlDataAdapter(cmd, MyConnection)
            da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            da.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            ' T is bound to @Print in both modes, whether it stands for a printer name or a group
            ' code.
            da.SelectCommand.Parameters.AddWithValue("@Print", T)
            da.Fill(dt, "ViewAllInvoice_InvoiceDetails")

            Dim Path As String = ""
            ' The language picks the Arabic or the English report. Any other language leaves Path
            ' empty, and Load then throws.
            If currentLanguage = "ar-Sa" Then
                Path = Application.StartupPath & "\SalesInvoicesReturnCashSub.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Path = Application.StartupPath & "\SalesInvoicesReturnCashSubEng.rpt"
            End If
            Report.Load(Path)
            Report.SetDataSource(dt)
            paramFields = Report.DataDefinition.ParameterFields

            SetParameter(paramFields, "Per", 0)
            SetParameter(paramFields, "Per1", NameCompany)
            SetParameter(paramFields, "Per2", Footer)

            If P = "0" Then
                Report.PrintOptions.PrinterName = T
                ' In Crystal Reports, one copy, collated, with start and end pages 0, prints all
                ' pages.
                Report.PrintToPrinter(1, True, 0, 0)
            ElseIf P = "1" Then
                If Not GetRegValue(GetApplicationName(), "printcashier1") = "" Then
                    Report.PrintOptions.PrinterName = GetRegValue(GetApplicationName(), "printcashier1")
                    Report.PrintToPrinter(1, True, 0, 0)
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function


    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtInvoiceNo.KeyDown
        ' Enter (13) is swallowed so it never reaches the invoice number box.
        If e.KeyCode = 13 Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        ' Only Enter, the null character, Backspace (8) and digits get through; every other key is
        ' dropped.
        If Not Asc(e.KeyChar) = 13 And Not Asc(e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 And Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

#Region "Barcode"

    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Barcode scans are read as Latin characters, so the keyboard switches to English; a
            ' failure to switch is ignored.
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ty "0" matches the code box against UnitBarcode; any other Ty matches it against BatchNo. On
    ''' the first match, the code is replaced by the ItemID and the name, unit and warehouse combos
    ''' are filled in the current language. Then the scanned unit and the tax percent are set, with
    ''' quantity 1, and the function returns True. It returns False when nothing matches or an error
    ''' is swallowed, because False is set first.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim myCon As New SqlConnection
            myCon.ConnectionString = SqlConstring
            Dim MyCommand As New SqlClient.SqlCommand
            MyCommand.Connection = myCon
            myCon.Open()
            If Ty = "0" Then
                MyCommand.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                MyCommand.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            ' The scanned code is bound before CmbItemNo.Text is overwritten with the ItemID.
            MyCommand.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Dim MyReader As System.Data.SqlClient.SqlDataReader
            MyReader = MyCommand.ExecuteReader()
            If MyReader.Read Then
                CmbItemNo.Text = MyReader("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = MyReader("ItemName").ToString
                    FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = MyReader("ItemNameEng").ToString
                    FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                End If
                ' The scanned unit, once the item's units are filled.
                CmbUnitName.SelectedValue = CInt(MyReader("UnitID"))
                ' AmountVan is stored as the line's tax percent, which TxtQty_TextChanged
                ' multiplies by 0.01.
                TxtTaxPerItem.Text = Val(MyReader("AmountVan").ToString)

                ' WarehousePosID "0" means no default warehouse, so the combo keeps whatever its
                ' fill selected.
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                End If

                TxtQty.Text = 1

                GetBarcodeUnitItems = True
            End If

            MyReader.Close()

            myCon.Close()
        Catch ex As Exception

        End Try
    End Function
#End Region


    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles CmbItemName.GotFocus
        ' The keyboard follows the UI language so item names can be typed in that script.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    Private Sub TxtDiscountItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountItems.Leave
        Try
            ' Any exception from the discount check is silently ignored.
            PriceCustomer()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Digits, '.' and Backspace pass. '%' (37) reaches an empty branch, so it passes too, which
    ''' allows entries like "10%". All other keys are blocked.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtDiscountItems.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 37 Then ' '%'
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs when the discount box is left. Writing TxtDiscountItems.Text from here raises
    ''' TextChanged, so the line's totals follow the new value.
    ''' </summary>
    Sub PriceCustomer()
        ' Any "n%" entry is converted to an amount before the cap is checked.
        ShowAmountPercent(TxtDiscountItems.Text)

        Dim DisUser As String
        Dim PerDis As String
        DisUser = Clsmain.DiscountUser(UserLoginID, BranchID, 0)
        ' The user's discount limit is used as a percent of quantity × price. Example: quantity 2,
        ' price 50 and limit 10 give a cap of 10. A typed 15 is then reset to 10, with a message,
        ' and focus returns to the box.
        PerDis = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(DisUser) * 0.01, 3)
        If Val(TxtDiscountItems.Text) > Val(PerDis) Then
            MessageBox.Show(GetMsg("DiscountNoN") & PerDis & "")
            TxtDiscountItems.Text = Val(PerDis)
            TxtDiscountItems.Focus()

        End If
    End Sub

    ''' <summary>
    ''' The method acts only when the text contains '%'. The number before the sign is used first
    ''' ("10%"); if that side is empty or not above "0", the number after it is used ("%10"). These
    ''' are string comparisons. Example: quantity 3, price 20 and "10%" give 6. If neither side
    ''' qualifies ("%" or "0%"), the discount becomes 0. Text without '%' is left as an amount.
    ''' </summary>
    Public Function ShowAmountPercent(ByVal s As String)
        Dim ItemPer As String
        ItemPer = s.ToString()
        Dim aTest() As String
        Dim strSplit As String

        strSplit = "%"c
        aTest = ItemPer.Split(strSplit)
        If aTest.Length - 1 > 0 Then
            If aTest(0) > "0" Then
                TxtDiscountItems.Text = Math.Round((Val(TxtQty.Text) * Val(TxtPrice.Text) * aTest(0)) * 0.01, 3)
            ElseIf aTest(1) > "0" Then
                TxtDiscountItems.Text = Math.Round((Val(TxtQty.Text) * Val(TxtPrice.Text) * aTest(1)) * 0.01, 3)
            Else
                TxtDiscountItems.Text = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Price, quantity and discount changes all recalculate the line here. Tax = (price × quantity
    ''' − discount) × tax percent × 0.01. Example: price 20, quantity 3, discount 6 and tax 15 give
    ''' a tax of 8.1 and a net of 60 − 6 + 8.1 = 62.1.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.TextChanged, TxtQty.TextChanged, TxtDiscountItems.TextChanged
        Try
            TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(TxtDiscountItems.Text)) * Val(TxtTaxPerItem.Text) * 0.01), 3)

            Dim ItemPer As String
            ItemPer = TxtDiscountItems.Text
            Dim aTest() As String
            Dim strSplit As String

            strSplit = "%"c
            aTest = ItemPer.ToString().Split(strSplit)
            If aTest.Length - 1 > 0 Then
                ' An empty left side ("" >= "0" is False) falls to the right side of the '%', so
                ' "%10" is read as 10 percent.
                If aTest(0) >= "0" Then
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(aTest(0)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(aTest(1)) * 0.01)) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                ' Without '%', the discount text is taken as a plain amount.
                TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(TxtDiscountItems.Text) + Val(TxtTaxItem.Text), 3)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter in the warehouse box moves to quantity; On Error Resume Next hides any
                ' focus error.
                TxtQty.Focus()
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A blank item name keeps focus on the name box.
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' The quantity must be above zero before focus moves on to the price.
                If Val(TxtQty.Text) <= 0.0 Then
                    TxtQty.Focus()
                    Exit Sub
                End If
                TxtPrice.Focus()
        End Select
    End Sub

    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When GetUnitBarcode returns 1, focus goes to the unit even if the code box is
                ' blank. Otherwise a blank code keeps focus on the code box.
                If GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()

                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If
        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CmbUnitName.KeyUp
        ' Only Enter adds the item.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' A zero or non-numeric TxtQtyNo falls back to quantity 1; otherwise its value is the line
        ' quantity.
        If Val(TxtQtyNo.Text) = 0 Then
            TxtQty.Text = 1
        Else
            TxtQty.Text = Val(TxtQtyNo.Text)
        End If


        BtnAddItem()
    End Sub


    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDiscountAmount.KeyUp, TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter in either invoice discount box jumps straight to Save.
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtDiscountAmount_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountPer.KeyPress
        Try
            ' Digits, '.' and Backspace only; unlike the line discount box, '%' is rejected here.
            If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                Exit Sub
            ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
                Exit Sub
            Else
                e.Handled = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtDiscountAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()
    End Sub

    ''' <summary>
    ''' The passed item number is stored in the shared ItemsNo field; nothing is returned.
    ''' </summary>
    Public Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function


    Private Sub BtnBrowse_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles BtnBrowse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter on the browse button moves focus to the unit combo.
                CmbUnitName.Focus()

        End Select

    End Sub


    Private Sub BtnCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' This handler is wired to BtnPrint, not to a cashier button.
        BTNPRINTED()
    End Sub

    Private Sub BtnBrowseOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseOrder.Click
        Dim FrmRep As New FrmReportOfSalesInvoicesPOS
        FrmRep.ShowDialog()
        ' PosNo is read after the dialog closes. "0" loads nothing, but the permission and archive
        ' steps below still run.
        If PosNo <> "0" Then
            LoadDispayInvoices()
            FillData()
            PanelItem.Controls.Clear()
        End If
        ' These run after loading, so the permission check overrides the BtnPrint.Enabled = True
        ' set by LoadDispayInvoices; an archived year keeps Save off.
        BtnSave.Enabled = HasPermission(PermissionString, 592)
        BtnPrint.Enabled = HasPermission(PermissionString, 593)
        ArchiveFiles()
    End Sub


    ''' <summary>
    ''' The method looks for a return (FrmValue 10) in the same branch and financial year whose
    ''' ReturnInvoiceID is this invoice. If one is found, it shows that return's InvoiceID and gives
    ''' False. It gives True when no return exists, and also when the query throws, because True is
    ''' set first and the error is swallowed.
    ''' </summary>
    Function ReturnInvoice(ByVal InvoiceID As String) As Boolean
        Try
            ReturnInvoice = True
            Dim MyConnection As SqlConnection
            MyConnection = New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            Dim Command As SqlClient.SqlCommand
            Command = New SqlClient.SqlCommand
            Command.Connection = MyConnection
            MyConnection.Open()
            Command.CommandText = "Select InvoiceID from AllInvoices" _
            & " where ReturnInvoiceID=@InvoiceID And FinancialID=@FinancialID And BranchID=@BranchID and FrmValue=10"
            Command.Parameters.AddWithValue("@InvoiceID", InvoiceID)
            Command.Parameters.AddWithValue("@FinancialID", FinancialID)
            Command.Parameters.AddWithValue("@BranchID", BranchID)
            Dim dr As SqlClient.SqlDataReader
            dr = Command.ExecuteReader()
            If dr.Read Then
                MessageBox.Show(GetMsg("ReturnSalesFoundN") & dr("InvoiceID").ToString, GetMsg("HeaderRepN"))
                ReturnInvoice = False
            End If

            dr.Close()
            MyConnection.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Loads the sales invoice (FrmValue 9) whose InvoiceCode is PosNo. If that invoice already has
    ''' a return, the method exits before FillGridAdju and SUMTotal. If no invoice is found, both
    ''' still run.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim MyConnection As SqlConnection
            MyConnection = New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            MyConnection.Open()
            Dim MyCommand As SqlClient.SqlCommand
            MyCommand = New SqlClient.SqlCommand
            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "Select * from AllInvoices" _
            & " where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=9 and InvoiceCode=@PosNo"
            MyCommand.Parameters.AddWithValue("@BranchID", BranchID)
            MyCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            MyCommand.Parameters.AddWithValue("@PosNo", PosNo)

            Dim MyReader As System.Data.SqlClient.SqlDataReader
            MyReader = MyCommand.ExecuteReader()
            If MyReader.Read Then
                ' ReturnInvoice uses its own connection, so this reader can stay open while it
                ' runs.
                If ReturnInvoice(MyReader("InvoiceID").ToString) = False Then
                    MyReader.Close()
                    MyConnection.Close()
                    Exit Sub
                Else
                    ' The sales invoice's own InvoiceID goes into TxtReturnNo. Totals and
                    ' discounts are rounded to 2 decimals, and the total and net also pass through
                    ' GetDis.
                    TxtReturnNo.Text = MyReader("InvoiceID").ToString
                    TxtOrderNo.Text = MyReader("OrderPosNo").ToString
                    TxtTotals.Text = GetDis(Math.Round(Val(MyReader("TotalInv").ToString), 2))
                    TxtDiscountAmount.Text = Math.Round(Val(MyReader("DiscountInv").ToString), 2)
                    TxtTaxTotal.Text = Math.Round(Val(MyReader("TaxAmount").ToString), 2)
                    TxtNet.Text = GetDis(Math.Round(Val(MyReader("NetInv").ToString), 2))


                    PostGaid(MyReader("UserID").ToString)
                    BtnPrint.Enabled = True
                    ' Header values from the invoice (car, salesman, customer name, order type,
                    ' position) are copied into form-level fields.
                    DeriveNo = MyReader("CarID").ToString
                    SalemanPosID = MyReader("SalesManCode").ToString
                    NewCusName = MyReader("CustomerName").ToString
                    TyOrder = MyReader("TypeOrderPos").ToString
                    DepartmentID = MyReader("PostionID").ToString
                End If
            End If

            MyReader.Close()
            MyConnection.Close()
            FillGridAdju()
            SUMTotal()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Builds the unit list for one item. PriceU is the unit price plus its tax percent, rounded to
    ''' 2 places: price 100 with 15 percent gives 115. Rows are ordered by unit size, then price.
    ''' </summary>
    Private Sub LoadDisplaySalesDateialsUnit(ByVal ItemID As String)
        Try
            Dim S As String = ""
            Dim U As String = ""
            If currentLanguage = "ar-Sa" Then
                S = "ItemName"
                U = "MName"
            ElseIf currentLanguage = "en-Us" Then
                S = "ItemNameEng"
                U = "MNameEng"
            End If

            ' QtyActual is the floor of all positive QuantityAv stock for the item divided by the
            ' unit size, and QtyActual1 is the floor of the smallest qtyav in ViewQuantityJoin
            ' divided by it; a null becomes 0. Example: 25 pieces in a 12-piece unit give 2.
            AdU = New SqlClient.SqlDataAdapter("select ItemID as ItemIDU," & S & " as ItemNameU,UnitID as UnitIDU," _
                                                            & U & " as UnitNameU,Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2) as PriceU,Qty as QuantityU,UnitPriceAverage,isnull(Floor((Select sum(QuantityAv) from Quantity where Quantity.ItemID=ViewUnits.ItemID" _
                                                            & " and Quantity.BranchID=ViewUnits.BranchID and Quantity.QuantityAv>0)/Qty),0) as QtyActual,isnull(Floor((Select min(qtyav) from ViewQuantityJoin where ViewQuantityJoin.JoinItem=ViewUnits.ItemID" _
                                                            & " and ViewQuantityJoin.BranchID=ViewUnits.BranchID)/Qty),0) as QtyActual1 from ViewUnits where ItemID=@ItemID and BranchID=@BranchID order by Qty,UnitSalesPrice", SqlConstring)
            AdU.SelectCommand.Parameters.AddWithValue("@ItemID", ItemID)
            AdU.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmdU = New SqlClient.SqlCommandBuilder(AdU)
            ' TbU is cleared so units of a previously shown item don't remain in the table.
            TbU.Clear()
            AdU.Fill(TbU)
            For i As Integer = 0 To TbU.Rows.Count - 1
                ' Each row keeps the larger of the two available-quantity figures.
                If Val(TbU.Rows(i)("QtyActual")) < Val(TbU.Rows(i)("QtyActual1")) Then
                    TbU.Rows(i)("QtyActual") = Val(TbU.Rows(i)("QtyActual1"))
                End If
            Next
            DataGridView2.DataSource = TbU
            ' The picker is shown only when the grid reports more than one row.
            If DataGridView2.Rows.Count > 1 Then
                DataGridView2.Visible = True

            Else
                DataGridView2.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        ' Clicks on the header row (index −1) are ignored.
        If e.RowIndex < 0 Then Exit Sub
        CmbUnitName.SelectedValue = DataGridView2.Rows(e.RowIndex).Cells("UnitIDU").Value
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted in WinForms, so
        ' the handler is called directly.
        CmbUnitName_SelectionChangeCommitted(sender, e)
        If Val(TxtQtyNo.Text) = 0 Then
            TxtQty.Text = 1
        Else
            TxtQty.Text = Val(TxtQtyNo.Text)
        End If


        BtnAddItem()
    End Sub

    ''' <summary>
    ''' Every time rows are added, the SR column is renumbered from 1, skipping the new-row
    ''' placeholder.
    ''' </summary>
    Private Sub DataGridView2_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        Try
            Dim Nu As Integer = 1

            For Each Drow As DataGridViewRow In Me.DataGridView2.Rows
                If Not Drow.IsNewRow Then
                    Drow.Cells("SR").Value = Nu
                    Nu = Nu + 1
                End If
            Next Drow
        Catch ex As Exception

        End Try
    End Sub


    Public Sub PlayBackgroundSoundFile()
        ' Plays POS1.wav from the startup folder. Background mode returns at once instead of
        ' waiting for the sound to finish.
        My.Computer.Audio.Play(Application.StartupPath & "\POS1.wav", AudioPlayMode.Background)
    End Sub
End Class
