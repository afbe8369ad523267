' Handles the grid and field events of a production order form. Clicking a raw-material row in
' DGVINVOICER either deletes it after confirmation or copies its values back into the entry
' controls. Editing a row's quantity recomputes its totals, and FillQuantity with SUMTotalPrice
' rolls those totals up into the linked DGVINVOICE rows. Formatting masks total columns with
' asterisks for users without permission 344. Enter moves focus along a fixed chain of header
' fields, Ctrl opens FrmSearchData to pick a value, and most editing handlers act only while
' BtnSave is enabled.
Imports System.Data.SqlClient
Imports BasicData
Partial Public Class FrmOrderProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless the form is editable (BtnSave enabled) and the current row has an
    ''' ItemIDR. A click in the DeleteMr column asks Yes/No with No as the default button. A click
    ''' in any other column loads the row into the editing controls. Errors are swallowed, so a
    ''' click on an empty or header row has no visible effect.
    ''' </summary>
    Private Sub DGVINVOICER_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICER.CellClick

        Dim FlagDel As String
        Try
            If BtnSave.Enabled = True Then
                If Me.DGVINVOICER.CurrentRow.Cells("ItemIDR").Value.ToString <> "" Then
                    DeleteROW = ""
                    ' DeleteROW is a form-level field that carries the clicked row index, as a
                    ' string, into Clsmain.DeleteGridRow.
                    DeleteROW = e.RowIndex.ToString
                    If e.ColumnIndex = Me.DGVINVOICER.Columns("DeleteMr").Index Then
                        FlagDel = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                        ' Only a Yes answer removes the row. FillData then refreshes the form, and
                        ' DeleteROW is cleared so a later click starts fresh.
                        If FlagDel = vbYes Then
                            Clsmain.DeleteGridRow(DGVINVOICER, DeleteROW)
                            FillData()
                            DeleteROW = ""
                            ClearText()
                            CmbItemNoMr.Focus()
                        End If
                    Else
                        ' The Leave and SelectionChangeCommitted handlers are called directly so
                        ' their side effects run in the same order as manual entry: item first,
                        ' then unit, then warehouse.
                        CmbItemNoMr.Text = Me.DGVINVOICER.CurrentRow.Cells("ItemIDR").Value.ToString
                        CmbItemNoMr_Leave(sender, e)
                        CmbUnitNameMr.SelectedValue = Me.DGVINVOICER.CurrentRow.Cells("UnitIDR").Value
                        CmbUnitNameMr_SelectionChangeCommitted(sender, e)
                        CmbWarehoseNameMr.SelectedValue = Me.DGVINVOICER.CurrentRow.Cells("WarehouseIDR").Value
                        ' The batch list is rebuilt for this item, branch and selected warehouse
                        ' before the row's batch is selected. If the batch were selected first,
                        ' the old list would have no matching entry.
                        Clsmain.GetBatchNo(CmbItemNoMr.Text, BranchID, CmbWarehoseNameMr.SelectedValue, CmbBatchNoR)
                        CmbBatchNoR.SelectedValue = Me.DGVINVOICER.CurrentRow.Cells("BatchNoR").Value.ToString
                        TxtQtymr.Text = Me.DGVINVOICER.CurrentRow.Cells("QuantityR").Value.ToString
                        TxtQtyAct.Text = Me.DGVINVOICER.CurrentRow.Cells("QtyAv").Value.ToString
                        ' Val turns text that is not a number into 0, and the price is rounded to
                        ' 3 decimals, for example 12.34567 becomes 12.346.
                        TxtPriceMr.Text = Math.Round(Val(Me.DGVINVOICER.CurrentRow.Cells("PriceR").Value.ToString), 3)
                        CmbItemNoMr.Enabled = True
                        CmbItemNameMr.Enabled = True
                        CmbUnitNameMr.Enabled = True
                        CmbWarehoseNameMr.Enabled = True
                        TxtQtymr.Enabled = True
                        TxtQtyAct.Enabled = True
                        CmbItemNoMr.Focus()
                    End If

                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICER_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICER.CellContentClick

    End Sub


    ''' <summary>
    ''' Colours the QtyAv cell red when the requested QuantityR exceeds it and green otherwise. For
    ''' example, a quantity of 5 against 3 available is red. Without permission 344, the
    ''' TotalDetailsR display is replaced by the same number of asterisks, so "125.5" shows as
    ''' "*****". Only the displayed value changes, not the cell's stored value.
    ''' </summary>
    Private Sub DGVINVOICER_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICER.CellFormatting
        Try
            If Val(DGVINVOICER.Rows(e.RowIndex).Cells("QuantityR").Value) > Val(DGVINVOICER.Rows(e.RowIndex).Cells("QtyAv").Value) Then
                DGVINVOICER.Item(DGVINVOICER.Columns("QtyAv").Index, DGVINVOICER.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 128, 128)
            Else
                DGVINVOICER.Item(DGVINVOICER.Columns("QtyAv").Index, DGVINVOICER.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(128, 255, 128)
            End If
            If ClsPer.HasPermission(PermissionString, 344) = False Then
                If DGVINVOICER.Columns(e.ColumnIndex).Name.Equals("TotalDetailsR") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Rows(e.RowIndex) throws for header cells, which have index -1. Such errors just end
            ' formatting for that cell.
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' When QuantityR changes on an editable form, the current row's total and net both become
    ''' quantity × price rounded to 3 decimals, for example 4 × 2.5 = 10. FillPriceExpress and
    ''' FillQuantity then push the new values to the product rows.
    ''' </summary>
    Private Sub DGVINVOICER_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICER.CellValueChanged

        Try
            If BtnSave.Enabled = True Then
                If e.ColumnIndex = Me.DGVINVOICER.Columns("QuantityR").Index Then
                    DGVINVOICER.CurrentRow.Cells("TotalDetailsR").Value = Math.Round(Val(DGVINVOICER.CurrentRow.Cells("QuantityR").Value * DGVINVOICER.CurrentRow.Cells("PriceR").Value), 3)
                    DGVINVOICER.CurrentRow.Cells("NetDetailsR").Value = Math.Round(Val(DGVINVOICER.CurrentRow.Cells("QuantityR").Value * DGVINVOICER.CurrentRow.Cells("PriceR").Value), 3)
                    FillPriceExpress()
                    FillQuantity()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError at all stops the grid from showing its default error dialog. The body
    ''' does nothing with the error.
    ''' </summary>
    Private Sub DGVINVOICER_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICER.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers SR from 1 over every row except the new-entry row. It stops at the first row whose
    ''' ItemName is the separator "================", so that row and any rows after it keep their
    ''' numbers.
    ''' </summary>
    Private Sub DGVINVOICER_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICER.RowsAdded

        Try
            Dim g As DataGridViewRow
            Dim i As Integer = 1

            For Each g In DGVINVOICER.Rows
                If Not g.IsNewRow Then
                    If g.Cells("ItemName").Value = "================" Then
                        Exit For
                    End If
                    g.Cells("SR").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGVINVOICEC_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEC.CellContentClick

    End Sub

    ''' <summary>
    ''' Adds up the column named by TF across DGVINVOICER rows whose ProductItemR equals ItemNoR.
    ''' Rows with a DBNull ItemIDR are skipped, and the result is 0 when nothing matches. For
    ''' example, two rows for item 7 with TotalDetailsR of 10 and 2.5 give 12.5.
    ''' </summary>
    Function SUMTotalPrice(ByVal ItemNoR As String, ByVal TF As String)
        Dim row As DataGridViewRow
        SUMTotalPrice = 0
        For Each row In Me.DGVINVOICER.Rows
            If IsDBNull(row.Cells("ItemIDR").Value) Then
                Continue For
            End If
            If ItemNoR = row.Cells("ProductItemR").Value Then
                SUMTotalPrice = Val(row.Cells("" & TF & "").Value) + Val(SUMTotalPrice)
            End If
        Next
        Return SUMTotalPrice
    End Function

    ''' <summary>
    ''' For each DGVINVOICE row with ProductItem "0", fills TotalDetails and DiscountDetails from
    ''' the sums of its linked raw-material rows. NetDetails is total plus discount, and Price is
    ''' total divided by Quantity. For example, a total of 12.5, a discount of 0 and a quantity of 5
    ''' give a net of 12.5 and a price of 2.5. The function returns no value that callers use.
    ''' </summary>
    Function FillQuantity()
        Dim row As DataGridViewRow
        For Each row In Me.DGVINVOICE.Rows
            If row.Cells("ProductItem").Value = "0" Then
                row.Cells("TotalDetails").Value = Math.Round(SUMTotalPrice(row.Cells("ItemID").Value, "TotalDetailsR"), 3)
                row.Cells("DiscountDetails").Value = Math.Round(SUMTotalPrice(row.Cells("ItemID").Value, "DiscountDetailsR"), 3)
                row.Cells("NetDetails").Value = Math.Round(Val(row.Cells("TotalDetails").Value + row.Cells("DiscountDetails").Value), 3)
                row.Cells("Price").Value = Math.Round(Val(row.Cells("TotalDetails").Value / row.Cells("Quantity").Value), 3)
            End If
        Next
    End Function

    ''' <summary>
    ''' Masks both TotalDetailsC and NetDetailsC with asterisks for users without permission 344. On
    ''' every formatting pass it also paints the SC column dark blue with white text.
    ''' </summary>
    Private Sub DGVINVOICEC_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICEC.CellFormatting
        Try
            If ClsPer.HasPermission(PermissionString, 344) = False Then
                If DGVINVOICEC.Columns(e.ColumnIndex).Name.Equals("TotalDetailsC") Or DGVINVOICEC.Columns(e.ColumnIndex).Name.Equals("NetDetailsC") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If
            DGVINVOICEC.Item(DGVINVOICEC.Columns("SC").Index, DGVINVOICEC.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICEC.Item(DGVINVOICEC.Columns("SC").Index, DGVINVOICEC.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Colours rows whose ProductItemC is "0" light red and all other rows light green. It then
    ''' renumbers SC from 1, skipping the new-entry row.
    ''' </summary>
    Private Sub DGVINVOICEC_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEC.RowsAdded
        Try
            Dim g As DataGridViewRow
            Dim i As Integer = 1

            For Each g In DGVINVOICEC.Rows
                If Not g.IsNewRow Then
                    If g.Cells("ProductItemC").Value = "0" Then
                        g.DefaultCellStyle.BackColor = Color.FromArgb(255, 129, 129)
                    Else
                        g.DefaultCellStyle.BackColor = Color.FromArgb(192, 255, 192)
                    End If
                    g.Cells("SC").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' FillGridEx("A") runs first so that the price and quantity roll-ups that follow include the
    ''' rows it adds.
    ''' </summary>
    Private Sub BtnAddCostPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCostPrice.Click
        FillGridEx("A")
        FillPriceExpress()
        FillQuantity()
    End Sub

    ''' <summary>
    ''' On Enter, pay type index 0 skips the customer combo (TypeProduction disables it for that
    ''' type) and jumps to CmbStats. Any other index goes to the customer. On Error Resume Next
    ''' ignores focus failures.
    ''' </summary>
    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    CmbStats.Focus()
                Else
                    CmbNameCustomers.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        TypeProduction()
    End Sub

    ''' <summary>
    ''' Only while the form is editable, index 0 disables customer selection and every other index
    ''' enables it.
    ''' </summary>
    Sub TypeProduction()
        Try
            If BtnSave.Enabled = True Then
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    CmbNameCustomers.Enabled = False
                Else
                    CmbNameCustomers.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtInvoiceNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtInvoiceNo.TextChanged

    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match currentLanguage. Any other language value leaves the
    ''' layout unchanged.
    ''' </summary>
    Private Sub CmbNameCustomers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to CmbStats. Ctrl opens the search dialog in mode "20". A returned NOR of "0"
    ''' means nothing was picked; any other value is converted to an integer and selected.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbStats.Focus()
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "20"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbNameCustomers.SelectedValue = CInt(Frm.NOR)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' For pay type index 1, typed text that matches no list entry (SelectedValue is Nothing)
    ''' triggers a warning, is cleared, and focus returns to the combo. For other types the free
    ''' text is kept. In either case an unmatched name shows a balance of 0.
    ''' </summary>
    Private Sub CmbNameCustomers_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.Leave
        If CmbNameCustomers.Text.Trim <> "" Then
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameCustomers.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameCustomers.Text = ""
                    CmbNameCustomers.Focus()
                Else

                End If
            End If
            If CmbNameCustomers.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resolves the selected customer to its AccID in ProviderCustomers. It then reads that
    ''' account's balance from ViewChartOfAccount for the current branch and financial year and
    ''' formats it with GetDis. GetBalanceAcc chooses between white and navy text.
    ''' </summary>
    Private Sub CmbNameCustomers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.SelectedIndexChanged

        Try
            If CmbNameCustomers.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
            Else
                Dim myAcc As String = Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", myAcc, "BranchID", BranchID, "FinancialID", FinancialID)))
                If Clsmain.GetBalanceAcc(myAcc, PermissionStringAcc) Then
                    LblCustomerBalance.ForeColor = Color.White
                Else
                    LblCustomerBalance.ForeColor = Color.Navy
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnPrintDe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintDe.Click
        BTNPRINTEDWORK()
    End Sub

    ''' <summary>
    ''' Ctrl searches in mode "1" and returns focus to the combo whether or not a value was picked.
    ''' Enter moves on to TxtTimeProd.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = CInt(Frm.NOR)
                End If
                CmbCostCenter.Focus()
            Case Keys.Enter : TxtTimeProd.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Part of the Enter focus chain: TxtTimeProd, then TxtPatch, then CmbBranchName, then
    ''' TxtBooking, then the first tab's CmbItemNo.
    ''' </summary>
    Private Sub TxtTimeProd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTimeProd.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPatch.Focus()

        End Select
    End Sub

    Private Sub TxtPatch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPatch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBranchName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl searches branches in mode "16" and selects the returned ID unless it is "0".
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtBooking.Focus()
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "16"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbBranchName.SelectedValue = CInt(Frm.NOR)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter ends the header chain by switching to the first tab and starting item entry.
    ''' </summary>
    Private Sub TxtBooking_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBooking.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TabControl1.SelectedIndex = 0
                CmbItemNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Looks up the booking number in TxtBooking within the current financial year and the selected
    ''' branch, restricted to FrmValue 30, using a parameterised query. A hit sets the pay type,
    ''' sets the customer and fills the grid from the InvoiceCode. A miss shows a message and clears
    ''' TbD and the booking field. FillData runs in both cases.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Try
            Using myConnection As New SqlConnection
            myConnection.ConnectionString = SqlConstring
            Dim MyCommand As New SqlCommand
            MyCommand.Connection = myConnection

            myConnection.Open()

            MyCommand.CommandText = "Select * from ViewAllInvoice where InvoiceID=@InvoiceID And FinancialID=@FinancialID And BranchID=@BranchID and FrmValue=30"
            MyCommand.Parameters.AddWithValue("@InvoiceID", TxtBooking.Text)
            MyCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            MyCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            Dim myReader As SqlDataReader = MyCommand.ExecuteReader
            If myReader.Read Then
                ' PayType is read as text and converted implicitly to the combo index.
                CmbTypeInvoice.SelectedIndex = myReader("PayType").ToString
                ' A non-zero PrCuID selects a registered customer. Zero selects entry 0 and shows
                ' the stored CustomerName as free text instead.
                If myReader("PrCuID").ToString <> 0 Then
                    CmbNameCustomers.SelectedValue = myReader("PrCuID")
                Else
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = myReader("CustomerName").ToString
                End If
                FillGridAdjuReturn(myReader("InvoiceCode").ToString)
            Else
                MessageBox.Show(Clsmain.GetMsg("ReturnInveNotFNBooking") & TxtBooking.Text, Clsmain.GetMsg("HeaderRepN"))
                TbD.Clear()
                TxtBooking.Text = ""
                TxtBooking.Focus()
                TbD.Clear()
            End If
            FillData()
            myReader.Close()
            myConnection.Close()
            End Using
        Catch ex As Exception
            ' Any database or conversion error is shown to the user in a message box instead of
            ' being rethrown.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub


End Class
