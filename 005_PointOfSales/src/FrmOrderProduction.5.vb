' Implements the edit, undo and exit buttons of a production document form, the validation of its
' header and of each entry line, and helpers that copy the entry controls into the detail grids
' and search those grids. Editing sets the shared flag X to True and snapshots the date, net
' amount and row count. Undo clears X and returns to the last record. Entry lines pass
' ValidationsData or ValidationsDataMr before EditInvoice or EditInvoiceMr write them into
' DGVINVOICE or DGVINVOICER. Both writers end with ClearText, which resets the entry controls for
' the next line. The Is... and SumQty helpers scan the grids row by row and return on the first
' match or total all matches.
Imports System.Data.SqlClient
Imports Classes.ClsMain.Temp
Imports Classes.ClsPrinters.Temp
Imports PointOfSales.Language
Partial Public Class FrmOrderProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Editing needs a loaded document number. Users without permission 581 must pass the PIN
    ''' dialog, and a P value of 0 cancels. The snapshot fields are read only after FillGridEx("S")
    ''' has run, so they hold the values shown when editing began, not an empty form.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(GetMsg("SelectEditDocN"), GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If (Not HasPermission(PermissionString, 581)) Then
            Using frm As New Classes.FrmConfimPasswordPIN
                frm.ShowDialog()
                If frm.P = 0 Then
                    Exit Sub
                End If
            End Using
        End If
        ClearText()
        X = True
        BtnEnableFalse()
        FillGridEx("S")
        CmbItemNo.Focus()
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count

    End Sub
    ''' <summary>
    ''' The result stays True unless a check fails. Each failing check focuses the offending control
    ''' and returns False at once, so later checks are not run. An invalid invoice date fails
    ''' without showing a message.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True

        If Not IsNumeric(TxtInvoiceNo.Text) Then


            MessageBox.Show(GetMsg("SelectDocNoN"), GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Return False
        End If

        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()

            Return False
        End If
        ' The start and end dates are compared as their text values, not as parsed dates.
        If DTStart.Text > DtEnd.Text Then

            MessageBox.Show(GetMsg("DateMaxProduction"), GetMsg("HeaderRepN"))
            DtEnd.Focus()
            Return False
        End If
        ' The invoice date must lie between the year's beginning and ending values, both looked up
        ' by FinancialID. A date outside either bound fails.
        If DTInvoice.Text > GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then

            MessageBox.Show(GetMsg("DateNotInYearN"), GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Return False
        End If
        If Not CBool(ValtionItemFound()) Then
            Validations = False

            MessageBox.Show(GetMsg("NotFoundItemWarehouse"), GetMsg("HeaderRepN"))
            TabControl1.SelectedIndex = 1
            CmbWarehoseNameMr.Focus()
            Return False
        End If
        ' A read-only document number is taken to refer to a document that already exists, so this
        ' check is skipped. Otherwise the lookup must count zero documents with FrmValue 23, this
        ' branch, this year and this number, which stops a duplicate number being saved.
        If Not TxtInvoiceNo.ReadOnly Then
            If GetCount9("AllInvoices", "FrmValue", 23, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
            Else
                MessageBox.Show(GetMsg("NoFoundDocN"), GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Return False
            End If

        Else
        End If
    End Function
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' The question defaults to the second button (No), so pressing Enter does not discard the
    ''' edit. Only Yes clears X, re-enables the buttons and reloads the last record.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim UR As String

        UR = MessageBox.Show(GetMsg("UndoDocNo"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If UR = vbYes Then


            X = False
            BTNENABLEDTRUE()

            BTNLASTRECORD()
        End If
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Overwrites row ROW of DGVINVOICER with the current entry controls. Any exception, such as an
    ''' out-of-range ROW, is swallowed before ClearText is reached, so the controls keep their
    ''' values.
    ''' </summary>
    Function EditInvoiceMr(ByVal ROW As Integer)
        Try
            DGVINVOICER.Rows(ROW).Cells("ItemIDR").Value = CmbItemNoMr.Text
            ' When a batch is selected, it is appended to the shown name, e.g. a name and batch B7
            ' appear as "name # B7". The batch also goes into its own cell.
            If CmbBatchNoR.SelectedValue = "" Then
                DGVINVOICER.Rows(ROW).Cells("ItemName").Value = CmbItemNameMr.Text
            Else
                DGVINVOICER.Rows(ROW).Cells("ItemName").Value = CmbItemNameMr.Text & " # " & CmbBatchNoR.SelectedValue

            End If
            DGVINVOICER.Rows(ROW).Cells("UnitIDR").Value = CmbUnitNameMr.SelectedValue
            DGVINVOICER.Rows(ROW).Cells("WarehouseIDR").Value = CmbWarehoseNameMr.SelectedValue
            DGVINVOICER.Rows(ROW).Cells("Warehouse").Value = CmbWarehoseNameMr.Text
            DGVINVOICER.Rows(ROW).Cells("BatchNoR").Value = CmbBatchNoR.SelectedValue
            ' Price is rounded to 3 decimals before both totals are computed from the stored
            ' cells. For example, quantity 2 and price 1.2345 give price 1.235, and total and net
            ' of 2.47. No discount is taken off in this grid.
            DGVINVOICER.Rows(ROW).Cells("PriceR").Value = Math.Round(Val(TxtPriceMr.Text), 3)
            DGVINVOICER.Rows(ROW).Cells("QuantityR").Value = Val(TxtQtymr.Text)
            DGVINVOICER.Rows(ROW).Cells("TotalDetailsR").Value = Math.Round(Val(DGVINVOICER.Rows(ROW).Cells("QuantityR").Value) * Val(DGVINVOICER.Rows(ROW).Cells("PriceR").Value), 3)
            DGVINVOICER.Rows(ROW).Cells("NetDetailsR").Value = Math.Round(Val(DGVINVOICER.Rows(ROW).Cells("QuantityR").Value) * Val(DGVINVOICER.Rows(ROW).Cells("PriceR").Value), 3)
            DGVINVOICER.Rows(ROW).Cells("QuantityFullR").Value = Val(TxtQtyFillMr.Text)

            ClearText()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' A non-empty DeleteROW makes the entry replace the row's quantity. Otherwise the entry
    ''' quantity is added to the quantity already in the row, which merges a repeated line. Price is
    ''' not written here; the existing Price cell is reused.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue

                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                ' Net is quantity × price minus the row's discount, rounded to 3 decimals. For
                ' example, quantity 3 plus entered 2 with price 5 and discount 1 gives quantity 5,
                ' total 25 and net 24 in the merging branch.
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(TxtPriceCost.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Val(TxtQty.Text)
            Else
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue

                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(TxtPriceCost.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value + Val(TxtQty.Text)
            End If


            ClearText()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Resets the text and account entry fields and disables the second set of entry controls.
    ''' Unit, warehouse, batch and fill-quantity controls keep their values. Focus is requested
    ''' before the item control is disabled.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        TxtQtymr.Text = ""
        TxtQtyAct.Text = ""
        TxtPriceCost.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        CmbItemNoMr.Text = ""
        CmbItemNameMr.Text = ""
        SerialNoR = ""
        NotesItemR = ""
        CmbMainAcc.SelectedValue = 0
        CmbSubAcc.SelectedValue = 0
        TxtDetails.Text = ""
        TxtPer.Text = ""
        TxtAmount.Text = ""
        TxtCode.Text = ""
        CmbItemNoMr.Focus()
        CmbItemNoMr.Enabled = False
        CmbItemNameMr.Enabled = False
        CmbUnitNameMr.Enabled = False
        CmbWarehoseNameMr.Enabled = False
        TxtQtymr.Enabled = False
        TxtQtyAct.Enabled = False
    End Sub
    ''' <summary>
    ''' Copies the stored unit and warehouse IDs into the combo columns, so that each row displays
    ''' its selection. The placeholder new row is skipped because it holds no data.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                row.Cells("CmbWare").Value = row.Cells("WarehouseID").Value
            End If
        Next
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Clsmain.ShowComboName(DGVINVOICE, e)
    End Sub
    ''' <summary>
    ''' Returns True if any DGVINVOICE row has this item ID, whatever its warehouse or batch. An
    ''' exception leaves the result False.
    ''' </summary>
    Function IsValisWare(ByVal ItemNoR As String) As Boolean
        Try
            IsValisWare = False
            For Each r As DataGridViewRow In DGVINVOICE.Rows

                If r.Cells("ItemID").Value = ItemNoR Then
                    IsValisWare = True
                    Exit For
                End If

            Next

        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Returns the index, as text, of the first DGVINVOICE row matching item, warehouse and batch,
    ''' or "" when none matches. An empty result lets callers tell "add a new row" from "update row
    ''' n".
    ''' </summary>
    Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String) As String
        Try
            IsValis = ""
            For Each r As DataGridViewRow In DGVINVOICE.Rows

                If r.Cells("ItemID").Value = i And r.Cells("WareHouseID").Value = i1 And r.Cells("BatchNo").Value = i2 Then
                    IsValis = r.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If

            Next

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns, as text, the index of the first DGVINVOICEE row whose CostNo equals the argument,
    ''' or "" if no row matches.
    ''' </summary>
    Function IsValisAcc(ByVal i As String) As String
        Try
            IsValisAcc = ""
            For Each r As DataGridViewRow In DGVINVOICEE.Rows

                If r.Cells("CostNo").Value = i Then
                    IsValisAcc = r.Cells("CostNo").RowIndex.ToString
                    Exit For
                End If

            Next

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Totals quantity × fill quantity over all rows matching item, warehouse and batch, and
    ''' returns 0 when none match. For example, rows with 2×12 and 1×6 give 30.
    ''' </summary>
    Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String)
        Try
            SumQty = 0
            For Each r As DataGridViewRow In DGVINVOICE.Rows

                If r.Cells("ItemID").Value = i And r.Cells("WareHouseID").Value = i1 And r.Cells("BatchNo").Value = i2 Then
                    SumQty = Val(r.Cells("Quantity").Value) * Val(r.Cells("QuantityFull").Value) + Val(SumQty)
                End If

            Next

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Checks the second entry line in order: the item exists, it is not flagged inactive ("1"),
    ''' and name, unit and warehouse are filled. Quantity and fill quantity must be non-zero, so
    ''' text that Val reads as 0 is rejected. The item must also be absent from DGVINVOICE.
    ''' </summary>
    Function ValidationsDataMr() As Boolean
        ValidationsDataMr = True
        If GetEnter4("Items", "ItemID", "ItemID", CmbItemNoMr.Text) = "" Then
            MessageBox.Show(GetMsg("CmbItemNameNotN"), GetMsg("HeaderRepN"))
            Return False
        End If
        If GetEnter4("Items", "StatsItems", "ItemID", CmbItemNoMr.Text) = "1" Then
            MessageBox.Show(GetMsg("NotActive"), GetMsg("HeaderRepN"))
            CmbItemNoMr.Focus()
            Return False
        End If
        If (Len(CmbItemNameMr.Text) = 0) Then
            MessageBox.Show(GetMsg("CmbItemNameN"), GetMsg("HeaderRepN"))
            CmbItemNameMr.Focus()
            Return False
        End If
        If Len(CmbUnitNameMr.Text) = 0 Then
            MessageBox.Show(GetMsg("CmbUnitN"), GetMsg("HeaderRepN"))
            CmbUnitNameMr.Focus()
            Return False
        End If
        If (CmbWarehoseNameMr.Text.Trim = "") Then
            MessageBox.Show(GetMsg("CmbWareN"), GetMsg("HeaderRepN"))
            CmbWarehoseNameMr.Focus()
            Return False
        End If

        If Val(TxtQtymr.Text) = 0 Then
            MessageBox.Show(GetMsg("EnterQunatityN"), GetMsg("HeaderRepN"))
            TxtQtymr.Focus()
            Return False
        End If
        If Val(TxtQtyFillMr.Text) = 0 Then
            MessageBox.Show(GetMsg("NotAddQuelZeroN"), GetMsg("HeaderRepN"))
            TxtQtyFillMr.Focus()
            Return False
        End If

        ' The search uses the main grid DGVINVOICE, so an item already entered there blocks it
        ' here too.
        If IsValisWare(CmbItemNoMr.SelectedValue) Then
            MessageBox.Show(GetMsg("NoteAddSameItem"), GetMsg("HeaderRepN"))
            CmbItemNoMr.Focus()
            Return False

        End If
    End Function
    ''' <summary>
    ''' Uses the same checks as ValidationsDataMr, applied to the main entry controls. Instead of
    ''' the duplicate-item check, the item's TypeItems must equal 4.
    ''' </summary>
    Function ValidationsData() As Boolean
        ValidationsData = True
        If GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(GetMsg("CmbItemNameNotN"), GetMsg("HeaderRepN"))
            Return False
        End If
        If GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then
            MessageBox.Show(GetMsg("NotActive"), GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        End If
        If (Len(CmbItemName.Text) = 0) Then
            MessageBox.Show(GetMsg("CmbItemNameN"), GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        End If
        If Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(GetMsg("CmbUnitN"), GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            Return False
        End If
        If (CmbWarehoseName.Text.Trim = "") Then
            MessageBox.Show(GetMsg("CmbWareN"), GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Return False
        End If

        If Val(TxtQty.Text) = 0 Then
            MessageBox.Show(GetMsg("EnterQunatityN"), GetMsg("HeaderRepN"))
            TxtQty.Focus()
            Return False
        End If
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(GetMsg("NotAddQuelZeroN"), GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            Return False
        End If


        If GetEnter4("Items", "TypeItems", "ItemID", CmbItemNo.Text) <> 4 Then
            MessageBox.Show(GetMsg("AddOnlyProduation"), GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False

        End If
    End Function
    ''' <summary>
    ''' Rejects a line with no sub-account selected or a zero amount. The failing control only gets
    ''' focus, and no message is shown.
    ''' </summary>
    Function ValidationsDataAcc() As Boolean
        ValidationsDataAcc = True
        If CmbSubAcc.SelectedValue = "0" Then
            CmbSubAcc.Focus()
            Return False
        End If
        If Val(TxtAmount.Text) = 0 Then
            TxtAmount.Focus()
            Return False
        End If


    End Function
End Class
