Imports System.Data.SqlClient

Partial Public Class FrmSalesInvoicesReturnPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A return is saved on a day of the current financial year, and only once for a sold
    ''' invoice: ReturnInvoice tells the user the number of the return already made.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        ' The check compares text, not dates, so it follows calendar order only while both sides
        ' use this zero-padded year/month/day form: "2024/03/05" sorts before "2024/12/01" because
        ' "03" sorts before "12".
        Dim DayNow As String = Format(Now, "yyyy/MM/dd")
        ' Both year bounds are inclusive, because the check fails only when today is strictly
        ' after EndingFYGr or strictly before BeginingFYGr of year FinancialID.
        If (DayNow > GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID)) Or (DayNow < GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)) Then
            MessageBox.Show(GetMsg("DateNotInYearN"), GetMsg("HeaderRepN"))
            Validations = False
        ElseIf TxtReturnNo.Text.Trim <> "" AndAlso ReturnInvoice(TxtReturnNo.Text) = False Then
            Validations = False
        End If
    End Function

    ''' <summary>
    ''' Writes the return (FrmValue 10) under new numbers in one transaction: its header, which
    ''' points at the sold invoice through ReturnInvoiceID, its lines, and the money paid back in
    ''' cash from the account the sold invoice was paid into.
    ''' </summary>
    Sub SaveRecord()
        Dim Cn As New SqlConnection(SqlConstring)
        Cn.Open()
        ' The transaction starts before the command is built on it, so the header, line and
        ' payment inserts below are all committed or rolled back together.
        Dim Tran As SqlTransaction = Cn.BeginTransaction
        Dim Cmd As New SqlCommand("Insert_AllInvoices", Cn, Tran)
        Cmd.CommandType = CommandType.StoredProcedure
        Try
            ' InvoiceCode is numbered across all invoices. The visible InvoiceID is numbered
            ' separately, within returns (FrmValue 10) of this branch and financial year.
            TxtID.Text = MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 10, "BranchID", BranchID, "FinancialID", FinancialID)
            Dim Profit As Double = 0
            ' Profit sums, for each grid row, TotalDetails minus DiscountDetails minus Quantity
            ' times CostPrice. For example, a row with total 50, discount 5, quantity 2 and cost
            ' 15 adds 50 - 5 - 30 = 15. The grid's empty new row is skipped.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then Profit += Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value) - Val(row.Cells("Quantity").Value) * Val(row.Cells("CostPrice").Value)
            Next
            ' PrCuID 0 leaves the return without a linked customer, so the loyalty name from
            ' NewCusName is stored instead. ReturnInvoiceID ties the return to the sold invoice.
            ' DateHi takes ConvertDateCalendarH when CalnderID is 0, otherwise
            ' ConvertDateCalendarG.
            AddValues(Cmd, "InvoiceCode", TxtID.Text, "InvoiceID", TxtInvoiceNo.Text, "CashierID", Val(CashierPosID), "BranchID", BranchID, "PrCuID", 0,
                      "UserID", UserLoginID, "FinancialID", FinancialID, "DueDate", "", "ProvInvNo", "", "ProvInvDate", "", "DateGr", Format(Now, "yyyy/MM/dd"),
                      "DateHi", If(CalnderID = 0, Clsmain.ConvertDateCalendarH(Now), Clsmain.ConvertDateCalendarG(Now)), "TotalInv", GetDisNo(TxtTotals.Text),
                      "DiscountInv", Val(TxtDiscountAmount.Text), "NetInv", GetDisNo(TxtNet.Text), "Note", "", "Done", True, "UpdatePrice", 0, "PayType", 0,
                      "OrderPurchase", 0, "FrmValue", 10, "CustomerName", NewCusName, "PriceID", 0, "QutationID", 0, "ReturnInvoiceID", Val(TxtReturnNo.Text),
                      "DateEnd", "", "SalesManCode", Val(SalemanPosID), "Bookmark", 0, "PofitInvoice", Math.Round(Profit, 3), "BonusPercent", 0, "CopyNo", 0,
                      "TimeIN", Format(Now, "HH:mm:ss"), "CostCenterID", Val(CostCenterPosID), "AccID", "0", "CarID", Val(DeriveNo), "EmployeeID", "0",
                      "PostionID", Val(DepartmentID), "DeliveryID", 0, "PointActive", 0, "OrderPosNo", Val(TxtOrderNo.Text), "TablePosNo", 0,
                      "TypeOrderPos", Val(TyOrder), "TypeReturn", 0, "DateDelivery", "", "TimeDelivery", "", "BookingID", 0, "TaxAmount", GetDisNo(TxtTaxTotal.Text),
                      "PerTaxAmount", 0, "PCTaxNo", "", "CustPoint", 0, "PreparationID", 0, "WaybillNo", "")
            ' QrCode is added with an explicit Image type, so the null goes out with a binary type
            ' rather than the type AddWithValue would infer from DBNull.
            Cmd.Parameters.Add("@QrCode", SqlDbType.Image).Value = DBNull.Value
            Cmd.ExecuteNonQuery()

            ' The command keeps CommandType StoredProcedure, so changing only the text switches to
            ' the line procedure on the same connection and transaction.
            Cmd.CommandText = "Insert_AllInvoicesDetails"
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    ' Parameters are cleared for each row because AddValues only appends, and a
                    ' second @ItemID would clash with the first.
                    Cmd.Parameters.Clear()
                    ' A cell whose Value is Nothing makes ToString throw. That lands in the Catch,
                    ' which rolls back the whole return, header included. InvoiceCode links each
                    ' line to the header just inserted.
                    AddValues(Cmd, "InvoiceCode", TxtID.Text, "ItemID", row.Cells("ItemID").Value.ToString, "UnitID", Val(row.Cells("UnitID").Value.ToString),
                              "WarehouseID", Val(row.Cells("WarehouseID").Value.ToString), "Quantity", Val(row.Cells("Quantity").Value.ToString), "QuantityBouns", Val(row.Cells("QuantityBouns").Value.ToString),
                              "QuantityFull", Val(row.Cells("QuantityFull").Value.ToString), "Price", Val(row.Cells("Price").Value.ToString), "TotalDetails", Val(row.Cells("TotalDetails").Value.ToString),
                              "DiscountDetails", Val(row.Cells("DiscountDetails").Value.ToString), "NetDetails", Val(row.Cells("NetDetails").Value.ToString), "CostPrice", Val(row.Cells("CostPrice").Value.ToString),
                              "OtherPrice", Val(row.Cells("OtherPrice").Value.ToString), "OfferItem", row.Cells("OfferItem").Value.ToString, "ProductItem", row.Cells("ProductItem").Value.ToString,
                              "SerialNo", "", "NotesItem", row.Cells("NotesItem").Value.ToString, "TaxDetails", Val(row.Cells("TaxDetails").Value.ToString),
                              "TaxPerItem", Val(row.Cells("TaxPerItem").Value.ToString), "ItemSpID", row.Cells("ItemSpID").Value.ToString, "UnitSpID", 0, "QuantitySpFull", 0,
                              "EmployeeID", row.Cells("EmployeeID").Value.ToString, "ComisEmp", 0, "BatchNo", row.Cells("BatchNo").Value.ToString, "SpecialNo", Val(row.Cells("SNo").Value.ToString),
                              "SpeciaQty", Val(row.Cells("QuantityS").Value.ToString), "SpeciaPrice", Val(row.Cells("PriceS").Value.ToString), "SpeciaState", row.Cells("St").Value.ToString)
                    Cmd.ExecuteNonQuery()
                End If
            Next

            ' The money back leaves the cash account that the sold invoice was paid into.
            Dim AccCash As String = Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "AccCashID", "InvoiceID", TxtReturnNo.Text, "FrmValue", "9", "BranchID", BranchID, "FinancialID", FinancialID)
            ' The payment row is plain SQL, so the command type must change back from
            ' StoredProcedure before the text is replaced.
            Cmd.CommandType = CommandType.Text
            ' The net amount fills PaymentInv, AmountCash and PaymentAmount, while RemainInv,
            ' AmountVBank, RemainAmount and ChangeAmount are 0 and the check account is '0'. The
            ' return is therefore recorded as settled entirely in cash.
            Cmd.CommandText = "Insert Into AllInvoicesDetailsPayment (BranchID,FinancialID,InvoiceCode,InvoiceID,FrmValue,AccCashID,AccCheckID,PaymentInv,RemainInv,AmountCash,AmountVBank,PaymentAmount,RemainAmount,ChangeAmount,CardNoCustomer,MobileCustomer) values (@BranchID,@FinancialID,@InvoiceCode,@InvoiceID,@FrmValue,@AccCashID,'0',@PaymentInv,0,@PaymentInv,0,@PaymentInv,0,0,@CardNoCustomer,@MobileCustomer)"
            Cmd.Parameters.Clear()
            ' When the sold invoice has no cash account, the row gets "0" instead of an empty
            ' string.
            AddValues(Cmd, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceCode", TxtID.Text, "InvoiceID", TxtInvoiceNo.Text, "FrmValue", 10,
                      "AccCashID", If(AccCash = "", "0", AccCash), "PaymentInv", GetDisNo(TxtNet.Text), "CardNoCustomer", NewCardNo, "MobileCustomer", NewMobieCu)
            Cmd.ExecuteNonQuery()
            ' Nothing is committed until all three steps have succeeded.
            Tran.Commit()

            ' Locking the number and disabling Save after the commit stops this window from saving
            ' the same return a second time.
            TxtInvoiceNo.ReadOnly = True
            BtnSave.Enabled = False
            BtnPrint.Enabled = True
            ' Posting and automatic printing run only after a successful commit. PrintAuto is
            ' compared as the text "True".
            PostGaid(UserLoginID)
            If PrintAuto = "True" Then BTNPRINTED()
            Beep()
        Catch ex As Exception
            Tran.Rollback()
            ' Clearing TxtID keeps a rolled-back code from being shown as if it had been saved.
            TxtID.Text = ""
        End Try
        ' These lines sit outside the Try, so the command is disposed and the connection closed on
        ' both the success and the failure path.
        Cmd.Dispose()
        Cn.Close()
    End Sub

    ''' <summary>
    ''' Adds "@Name" with its value for each name and value pair.
    ''' </summary>
    Private Sub AddValues(ByVal Cmd As SqlCommand, ByVal ParamArray NamesValues() As Object)
        ' Even indexes hold names and odd indexes hold values, read two at a time. For example,
        ' (Cmd, "BranchID", 3, "Note", "") adds @BranchID = 3 and @Note = "". Only Nothing becomes
        ' DBNull, so an empty string is sent as an empty string.
        For i As Integer = 0 To NamesValues.Length - 1 Step 2
            Cmd.Parameters.AddWithValue("@" & NamesValues(i), If(NamesValues(i + 1), DBNull.Value))
        Next
    End Sub

    ''' <summary>
    ''' Removes with a deleted line the free lines that its offer gave (OfferItem is the item).
    ''' </summary>
    Sub DeleteMulteRows(ByVal ItemID As String, ByVal ExtID As String)
        ' The loop walks backwards, so deleting row i does not shift the rows it has yet to visit.
        ' Every row whose OfferItem equals ItemID is removed.
        For i As Integer = DGVINVOICE.Rows.Count - 1 To 0 Step -1
            If Not DGVINVOICE.Rows(i).IsNewRow AndAlso DGVINVOICE.Rows(i).Cells("OfferItem").Value.ToString = ItemID Then Clsmain.DeleteGridRow(DGVINVOICE, i)
        Next
    End Sub

    Public Sub SetParameter(ByVal paramDef As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions, ByVal paramName As String, ByVal paramValue As Object)
        ' paramDef(paramName) must name an existing report parameter.
        Dim paramField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = paramDef(paramName)
        Dim paramValues As CrystalDecisions.Shared.ParameterValues = paramField.CurrentValues
        Dim discreteParam As New CrystalDecisions.Shared.ParameterDiscreteValue()
        discreteParam.Value = paramValue
        ' The value is appended to the field's current values. ApplyCurrentValues then hands the
        ' list back to the report, which is what makes it take effect.
        paramValues.Add(discreteParam)
        paramField.ApplyCurrentValues(paramValues)
    End Sub
End Class
