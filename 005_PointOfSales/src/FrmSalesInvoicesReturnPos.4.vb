' Handles line entry on a point-of-sale return form. An item code, typed or taken from a clicked
' button's name, is resolved to its name, units and warehouse, checked, and then added to the grid
' DGVINVOICE through the DataTable TbD that the grid is bound to. When the return names an
' original sales invoice, the quantities still returnable, the offer details and the costs are
' read from that invoice's details, so returned lines inherit them. ObOffer carries the offer
' fields, from GetOffer or from the row being edited, into the new line. DeleteROW marks the row
' under edit, so SumQty leaves it out; BtnAddItem clears it afterwards.
Partial Public Class FrmSalesInvoicesReturnPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BtnAddItem appends each new line to this table and then rebinds DGVINVOICE to it.
    ''' </summary>
    Dim TbD As New DataTable
    ''' <summary>
    ''' Six offer fields for the line being added, in this order: OfferItem, ProductItem, special
    ''' quantity, special number, special price and special state. GetOffer writes them, or they are
    ''' copied from the current row, and BtnAddItem then reads them.
    ''' </summary>
    Dim ObOffer(5) As Object

#Region "Valis"

    ''' <summary>
    ''' Returns the grid row index, as text, of the first row that has a nonzero OfferItem and
    ''' matches all six keys. It returns an empty string when nothing matches or the scan throws,
    ''' because the result is set to empty before the loop starts.
    ''' </summary>
    Public Function IsValisOffer(ByVal It As String, ByVal Un As String, ByVal Wa As String, ByVal Ba As String, ByVal Off As String, ByVal ItSp As String) As String
        Try
            IsValisOffer = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("OfferItem").Value <> "0" Then
                    If row.Cells("ItemID").Value = It And row.Cells("UnitID").Value = Un And row.Cells("WareHouseID").Value = Wa And row.Cells("BatchNo").Value = Ba And row.Cells("OfferItem").Value = Off And row.Cells("ItemSpID").Value = ItSp Then
                        Return row.Cells("ItemID").RowIndex.ToString
                    End If
                End If
            Next row
        Catch ex As Exception

        End Try
    End Function
#End Region

    ''' <summary>
    ''' Checks the entry fields in a fixed order and stops at the first failure, showing its message
    ''' and returning False. Val turns blank or non-numeric text into 0, so an empty quantity fails
    ''' the quantity test. A quantity-per-unit of 0 is rejected before CheckQty runs, because
    ''' CheckQty divides by it.
    ''' </summary>
    Function ValidationsData() As Boolean

        Dim exEnter As String

        ' When this setting reads "True", the first five failures leave focus where it is instead
        ' of moving it to the faulty field. The last two checks always move focus.
        exEnter = Clsmain.GetEnter2("SettingSystem", "BarcodeInvoice")

        ValidationsData = True
        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            If exEnter = "True" Then
            Else
                CmbItemName.Focus()
            End If
            ValidationsData = False
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            If exEnter = "True" Then
            Else
                CmbUnitName.Focus()
            End If
            ValidationsData = False
        ElseIf CmbWarehoseName.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            If exEnter = "True" Then
            Else
                CmbWarehoseName.Focus()
            End If
            ValidationsData = False
        ElseIf Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            If exEnter = "True" Then
            Else
                TxtQty.Focus()
            End If
            ValidationsData = False
        ElseIf Val(TxtPrice.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            If exEnter = "True" Then
            Else
                TxtPrice.Focus()
            End If
            ValidationsData = False
        ElseIf Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
        ElseIf CheckQty() = True Then
            TxtQty.Focus()
            ValidationsData = False
        End If

    End Function

#Region "Def SumQty"

    ''' <summary>
    ''' Totals, in base units, what the grid already holds for one item, warehouse, unit and batch.
    ''' Each matching row adds Quantity times QuantityFull, so rows of 2 x 12 and 3 x 1 give 27. The
    ''' parameter order is item, warehouse, unit, batch. An exception ends the sum early and keeps
    ''' what was added so far.
    ''' </summary>
    Public Function SumQty(ByVal It As String, ByVal Wa As String, ByVal Un As String, ByVal Ba As String)
        Try
            SumQty = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                ' Skips the row being edited, so its old quantity is not counted against its own
                ' new value.
                If DeleteROW = row.Cells("ItemID").RowIndex.ToString Then
                Else
                    If row.Cells("ItemID").Value = It And row.Cells("WareHouseID").Value = Wa And row.Cells("UnitID").Value = Un And row.Cells("BatchNo").Value = Ba Then
                        SumQty = (Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value)) + Val(SumQty)
                    End If
                End If

            Next row

        Catch ex As Exception
        End Try
    End Function

#End Region
    ''' <summary>
    ''' Returns True to block the line when the requested quantity exceeds what may still be
    ''' returned from the referenced invoice. Without an invoice number no limit applies, and it
    ''' returns False.
    ''' </summary>
    Function CheckQty() As Boolean
        Try
            Dim QtyRe As String
            Dim QtyR As String
            Dim newQtyR As String
            QtyR = ""
            newQtyR = "0"
            CheckQty = False
            If TxtReturnNo.Text.Trim <> "" Then
                ' Returnable base units from the original invoice, minus those already in the grid
                ' for this item, unit and warehouse, with the batch left empty.
                QtyRe = Clsmain.GetQuantityReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtReturnNo.Text, FinancialID, 9, "") - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbUnitName.SelectedValue, ""))
                If Val(TxtQtyFill.Text) = "0" Then
                Else
                    ' Converts the remainder to the chosen unit: 18 base units left at 12 per unit
                    ' gives 1.5.
                    newQtyR = Math.Round(Val(Val(QtyRe) / Val(TxtQtyFill.Text)), 2)
                End If
                If Val(TxtQty.Text) > Val(newQtyR) Then
                    MessageBox.Show(Clsmain.GetMsg("QrtChekSales") + vbNewLine + Clsmain.GetMsg("AtualQtyN") + newQtyR, Clsmain.GetMsg("HeaderRepN"))
                    ' Caps the quantity at the remaining amount, so the user can retry with the
                    ' allowed value.
                    TxtQty.Text = newQtyR
                    CheckQty = True
                End If
            End If

        Catch ex As Exception
            ' Any failure in the lookup is treated as over the limit, so the line is not added.
            CheckQty = True
        End Try
    End Function

    ''' <summary>
    ''' Click handler for item buttons, where the button's Name is the item code. A code with no
    ''' item name for the current language goes down the barcode path. A known item gets its name,
    ''' tax, units and warehouses loaded. Unless DataGridView2 is shown for a choice, the line is
    ''' added at once.
    ''' </summary>
    Private Sub CmbItemNoAdd(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim bt As New System.Windows.Forms.Button
            bt = sender
            Dim argss As String = bt.Name
            CmbItemNo.Text = argss
            bt.BackColor = Color.LightGreen
            If CmbItemNo.Text.Trim <> "" Then
                Dim ItemName As String = ""
                ' Only "ar-Sa" and "en-Us" fill the name, so any other language leaves it empty
                ' and sends the code down the barcode path.
                If currentLanguage = "ar-Sa" Then
                    ItemName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If ItemName = "" Then
                    ' When GetUnitBarcode returns 1, the barcode is loaded with "0". Otherwise
                    ' GetBarcodeUnitItems("1") is tried, and if it returns False, GetItemWeight
                    ' handles the code and the handler exits before setting the quantity or adding
                    ' a line.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    ElseIf GetBarcodeUnitItems("1") = True Then
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        GetItemWeight(CmbItemNo.Text)
                        Exit Sub
                    End If
                Else
                    CmbItemName.Text = ItemName
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text))
                    If currentLanguage = "ar-Sa" Then
                        ' The unit and warehouse lists are limited to this item and this branch.
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' Preselects the item's default unit, and the POS warehouse when one is set
                    ' (nonzero), before the unit-change handler runs.
                    CmbUnitName.SelectedValue = CInt(Val(Clsmain.GetEnter4("Items", "MDCodeUnit", "ItemID", CmbItemNo.Text)))
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                End If

                ' A preset count in TxtQtyNo overrides the default quantity of 1.
                If Val(TxtQtyNo.Text) = 0 Then
                    TxtQty.Text = 1
                Else
                    TxtQty.Text = Val(TxtQtyNo.Text)
                End If
                LoadDisplaySalesDateialsUnit(CmbItemNo.Text)
                ' When DataGridView2 is visible the user must pick from it, so adding is left for
                ' later.
                If DataGridView2.Visible = False Then
                    BtnAddItem()
                    CmbItemNo.Focus()
                    CmbItemNo.Text = ""
                Else : Exit Sub
                End If
            Else
                Exit Sub
            End If


        Catch ex As Exception

        End Try
    End Sub

#Region "BtnAddItem"

    ''' <summary>
    ''' Adds the entered item as a new grid line or merges it into a matching line. For a new line
    ''' (DeleteROW empty), the offer fields come from the original invoice through GetOffer. When
    ''' editing, they are copied from the current grid row, so the edited line keeps them.
    ''' </summary>
    Private Sub BtnAddItem()
        DataGridView2.Visible = False
        Dim i As Integer = 0
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        Else
            Try
                'Function for to control show to offer
                If DeleteROW = "" Then
                    GetOffer()
                Else

                    ObOffer(0) = DGVINVOICE.CurrentRow.Cells("OfferItem").Value.ToString
                    ObOffer(1) = DGVINVOICE.CurrentRow.Cells("ProductItem").Value.ToString
                    ObOffer(2) = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("QuantityS").Value.ToString), 3)
                    ObOffer(3) = DGVINVOICE.CurrentRow.Cells("SNo").Value.ToString
                    ObOffer(4) = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("PriceS").Value.ToString), 3)
                    ObOffer(5) = DGVINVOICE.CurrentRow.Cells("St").Value.ToString
                End If

                If ValidationsData() = True Then

                    ' A line counts as the same when item, unit, warehouse, empty batch, OfferItem
                    ' and ProductItem all match. A match goes to EditInvoice instead of adding a
                    ' row.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, "", ObOffer(0), ObOffer(1)) = "" Then
                        Dim NewData As DataRow
                        NewData = TbD.NewRow
                        NewData("ItemID") = CmbItemNo.Text
                        NewData("CmbItemNameD") = CmbItemName.Text
                        NewData("UnitID") = CmbUnitName.SelectedValue
                        NewData("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        NewData("Quantity") = Val(TxtQty.Text).ToString
                        NewData("Price") = Val(TxtPrice.Text).ToString
                        NewData("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                        NewData("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                        NewData("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                        NewData("TaxPerItem") = Val(TxtTaxPerItem.Text).ToString
                        NewData("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)
                        NewData("QuantityFull") = Val(TxtQtyFill.Text).ToString
                        If TxtReturnNo.Text.Trim <> "" Then
                            ' For an invoice-based return, cost and other price are taken per base
                            ' unit from the original invoice line and scaled by the unit size. For
                            ' example, 120 over 12 base units, at 6 per unit, gives 60.
                            NewData("CostPrice") = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", NewData("ItemID").ToString, "InvoiceID", TxtReturnNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                            NewData("OtherPrice") = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", NewData("ItemID").ToString, "InvoiceID", TxtReturnNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                        Else
                            ' Without an original invoice, prices come from PricsItems, using type
                            ' 2 for CostPrice and PriceSalesman for OtherPrice.
                            NewData("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                            NewData("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                        End If
                        NewData("OfferItem") = ObOffer(0)
                        NewData("ProductItem") = ObOffer(1)
                        NewData("BatchNo") = ""
                        NewData("NotesItem") = ItemsNotes
                        NewData("ItemSpID") = ""
                        NewData("SNo") = ObOffer(3)
                        NewData("QuantityS") = ObOffer(2)
                        NewData("PriceS") = ObOffer(4)
                        NewData("St") = ObOffer(5)
                        TbD.Rows.Add(NewData)
                        ' Rebinding makes the grid show the newly added row.
                        DGVINVOICE.DataSource = TbD
                        GetOffer(NewData("QuantityS"), NewData("St"), ObOffer(0), ObOffer(1))
                        ClearText()
                        MoveRow(1)
                    Else
                        Dim IndexRow As Integer
                        IndexRow = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, "", ObOffer(0), ObOffer(1))
                        EditInvoice(IndexRow)
                        GetOffer(DGVINVOICE.Rows(IndexRow).Cells("QuantityS").Value, DGVINVOICE.Rows(IndexRow).Cells("St").Value, ObOffer(0), ObOffer(1))
                        ClearText()
                    End If
                    ' After either branch, the totals and data are refreshed and DeleteROW is
                    ' cleared, so the next entry is treated as a new line.
                    SUMTotal()
                    FillData()
                    DeleteROW = ""
                    ClearText()
                    CmbItemNo.Focus()

                End If

            Catch ex As Exception

            End Try
        End If
    End Sub
#End Region

#Region "Get Offer"

    ''' <summary>
    ''' Loads the offer fields for the same item, unit, warehouse and branch from the original
    ''' invoice's details into ObOffer, using the first matching row. With no numeric return number,
    ''' or no match, the numeric fields become 0 and the state becomes empty. It returns the ObOffer
    ''' array itself. On an exception it returns Nothing, and ObOffer may be partly filled.
    ''' </summary>
    Public Function GetOffer()
        Dim reader As SqlClient.SqlDataReader
        Dim connection As SqlClient.SqlConnection = Nothing
        Try
            ' Val gives 0 for a blank or non-numeric number, so such returns get the default offer
            ' fields.
            If Val(TxtReturnNo.Text) <> 0 Then
                connection = New SqlClient.SqlConnection()
                connection.ConnectionString = SqlConstring
                connection.Open()
                Dim command As New SqlClient.SqlCommand()
                command.Connection = connection

                Dim Bal As Short = 0

                ' The values are bound as parameters rather than spliced into the SQL text.
                command.CommandText = "Select OfferItem,ProductItem,SpecialNo,SpeciaQty,SpeciaPrice,SpeciaState from ViewAllInvoice_InvoiceDetails where ItemID = @ItemID and UnitID=@UnitID and  WareHouseID = @WareHouseID  and BranchID= @BranchID and FrmValue=9 and InvoiceID=@InvoiceID"
                command.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
                command.Parameters.AddWithValue("@UnitID", CmbUnitName.SelectedValue)
                command.Parameters.AddWithValue("@WareHouseID", CmbWarehoseName.SelectedValue)
                command.Parameters.AddWithValue("@BranchID", BranchID)
                command.Parameters.AddWithValue("@InvoiceID", TxtReturnNo.Text)

                reader = command.ExecuteReader()
                If reader.Read Then
                    ObOffer(0) = reader("OfferItem").ToString
                    ObOffer(1) = reader("ProductItem").ToString
                    ObOffer(2) = Math.Round(Val(reader("SpeciaQty").ToString), 3)
                    ObOffer(3) = reader("SpecialNo").ToString
                    ObOffer(4) = Math.Round(Val(reader("SpeciaPrice").ToString), 3)
                    ObOffer(5) = reader("SpeciaState").ToString

                Else
                    ObOffer(0) = 0
                    ObOffer(1) = 0
                    ObOffer(2) = 0
                    ObOffer(3) = 0
                    ObOffer(4) = 0
                    ObOffer(5) = ""
                End If
                command.Dispose()
                connection.Close()
                reader.Close()
            Else
                ObOffer(0) = 0
                ObOffer(1) = 0
                ObOffer(2) = 0
                ObOffer(3) = 0
                ObOffer(4) = 0
                ObOffer(5) = ""
            End If

            Return ObOffer

        Catch ex As Exception

        Finally
            ' Disposes the connection even when the query throws.
            If connection IsNot Nothing Then connection.Dispose()
        End Try
    End Function

#End Region

End Class
