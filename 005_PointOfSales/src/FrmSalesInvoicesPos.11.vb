Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmSalesInvoicesPos
    ''' <summary>
    ''' Saves the invoice once it is paid: the payment dialog first (nothing is written when it is
    ''' cancelled), then the header and lines in one transaction (a recalled order, X True, is
    ''' deleted and written again under its code), the payment (InsertPayment), the loyalty
    ''' points, the QR code, the print when ChSelectPrint asks for it; then a new invoice.
    ''' </summary>
    Public Sub SaveRecord()
        ' The payment dialog gets the net amount as GetDisNo makes it from TxtNet.
        Dim Pay As New FrmPaymentInvoicePosSub
        Pay.NetInv = Clsmain.GetDisNo(TxtNet.Text)
        ' Undo is set to "1" before the dialog opens, so SaveRecord goes on only if Undo is
        ' emptied while the dialog is open; otherwise it exits before anything is written.
        Undo = "1"
        Pay.ShowDialog()
        If Undo <> "" Then Exit Sub
        Dim Points As Double = Val(GetPointCustomer("Po"))
        ' Profit sums TotalDetails minus DiscountDetails minus CostPrice times Quantity over the
        ' grid rows. For example, a total of 50, a discount of 5, a cost of 8 and a quantity of 4
        ' give 50 - 5 - 32 = 13.
        Dim Profit As Double = 0
        For Each R As DataGridViewRow In DGVINVOICE.Rows
            Profit += Val(R.Cells("TotalDetails").Value.ToString) - Val(R.Cells("DiscountDetails").Value.ToString) - Val(R.Cells("CostPrice").Value.ToString) * Val(R.Cells("Quantity").Value.ToString)
        Next
        Using Conn As New SqlConnection(SqlConstring)
            Conn.Open()
            ' Every command below runs on this one connection and transaction, so a failure rolls
            ' back the delete, the header and all lines together.
            Dim Tran As SqlTransaction = Conn.BeginTransaction
            Dim Cmd As New SqlCommand With {.Connection = Conn, .Transaction = Tran, .CommandType = CommandType.StoredProcedure}
            Try
                ' A recalled order keeps its TxtID and TxtInvoiceNo. Its old rows and its FrmValue
                ' 1 payment rows are removed first, and one @InvoiceCode parameter serves both
                ' deletes while CommandType switches to Text and back.
                If X = True Then
                    Cmd.CommandText = "Delete_AllInvioces"
                    Cmd.Parameters.AddWithValue("@InvoiceCode", Val(TxtID.Text))
                    Cmd.ExecuteNonQuery()
                    Cmd.CommandType = CommandType.Text
                    Cmd.CommandText = "Delete from AllInvoicesDetailsPayment where InvoiceCode=@InvoiceCode and FrmValue=1"
                    Cmd.ExecuteNonQuery()
                    Cmd.CommandType = CommandType.StoredProcedure
                Else
                    ' InvoiceCode is drawn over the whole AllInvoices table, while InvoiceID is
                    ' drawn only among FrmValue 9 rows of this branch and financial year.
                    TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 9, "BranchID", BranchID, "FinancialID", FinancialID)
                End If
                ' The parameters are cleared so that the @InvoiceCode left by the delete path does
                ' not clash with the one AddValues adds.
                Cmd.Parameters.Clear()
                Cmd.CommandText = "Insert_AllInvoices"
                ' Bookmark is 1 only when RoomNo is the text "True". PointActive is 1 when a card
                ' number was entered. TimeIN is the clock time in HH:mm.
                AddValues(Cmd, "InvoiceCode", Val(TxtID.Text), "InvoiceID", Val(TxtInvoiceNo.Text), "CashierID", Val(CashierPosID), "BranchID", Val(BranchID),
                          "PrCuID", 0, "UserID", Val(UserLoginID), "FinancialID", Val(FinancialID), "DueDate", "", "ProvInvNo", "", "ProvInvDate", "",
                          "DateGr", DTInvoice.Text, "DateHi", "", "TotalInv", Clsmain.GetDisNo(TxtTotals.Text), "DiscountInv", Val(TxtDiscountAmount.Text),
                          "NetInv", Clsmain.GetDisNo(TxtNet.Text), "Note", "", "Done", False, "UpdatePrice", 0, "PayType", 0, "OrderPurchase", 0, "FrmValue", 9,
                          "CustomerName", TxtCustomerName.Text, "PriceID", 0, "QutationID", 0, "ReturnInvoiceID", 0, "DateEnd", "", "SalesManCode", Val(SalesmanID),
                          "Bookmark", If(RoomNo = "True", 1, 0), "PofitInvoice", Math.Round(Profit, 3), "BonusPercent", 0, "CopyNo", 0, "TimeIN", Format(Now, "HH:mm"),
                          "CostCenterID", Val(CostCenterPosID), "AccID", "", "CarID", Val(DeriveNo), "EmployeeID", "", "PostionID", 0, "DeliveryID", 0,
                          "PointActive", If(NewCardNo <> "", 1, 0), "OrderPosNo", Val(TxtOrderNo.Text), "TablePosNo", Val(SitNo), "TypeOrderPos", Val(BookID), "TypeReturn", 0,
                          "DateDelivery", BooKDate, "TimeDelivery", BookTime, "BookingID", 0, "TaxAmount", Clsmain.GetDisNo(TxtTaxTotal.Text), "PerTaxAmount", 0,
                          "PCTaxNo", "", "CustPoint", Points, "PreparationID", 0, "WaybillNo", "")
                ' QrCode is declared as Image and left null here; SaveQrCode fills it only after
                ' the commit.
                Cmd.Parameters.Add("@QrCode", SqlDbType.Image).Value = DBNull.Value
                Cmd.ExecuteNonQuery()
                ' CommandText is set once, and each line clears and re-adds its parameters before
                ' running; the grid's new row is skipped.
                Cmd.CommandText = "Insert_AllInvoicesDetails"
                For Each R As DataGridViewRow In DGVINVOICE.Rows
                    If R.IsNewRow Then Continue For
                    Cmd.Parameters.Clear()
                    AddValues(Cmd, "InvoiceCode", Val(TxtID.Text), "ItemID", R.Cells("ItemID").Value.ToString, "UnitID", Val(R.Cells("UnitID").Value.ToString), "WarehouseID", Val(R.Cells("WarehouseID").Value.ToString),
                              "Quantity", Val(R.Cells("Quantity").Value.ToString), "QuantityBouns", Val(R.Cells("QuantityBouns").Value.ToString), "QuantityFull", Val(R.Cells("QuantityFull").Value.ToString),
                              "Price", Val(R.Cells("Price").Value.ToString), "TotalDetails", Val(R.Cells("TotalDetails").Value.ToString), "DiscountDetails", Val(R.Cells("DiscountDetails").Value.ToString),
                              "NetDetails", Val(R.Cells("NetDetails").Value.ToString), "CostPrice", Val(R.Cells("CostPrice").Value.ToString), "OtherPrice", Val(R.Cells("OtherPrice").Value.ToString),
                              "OfferItem", R.Cells("OfferItem").Value.ToString, "ProductItem", R.Cells("ProductItem").Value.ToString, "SerialNo", "", "NotesItem", R.Cells("NotesItem").Value.ToString,
                              "TaxDetails", Val(R.Cells("TaxDetails").Value.ToString), "TaxPerItem", Val(R.Cells("TaxPerItem").Value.ToString), "ItemSpID", R.Cells("ItemSpID").Value.ToString, "UnitSpID", 0,
                              "QuantitySpFull", 0, "EmployeeID", R.Cells("EmployeeID").Value.ToString, "ComisEmp", Val(R.Cells("ComisEmp").Value.ToString), "BatchNo", R.Cells("BatchNo").Value.ToString,
                              "SpecialNo", Val(R.Cells("SNo").Value.ToString), "SpeciaQty", Val(R.Cells("QuantityS").Value.ToString), "SpeciaPrice", Val(R.Cells("PriceS").Value.ToString), "SpeciaState", R.Cells("SGroNo").Value.ToString)
                    Cmd.ExecuteNonQuery()
                Next
                ' The commit comes only after every line has been inserted. Any exception rolls
                ' back, shows its message and exits, so the payment, points, QR code and print
                ' never run for a failed save.
                Tran.Commit()
            Catch ex As Exception
                Tran.Rollback()
                MessageBox.Show(ex.Message, GetMsg("HeaderRepN"))
                Exit Sub
            End Try
        End Using
        ' InsertPayment runs after the commit, outside the transaction.
        InsertPayment()
        If NewCardNo <> "" Then
            Using Conn As New SqlConnection(SqlConstring), Cmd As New SqlCommand("Update CustomersPoints set PoMoveBalance=isnull(PoMoveBalance,0)+@Points where PoCustomerCardNo=@CardNo", Conn)
                ' The balance grows by Points minus ObIn(11); for example, 30 and 10 add 20.
                ' isnull treats a missing balance as 0.
                Cmd.Parameters.AddWithValue("@Points", Points - Val(ObIn(11)))
                Cmd.Parameters.AddWithValue("@CardNo", NewCardNo)
                Conn.Open() : Cmd.ExecuteNonQuery()
            End Using
        End If
        ' The QR code is written after the commit because its UPDATE needs the committed row. Its
        ' errors are swallowed, so a failure leaves QrCode null on a saved invoice.
        SaveQrCode()
        ' Printing depends only on PrintAuto being the exact text "True".
        If PrintAuto = "True" Then BTNPRINTEDC()
        NEWRECORD()
    End Sub

    ''' <summary>Adds each name and value pair of Values to Cmd as parameter @name.</summary>
    Private Sub AddValues(ByVal Cmd As SqlCommand, ByVal ParamArray Values() As Object)
        ' Values holds name and value pairs: an even index is the name and the next index is its
        ' value, with Nothing sent as DBNull. For example, ("Note", Nothing) gives @Note = DBNull.
        ' An odd count fails on the last name.
        For I As Integer = 0 To Values.Length - 1 Step 2
            Cmd.Parameters.AddWithValue("@" & Values(I), If(Values(I + 1), DBNull.Value))
        Next
    End Sub

    ''' <summary>
    ''' The invoice's QR code (seller, tax number, time, net and tax, as TLV) as an image in
    ''' AllInvoices.QrCode, which FrmQRCodeInvoice shows.
    ''' </summary>
    Private Sub SaveQrCode()
        Try
            Dim Seller As String = CStr(Clsmain.GetEnter2("CompanyInformation", "CINameArb"))
            Dim TaxNo As String = CStr(Clsmain.GetEnter2("CompanyInformation", "CIVATNo"))
            ' The time field is the invoice date with "/" turned into "-", joined to the current
            ' HH:mm:ss by "T". The net and tax pass through GetDisNo.
            Dim Text As String = ClsTlv.GetTlv(Seller, TaxNo, DTInvoice.Text.Replace("/", "-") & "T" & Format(Now, "HH:mm:ss"), Clsmain.GetDisNo(TxtNet.Text), Clsmain.GetDisNo(TxtTaxTotal.Text))
            ' The QrCodeGenerator library encodes the TLV text at medium error correction and
            ' returns it as BMP bytes.
            Dim Bmp() As Byte = Net.Codecrete.QrCodeGenerator.QrCode.EncodeText(Text, Net.Codecrete.QrCodeGenerator.QrCode.Ecc.Medium).ToBmpBitmap(4, 4)
            Using Conn As New SqlConnection(SqlConstring), Cmd As New SqlCommand("Update AllInvoices set QrCode=@QrCode where InvoiceCode=@InvoiceCode", Conn)
                Cmd.Parameters.Add("@QrCode", SqlDbType.Image).Value = Bmp
                Cmd.Parameters.AddWithValue("@InvoiceCode", Val(TxtID.Text))
                Conn.Open() : Cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' After a line of item ID is deleted: the free lines that its offer gave (OfferItem ID, of
    ''' the same ItemSpID) go with it.
    ''' </summary>
    Private Sub DeleteMulteRows(ByVal ID As String, ByVal ItSp As String)
        ' Walking from the last row backwards keeps the indices of rows not yet visited valid as
        ' rows are deleted.
        For I As Integer = DGVINVOICE.Rows.Count - 1 To 0 Step -1
            If DGVINVOICE.Rows(I).Cells("OfferItem").Value.ToString = ID AndAlso DGVINVOICE.Rows(I).Cells("ItemSpID").Value.ToString = ItSp Then Clsmain.DeleteGridRow(DGVINVOICE, I)
        Next
    End Sub

    ''' <summary>
    ''' The offer of the item and unit around an add: Off "0" before reads it into ObOffer; Off "1"
    ''' after stamps it on the item's plain lines that carry none yet (an added-to line), so that
    ''' GetOfferPrice prices them. Pr is the ItemSpID of the lines.
    ''' </summary>
    Function GetOffer(ByVal ItemsID As String, ByVal UnitsID As String, ByVal Off As String, ByVal Pr As String) As Object
        ' With Off "0", the result of the two-argument overload is returned and no row is touched.
        If Off = "0" Then Return GetOffer(ItemsID, UnitsID)
        For Each R As DataGridViewRow In DGVINVOICE.Rows
            ' Only rows of this item, unit and ItemSpID whose SNo is still 0 (an empty value
            ' counts as 0) are stamped, and only when ObOffer(0) is nonzero.
            If R.Cells("ItemID").Value.ToString = ItemsID AndAlso R.Cells("UnitID").Value.ToString = UnitsID AndAlso R.Cells("ItemSpID").Value.ToString = Pr AndAlso Val(R.Cells("SNo").Value.ToString) = 0 AndAlso Val(ObOffer(0)) <> 0 Then
                R.Cells("SNo").Value = ObOffer(0) : R.Cells("QuantityS").Value = ObOffer(1) : R.Cells("PriceS").Value = ObOffer(2) : R.Cells("St").Value = "0"
            End If
        Next
        ' ObOffer is returned whether or not any row was stamped.
        Return ObOffer
    End Function

    Public Sub SetParameter(ByVal paramDef As ParameterFieldDefinitions, ByVal paramName As String, ByVal paramValue As Object)
        ' The new discrete value is added to the field's current values rather than replacing
        ' them, and ApplyCurrentValues then applies that list.
        Dim paramField As ParameterFieldDefinition = paramDef(paramName)
        Dim paramValues As ParameterValues = paramField.CurrentValues
        Dim discreteParam As New ParameterDiscreteValue()
        discreteParam.Value = paramValue
        paramValues.Add(discreteParam)
        paramField.ApplyCurrentValues(paramValues)
    End Sub
End Class
