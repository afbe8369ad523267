' Handles the keyboard flow and lookups of a production-sort order form, and writes new unit
' prices for the items it produces. Picking a provider fills a balance label, and committing a
' warehouse reloads the batch numbers. The invoice grid hides prices while the price box is in
' password mode. UpdatePriceItems drives repricing: UpdateAllPrice, UpdatePriceAverAge and
' UpdatePriceCostOnly each take every row of DGVINVOICEC that has a nonzero ProductItemC, call
' FillGridUnit to reload the shared TbU table with that item's units, and write one price per unit
' to UnitsItems. PriceUpdateFailed passes failure from UpdateAllPrice back to its caller, and
' UpdatePriceInvoice then marks the invoice as repriced.
Imports System.Data.SqlClient
Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only UpdateAllPrice sets this, and only when its loop throws. UpdatePriceItems clears it
    ''' just before that call and reads it right after, so it means nothing outside that sequence.
    ''' </summary>
    Private PriceUpdateFailed As Boolean

    Private Sub TxtPrice_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    Private Sub CmbNameProvider_GotFocus(sender As Object, e As System.EventArgs) Handles CmbNameProvider.GotFocus
        ' Switches the input keyboard to match the UI language. Any other value of currentLanguage
        ' leaves the keyboard as it is.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")

        End If
    End Sub

    Private Sub CmbNameProvider_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbNameProvider.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNote.Focus()

            Case Keys.F2
                ' F2 opens the provider search as a modal dialog. Once it closes, an empty
                ' CustSearchNo means nothing was picked.
                Dim FPro As New Purchases.FrmSearchProviderAll
                FPro.GETTypeNO(0)
                FPro.ShowDialog()
                If FPro.CustSearchNo.Trim = "" Then
                    CmbNameProvider.Focus()
                Else
                    ' Setting SelectedValue raises SelectedIndexChanged when the index changes,
                    ' which refreshes the balance label. Under On Error Resume Next, a
                    ' CustSearchNo that CInt cannot convert just skips this line, and only the
                    ' text is set.
                    CmbNameProvider.SelectedValue = CInt(FPro.CustSearchNo)
                    CmbNameProvider.Text = FPro.CustSearchName
                End If
        End Select
    End Sub

    Private Sub CmbNameProvider_Leave(sender As Object, e As System.EventArgs) Handles CmbNameProvider.Leave
        ' Typed text that matches no list entry leaves SelectedValue empty, so the balance is
        ' reset to 0 rather than left over from an earlier provider.
        If Not CmbNameProvider.Text.Trim = "" Then
            If CmbNameProvider.SelectedValue Is Nothing Then
                LblProviderBalance.Text = 0
            End If
        End If
    End Sub

    Private Sub CmbNameProvider_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbNameProvider.SelectedIndexChanged
        Try

            If CmbNameProvider.SelectedValue Is Nothing Then
                LblProviderBalance.Text = 0
            Else
                Dim AccID As String
                ' Runs two lookups: the provider's account ID from ProviderCustomers, then that
                ' account's Balance in ViewChartOfAccount for the current branch and financial
                ' period, formatted by GetDis. Any exception is swallowed and leaves the label as
                ' it was.
                AccID = Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameProvider.SelectedValue)
                LblProviderBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID)))

                ' The label colour follows GetBalanceAcc for this account under
                ' PermissionStringAcc: white when it returns True, navy otherwise.
                If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                    LblProviderBalance.ForeColor = Color.White
                Else
                    LblProviderBalance.ForeColor = Color.Navy
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtBounQty_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtBounQty.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPrice.Focus()
        End Select

    End Sub

    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Clsmain.ShowComboName(DGVINVOICE, e)

        Try
            ' Masking applies only while the price box is in password mode and only to the Price
            ' and NetDetails columns. It changes the displayed text alone, not the cell values.
            ' For example, 12.5 is shown as four asterisks, one per character.
            If TxtPrice.PasswordChar = "*" Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*", e.Value.ToString().Length)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Item drill-down is blocked while the save button is enabled and otherwise needs
        ' permission 22. The item form opens as a sibling MDI child showing the current row's
        ' ItemID.
        If BtnSave.Enabled = True Then
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 22) = True Then
            Dim NewFrm As New BasicData.FrmItems
            NewFrm.MdiParent = Me.MdiParent
            NewFrm.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
            NewFrm.Show()

        End If
    End Sub

    Private Sub CmbWarehoseName_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        ' Reloads batch numbers for the item code in CmbItemNo, the branch and the committed
        ' warehouse, so CmbBatchNo matches the warehouse before Enter is pressed in it.
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)

    End Sub

    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' With exactly one batch entry there is nothing to choose, so the batch controls
                ' are hidden and focus jumps to the quantity. F2 instead toggles the batch
                ' controls by hand.
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If

            Case Keys.F2
                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select

    End Sub

    Private Sub CmbBatchNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select

    End Sub

    Private Sub BtnBrowseGaid_Click(sender As Object, e As System.EventArgs) Handles BtnBrowseGaid.Click
        ' Browsing reuses the label's click handler, so both controls behave the same.
        LblGaidNo_Click(sender, e)
    End Sub

    Private Sub BtnEditPrice_Click(sender As Object, e As System.EventArgs) Handles BtnEditPrice.Click
        UpdatePriceItems()
    End Sub
    Public Sub UpdatePriceItems()
        ' Repricing runs only while CmbUpdatePrice is on its first entry. When it finishes, the
        ' combo moves to index 1 and the button is disabled, so a second run needs both reset.
        If CmbUpdatePrice.SelectedIndex = 0 Then
            Dim AnswerResult As String
            AnswerResult = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If AnswerResult = MsgBoxResult.Yes Then
                ' The percentage passed to all three writers is fixed at 0 here, so each writer's
                ' "price + price * AmPrice" reduces to the bare unit cost.
                Dim PricePercentageAmM As Double = 0
                ' Sales, average and cost prices are written one after another, each with its own
                ' connection. A failure of the sales prices stops here, so that the invoice can be
                ' repriced again; from the average on, which a second run would blend again, the
                ' invoice is flagged after all three have run, and each failure is shown.
                PriceUpdateFailed = False
                UpdateAllPrice(PricePercentageAmM)
                If PriceUpdateFailed Then Exit Sub

                UpdatePriceAverAge(PricePercentageAmM)
                UpdatePriceCostOnly(PricePercentageAmM)
                UpdatePriceInvoice()
                BtnEditPrice.Enabled = False
                CmbUpdatePrice.SelectedIndex = 1
                Dim Row As DataGridViewRow
                ' Writes one log entry per item row of DGVINVOICE, with code 64 and the row's
                ' ItemID. These are the rows of DGVINVOICE, not the DGVINVOICEC rows whose prices
                ' were written.
                For Each Row In DGVINVOICE.Rows
                    If Not Row.IsNewRow Then
                        Clsmain.SaveAllTransfer("تحديث أسعار المنتجات المفروزه", 64, 1, Row.Cells("ItemID").Value.ToString, BranchID)
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Blends the new production cost into each unit's stored average price, weighted by how much
    ''' of the branch stock the production makes up in that unit.
    ''' </summary>
    Public Sub UpdatePriceAverAge(ByVal AmPrice As Double)
        Dim ConnectionInvoice As New SqlClient.SqlConnection
        ConnectionInvoice.ConnectionString = SqlConstring
        If ConnectionInvoice.State = ConnectionState.Closed Then ConnectionInvoice.Open()
        Dim cmdToINVOICE As New SqlClient.SqlCommand
        cmdToINVOICE.Connection = ConnectionInvoice
        cmdToINVOICE.CommandType = CommandType.Text
        Try

            Dim Row As Integer
            Dim PriceUnit, TotalPurchaspriceUnit, CountQuantity, Quantity, totalQuantity, ItemPurchasPrice As Double
            cmdToINVOICE.Parameters.Clear()
            Quantity = 0
            TotalPurchaspriceUnit = 0
            CountQuantity = 0
            PriceUnit = 0
            totalQuantity = 0
            ItemPurchasPrice = 0

            Dim Rowc As DataGridViewRow
            For Each Rowc In DGVINVOICEC.Rows
                If Not Rowc.IsNewRow Then
                    ' Skips rows whose ProductItemC is zero or not numeric, since Val turns text
                    ' that does not start with a number into 0.
                    If Not Val(Rowc.Cells("ProductItemC").Value.ToString) = "0" Then
                        FillGridUnit(Rowc.Cells("ItemIDC").Value.ToString)
                        For R = 0 To TbU.Rows.Count - 1
                            ' For each unit, the per-piece cost is NetDetailsC / QuantityC, scaled
                            ' by AmPrice, divided by QuantityFullC and multiplied by the unit's
                            ' Qty, which gives the new cost of one such unit. CountQuantity is the
                            ' produced amount expressed in that unit.
                            ItemPurchasPrice = Val(Rowc.Cells("NetDetailsC").Value.ToString) / Val(Rowc.Cells("QuantityC").Value)
                            TotalPurchaspriceUnit = (ItemPurchasPrice + ItemPurchasPrice * AmPrice) / Val(Rowc.Cells("QuantityFullC").Value) * (Val(TbU.Rows(R).Item("Qty")))
                            CountQuantity = Val(Rowc.Cells("QuantityC").Value.ToString) * Val(Rowc.Cells("QuantityFullC").Value) / Val(TbU.Rows(R).Item("Qty"))
                            ' PriceUnit is the stored price that PricsItems returns with code 2
                            ' for this item and unit. totalQuantity is the branch stock from
                            ' GetQuantity, expressed in the same unit.
                            PriceUnit = Val(Clsmain.PricsItems(Rowc.Cells("ItemIDC").Value.ToString, TbU.Rows(R).Item("UnitID"), BranchID, 2))
                            totalQuantity = Val(GetQuantity(Rowc.Cells("ItemIDC").Value.ToString)) / Val(TbU.Rows(R).Item("Qty"))
                            ' When stock in this unit does not exceed the produced amount, the new
                            ' cost is used alone, because Count/Count cancels. Otherwise the
                            ' result is a weighted average: a new cost of 20 for 10 units, a
                            ' stored 14 and stock of 30 give (20*10 + 14*20) / 30 = 16. The result
                            ' is held in Quantity despite its name and rounded to three places.
                            If totalQuantity - CountQuantity <= 0 Then
                                Quantity = Val(TotalPurchaspriceUnit) * Val(CountQuantity) / Val(CountQuantity)
                            Else
                                Quantity = (Val(TotalPurchaspriceUnit) * Val(CountQuantity) + Val(PriceUnit) * Val(totalQuantity - CountQuantity)) / Val(totalQuantity)
                            End If
                            cmdToINVOICE.Parameters.Clear()
                            cmdToINVOICE.CommandText = "Update UnitsItems Set UnitPriceAverage=@Price " &
                                                      "where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                            cmdToINVOICE.Parameters.AddWithValue("@Price", Math.Round(Val(Quantity), 3))
                            cmdToINVOICE.Parameters.AddWithValue("@ItemID", Rowc.Cells("ItemIDC").Value.ToString)
                            cmdToINVOICE.Parameters.AddWithValue("@UnitID", TbU.Rows(R).Item("UnitID"))
                            cmdToINVOICE.Parameters.AddWithValue("@BranchID", BranchID)
                            ' Each unit row is written by its own statement, and Row keeps only
                            ' the count from the last one.
                            Row = cmdToINVOICE.ExecuteNonQuery()
                        Next
                    End If
                End If
            Next

            If Row > 0 Then
            End If

        Catch ex As Exception
            ' Errors are shown but do not set PriceUpdateFailed, so the cost and invoice steps
            ' still run.
            MessageBox.Show(ex.Message)
        Finally
            ConnectionInvoice.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Writes a new sales price for every unit of each produced item, adding the item's own
    ''' percentage markup to its production cost.
    ''' </summary>
    Public Sub UpdateAllPrice(ByVal AmPrice As Double)
        Dim ConnectionInvoice As New SqlClient.SqlConnection
        ConnectionInvoice.ConnectionString = SqlConstring
        If ConnectionInvoice.State = ConnectionState.Closed Then ConnectionInvoice.Open()
        Dim cmdToINVOICE As New SqlClient.SqlCommand
        cmdToINVOICE.Connection = ConnectionInvoice
        cmdToINVOICE.CommandType = CommandType.Text
        Try

            Dim Row As Integer
            Dim ItemPrice, TotalPrice, PriceAverage As Double
            cmdToINVOICE.Parameters.Clear()
            TotalPrice = 0
            ItemPrice = 0
            PriceAverage = 0
            Dim Rowc As DataGridViewRow
            For Each Rowc In DGVINVOICEC.Rows
                If Not Rowc.IsNewRow Then
                    If Not Val(Rowc.Cells("ProductItemC").Value.ToString) = "0" Then
                        ' ItemPrice is the value PricsItems returns with code 5, used here as a
                        ' percentage. When it is 0, the item's sales prices are left untouched.
                        ItemPrice = Val(Clsmain.PricsItems(Rowc.Cells("ItemIDC").Value.ToString, Rowc.Cells("UnitIDC").Value.ToString, BranchID, 5))
                        TotalPrice = Val(Rowc.Cells("NetDetailsC").Value.ToString) / Val(Rowc.Cells("QuantityC").Value)
                        PriceAverage = Val(TotalPrice + TotalPrice * AmPrice)
                        If Not ItemPrice = 0 Then
                            FillGridUnit(Rowc.Cells("ItemIDC").Value.ToString)
                            For R = 0 To TbU.Rows.Count - 1
                                cmdToINVOICE.Parameters.Clear()
                                cmdToINVOICE.CommandText = "Update UnitsItems Set UnitSalesPrice=@Price " &
                                                           "where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                                ' Example: NetDetailsC 200 over QuantityC 10 gives 20, AmPrice 0
                                ' keeps 20, and a markup of 25 gives 25. With QuantityFullC 12, a
                                ' unit of Qty 1 gets 2.083 and a unit of Qty 12 gets 25.
                                cmdToINVOICE.Parameters.AddWithValue("@Price", Math.Round((Val(PriceAverage + PriceAverage * ItemPrice * 0.01) / Val(Rowc.Cells("QuantityFullC").Value) * (Val(TbU.Rows(R).Item("Qty")))), 3))
                                cmdToINVOICE.Parameters.AddWithValue("@ItemID", Rowc.Cells("ItemIDC").Value.ToString)
                                cmdToINVOICE.Parameters.AddWithValue("@UnitID", TbU.Rows(R).Item("UnitID"))
                                cmdToINVOICE.Parameters.AddWithValue("@BranchID", BranchID)
                                Row = cmdToINVOICE.ExecuteNonQuery()
                            Next
                        End If
                    End If
                End If
            Next
            If Row > 0 Then
            End If

        Catch ex As Exception
            ' An exception stops the loop midway, so units already written keep their new prices
            ' while later rows keep the old ones. The flag tells UpdatePriceItems to stop before
            ' the average is blended.
            PriceUpdateFailed = True
            MessageBox.Show(ex.Message)
        Finally
            ConnectionInvoice.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Writes each unit's cost price from the production cost alone, with no markup. Using the same
    ''' 20 per piece and QuantityFullC 12, a unit of Qty 1 gets 1.667.
    ''' </summary>
    Public Sub UpdatePriceCostOnly(ByVal AmPrice As Double)
        Dim ConnectionInvoice As New SqlClient.SqlConnection
        ConnectionInvoice.ConnectionString = SqlConstring
        If ConnectionInvoice.State = ConnectionState.Closed Then ConnectionInvoice.Open()
        Dim cmdUnit As New SqlClient.SqlCommand
        cmdUnit.Connection = ConnectionInvoice
        cmdUnit.CommandType = CommandType.Text
        Try
            Dim Row As Integer
            Dim PriceAverageCostOnly As Double
            cmdUnit.Parameters.Clear()
            PriceAverageCostOnly = 0
            Dim Rowc As DataGridViewRow
            For Each Rowc In DGVINVOICEC.Rows
                If Not Rowc.IsNewRow Then
                    If Not Val(Rowc.Cells("ProductItemC").Value.ToString) = "0" Then
                        PriceAverageCostOnly = Val(Rowc.Cells("NetDetailsC").Value.ToString) / Val(Rowc.Cells("QuantityC").Value)
                        FillGridUnit(Rowc.Cells("ItemIDC").Value.ToString)
                        For R = 0 To TbU.Rows.Count - 1
                            cmdUnit.Parameters.Clear()
                            cmdUnit.CommandText = "Update UnitsItems Set UnitPriceCost=@Price " &
                                                  "where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                            cmdUnit.Parameters.AddWithValue("@Price", Math.Round((Val(PriceAverageCostOnly + PriceAverageCostOnly * AmPrice) / Val(Rowc.Cells("QuantityFullC").Value) * (Val(TbU.Rows(R).Item("Qty")))), 3))
                            cmdUnit.Parameters.AddWithValue("@ItemID", Rowc.Cells("ItemIDC").Value.ToString)
                            cmdUnit.Parameters.AddWithValue("@UnitID", TbU.Rows(R).Item("UnitID"))
                            cmdUnit.Parameters.AddWithValue("@BranchID", BranchID)
                            Row = cmdUnit.ExecuteNonQuery()
                        Next
                    End If
                End If
            Next
            If Row > 0 Then
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ConnectionInvoice.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reloads the shared TbU table with every UnitsItems row of the item in the current branch.
    ''' The three writers loop over TbU right after calling this, so each loop sees only that item's
    ''' units; calling it again inside such a loop would replace the rows being walked. It returns
    ''' no value, and callers read TbU instead.
    ''' </summary>
    Public Function FillGridUnit(ByVal ItemID As String)
        AdU = New SqlDataAdapter("Select * from UnitsItems where ItemID =@ItemID and BranchID=@BranchID", SqlConstring)
        AdU.SelectCommand.Parameters.AddWithValue("@ItemID", ItemID)
        AdU.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        cmdU = New SqlCommandBuilder(AdU)
        TbU.Clear()
        AdU.Fill(TbU)

    End Function

    Public Sub UpdatePriceInvoice()
        Dim ConnectionInvoice As New SqlClient.SqlConnection
        Try
            ConnectionInvoice.ConnectionString = SqlConstring
            If ConnectionInvoice.State = ConnectionState.Closed Then ConnectionInvoice.Open()
            Dim cmdToINVOICE As New SqlClient.SqlCommand
            cmdToINVOICE.Connection = ConnectionInvoice
            cmdToINVOICE.CommandType = CommandType.Text
            cmdToINVOICE.Parameters.Clear()
            ' Marks as repriced the invoice whose code is in TxtID, limited to FrmValue 28. A code
            ' with no match updates nothing and raises no error.
            cmdToINVOICE.CommandText = "Update AllInvoices set UpdatePrice=1 where InvoiceCode=@InvoiceCode and FrmValue=28"
            cmdToINVOICE.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim result As Integer = cmdToINVOICE.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ConnectionInvoice.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the summed available quantity of the item in the branch, as a string. With no
    ''' matching rows SUM yields NULL, whose empty text Val turns into "0", and any exception also
    ''' leaves "0".
    ''' </summary>
    Public Function GetQuantity(ByVal ItemR As String) As String
        Dim ResultStr As String = Nothing
        Try
            ResultStr = "0"
            Dim adoConn As New SqlConnection
            adoConn.ConnectionString = SqlConstring
            Dim mycm As New SqlCommand
            mycm.Connection = adoConn
            adoConn.Open()
            mycm.CommandText = "SELECT sum(QuantityAv) As Quantity  " &
                            "FROM Quantity Where  " &
                            "ItemID=@ItemID and BranchID=@BranchID "
            mycm.Parameters.AddWithValue("@ItemID", ItemR)
            mycm.Parameters.AddWithValue("@BranchID", BranchID)
            Dim Quantity As SqlDataReader = mycm.ExecuteReader

            If Quantity.Read Then
                ResultStr = Val(Quantity.Item("Quantity").ToString)
            End If
            Quantity.Close()
            adoConn.Close()
        Catch ex As Exception

        End Try
        Return ResultStr
    End Function

    Private Sub DGVINVOICER_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICER.CellContentClick

    End Sub

End Class
