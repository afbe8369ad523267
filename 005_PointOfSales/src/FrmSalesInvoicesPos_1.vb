' Builds the lines of a point-of-sale invoice in the DGVINVOICE grid, which is bound to the TbD
' table. An item code arrives from a clicked button as an item ID, or failing that is resolved as
' a barcode or weight code; the unit and warehouse combos are then filled, and the line is added
' or merged through BtnAddItem once ValidationsData passes. GetOffer writes the current offer for
' an item and unit into the shared ObOffer array, which BtnAddItem copies into each new row.
' GetOfferPrice then reapplies offer pricing across the grid. DeleteROW is shared state: the
' quantity sums read it, and BtnAddItem clears it after each add.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

#Region "Functions"
    ''' <summary>
    ''' Returns the base quantity already in the grid for one item, warehouse and batch, as the sum
    ''' of Quantity times QuantityFull, skipping the row whose index string equals DeleteROW. For
    ''' example, matching rows of 2 x 12 and 1 x 1 give 25. Any exception ends the loop and keeps
    ''' the total reached so far.
    ''' </summary>
    Function SumQty(ByVal It As String, ByVal Wr As String, ByVal Ba As String)
        Try
            SumQty = 0
            For Each i As DataGridViewRow In DGVINVOICE.Rows
                ' RowIndex is compared as text, so an empty DeleteROW matches no row and every row
                ' is counted.
                If DeleteROW <> i.Cells("ItemID").RowIndex.ToString Then
                    If (i.Cells("ItemID").Value = It And i.Cells("WareHouseID").Value = Wr And i.Cells("BatchNo").Value = Ba) Then
                        SumQty = Val(i.Cells("Quantity").Value) * Val(i.Cells("QuantityFull").Value) + Val(SumQty)
                    End If

                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Sums the raw Quantity of rows matching the item, unit, warehouse and batch, and returns it
    ''' as a string. It starts as "", which Val reads as 0, so matches of 2 and 3 give "5" and no
    ''' match leaves "".
    ''' </summary>
    Function SumQtyOffer(ByVal It As String, ByVal Un As String, ByVal Wr As String, ByVal Ba As String) As String
        Try
            SumQtyOffer = ""
            If DeleteROW = "" Then
                For Each i As DataGridViewRow In DGVINVOICE.Rows
                    If i.Cells("ItemID").Value = It And i.Cells("UnitID").Value = Un And i.Cells("WareHouseID").Value = Wr And i.Cells("BatchNo").Value = Ba Then
                        SumQtyOffer = Val(i.Cells("Quantity").Value) + Val(SumQtyOffer)
                    End If
                Next
            Else
                ' While a row is marked in DeleteROW, only rows whose OfferItem is "0" are
                ' counted, so offer lines are left out of the sum.
                For Each i As DataGridViewRow In DGVINVOICE.Rows
                    If i.Cells("OfferItem").Value = "0" Then
                        If i.Cells("ItemID").Value = It And i.Cells("UnitID").Value = Un And i.Cells("WareHouseID").Value = Wr And i.Cells("BatchNo").Value = Ba Then
                            SumQtyOffer = Val(i.Cells("Quantity").Value) + Val(SumQtyOffer)

                        End If
                    End If
                Next
            End If


        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Checks the entry fields in a fixed order and reports only the first failure, returning False
    ''' for it. When the BarcodeInvoice setting is "True", focus is not moved, so a scanner can keep
    ''' typing into the current field. The final QuantityFill check moves focus either way.
    ''' </summary>
    Function ValidationsData() As Boolean
        Dim Msg1 As String

        Msg1 = Clsmain.GetEnter2("SettingSystem", "BarcodeInvoice")


        ValidationsData = True
        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            If Msg1 = "True" Then
            Else
                CmbItemName.Focus()
            End If
            ValidationsData = False

        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            If Msg1 = "True" Then
            Else
                CmbUnitName.Focus()
            End If
            ValidationsData = False
        ElseIf CmbWarehoseName.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))

            If Msg1 = "True" Then
            Else
                CmbWarehoseName.Focus()
            End If
            ValidationsData = False
        ElseIf Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            If Msg1 = "True" Then
            Else
                TxtQty.Focus()
            End If
            ValidationsData = False
        ElseIf Val(TxtPrice.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            If Msg1 = "True" Then
            Else
                TxtPrice.Focus()
            End If
            ValidationsData = False
        ElseIf Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
        Else
        End If
    End Function

    ''' <summary>
    ''' Click handler for an item button whose Name holds the item ID; it paints the button green
    ''' and loads that item into the entry fields.
    ''' </summary>
    Private Sub CmbItemNoAdd(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim bt As New Windows.Forms.Button
            bt = DirectCast(sender, Button)
            Dim B As String

            B = bt.Name
            CmbItemNo.Text = B
            bt.BackColor = Color.LightGreen

            If CmbItemNo.Text.Trim <> "" Then

                Dim TxtItemName1 As String = ""
                ' For any language other than these two the name stays "", which sends the code
                ' down the barcode path below.
                If currentLanguage = "ar-Sa" Then
                    TxtItemName1 = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    TxtItemName1 = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                ' When no item has this ID, the text is tried as a unit barcode. If that also
                ' fails it goes to GetItemWeight, and the sub exits before the quantity is set or
                ' the line is added.
                If TxtItemName1 = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    ElseIf GetBarcodeUnitItems("1") Then
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        Me.GetItemWeight(Me.CmbItemNo.Text)
                        Exit Sub
                    End If
                Else
                    CmbItemName.Text = TxtItemName1

                    ' Val turns a missing AmountVan into 0, so the item's tax rate defaults to
                    ' zero.
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text))

                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, CmbWarehoseName)

                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, CmbWarehoseName)
                    End If

                    ' A WarehousePosID of "0" leaves the warehouse combo at whatever FILLCOMBOBOX8
                    ' selected.
                    If ModPointOfSales.WarehousePosID <> "0" Then
                        CmbWarehoseName.SelectedValue = CInt(ModPointOfSales.WarehousePosID)
                    End If

                    CmbUnitName_SelectionChangeCommitted(sender, e)
                End If

                ' A blank or zero TxtQtyNo defaults the quantity to 1.
                If Val(TxtQtyNo.Text) = 0 Then
                    TxtQty.Text = 1
                Else
                    TxtQty.Text = Val(TxtQtyNo.Text)
                End If

                Me.LoadDisplaySalesDateialsUnit(CmbItemNo.Text)
                ' When DataGridView2 is hidden, the item is added straight away and the code box
                ' is cleared for the next entry. Otherwise the fields stay filled for a choice in
                ' that grid.
                If DataGridView2.Visible = False Then
                    BtnAddItem()

                    CmbItemNo.Focus()

                    CmbItemNo.Text = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Looks up today's offer for the item and unit in this branch and financial period: FrmValue
    ''' 21, PayType 2, with today between DateGr and DateEnd. Callers read the result from ObOffer
    ''' rather than from the return value.
    ''' </summary>
    Function GetOffer(ByVal ItemsID As String, ByVal UnitsID As String) As Object
        Dim ConnectionSql As New SqlConnection
        Try
            ConnectionSql.ConnectionString = ModPointOfSales.SqlConstring
            If ConnectionSql.State = ConnectionState.Closed Then ConnectionSql.Open()

            Dim CommandSqlForm As New SqlCommand

            CommandSqlForm.Connection = ConnectionSql

            Dim iFOUNDR As Int16 = 0

            Dim ReadrSql As SqlDataReader

            ' Today is formatted with the invariant culture as yyyy/MM/dd, so the date text does
            ' not depend on the machine's regional settings.
            CommandSqlForm.CommandText = "Select Quantity,Price,InvoiceID,UpdatePrice from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=21 and ItemID=@ItemID and UnitID=@UnitID and DateEnd>='" & Now().ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "' and DateGr<='" & Now().ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "' and PayType=2"
            CommandSqlForm.Parameters.AddWithValue("@BranchID", ModPointOfSales.BranchID)
            CommandSqlForm.Parameters.AddWithValue("@FinancialID", ModPointOfSales.FinancialID)
            CommandSqlForm.Parameters.AddWithValue("@ItemID", ItemsID)
            CommandSqlForm.Parameters.AddWithValue("@UnitID", UnitsID)
            ReadrSql = CommandSqlForm.ExecuteReader


            ' Only the first matching row is used. Slot 0 holds the offer invoice ID, slot 1 the
            ' offer quantity and slot 2 the offer price, rounded to 3 places.
            If ReadrSql.Read Then
                ObOffer(0) = ReadrSql("InvoiceID").ToString
                ObOffer(1) = Math.Round(Val(ReadrSql("Quantity").ToString), 3)
                ' A nonzero UpdatePrice stores 0 as the offer price, which later sends the row to
                ' IsValisIndexPriceZero in GetOfferPrice.
                If Val(ReadrSql("UpdatePrice").ToString) = 0 Then
                    ObOffer(2) = Math.Round(Val(ReadrSql("Price").ToString), 3)
                Else
                    ObOffer(2) = 0
                End If
            Else
                ObOffer(0) = 0
                ObOffer(1) = 0
                ObOffer(2) = 0
            End If
            CommandSqlForm.Dispose()
            ConnectionSql.Close()
            ReadrSql.Close()
            Return ObOffer
        Catch ex As Exception
            ' On any error the offer is cleared to zeros, so the line is treated as having no
            ' offer.
            ObOffer(0) = 0
            ObOffer(1) = 0
            ObOffer(2) = 0
        Finally
            ConnectionSql.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds the entered item as a new grid line, or folds it into an existing line with the same
    ''' item, unit and warehouse, then recomputes offers and totals.
    ''' </summary>
    Private Sub BtnAddItem()
        DataGridView2.Visible = False
        Dim FindRow As String

        Dim RowIndex As Integer = 0
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If

        Dim Mygoods As String = Clsmain.GetItemJoin(CmbItemNo.Text)

        Try

            If ValidationsData() = True Then

                ' IsValis returns "" when no existing row matches; any other value is passed to
                ' EditInvoice.
                FindRow = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, "")

                If FindRow = "" Then

                    Dim DRow As DataRow
                    DRow = TbD.NewRow


                    GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "0", "")
                    DRow("ItemID") = CmbItemNo.Text

                    DRow("CmbItemNameD") = CmbItemName.Text
                    DRow("UnitID") = CmbUnitName.SelectedValue
                    DRow("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                    DRow("Quantity") = Val(TxtQty.Text).ToString
                    DRow("Price") = Val(TxtPrice.Text).ToString
                    ' TotalDetails is quantity times price, rounded to 3 places; for example, 3 x
                    ' 2.5 gives 7.5.
                    DRow("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 3)
                    DRow("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 3)
                    DRow("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                    DRow("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                    DRow("NetDetails") = Math.Round(Val(TxtNetItems.Text), 3)

                    DRow("QuantityFull") = Val(TxtQtyFill.Text).ToString

                    ' Cost comes from price type 2, and OtherPrice from the salesman's configured
                    ' price type.
                    DRow("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 2)), 3)
                    DRow("OtherPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, ModPointOfSales.PriceSalesman)), 3)
                    DRow("OfferItem") = 0
                    DRow("ProductItem") = 0
                    DRow("BatchNo") = ""
                    DRow("NotesItem") = ModPointOfSales.ItemsNotes
                    DRow("ItemSpID") = ""

                    ' This call refreshes ObOffer for the item and unit, and its three slots are
                    ' copied into SNo, QuantityS and PriceS. St "0" lets GetOfferPrice process the
                    ' line.
                    GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue)
                    DRow("SNo") = ObOffer(0)
                    DRow("QuantityS") = ObOffer(1)
                    DRow("PriceS") = ObOffer(2)
                    DRow("St") = "0"

                    TbD.Rows.Add(DRow)

                    ' Rebinding makes the new TbD row appear in DGVINVOICE before MoveRow selects
                    ' it.
                    DGVINVOICE.DataSource = TbD

                    GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "1", "")

                    ClearText()

                    MoveRow(1)
                Else
                    GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "0", "")

                    EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, ""))

                    GetOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, "1", "")
                    ClearText()
                End If

                GetOfferPrice("S")

                Call SUMTotal()

                FillData()
                ' Clearing DeleteROW means the next SumQty and SumQtyOffer calls count every row
                ' again.
                DeleteROW = ""
                ClearText()
                CmbItemNo.Focus()
            End If
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Selects column 4 of the last grid row, which scrolls to the line just added. Errors such as
    ''' an unselectable cell are swallowed.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim r As Int32 = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(4, r)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' With "D", every row whose St is not "2" is first reset: St becomes 0 and SGroNo is cleared.
    ''' Offer rows also lose their discount and have tax and net recomputed. For example, total 100
    ''' at 15% gives tax 15 and net 115.
    ''' </summary>
    Public Sub GetOfferPrice(ByVal T As String)


        If T = "D" Then
            For Each i As DataGridViewRow In DGVINVOICE.Rows
                If i.Cells("St").Value <> "2" Then
                    i.Cells("St").Value = 0
                    i.Cells("SGroNo").Value = ""
                    If Val(i.Cells("SNo").Value) <> 0 Then
                        i.Cells("DiscountDetails").Value = 0

                        '  TaxDetails
                        i.Cells("TaxDetails").Value = Math.Round((Val(i.Cells("TotalDetails").Value) - Val(i.Cells("DiscountDetails").Value)) * Val(i.Cells("TaxPerItem").Value) * 0.01, 3)
                        ' Net is total minus discount plus tax, rounded to 3 places.
                        i.Cells("NetDetails").Value = Math.Round(Val(i.Cells("TotalDetails").Value) - Val(i.Cells("DiscountDetails").Value) + Val(i.Cells("TaxDetails").Value), 3)
                    End If
                End If
            Next
        End If
        ' For every offer row still at St 0, the offer ID goes to IsValisIndexPriceZero when
        ' PriceS is 0, and to IsValisIndexPriceStand otherwise.
        For Each i As DataGridViewRow In DGVINVOICE.Rows
            If Val(i.Cells("SNo").Value) <> 0 Then
                If Val(i.Cells("St").Value) = 0 Then
                    If Val(i.Cells("PriceS").Value) = 0 Then
                        IsValisIndexPriceZero(i.Cells("SNo").Value)
                    Else
                        IsValisIndexPriceStand(i.Cells("SNo").Value)
                    End If

                End If


            End If
        Next


    End Sub

#End Region

End Class
