' Handles item entry and keyboard navigation on a production order form, and saves the order's
' expense lines. Leaving the item number box or the item name box fills in the other field from
' the Items table in the current language. If no match is found, the number box tries a barcode
' path and then a search dialog. After a match, both handlers refill the unit and warehouse combos
' and replay their SelectionChangeCommitted handlers. The WareID field carries a warehouse picked
' in a search dialog into the next fill of the warehouse combo, where it is applied once and
' cleared. KeyUp handlers move focus along the entry order on Enter, and on the item boxes Ctrl
' opens the search dialog. SaveRecordExpress replaces the invoice's ExpensesProduction rows inside
' one transaction, while the expense grid handlers number and colour its rows.
Imports System.Data.SqlClient

Partial Class FrmOrderProduction
    Inherits System.Windows.Forms.Form

    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        Dim ItemNameValue As String
        Dim FrmSearch As BasicData.FrmSearchItemsAll
        Try
            ' Blank or whitespace text does nothing, so tabbing through an empty box leaves the
            ' other fields as they are.
            If CmbItemNo.Text.Trim() <> "" Then
                ItemNameValue = ""
                ' Only "ar-Sa" and "en-Us" pick a name column. Any other language value leaves
                ' ItemNameValue empty, which sends the entry down the barcode and search path as
                ' if the number were unknown.
                If ModPointOfSales.currentLanguage = "ar-Sa" Then
                    ItemNameValue = CStr(Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text))
                ElseIf ModPointOfSales.currentLanguage = "en-Us" Then
                    ItemNameValue = CStr(Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text))
                End If
                If ItemNameValue = "" Then
                    ' When GetUnitBarcode returns 1, GetBarcodeUnitItems("0") runs and its result
                    ' is ignored. Otherwise GetBarcodeUnitItems("1") decides, and only a False
                    ' result falls through to the search dialog.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            ' The dialog is prefilled with the typed text as the item number. An
                            ' empty ItemSearchNo after the dialog closes means nothing was picked,
                            ' and focus goes back to the item number box.
                            FrmSearch = New BasicData.FrmSearchItemsAll()
                            FrmSearch.GETITEMSNO("", CmbItemNo.Text)
                            FrmSearch.ShowDialog()
                            If FrmSearch.ItemSearchNo.Trim() = "" Then
                                CmbItemNo.Focus()
                            Else
                                CmbItemNo.Text = FrmSearch.ItemSearchNo
                                CmbItemName.Text = FrmSearch.ItemSearchName
                                ' This path does not refill the combos. The hop from the item
                                ' number box to the unit box can make focus leave CmbItemNo again
                                ' with the picked number, and the fill branch then applies WareID.
                                CmbItemNo.Focus()
                                WareID = FrmSearch.WareSearchNo
                                CmbUnitName.Focus()
                                CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                            End If
                            ' The dialog is disposed whether or not an item was picked.
                            FrmSearch.Dispose()
                        End If
                    End If
                Else
                    CmbItemName.Text = ItemNameValue
                    If ModPointOfSales.currentLanguage = "ar-Sa" Then
                        ' The unit and warehouse combos are filled for this item within the user's
                        ' branch, using the name column of the current language.
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, CmbWarehoseName)
                    ElseIf ModPointOfSales.currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, CmbWarehoseName)
                    End If
                    ' A WarehousePosID other than "0" fixes the warehouse, disables the combo and
                    ' takes priority over any WareID from a search. With "0" and a WareID of "3",
                    ' warehouse 3 is selected and WareID is cleared so the next item does not
                    ' inherit it. Non-numeric text makes CInt throw into the Catch.
                    If ModPointOfSales.WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = CInt(ModPointOfSales.WarehousePosID)
                    ElseIf WareID <> "" Then
                        CmbWarehoseName.SelectedValue = CInt(WareID)
                        WareID = ""
                    End If
                    ' The commit handlers are called directly because values set in code do not
                    ' raise SelectionChangeCommitted. They receive this handler's sender and e.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
            ' Any failure in the lookup or fill steps is shown as a message, and fields keep
            ' whatever was set before the failure.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the UI language so item names can be typed in that
    ''' script; any other language value leaves the layout unchanged.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If ModPointOfSales.currentLanguage = "ar-Sa" Then
            ModPointOfSales.SetKeyboardLanguage("ar-SA")
        ElseIf ModPointOfSales.currentLanguage = "en-Us" Then
            ModPointOfSales.SetKeyboardLanguage("en")
        End If
    End Sub

    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Dim ItemNoValue As String
        Dim FrmSearch As BasicData.FrmSearchItemsAll
        Try
            ' Mirrors CmbItemNo_Leave but is keyed on the name: the item number is looked up from
            ' the name column of the current language.
            If CmbItemName.Text.Trim() <> "" Then
                ItemNoValue = ""
                If ModPointOfSales.currentLanguage = "ar-Sa" Then
                    ItemNoValue = CStr(Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text))
                ElseIf ModPointOfSales.currentLanguage = "en-Us" Then
                    ItemNoValue = CStr(Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text))
                End If
                ' Unlike the number path, there is no barcode attempt here; an unknown name goes
                ' straight to the search dialog, prefilled with the typed name.
                If ItemNoValue = "" Then
                    FrmSearch = New BasicData.FrmSearchItemsAll()
                    FrmSearch.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearch.ShowDialog()
                    If FrmSearch.ItemSearchNo.Trim() = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = FrmSearch.ItemSearchNo
                        CmbItemName.Text = FrmSearch.ItemSearchName
                        CmbItemNo.Focus()
                        WareID = FrmSearch.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                    End If
                Else
                    ' From here the steps match the fill branch of CmbItemNo_Leave, so any change
                    ' to the fill or warehouse rules needs to be made in both handlers.
                    CmbItemNo.Text = ItemNoValue
                    If ModPointOfSales.currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, CmbWarehoseName)
                    ElseIf ModPointOfSales.currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, CmbWarehoseName)
                    End If
                    If ModPointOfSales.WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = CInt(ModPointOfSales.WarehousePosID)
                    ElseIf WareID <> "" Then
                        CmbWarehoseName.SelectedValue = CInt(WareID)
                        WareID = ""
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TxtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        ' Enter skips the date picker when it is disabled and goes to the invoice type instead.
        If Not DTInvoice.Enabled Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbTypeInvoice.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub

    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Exactly one batch entry hides the batch field and goes straight to quantity.
                ' With zero entries, or two or more, the batch box is shown and focused.
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            ' Ctrl toggles the batch field by hand, focusing it only when it becomes visible.
            Case Keys.ControlKey
                If LblBatchNo.Visible Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select
    End Sub

    Private Sub BtnNew_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter on the New button starts the entry order again at the invoice number.
                TxtInvoiceNo.Focus()
        End Select
    End Sub

    Private Sub CmbPayments_KeyUp(sender As Object, e As KeyEventArgs)
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter moves on to the cost center.
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter keeps focus on a blank name; otherwise it moves to the unit box, and the
                ' name lookup itself runs in CmbItemName_Leave as focus leaves.
                If CmbItemName.Text.Trim() = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            ' Ctrl opens the search dialog prefilled with the typed name, without first trying an
            ' exact name match.
            Case Keys.ControlKey
                If CmbItemName.Text.Trim() <> "" Then
                    Dim FrmSearch As New BasicData.FrmSearchItemsAll()
                    FrmSearch.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearch.ShowDialog()
                    If FrmSearch.ItemSearchNo.Trim() = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = FrmSearch.ItemSearchNo
                        CmbItemName.Text = FrmSearch.ItemSearchName
                        WareID = FrmSearch.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                    End If
                End If
        End Select
    End Sub

    Private Sub TxtQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Val returns 0 for text that does not start with a number. So "abc", "0" or "-2"
                ' keep focus on quantity, while "2.5" moves on to the add button.
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    BtnAddItem.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Focus stays only when the text is blank and GetUnitBarcode does not return 1.
                ' Every other case moves to the unit box, and the lookup happens in
                ' CmbItemNo_Leave.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                ElseIf CmbItemNo.Text.Trim() = "" Then
                    CmbItemNo.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            ' Ctrl opens the search dialog prefilled with the typed item number; the pick is
            ' copied in the same way as on the Leave path.
            Case Keys.ControlKey
                If CmbItemNo.Text.Trim() <> "" Then
                    Dim FrmSearch As New BasicData.FrmSearchItemsAll()
                    FrmSearch.GETITEMSNO("", CmbItemNo.Text)
                    FrmSearch.ShowDialog()
                    If FrmSearch.ItemSearchNo.Trim() = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FrmSearch.ItemSearchNo
                        CmbItemName.Text = FrmSearch.ItemSearchName
                        WareID = FrmSearch.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                    End If
                End If
        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' The warehouse combo is disabled when a fixed point-of-sale warehouse applies, so
                ' Enter then goes straight to quantity.
                If CmbWarehoseName.Enabled Then
                    CmbWarehoseName.Focus()
                Else
                    TxtQty.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Stores the number in ModPointOfSales.ItemsNo, the shared slot BtnBrowse_Click reads once its
    ''' dialog closes. No value is assigned to the result, so it returns Nothing.
    ''' </summary>
    Public Function GetItemR(ItemNoR As String) As Object
        ModPointOfSales.ItemsNo = ItemNoR
    End Function

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim FrmSearch As New BasicData.FrmSearchItems()
        FrmSearch.GETITEMSNO("SIn", CmbItemNo.Text)
        FrmSearch.ShowDialog()
        ' A non-empty ItemsNo after the modal dialog counts as a pick. It is cleared afterwards,
        ' so a later browse that picks nothing is not mistaken for this one.
        If ModPointOfSales.ItemsNo <> "" Then
            CmbItemNo.Text = ModPointOfSales.ItemsNo
            ' The Leave handler is run directly so the picked number resolves its name, units and
            ' warehouse just as if the user had typed it.
            CmbItemNo_Leave(sender, e)
            ModPointOfSales.ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub

    Private Sub BtnBrowse_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnBrowse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub

    Private Sub RepetInvoice_Click(sender As Object, e As EventArgs) Handles BtnRepetInvoice.Click
        ' NEWRECORD1 runs only when an invoice number is entered; otherwise a localized message
        ' asks for one.
        If TxtInvoiceNo.Text.Trim() = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectRepInvoiceN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            NEWRECORD1()
        End If
    End Sub

    Private Sub TSDeliveryReport_Click(sender As Object, e As EventArgs) Handles TSDeliveryReport.Click
        ' Opens the production receipt report as a child of this form's MDI parent, with the
        ' current invoice number placed in TxtFromPNo.
        Dim FrmReport As New FrmReportOfReciveProduction()
        FrmReport.MdiParent = MdiParent
        FrmReport.TxtFromPNo.Text = TxtInvoiceNo.Text
        FrmReport.Show()
    End Sub

    Private Sub CmbStats_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbStats.SelectedIndexChanged
        Dim ColorCode As String
        Dim Converter As ColorConverter
        Try
            Converter = New ColorConverter()
            ' The status colour is read from MNotes of the MainData row whose MDCode equals the
            ' selected status. A null SelectedValue becomes an empty string through CStr.
            ColorCode = CStr(Clsmain.GetEnter4("MainData", "MNotes", "MDCode", CStr(CmbStats.SelectedValue)))
            If ColorCode <> "" Then
                ' ColorConverter accepts text such as "Red" or "#FF0000". Text it cannot parse
                ' throws, and the Catch falls back to white.
                LblCo.BackColor = CType(Converter.ConvertFromString(ColorCode), Color)
            Else
                LblCo.BackColor = Color.White
            End If
        Catch ex As Exception
            LblCo.BackColor = Color.White
        End Try
    End Sub

    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter in the notes box moves to the save button.
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub

    Public Sub DeleteExpress()
        Dim Cmd As SqlCommand
        Dim Con As New SqlConnection
        Con.ConnectionString = ModPointOfSales.SqlConstring
        Dim Result As Integer
        ' The connection is opened outside the Try, so a connection failure reaches the caller.
        If Con.State = ConnectionState.Closed Then Con.Open()
        Cmd = New SqlCommand
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text
        Try
            With Cmd
                .CommandText = "Delete From ExpensesProduction where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
                ' TxtID text is converted to an integer only when the command runs. A non-numeric
                ' value, like any other error here, is caught and ignored, and the caller gets no
                ' sign of it.
                .Parameters.Add("@InvoiceCode", SqlDbType.Int).Value = TxtID.Text
                .Parameters.Add("@BranchID", SqlDbType.Int).Value = ModPointOfSales.BranchID
            End With
            Result = Cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Cmd.Dispose()
        Con.Close()
    End Sub

    Public Sub SaveRecordExpress()
        Dim Cmd As SqlCommand
        Dim Con As New SqlConnection
        Con.ConnectionString = ModPointOfSales.SqlConstring
        Dim Result As Integer
        Dim Trans As SqlTransaction
        Dim Row As DataGridViewRow
        If Con.State = ConnectionState.Closed Then Con.Open()
        Cmd = New SqlCommand
        Cmd.Connection = Con
        ' Delete and inserts share one transaction, so the table never holds a mix of old and new
        ' lines for the invoice. If any insert fails, the rollback restores the previous lines.
        Trans = Con.BeginTransaction()
        Cmd.Transaction = Trans
        Cmd.CommandType = CommandType.Text
        Try
            With Cmd
                .CommandText = "Delete From ExpensesProduction where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
                .Parameters.Add("@InvoiceCode", SqlDbType.Int).Value = TxtID.Text
                .Parameters.Add("@BranchID", SqlDbType.Int).Value = ModPointOfSales.BranchID
            End With
            Result = Cmd.ExecuteNonQuery()
            ' The insert parameters are added once and only their values change per row. They are
            ' addressed by position 0 to 5, which must match the order they are added in.
            Cmd.Parameters.Clear()
            Cmd.CommandText = "Insert Into ExpensesProduction ([CostNo],[CostPerValue],[CostAmount],[CostNotes],[InvoiceCode],[BranchID]) Values (@CostNo,@CostPerValue,@CostAmount,@CostNotes,@InvoiceCode,@BranchID)"
            Cmd.Parameters.Add("@CostNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CostPerValue", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CostAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CostNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each Row In DGVINVOICEE.Rows
                If Not Row.IsNewRow Then
                    ' Rows whose Amount is zero, negative or non-numeric are not saved, so
                    ' clearing an amount drops that line. A null Amount cell makes ToString throw
                    ' and rolls back the whole save.
                    If Val(Row.Cells("Amount").Value.ToString()) > 0 Then
                        Cmd.Parameters(0).Value = Row.Cells("CostNo").Value.ToString()
                        ' CostPercent and Notes go through Convert.ToString, so empty cells are
                        ' stored as 0 and an empty note.
                        Cmd.Parameters(1).Value = Val(Convert.ToString(Row.Cells("CostPercent").Value))
                        Cmd.Parameters(2).Value = Val(Row.Cells("Amount").Value.ToString())
                        Cmd.Parameters(3).Value = Convert.ToString(Row.Cells("Notes").Value)
                        Cmd.Parameters(4).Value = TxtID.Text
                        Cmd.Parameters(5).Value = ModPointOfSales.BranchID
                        Result = Cmd.ExecuteNonQuery()
                    End If
                End If
            Next
            Trans.Commit()
        Catch ex As Exception
            Trans.Rollback()
            MessageBox.Show(ex.Message)
        End Try
        Cmd.Dispose()
        Con.Close()
    End Sub

    Private Sub DGVINVOICEE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICEE.CellClick
        Try
            ' A click in the DelE column removes the line from the grid and its bound table only.
            ' ExpensesProduction changes when SaveRecordExpress runs. A header click (RowIndex -1)
            ' or a click on the new row throws, and the catch leaves the grid unchanged.
            If e.ColumnIndex = DGVINVOICEE.Columns("DelE").Index Then
                ' DeleteROW holds the row index only for the duration of the call and is reset to
                ' empty afterwards.
                DeleteROW = e.RowIndex.ToString()
                Clsmain.DeleteGridRow(DGVINVOICEE, CInt(DeleteROW))
                DeleteROW = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICEE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICEE.RowsAdded
        Dim Counter As Integer
        Dim Row As DataGridViewRow
        Try
            ' Each time rows are added, SE is renumbered from 1 over every row, and rows whose
            ' CostStats is 1 are coloured pink.
            Counter = 1
            For Each Row In DGVINVOICEE.Rows
                If Not Row.IsNewRow Then
                    ' Numbering stops at the first "================" separator row. For rows A,
                    ' B, separator, C, rows A and B get 1 and 2, and the separator turns white. C
                    ' keeps its earlier SE and colour.
                    If Row.Cells("CostName").Value = "================" Then
                        Row.DefaultCellStyle.BackColor = Color.White
                        Exit For
                    End If
                    If Val(Row.Cells("CostStats").Value) = 1 Then
                        Row.DefaultCellStyle.BackColor = Color.Pink
                    Else
                        Row.DefaultCellStyle.BackColor = Color.White
                    End If
                    Row.Cells("SE").Value = Counter
                    Counter += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICEE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICEE.CellFormatting
        Try
            ' Each formatting call paints the SE cell of its row dark blue with white text,
            ' whichever cell is being formatted. A header row index of -1 throws, and the Catch
            ' ignores it.
            DGVINVOICEE(DGVINVOICEE.Columns("SE").Index, DGVINVOICEE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICEE(DGVINVOICEE.Columns("SE").Index, DGVINVOICEE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try
    End Sub

    Public Sub ShowWarehouseFrom()
        Dim Row As DataGridViewRow
        ' Selects the warehouse of the first non-new row of DGVINVOICER in CmbWarehoseNameMr; an
        ' empty grid leaves the selection unchanged.
        For Each Row In DGVINVOICER.Rows
            If Not Row.IsNewRow Then
                CmbWarehoseNameMr.SelectedValue = Row.Cells("WarehouseIDR").Value
                Exit Sub
            End If
        Next
    End Sub
End Class
