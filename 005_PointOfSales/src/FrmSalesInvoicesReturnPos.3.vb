' Part of a point-of-sale return form that keeps its invoice lines in the DGVINVOICE grid and
' checks offer quantities against them. Values from the entry controls go into a grid row through
' EditInvoice. EditInvoice either overwrites the row or adds to it, depending on whether DeleteROW
' is set, and the same field changes which rows SumQtyOffer counts. IsValis finds an existing row
' by its item, unit, warehouse, batch, offer and product keys, and FillData colours rows by their
' offer and product flags. The CheckOfferQty functions walk the grid and compare summed or ratio
' quantities with each row's QuantityS, reading cells through Val so that empty cells count as
' zero.
Imports System.Data.SqlClient
Imports Accounting.ModPointOfSales

Partial Public Class FrmSalesInvoicesReturnPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When not empty, EditInvoice takes its overwrite path and SumQtyOffer leaves offer rows out;
    ''' when empty, EditInvoice adds the entry to the row and SumQtyOffer counts every matching row.
    ''' </summary>
    Private DeleteROW As String

    ''' <summary>
    ''' Entry controls whose values EditInvoice copies into the chosen grid row; TxtQtyFill supplies
    ''' QuantityFull and scales cost on returns.
    ''' </summary>
    Friend WithEvents CmbUnitName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbWarehoseName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPrice As System.Windows.Forms.TextBox
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetItems As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiscountItems As System.Windows.Forms.TextBox
    Friend WithEvents TxtQtyFill As System.Windows.Forms.Label

    ''' <summary>
    ''' Returns True if any numbered row (SNo nonzero) in offer group St has a QuantityS that
    ''' differs from the total Quantity of all numbered rows in that group. For example, two rows in
    ''' one group with quantities 2 and 3 pass only if each row's QuantityS is 5.
    ''' </summary>
    Function CheckOfferQty() As Boolean
        CheckOfferQty = False
        For Each RowDGV As DataGridViewRow In DGVINVOICE.Rows
            If Val(RowDGV.Cells("SNo").Value) <> 0 Then
                If RowDGV.Cells("St").Value <> "" Then
                    If Val(CheckOfferQtySum(RowDGV.Cells("St").Value)) <> Val(RowDGV.Cells("QuantityS").Value) Then
                        CheckOfferQty = True
                    End If
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Sums Quantity over numbered rows whose St equals Ty, and returns 0 when no row matches.
    ''' </summary>
    Function CheckOfferQtySum(ByVal Ty As String)
        Dim RESULT As String = "0"
        For Each RowDGV As DataGridViewRow In DGVINVOICE.Rows
            If Val(RowDGV.Cells("SNo").Value) <> 0 Then
                If RowDGV.Cells("St").Value = Ty Then
                    RESULT = Val(RESULT) + Val(RowDGV.Cells("Quantity").Value)
                End If
            End If
        Next
        Return Val(RESULT)
    End Function
    ''' <summary>
    ''' Checks unnumbered (SNo zero) non-offer rows that belong to an offer group. Each such row's
    ''' QuantityS must equal the ratio that CheckOfferQtySumFree computes from the row's own
    ''' quantity and item, and any mismatch makes the result True.
    ''' </summary>
    Function CheckOfferQtyFree() As Boolean
        CheckOfferQtyFree = False
        For Each RowDGV As DataGridViewRow In DGVINVOICE.Rows
            If Val(RowDGV.Cells("SNo").Value) = 0 Then
                If RowDGV.Cells("St").Value <> "" And RowDGV.Cells("OfferItem").Value = "0" Then
                    Dim RESULT As String = Val(CheckOfferQtySumFree(RowDGV.Cells("St").Value, RowDGV.Cells("Quantity").Value, RowDGV.Cells("ItemID").Value))
                    If Val(RESULT) <> Val(RowDGV.Cells("QuantityS").Value) Then
                        CheckOfferQtyFree = True
                    End If
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Uses only the first unnumbered offer row (OfferItem not "0") in group Ty. If that row holds
    ''' a different item, the result is QtyR divided by its quantity; if it holds the same item, its
    ''' quantity is added to QtyR first. With QtyR 10 and an offer quantity of 2 this gives 5 for a
    ''' different item and 6 for the same item. Returns "0" when no offer row is found.
    ''' </summary>
    Function CheckOfferQtySumFree(ByVal Ty As String, ByVal QtyR As String, ByVal ItemNo As String)
        Dim RESULT As String = "0"
        For Each RowDGV As DataGridViewRow In DGVINVOICE.Rows
            If Val(RowDGV.Cells("SNo").Value) = 0 Then
                If RowDGV.Cells("St").Value = Ty And RowDGV.Cells("OfferItem").Value <> "0" Then
                    If RowDGV.Cells("ItemID").Value <> ItemNo Then
                        RESULT = Val(QtyR) / Val(RowDGV.Cells("Quantity").Value)
                    Else
                        RESULT = (Val(QtyR) + Val(RowDGV.Cells("Quantity").Value)) / Val(RowDGV.Cells("Quantity").Value)
                    End If
                    Exit For
                End If
            End If
        Next
        Return RESULT
    End Function

    ''' <summary>
    ''' Asks for confirmation with No as the default button; 6 is DialogResult.Yes, so only Yes
    ''' resets the form through NEWRECORD.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim msgStr As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, _
                           MessageBoxOptions.RightAlign)
        If msgStr = 6 Then
            NEWRECORD()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Writes the entry controls into grid row ROW. Any exception ends the update silently, so
    ''' cells set before the failure keep their new values.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try
            ' With DeleteROW set, the row is replaced: quantity, price, discount and tax come
            ' straight from the text boxes. Net is total minus discount plus tax, and each value
            ' is rounded to three places.
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text).ToString()
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Val(TxtPrice.Text).ToString()
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)

                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text).ToString()
                ' For a return against an existing invoice, unit cost and other price come from
                ' that invoice's line for the item (CostPrice/QuantityFull in the view) and are
                ' multiplied by TxtQtyFill.
                If TxtReturnNo.Text.Trim <> "" Then
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtReturnNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtReturnNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                Else
                    ' Without a source invoice, cost and other price come from Clsmain.PricsItems
                    ' for the item and unit, and they are not multiplied by TxtQtyFill.
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                End If
            Else
                ' With DeleteROW empty, the entry is merged into the row: quantity and discount
                ' are added to the existing values, and tax is recalculated as a percentage of the
                ' discounted total. For example, an existing quantity of 2 plus 3 at price 4 gives
                ' a total of 20, and a discount of 1 plus 1 gives 2. At 5 percent, tax is
                ' (20-2)*5*0.01 = 0.9, so net is 18.9.
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) + Val(TxtQty.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Val(TxtPrice.Text).ToString()
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)

                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text).ToString()

                If TxtReturnNo.Text.Trim <> "" Then
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "CostPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtReturnNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "OtherPrice/QuantityFull", "ItemID", DGVINVOICE.Rows(ROW).Cells("ItemID").Value, "InvoiceID", TxtReturnNo.Text, "FrmValue", "9", "BranchID", BranchID)) * Val(TxtQtyFill.Text), 3)
                Else
                    DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                    DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)
                End If
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Resets the item entry fields after a line is entered. Price, discount and net go to "0", the
    ''' other fields become empty, and the line's serial and note values are cleared as well.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        TxtPrice.Text = "0"
        TxtDiscountItems.Text = "0"
        TxtNetItems.Text = "0"
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        TxtQtyNo.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        SerialNoR = ""
        NotesItemR = ""


    End Sub

    ''' <summary>
    ''' Refreshes how each committed row is shown. The unit combo column mirrors UnitID. Offer rows
    ''' get the first image in their Delete cell and a light green background, product rows turn
    ''' pink, and all other rows are white. The new-row placeholder is skipped because its cells
    ''' hold no line data.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                If row.Cells("OfferItem").Value <> "0" Then
                    row.Cells("Delete").Value = ImageList1.Images(0)
                    row.DefaultCellStyle.BackColor = Color.LightGreen
                ElseIf row.Cells("ProductItem").Value <> "0" Then
                    row.DefaultCellStyle.BackColor = Color.Pink
                Else
                    row.DefaultCellStyle.BackColor = Color.White
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hands the display of combo-name cells to Clsmain.ShowComboName for every cell the grid
    ''' formats.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Clsmain.ShowComboName(DGVINVOICE, e)
    End Sub

    ''' <summary>
    ''' Returns the index, as text, of the first row that matches all six keys. It returns "" when
    ''' no row matches or when reading a cell throws.
    ''' </summary>
    Function IsValis(ByVal It As String, ByVal Un As String, ByVal Wa As String, ByVal Ba As String, ByVal Off As String, ByVal Pr As String)
        IsValis = ""
        Try
            For Each RowDGV As DataGridViewRow In DGVINVOICE.Rows
                If RowDGV.Cells("ItemID").Value = It And RowDGV.Cells("UnitID").Value = Un And RowDGV.Cells("WareHouseID").Value = Wa And RowDGV.Cells("BatchNo").Value = Ba And RowDGV.Cells("OfferItem").Value = Off And RowDGV.Cells("ProductItem").Value = Pr Then
                    IsValis = RowDGV.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Totals Quantity over rows with the given item, unit, warehouse and batch; when DeleteROW is
    ''' set, offer rows are left out. The result is text and stays "" if no row matches, which Val
    ''' reads as 0.
    ''' </summary>
    Function SumQtyOffer(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String) As String
        SumQtyOffer = ""
        Try
            If DeleteROW = "" Then
                For Each RowDGV As DataGridViewRow In DGVINVOICE.Rows
                    If RowDGV.Cells("ItemID").Value = i And RowDGV.Cells("UnitID").Value = i1 And RowDGV.Cells("WareHouseID").Value = i2 And RowDGV.Cells("BatchNo").Value = i3 Then
                        SumQtyOffer = Val(RowDGV.Cells("Quantity").Value) + Val(SumQtyOffer)
                    End If
                Next
            Else
                For Each RowDGV As DataGridViewRow In DGVINVOICE.Rows
                    If RowDGV.Cells("OfferItem").Value = "0" Then
                        If RowDGV.Cells("ItemID").Value = i And RowDGV.Cells("UnitID").Value = i1 And RowDGV.Cells("WareHouseID").Value = i2 And RowDGV.Cells("BatchNo").Value = i3 Then
                            SumQtyOffer = Val(RowDGV.Cells("Quantity").Value) + Val(SumQtyOffer)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Function

End Class
