' Validates a production sort document and maintains its detail grid, DGVINVOICE, which is bound
' to the table TbD. BtnAddItem_Click first runs ValidationsData on the entry controls. It then
' overwrites the row whose index is held in DeleteROW, merges into an existing row that IsValis
' finds by item, warehouse and batch, or appends a new TbD row. After that it refreshes the
' display combos and totals. DeleteROW is shared state: a non-empty value means the entry controls
' are editing that grid row, and the add handler clears it once a successful add is done.
' Validations checks the document header and the product quantities in the second grid,
' DGVINVOICER.
Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in order and each failure shows a message and returns False. A quantity failure
    ''' only leaves the loop, so the document-number check below still runs after it.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True

        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
            Exit Function
        End If

        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Validations = False
            Exit Function
        ElseIf DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or _
            DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        Dim Qty As String
        Dim QtyP As String
        ' Rows with a null ItemIDR are skipped. For the rest, the two sums for the row's
        ' ProductItemR are compared through Val, so an empty sum counts as 0. For example, Qty
        ' "12" against QtyP "10" fails, and the message names that product item.
        For Each R As DataGridViewRow In DGVINVOICER.Rows
            If Not IsDBNull(R.Cells("ItemIDR").Value) Then
                QtyP = SumQtyP(R.Cells("ProductItemR").Value)
                Qty = SumQtyM(R.Cells("ProductItemR").Value)
                If Val(Qty) > Val(QtyP) Then
                    Call MessageBox.Show(Clsmain.GetMsg("QtySorted") & vbCrLf & Clsmain.GetMsg("ItemNo") & R.Cells("ProductItemR").Value, Clsmain.GetMsg("HeaderRepN"))
                    Validations = False
                    Exit For
                End If
            End If
        Next

        ' This runs only while the number is editable. It passes only when GetCount9 returns "0"
        ' for this branch, financial year, FrmValue 28 and the typed number.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 28, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
    End Function

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' Asks for confirmation with No as the default button. A result of 6 is DialogResult.Yes,
    ''' which resets X, re-enables the buttons and reloads the last record.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim YesORNo As String
        YesORNo = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, _
       MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If YesORNo = 6 Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
            Exit Sub
        End If

    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes the entry controls into grid row ROW. Callers pass DeleteROW or the string from
    ''' IsValis, which converts implicitly to the index. When DeleteROW is set, quantities are
    ''' replaced. Otherwise TxtQty and TxtBounQty are added to the row's existing quantities. The
    ''' totals are then recomputed and rounded to 3 places: TotalDetails = Quantity * Price, and
    ''' NetDetails = that minus DiscountDetails. For example, an existing quantity of 2 plus 3 at
    ''' price 1.5 with discount 0.5 gives a total of 7.5 and a net of 7. Exceptions are rethrown to
    ''' the caller's handler.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try

            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                End If

                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = Val(TxtBounQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = System.Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = System.Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = System.Math.Round(Val((Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value)) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = System.Math.Round(Val(TxtPriceCost.Text), 3)

                ' In edit mode OtherPrice is set to the entered quantity, while the merge branch
                ' below adds the quantity to it.
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Val(TxtQty.Text)

            Else
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = (DGVINVOICE.Rows(ROW).Cells("Quantity").Value) + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = (DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value) + Val(TxtBounQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = System.Math.Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = System.Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = System.Math.Round(Val((Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value)) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = System.Math.Round(Val(TxtPriceCost.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value += Val(TxtQty.Text)

            End If
            ClearText()
        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Clears only the item, quantity and price inputs and SerialNoR. Unit, warehouse, batch and
    ''' TxtQtyFill keep their values.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        TxtBounQty.Text = ""
        TxtPrice.Text = ""
        TxtPriceCost.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        SerialNoR = ""
    End Sub

    ''' <summary>
    ''' Copies the stored UnitID and WarehouseID into the display combo cells of every real row,
    ''' skipping the new-row placeholder. It is needed after each add because rows from TbD carry
    ''' only the IDs.
    ''' </summary>
    Private Sub FillData()
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            If r.IsNewRow = False Then
                r.Cells("CmbUnitD").Value = r.Cells("UnitID").Value
                r.Cells("CmbWare").Value = r.Cells("WarehouseID").Value

            End If

        Next
    End Sub

    ''' <summary>
    ''' Returns the index, as a string, of the first row whose ItemID, WareHouseID and BatchNo equal
    ''' i, i2 and i3, with DBNull compared as "". For example, a match at the third row returns "2".
    ''' It returns "" when nothing matches, and also when the search throws, because the catch is
    ''' empty.
    ''' </summary>
    Public Function IsValis(ByVal i As String, ByVal i2 As String, ByVal i3 As String) As String
        Try
            IsValis = ""
            For Each dr As DataGridViewRow In DGVINVOICE.Rows
                If dr.Cells("ItemID").Value = i And If(IsDBNull(dr.Cells("WareHouseID").Value), "", dr.Cells("WareHouseID").Value) = i2 And If(IsDBNull(dr.Cells("BatchNo").Value), "", dr.Cells("BatchNo").Value) = i3 Then
                    Dim inty As Int32 = dr.Cells("ItemID").RowIndex
                    IsValis = inty.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Only the first failing check shows a message. The item must exist, must not have StatsItems
    ''' "1", and must have TypeItems 4. The name, unit and warehouse must be filled in, and both
    ''' quantity fields must be non-zero by Val.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            ValidationsData = False

        ElseIf Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False

        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False
        ElseIf CmbWarehoseName.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False

        ElseIf Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False
        ElseIf Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False


        ElseIf Clsmain.GetEnter4("Items", "TypeItems", "ItemID", CmbItemNo.Text) <> 4 Then

            MessageBox.Show(Clsmain.GetMsg("AddOnlyProduation"), Clsmain.GetMsg("HeaderRepN"))

            CmbItemNo.Focus()
            ValidationsData = False
        End If
    End Function

    ''' <summary>
    ''' Masks the price box when permission 344 is missing from PermissionString.
    ''' </summary>
    Sub PerPrice()
        If ClsPer.HasPermission(PermissionString, 344) = False Then
            TxtPrice.PasswordChar = "*"
        End If
    End Sub

    ''' <summary>
    ''' Empty item numbers are rejected silently before any validation message is shown.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim C As Integer = 0

        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If

        Try
            If ValidationsData() = True Then

                ' EditInvoice leaves DeleteROW set, so the merge-or-append branch below is skipped
                ' in edit mode until DeleteROW is cleared further down.
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                End If

                If DeleteROW = "" Then
                    ' A new row is appended only when no row already has the same item, warehouse
                    ' and batch. Otherwise the quantities are merged into the existing row through
                    ' EditInvoice.
                    If IsValis(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue) = "" Then
                        Dim Drs As DataRow
                        Drs = TbD.NewRow
                        Drs("ItemID") = CmbItemNo.Text

                        If CmbBatchNo.SelectedValue = "" Then
                            Drs("CmbItemNameD") = CmbItemName.Text
                        Else
                            Drs("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                        End If

                        Drs("UnitID") = CmbUnitName.SelectedValue
                        ' The warehouse goes through Val here, whereas EditInvoice stores
                        ' SelectedValue unconverted.
                        Drs("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        Drs("Quantity") = Val(TxtQty.Text)
                        Drs("QuantityBouns") = Val(TxtBounQty.Text)

                        ' A new row starts with its discount, totals, cost and OtherPrice at 0.
                        ' EditInvoice fills the totals only when the row is later edited or
                        ' merged.
                        Drs("Price") = System.Math.Round(Val(TxtPrice.Text), 3)
                        Drs("DiscountDetails") = (0)
                        Drs("TotalDetails") = (0)
                        Drs("NetDetails") = (0)
                        Drs("QuantityFull") = Val(TxtQtyFill.Text)
                        Drs("CostPrice") = (0)
                        Drs("OtherPrice") = (0)
                        Drs("OfferItem") = (CmbItemNo.Text)
                        Drs("ProductItem") = (0)
                        Drs("SerialNo") = ""
                        Drs("NotesItem") = ""
                        Drs("BatchNo") = CmbBatchNo.SelectedValue

                        TbD.Rows.Add(Drs)
                        ' Rebinding after the add makes the grid show the new TbD row. That in
                        ' turn fires RowsAdded, which renumbers the S column.
                        DGVINVOICE.DataSource = TbD

                        Call ClearText()
                        CmbItemNo.Text = ""
                        CmbItemName.Text = ""
                        MoveRow(1)
                    Else

                        EditInvoice(IsValis(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                    End If
                End If


                ' These steps run only after a successful validation. Clearing DeleteROW ends edit
                ' mode.
                FillData()
                DeleteROW = ""
                CmbItemNo.Focus()
                TabControl1.SelectedIndex = 1
            End If
            ' These refreshes and the hiding of the batch controls run whether or not validation
            ' passed.
            SUMTotal()
            FillPriceMatrila()
            FillQuantityDetail()
            LblBatchNo.Visible = False
            CmbBatchNo.Visible = False

        Catch ex As Exception
            ' Also reports exceptions rethrown by EditInvoice.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub
    ''' <summary>
    ''' The argument i is not used. If any rows exist, the current cell moves to the first column of
    ''' the last row, and errors are ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then

                Dim LastIndex As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, LastIndex)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers the S column 1..n over all real rows each time rows are added. For example, three
    ''' rows get 1, 2 and 3, whatever their order of insertion.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    r.Cells("S").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the report form under the same MDI parent, taking the parent from this form before it
    ''' is closed.
    ''' </summary>
    Public Sub BTNFINDRECORD()

        Dim F = New FrmReportOfOrderProductionSorted
        F.MdiParent = Me.MdiParent
        Me.Close()
        F.Show()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()

    End Sub
End Class
