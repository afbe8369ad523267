' Handles the keyboard flow, expense saving and cost recalculation for a production sorting order
' form. The expense grid DGVINVOICEE is written to ExpensesProduction by SaveRecordExpress, which
' deletes and reinserts the rows for the current TxtID and BranchID inside one transaction.
' FillQuantityDetail recomputes cost shares on each DGVINVOICER row from SumQtyP and SumQtyM, and
' FillQuantityAcual rolls DGVINVOICER totals into the DGVINVOICE rows whose ProductItem is "0"
' through SUMTotalPrice. Edits recompute only while BtnSave is enabled, and price columns are
' shown as asterisks whenever TxtPrice uses "*" as its password character.
Imports BasicData
Imports Classes.ClsMain
Imports Classes
Imports Accounting
Imports System.Data.SqlClient
Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves from the item box to the unit box, but stays on the item box while it is blank;
    ''' F2 opens the full item search seeded with the typed text and copies back its item, name,
    ''' warehouse and batch.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                ' When GetUnitBarcode returns 1 for the typed text, focus jumps to the unit box at
                ' once, skipping the blank check below.
                If GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                    Exit Sub
                End If
                If CmbItemNo.Text.Trim = "" Then
                    CmbItemNo.Focus()
                Else
                    CmbUnitName.Focus()
                End If

            Case Keys.F2
                If CmbItemNo.Text.Trim <> "" Then
                    Dim frm As New FrmSearchItemsAll
                    frm.GETITEMSNO("", CmbItemNo.Text)
                    frm.ShowDialog()
                    ' An empty ItemSearchNo means the dialog closed without a choice, so the
                    ' current fields are left unchanged.
                    If frm.ItemSearchNo.Trim = "" Then
                        Me.CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = frm.ItemSearchNo
                        CmbItemName.Text = frm.ItemSearchName
                        WareID = frm.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = frm.BacthSearchNo
                    End If
                End If
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                ' The warehouse box is skipped when it is disabled, so Enter goes straight to the
                ' quantity.
                If CmbWarehoseName.Enabled = True Then
                    CmbWarehoseName.Focus()
                Else
                    TxtQty.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Stores the item number in the shared ItemsNo field, which BtnBrowse_Click reads after its
    ''' search dialog closes.
    ''' </summary>
    Function GetItemR(ByVal ItemNoR As String)

        ItemsNo = ItemNoR
    End Function
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim frm As New FrmSearchItems
        frm.GETITEMSNO("SIn", CmbItemNo.Text)
        frm.ShowDialog()
        ' ItemsNo is cleared after use so a later browse that returns nothing does not reuse the
        ' previous item; CmbItemNo_Leave is called directly so the same lookup runs as when the
        ' user leaves the box.
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            CmbItemNo_Leave(sender, e)
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub
    Private Sub BtnBrowse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnBrowse.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Builds the cash sales invoice report for the invoice in TxtID, loading the .rpt file from
    ''' the application folder and a header of company name plus branch name in the current
    ''' language. If the language is neither "ar-Sa" nor "en-Us", the header stays empty; any error
    ''' is shown in a message box.
    ''' </summary>
    Function BTNPRINTEDC()

        Try
            Dim strSQL As String = ""
            Dim RSSQuery As New Reports.DSReport
            ' Val turns non-numeric text into 0, so a blank TxtID queries InvoiceCode=0.
            strSQL = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & Val(TxtID.Text) & " Order By ID"
            Dim ReportName As String = ""
            ReportName = Application.StartupPath & "\SalesInvoicesCash.rpt"
            Dim ClsRS As New Reports.ClsReport
            ClsRS.SetvaluesForReport(strSQL, RSSQuery, ReportName, "ViewAllInvoice_InvoiceDetails")
            Dim frm As New Reports.FrmMainReport

            Dim Enterd2 As String = ""
            If currentLanguage = "ar-Sa" Then
                Enterd2 = GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                Enterd2 = GetEnter2("CompanyInformation", "CINameEng") & vbCrLf & GetEnter4("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", BranchID)
            End If

            ' The footer text is read from the registry under the application name and passed to
            ' the report with the header.
            Dim CashierFooter As String = CStr(GetRegValue(GetApplicationName(), "CashierFooter"))
            frm.GetValue3(11, Enterd2, CashierFooter)
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Enter on the note returns to the first tab and the item box, starting a new line of entry.
    ''' </summary>
    Private Sub TxtNote_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                TabControl1.SelectedIndex = 0
                CmbItemNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Removes every expense row of the current invoice and branch outside any transaction; errors
    ''' are swallowed and the connection is closed either way.
    ''' </summary>
    Sub DeleteExpress()
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        If Cn.State = ConnectionState.Closed Then Cn.Open()

        Dim Cm As New SqlCommand
        Cm.Connection = Cn
        Cm.CommandType = CommandType.Text

        Try
            Cm.CommandText = "Delete From ExpensesProduction where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            Cm.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Cm.Parameters.AddWithValue("@BranchID", BranchID)
            Dim X As Integer = Cm.ExecuteNonQuery
            If X > 0 Then

            End If
        Catch ex As Exception

        End Try
        Cm.Dispose()
        Cn.Close()
    End Sub
    ''' <summary>
    ''' Replaces the stored expenses of the current invoice with the rows now in DGVINVOICEE. The
    ''' delete and all inserts share one transaction, so either all rows are replaced or, on any
    ''' error, the old rows stay.
    ''' </summary>
    Sub SaveRecordExpress()
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        If Cn.State = ConnectionState.Closed Then Cn.Open()

        Dim Cm As New SqlCommand
        Cm.Connection = Cn
        Dim Tr As SqlTransaction = Cn.BeginTransaction
        Cm.Transaction = Tr
        Cm.CommandType = CommandType.Text

        Dim Row As DataGridViewRow

        Try
            Cm.CommandText = "Delete From ExpensesProduction where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            Cm.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Cm.Parameters.AddWithValue("@BranchID", BranchID)
            Dim X As Integer = Cm.ExecuteNonQuery
            ' The same command object is reused for the insert, so the delete's parameters must be
            ' removed before the insert's set is added.
            Cm.Parameters.Clear()


            Cm.CommandText = "Insert Into ExpensesProduction ([CostNo],[CostPerValue],[CostAmount],[CostNotes],[InvoiceCode],[BranchID]) Values (@CostNo,@CostPerValue,@CostAmount,@CostNotes,@InvoiceCode,@BranchID)"

            ' The parameters are added once and filled per row by position 0 to 5, so the order of
            ' these Add calls must match the index assignments in the loop.
            Cm.Parameters.Add("@CostNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cm.Parameters.Add("@CostPerValue", SqlDbType.Float).Direction = ParameterDirection.Input
            Cm.Parameters.Add("@CostAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Cm.Parameters.Add("@CostNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Cm.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input

            For Each Row In DGVINVOICEE.Rows
                If Row.IsNewRow = False Then
                    ' Only rows with a positive Amount are stored. An Amount whose Value is Nothing
                    ' throws on ToString, which rolls back the whole save.
                    If Val(Row.Cells("Amount").Value.ToString) > 0 Then
                        ' CostNo text is passed to an Int parameter; text that cannot convert
                        ' fails at ExecuteNonQuery and rolls back the whole save.
                        Cm.Parameters(0).Value = Convert.ToString(Row.Cells("CostNo").Value)
                        Cm.Parameters(1).Value = Val(Convert.ToString(Row.Cells("CostPercent").Value))
                        Cm.Parameters(2).Value = Val(Row.Cells("Amount").Value.ToString)
                        Cm.Parameters(3).Value = Convert.ToString(Row.Cells("Notes").Value)

                        ' TxtID.Text and BranchID are the same on every row and tie each expense
                        ' to the invoice.
                        Cm.Parameters(4).Value = TxtID.Text
                        Cm.Parameters(5).Value = BranchID
                        X = Cm.ExecuteNonQuery
                    End If
                End If
            Next
            ' X now holds the count from the last insert, or from the delete when no row
            ' qualified.
            Tr.Commit()
            If X > 0 Then

            End If
        Catch ex As Exception
            ' Rolling back also undoes the delete, so the previously saved expenses remain.
            Tr.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Cm.Dispose()
        Cn.Close()
    End Sub
    Private Sub DGVINVOICEE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEE.CellClick
        Try
            ' A click in the DelE column removes that row through DeleteGridRow, which takes the
            ' row index as a string through the shared DeleteROW field.
            If e.ColumnIndex = DGVINVOICEE.Columns.Item("DelE").Index Then
                DeleteROW = e.RowIndex.ToString
                Clsmain.DeleteGridRow(DGVINVOICEE, DeleteROW)
                DeleteROW = ""
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub DGVINVOICEE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEE.CellContentClick

    End Sub
    ''' <summary>
    ''' Any expense edit in edit mode (BtnSave enabled) recomputes the cost columns of DGVINVOICER.
    ''' </summary>
    Private Sub DGVINVOICEE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEE.CellValueChanged
        Try
            If BtnSave.Enabled = True Then
                FillQuantityDetail()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Having a handler stops the grid's default data error dialog; the empty Try leaves the bad
    ''' value unreported.
    ''' </summary>
    Private Sub DGVINVOICEE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICEE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers the SE column 1, 2, 3... over committed rows and stops at the first row whose
    ''' CostName is the separator line, leaving rows after it unnumbered by this pass.
    ''' </summary>
    Private Sub DGVINVOICEE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICEE.Rows
                If row.IsNewRow = False Then
                    If row.Cells.Item("CostName").Value = "================" Then
                        Exit For
                    End If
                    row.Cells.Item("SE").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' For each product row (ProductItem "0") in DGVINVOICE, keeps the row's total quantity but
    ''' splits it so Quantity equals SumQtyM for the item and the rest goes to QuantityBouns, then
    ''' refills the money columns from the DGVINVOICER sums. Example: Quantity 8 and QuantityBouns 2
    ''' give 10; with SumQtyM 7 the bonus becomes 3 and Quantity 7; TotalDetails 70 and OtherPrice
    ''' 30 then give Price (70+30)/10 = 10.
    ''' </summary>
    Function FillQuantityAcual()
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Row.Cells("ProductItem").Value = "0" Then
                ' PriceP holds a quantity, not a price, and is kept as text and read back with
                ' Val.
                Dim PriceP As String = Math.Round(Val(Row.Cells("Quantity").Value) + Val(Row.Cells("QuantityBouns").Value), 2)
                Row.Cells("QuantityBouns").Value = Math.Round(Val(PriceP) - Val(SumQtyM(Row.Cells("ItemID").Value)), 2)
                Row.Cells("Quantity").Value = Math.Round(Val(PriceP) - Val(Row.Cells("QuantityBouns").Value), 2)
                Row.Cells("DiscountDetails").Value = Math.Round(SUMTotalPrice(Row.Cells("ItemID").Value, "DiscountDetailsR"), 3)
                Row.Cells("OtherPrice").Value = Math.Round(SUMTotalPrice(Row.Cells("ItemID").Value, "OtherPriceR"), 3)
                Row.Cells("TotalDetails").Value = Math.Round(SUMTotalPrice(Row.Cells("ItemID").Value, "TotalDetailsR"), 3)
                Row.Cells("NetDetails").Value = Math.Round(Val(Row.Cells("TotalDetails").Value) + Val(Row.Cells("DiscountDetails").Value) + Val(Row.Cells("OtherPrice").Value), 3)
                Row.Cells("NotesItem").Value = Math.Round(SUMTotalPrice(Row.Cells("ItemID").Value, "NotesItemR"), 2)

                ' A zero total quantity would divide by zero, so the price is set to 0 instead.
                If Val(PriceP) = 0 Then
                    Row.Cells("Price").Value = 0
                Else
                    Row.Cells("Price").Value = Math.Round(((Val(Row.Cells("TotalDetails").Value) + Val(Row.Cells("OtherPrice").Value)) / PriceP), 3)
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' For each DGVINVOICER row, spreads the product's leftover quantity value over its components.
    ''' With QtyP 10, QtyM 8 (Rest 2), PriceR 5 and QuantityR 4, OtherPriceR = ((2*5)/8)*4 = 5,
    ''' TotalDetailsR = 4*5 = 20, NetDetailsR = 20 + DiscountDetailsR + 5, and NotesItemR = 4/10*100
    ''' = 40, the row's percent of QtyP.
    ''' </summary>
    Function FillQuantityDetail()
        For Each Row As DataGridViewRow In DGVINVOICER.Rows
            ' Only DBNull is skipped; a row whose ItemIDR is Nothing still runs the calculation
            ' with zero-valued Val results.
            If IsDBNull(Row.Cells("ItemIDR").Value) Then Continue For
            Dim QtyP As String = SumQtyP(Row.Cells("ProductItemR").Value)
            Dim QtyM As String = SumQtyM(Row.Cells("ProductItemR").Value)
            Dim Rest As String = Math.Round(Val(QtyP) - Val(QtyM), 3)
            ' With QtyM 0 the division is avoided and no extra cost is assigned.
            If Val(QtyM) = 0 Then
                Row.Cells("OtherPriceR").Value = 0
            Else
                Row.Cells("OtherPriceR").Value = Math.Round((Val(Rest) * Val(Row.Cells("PriceR").Value)) / Val(QtyM) * Val(Row.Cells("QuantityR").Value), 3)
            End If

            Row.Cells("TotalDetailsR").Value = Math.Round(Val(Row.Cells("QuantityR").Value) * Val(Row.Cells("PriceR").Value), 3)
            Row.Cells("NetDetailsR").Value = Math.Round(Val(Row.Cells("TotalDetailsR").Value) + Val(Row.Cells("DiscountDetailsR").Value) + Val(Row.Cells("OtherPriceR").Value), 3)

            If Val(QtyP) = 0 Then
                Row.Cells("NotesItemR").Value = 0
            Else
                Row.Cells("NotesItemR").Value = Math.Round((Val(Row.Cells("QuantityR").Value) / Val(QtyP) * 100), 2)
            End If
        Next

    End Function
    ''' <summary>
    ''' When prices are hidden, PriceR, TotalDetailsR and OtherPriceR display as asterisks of the
    ''' same length; only the displayed text changes, not the cell value.
    ''' </summary>
    Private Sub DGVINVOICER_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICER.CellFormatting
        Try
            If TxtPrice.PasswordChar = "*" Then
                If DGVINVOICER.Columns(e.ColumnIndex).Name.Equals("PriceR") Or DGVINVOICER.Columns(e.ColumnIndex).Name.Equals("TotalDetailsR") Or DGVINVOICER.Columns(e.ColumnIndex).Name.Equals("OtherPriceR") Then
                    If Not e.Value Is Nothing Then e.Value = New String("*", e.Value.ToString.Length)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Only Quantity and Price edits trigger a recompute; FillQuantityDetail writes other columns
    ''' of this grid, which raise this event again but fail the column test, so the handler does not
    ''' loop.
    ''' </summary>
    Private Sub DGVINVOICER_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICER.CellValueChanged
        Try
            If BtnSave.Enabled = True Then
                If e.ColumnIndex = DGVINVOICER.Columns("QuantityR").Index Or e.ColumnIndex = DGVINVOICER.Columns("PriceR").Index Then
                    FillQuantityDetail()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICER_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICER.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Numbers the SR column over committed rows and stops at the first row whose ItemName is the
    ''' separator line.
    ''' </summary>
    Private Sub DGVINVOICER_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICER.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICER.Rows
                If row.IsNewRow = False Then
                    If row.Cells.Item("ItemName").Value = "================" Then
                        Exit For
                    End If
                    row.Cells.Item("SR").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICEC_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEC.CellContentClick
    End Sub
    ''' <summary>
    ''' Masks the total, other-price and net columns like DGVINVOICER when prices are hidden, and
    ''' paints the SC cell of the row being formatted dark blue with white text.
    ''' </summary>
    Private Sub DGVINVOICEC_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICEC.CellFormatting
        Try
            If TxtPrice.PasswordChar = "*" Then
                If DGVINVOICEC.Columns(e.ColumnIndex).Name.Equals("TotalDetailsC") Or DGVINVOICEC.Columns(e.ColumnIndex).Name.Equals("OtherPriceC") Or DGVINVOICEC.Columns(e.ColumnIndex).Name.Equals("NetDetailsC") Then
                    If Not e.Value Is Nothing Then e.Value = New String("*", e.Value.ToString.Length)
                End If
            End If
            DGVINVOICEC.Item(DGVINVOICEC.Columns.Item("SC").Index, DGVINVOICEC.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICEC.Item(DGVINVOICEC.Columns.Item("SC").Index, DGVINVOICEC.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Colours product rows (ProductItemC "0") red and all other rows green, and numbers every
    ''' committed row in SC without any separator stop.
    ''' </summary>
    Private Sub DGVINVOICEC_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEC.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICEC.Rows
                If row.IsNewRow = False Then
                    If row.Cells.Item("ProductItemC").Value = "0" Then
                        row.DefaultCellStyle.BackColor = Color.FromArgb(255, 129, 129)
                    Else
                        row.DefaultCellStyle.BackColor = Color.FromArgb(192, 255, 192)
                    End If
                    row.Cells.Item("SC").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The expense grid and expense prices are refilled first so that FillQuantityDetail computes
    ''' from the new values.
    ''' </summary>
    Private Sub BtnAddCostPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCostPrice.Click
        FillGridEx("N")
        FillPriceExpress()
        FillQuantityDetail()
    End Sub


    Private Sub BtnPrintDe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintDe.Click
        BTNPRINTEDWORK()
    End Sub

    Private Sub CmbCostCenter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCostCenter.KeyPress

    End Sub

    ''' <summary>
    ''' F2 opens the data search in mode "1"; a result of "0" means no choice, leaving the current
    ''' cost center, while Enter moves on to the production time.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.F2
                Dim frm As New FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                ' NOR is converted with CInt, so only a numeric result selects a cost center.
                If frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = CInt(frm.NOR)
                End If
                CmbCostCenter.Focus()
            Case Keys.Enter
                TxtTimeProd.Focus()
        End Select
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter moves on to the provider name, continuing the header entry chain.
    ''' </summary>
    Private Sub TxtTimeProd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTimeProd.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameProvider.Focus()
        End Select
    End Sub

End Class
