' Saves a payment record for a point-of-sale invoice and manages the invoice's line grid.
' InsertPayment writes one row to AllInvoicesDetailsPayment, taking its amounts and account codes
' from fixed positions in the ObIn array and its invoice keys from the form. DGVINVOICE holds the
' invoice lines. IsValis and IsValisOffer find an existing line by item, unit, warehouse and
' batch, EditInvoice replaces or adds to a line from the entry fields, FillData colours each line
' by its type, and ClearText resets the entry fields. Validations checks the invoice date against
' the financial year, and BTNUNDORECORD asks for confirmation before starting a new record.
Imports System.Data.SqlClient
Imports BasicData
Imports System.Math
Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts exactly one payment row per call, on its own connection that is opened here and
    ''' closed in the Finally.
    ''' </summary>
    Private Sub InsertPayment()
        Try
            Dim cn1 As New SqlConnection
            Dim Result As Integer
            cn1.ConnectionString = Sqlconstring
            If cn1.State = ConnectionState.Closed Then cn1.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = cn1
            Cmd.CommandType = CommandType.Text
            ' Any error while building or running the insert still disposes the command and closes
            ' the connection, and is then shown to the user.
            Try
                Cmd.Parameters.Clear()
                Cmd.CommandText = "Insert Into AllInvoicesDetailsPayment ([BranchID],[FinancialID],[InvoiceCode] ,[InvoiceID],[NameSales] ,[MobileSales] ,[MobileCustomer],[AccCashID],[AccCheckID] ,[PaymentInv],[RemainInv] ,[AmountCash] ,[AmountVBank],[FrmValue],[CheckNo],[CheckDate],[AddressSales],[AddressCustomer],[CardNoCustomer],[PaymentAmount],[RemainAmount],[ChangeAmount],[AccChangeID],[PointAmount],[ComissCard],[AmountCashNote],[AmountVBankNote],[ChangeAmountNote],[AmountPointNote],[RetunChangeID],[RoundAmount],[BankCardTypeID],[BookingAmount],[BookNoID]) values (@BranchID,@FinancialID,@InvoiceCode,@InvoiceID,@NameSales,@MobileSales,@MobileCustomer,@AccCashID,@AccCheckID,@PaymentInv,@RemainInv ,@AmountCash,@AmountVBank,@FrmValue,@CheckNo,@CheckDate,@AddressSales,@AddressCustomer,@CardNoCustomer,@PaymentAmount,@RemainAmount,@ChangeAmount,@AccChangeID,@PointAmount,@ComissCard,@AmountCashNote,@AmountVBankNote,@ChangeAmountNote,@AmountPointNote,@RetunChangeID,@RoundAmount,@BankCardTypeID,@BookingAmount,@BookNoID)"

                ' Values are assigned further down by index, so the order of these Add calls
                ' decides which index belongs to which column. Inserting or reordering one Add
                ' shifts every later index.
                Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@NameSales", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@MobileSales", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AccCheckID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@PaymentInv", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@RemainInv", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AmountCash", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AmountVBank", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AddressSales", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@PaymentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@RemainAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@ChangeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AccChangeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@PointAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AmountCashNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AmountVBankNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@ChangeAmountNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@AmountPointNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@RetunChangeID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@RoundAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@BookingAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters.Add("@BookNoID", SqlDbType.Int).Direction = ParameterDirection.Input


                ' Index 2 takes the form's ID text and index 3 takes the invoice number text.
                ' SqlClient converts both to Int when the command runs.
                Cmd.Parameters(0).Value = BranchID
                Cmd.Parameters(1).Value = FinancialID
                Cmd.Parameters(2).Value = TxtID.Text
                Cmd.Parameters(3).Value = TxtInvoiceNo.Text

                ' The salesperson name and mobile are stored as empty strings. Only the customer
                ' mobile comes from NewMobieCu.
                Cmd.Parameters(4).Value = ""
                Cmd.Parameters(5).Value = ""
                Cmd.Parameters(6).Value = NewMobieCu
                ' The cash account code ObIn(2) is recorded only when the cash amount ObIn(0) is
                ' nonzero, otherwise 0 is stored.
                If ObIn(0) <> 0 Then
                    Cmd.Parameters(7).Value = ObIn(2)
                Else
                    Cmd.Parameters(7).Value = 0
                End If
                ' The bank or check account ObIn(3) needs a positive bank amount ObIn(1), unlike
                ' the nonzero test for cash. A negative bank amount therefore stores account 0.
                If ObIn(1) > 0 Then
                    Cmd.Parameters(8).Value = ObIn(3)
                Else
                    Cmd.Parameters(8).Value = 0
                End If

                ' ObIn(4) maps to PaymentInv, (5) to RemainInv, (0) to AmountCash and (1) to
                ' AmountVBank. Val reads the leading number and yields 0 for text with none, e.g.
                ' "12.5x" gives 12.5 and "x" gives 0.
                Cmd.Parameters(9).Value = Val(ObIn(4))
                Cmd.Parameters(10).Value = Val(ObIn(5))
                Cmd.Parameters(11).Value = Val(ObIn(0))
                Cmd.Parameters(12).Value = Val(ObIn(1))
                ' FrmValue is always 1. CheckNo, CheckDate and AddressSales (index 16) are saved
                ' empty.
                Cmd.Parameters(13).Value = 1
                Cmd.Parameters(14).Value = ""
                Cmd.Parameters(15).Value = ""
                Cmd.Parameters(16).Value = ""
                Cmd.Parameters(17).Value = NewAddreCu
                Cmd.Parameters(18).Value = TxtCardNo.Text
                ' ObIn positions do not follow column order here. 8 maps to PaymentAmount, 9 to
                ' RemainAmount, 6 to ChangeAmount, 7 to AccChangeID, 11 to PointAmount and 10 to
                ' ComissCard.
                Cmd.Parameters(19).Value = Val(ObIn(8))
                Cmd.Parameters(20).Value = Val(ObIn(9))
                Cmd.Parameters(21).Value = Val(ObIn(6))
                Cmd.Parameters(22).Value = Val(ObIn(7))
                Cmd.Parameters(23).Value = Val(ObIn(11))
                Cmd.Parameters(24).Value = Val(ObIn(10))
                ' ObIn(12) to ObIn(18) bypass Val, so the notes, RetunChangeID, RoundAmount and
                ' BankCardTypeID are converted to their parameter types only at execution. A value
                ' that cannot convert fails there and is reported by the outer Catch.
                Cmd.Parameters(25).Value = ObIn(12)
                Cmd.Parameters(26).Value = ObIn(13)
                Cmd.Parameters(27).Value = ObIn(14)
                Cmd.Parameters(28).Value = ObIn(15)
                Cmd.Parameters(29).Value = ObIn(16)
                Cmd.Parameters(30).Value = ObIn(17)
                Cmd.Parameters(31).Value = ObIn(18)
                Cmd.Parameters(32).Value = Val(ObIn(19))
                Cmd.Parameters(33).Value = Val(ObIn(20))

                ' Executes the single insert.
                Result = Cmd.ExecuteNonQuery
            Finally
                Cmd.Dispose()
                cn1.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Returns True unless the invoice date falls outside the bounds that GetEnter4 returns for the
    ''' current FinancialID. On failure it shows a message, moves focus to the date and returns
    ''' False.
    ''' </summary>
    Function Validations() As Boolean
        '------------------------------------------
        Validations = True
        ' Each bound is inclusive, because only strictly greater or strictly smaller fails. A date
        ' equal to the beginning or ending value passes.
        If (DTInvoice.Text > GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID)) Or (DTInvoice.Text < GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)) Then
            MessageBox.Show(GetMsg("DateNotInYearN"), GetMsg("HeaderRepN") _
            )
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        '------------------------------------------------
    End Function
    Private Sub BTNUNDORECORD()
        ' Button2 (No) is the default, so pressing Enter keeps the current record. Only Yes calls
        ' NEWRECORD.
        Dim ST As String = MessageBox.Show(GetMsg("UndoDocNo"), GetMsg("HeaderRepN"), _
    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If (ST) = vbYes Then
            NEWRECORD()
        Else
            Exit Sub

        End If

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes the entry fields into grid row ROW. The function returns no value, and any exception
    ''' is caught and ignored.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try
            ' A non-empty DeleteROW replaces the row's values. Otherwise the entered quantity and
            ' discount are added to what the row already holds.
            If DeleteROW <> "" Then
                Me.DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                Me.DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                Me.DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                Me.DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text).ToString
                Me.DGVINVOICE.Rows(ROW).Cells("Price").Value = Val(TxtPrice.Text).ToString

                ' Total is quantity times price, rounded to 3 decimals. For example, 3 × 10.5
                ' gives 31.5.
                Me.DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value)) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)

                ' In this branch the tax amount is taken as typed in TxtTaxItem rather than
                ' computed from the rate.
                Me.DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 3)
                Me.DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 3)
                Me.DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                ' Net = total − discount + tax. For example, 31.5 − 1.5 + 4.5 gives 34.5.
                Me.DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                'qty----------------------------------------------
                Me.DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text).ToString

                ' CostPrice and OtherPrice are looked up again from PricsItems for the selected
                ' item, unit and branch. They are never taken from the entry fields.
                Me.DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                Me.DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)

            Else
                Me.DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                Me.DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                Me.DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                ' The quantity accumulates. For example, a row holding 2 plus TxtQty 3 becomes 5,
                ' and at price 10 the total becomes 50.
                Me.DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) + Val(TxtQty.Text), 3)

                Me.DGVINVOICE.Rows(ROW).Cells("Price").Value = Val(TxtPrice.Text).ToString
                Me.DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value)) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)

                ' The discount also accumulates. For example, an existing 4 plus an entered 1
                ' gives 5.
                Me.DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) + Val(TxtDiscountItems.Text), 3)
                ' Tax is recomputed from the rate on the combined line: (50 − 5) × 15 × 0.01 =
                ' 6.75, giving a net of 45 + 6.75 = 51.75.
                Me.DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                Me.DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 3)
                Me.DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)

                'qty----------------------------------------------------------------------------------------
                Me.DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text).ToString

                Me.DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
                Me.DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, PriceSalesman)), 3)

            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Resets the item entry fields after a line is handled. Price, discount and net become "0",
    ''' and the rest, including the serial and note holders, become empty.
    ''' </summary>
    Sub ClearText()
        Me.TxtQty.Text = ""
        Me.TxtPrice.Text = "0"
        Me.TxtDiscountItems.Text = "0"
        Me.TxtNetItems.Text = "0"
        Me.TxtTaxItem.Text = ""
        Me.TxtTaxPerItem.Text = ""
        Me.TxtQtyNo.Text = ""
        Me.CmbItemNo.Text = ""
        Me.CmbItemName.Text = ""
        SerialNoR = ""
        NotesItemR = ""
    End Sub
    ''' <summary>
    ''' Refreshes every real grid row, skipping the new-row placeholder. Each row's unit combo cell
    ''' is copied from UnitID and the row is colour-coded.
    ''' </summary>
    Private Sub FillData()
        For Each Rows As DataGridViewRow In DGVINVOICE.Rows
            If (Rows.IsNewRow = False) Then
                Rows.Cells("CmbUnitD").Value = Rows.Cells("UnitID").Value
                ' The offer test comes first, so a row that is both an offer and a product line
                ' shows green with the delete image rather than pink.
                If (Rows.Cells("OfferItem").Value <> "0") Then
                    Rows.Cells("Delete").Value = Me.ImageList1.Images(0)
                    Rows.DefaultCellStyle.BackColor = Color.LightGreen
                ElseIf (Rows.Cells("ProductItem").Value <> "0") Then
                    Rows.DefaultCellStyle.BackColor = Color.Pink
                Else
                    Rows.DefaultCellStyle.BackColor = Color.White
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the index, as text, of the first ordinary line matching item, unit, warehouse and
    ''' batch. It returns "" when no line matches.
    ''' </summary>
    Function IsValis(ByVal It As String, ByVal Un As String, ByVal Wr As String, ByVal Ba As String) As String
        Try


            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' Offer lines, product lines, rows with St "1" and rows whose SNo is not "0" are
                ' never matched, so these lines are never selected as a merge target.
                If (row.Cells("OfferItem").Value = "0") And (row.Cells("ProductItem").Value = "0") And (row.Cells("St").Value <> "1") And (row.Cells("SNo").Value = "0") Then
                    If (row.Cells("ItemID").Value = It) And (row.Cells("UnitID").Value = Un) And (row.Cells("WareHouseID").Value = Wr) And (row.Cells("BatchNo").Value = Ba) Then
                        ' Returns on the first match, so with duplicate matching rows the lowest
                        ' index wins.
                        Return CInt((row.Cells("ItemID")).RowIndex).ToString

                    End If
                End If
            Next row

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Like IsValis but restricted to offer lines. It additionally requires the same offer id and
    ''' ItemSpID, and returns "" when nothing matches.
    ''' </summary>
    Function IsValisOffer(ByVal It As String, ByVal Un As String, ByVal Wa As String, ByVal Ba As String, ByVal Off As String, ByVal ItSp As String) As String
        Try
            IsValisOffer = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' Only rows whose OfferItem is not "0" are considered, so ordinary lines with the
                ' same item never match here.
                If row.Cells("OfferItem").Value <> "0" Then
                    If (row.Cells("ItemID").Value = It) And (row.Cells("UnitID").Value = Un) And (row.Cells("WareHouseID").Value = Wa) And (row.Cells("BatchNo").Value = Ba) And (row.Cells("OfferItem").Value = Off) And (row.Cells("ItemSpID").Value = ItSp) Then
                        Return CInt((row.Cells("ItemID")).RowIndex).ToString
                    End If
                End If
            Next row

        Catch ex As Exception
        End Try
    End Function
End Class
