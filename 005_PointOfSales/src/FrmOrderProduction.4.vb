' Saves a production order as one invoice header row plus detail rows taken from two grids, and
' opens related screens from two labels. SaveRecord runs every insert inside one SQL transaction.
' When X is True, it first deletes the invoice identified by TxtID. Otherwise it generates a fresh
' code and, if needed, a fresh number. It then inserts the header, inserts each grid row as a
' detail, and commits. After the commit it runs posting and audit follow-ups and refreshes the
' list through ListNoShow. Form value 23 is the same constant used for number generation, the
' header insert and posting checks. Code 92 is shared by the audit calls and the user-transaction
' report.
Imports System.Data.SqlClient
Imports Accounting
Imports BasicData
Imports Classes
Partial Public Class FrmOrderProduction
    ''' <summary>
    ''' Sends every statement over one connection and transaction, so a failure inside the Try rolls
    ''' back the header and all details together. Parameters are read back by index, so they must be
    ''' added in the order shown.
    ''' </summary>
    Public Sub SaveRecord()
        Dim ConnCmd As New SqlConnection
        ConnCmd.ConnectionString = SqlConstring
        ' The connection is newly created here, so the check always finds it closed and opens it.
        If ConnCmd.State = ConnectionState.Closed Then ConnCmd.Open()
        Dim cmd As New SqlCommand
        Dim result As Integer
        cmd.Connection = ConnCmd
        Dim SqlTran As SqlTransaction
        ' The transaction must exist before any command runs, because the delete, header insert
        ' and every detail insert are bound to it through cmd.Transaction.
        SqlTran = ConnCmd.BeginTransaction
        cmd.Transaction = SqlTran
        cmd.CommandType = CommandType.StoredProcedure
        Try
            ' When X is True, the stored procedure removes the existing rows for the current
            ' TxtID. The same code is then reinserted below with the current form data.
            If X = True Then
                cmd.CommandText = "Delete_AllInvioces"
                cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws on non-numeric text. The Catch block then rolls back, so nothing is
                ' deleted.
                cmd.Parameters(0).Value = CInt(TxtID.Text)
                result = cmd.ExecuteNonQuery()
            ElseIf X = False Then
L1:
                ' Assigns the next InvoiceCode into TxtID. The header and every detail row use
                ' this value as their link.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                ' A read-only invoice number is regenerated for form value 23 within the current
                ' branch and financial year. An editable number keeps whatever the user typed.
                If TxtInvoiceNo.ReadOnly = True Then
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 23, "BranchID", BranchID, "FinancialID", FinancialID)
                Else
                End If
            End If
            ' Clearing is required. On the delete path, the delete's single parameter would
            ' otherwise occupy index 0. On a retry from L1, the header parameters would otherwise
            ' be added a second time.
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllInvoices"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' TxtID.Text is passed as a string into an Int parameter. Text that is not numeric
            ' fails at ExecuteNonQuery and is rolled back by the Catch.
            cmd.Parameters(0).Value = TxtID.Text
            cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = TxtInvoiceNo.Text
            cmd.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(2).Value = 0
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(3).Value = BranchID
            cmd.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' An empty combo text or a missing selection both store customer 0. Because Or
            ' evaluates both sides, SelectedValue is read in either case.
            If CmbNameCustomers.Text = "" Or CmbNameCustomers.SelectedValue Is Nothing Then
                cmd.Parameters(4).Value = 0
            Else
                cmd.Parameters(4).Value = CmbNameCustomers.SelectedValue
            End If
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            If X <> True Then
                cmd.Parameters(5).Value = UserLoginID
            Else

                ' ChangeUserNo is compared as the string "True". When it matches, the stored user
                ' stays UserOldNo; otherwise the current login replaces it.
                If ChangeUserNo = "True" Then
                    cmd.Parameters(5).Value = UserOldNo
                Else
                    cmd.Parameters(5).Value = UserLoginID
                End If
            End If
            cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(6).Value = FinancialID
            cmd.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            ' DTStart's text fills both @DueDate and @ProvInvDate. TxtPatch fills @ProvInvNo here
            ' and @SerialNo on every detail row below.
            cmd.Parameters(7).Value = DTStart.Text
            cmd.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(8).Value = TxtPatch.Text
            cmd.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(9).Value = DTStart.Text
            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(10).Value = DTInvoice.Text
            cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The same DTInvoice text is converted for @DateHi: with the H converter when
            ' CalnderID is 0, and with the G converter for any other value.
            If CalnderID = 0 Then
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If
            cmd.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Header totals are summed from the grid columns of the same names that the detail
            ' rows send, then rounded to three places. For example, 12.34567 is stored as 12.346.
            cmd.Parameters(12).Value = Math.Round(SUMTotalN("TotalDetails"), 3)
            cmd.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(13).Value = Math.Round(SUMTotalN("DiscountDetails"), 3)
            cmd.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(14).Value = Math.Round(SUMTotalN("NetDetails"), 3)
            cmd.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(15).Value = TxtNote.Text
            cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(16).Value = False
            cmd.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' @UpdatePrice receives the status combo's SelectedValue, and @OrderPurchase receives
            ' the branch combo's SelectedValue. @PayType, by contrast, receives the invoice-type
            ' combo's position (SelectedIndex), not a value.
            cmd.Parameters(17).Value = CmbStats.SelectedValue
            cmd.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
            cmd.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(19).Value = CmbBranchName.SelectedValue
            cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(20).Value = 23
            cmd.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters(21).Value = ""
            cmd.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(22).Value = 0
            cmd.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(23).Value = 0
            cmd.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(24).Value = 0
            cmd.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(25).Value = DtEnd.Text
            cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(26).Value = 0
            cmd.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(27).Value = False
            cmd.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(28).Value = 0
            cmd.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Val reads leading digits and returns 0 for text without them. For example, ""
            ' becomes 0 and "12abc" becomes 12, so an empty production-time box sends 0 to
            ' @BonusPercent.
            cmd.Parameters(29).Value = Val(TxtTimeProd.Text)
            cmd.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(30).Value = 0
            cmd.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(31).Value = TxtTime.Text
            cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(32).Value = CmbCostCenter.SelectedValue
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(33).Value = 0
            cmd.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(34).Value = 0
            cmd.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(35).Value = 0
            cmd.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(36).Value = 0
            cmd.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(37).Value = 0
            cmd.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(38).Value = 0
            cmd.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(39).Value = 0
            cmd.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(40).Value = 0
            cmd.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(41).Value = 0
            cmd.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(42).Value = 0
            cmd.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(43).Value = ""
            cmd.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(44).Value = ""
            cmd.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(45).Value = Val(TxtBooking.Text)
            cmd.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(46).Value = 0
            cmd.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters(47).Value = 0
            cmd.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(48).Value = ""
            cmd.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(49).Value = 0
            cmd.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(50).Value = 0
            cmd.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(51).Value = ""
            cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' The QR code column is explicitly stored as database null rather than an empty image.
            cmd.Parameters(52).Value = DBNull.Value
            'ادخال البيانات main
            result = cmd.ExecuteNonQuery()
            ' A header insert that reports no affected rows is retried with new numbers only when
            ' X is not True and the number is system-generated. A user-typed number instead rolls
            ' back and exits, closing the connection itself because the cleanup at the end is
            ' skipped.
            If result <= 0 Then
                If X <> True Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo L1
                    Else
                        SqlTran.Rollback()
                        cmd.Dispose()
                        ConnCmd.Close()
                        Exit Sub
                    End If
                Else
                End If
            Else
            End If
            ' Detail parameters are added once, and only their values are overwritten per row. The
            ' index used for each value must match this order: 0 is InvoiceCode, 24 is BatchNo,
            ' and 28 is SpeciaState.
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllInvoicesDetails"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            'ادخال بيانات الاصناف
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' The grid's placeholder new row is skipped. Any other row whose cell value is
                ' Nothing makes .ToString throw, which the Catch handles by rolling back the whole
                ' save.
                If Not row.IsNewRow Then
                    ' Every detail row is tied to the header through the same TxtID code assigned
                    ' above.
                    cmd.Parameters(0).Value = TxtID.Text
                    cmd.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    cmd.Parameters(2).Value = row.Cells("UnitID").Value.ToString
                    cmd.Parameters(3).Value = row.Cells("WarehouseID").Value.ToString
                    cmd.Parameters(4).Value = Val(row.Cells("Quantity").Value)
                    cmd.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value)
                    cmd.Parameters(6).Value = Val(row.Cells("QuantityFull").Value)
                    cmd.Parameters(7).Value = Val(row.Cells("Price").Value.ToString)
                    cmd.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString)
                    cmd.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString)
                    cmd.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString)
                    cmd.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString)
                    cmd.Parameters(12).Value = Val(row.Cells("OtherPrice").Value.ToString)
                    cmd.Parameters(13).Value = row.Cells("OfferItem").Value.ToString
                    cmd.Parameters(14).Value = row.Cells("ProductItem").Value.ToString
                    cmd.Parameters(15).Value = TxtPatch.Text
                    cmd.Parameters(16).Value = row.Cells("NotesItem").Value.ToString
                    cmd.Parameters(17).Value = 0
                    cmd.Parameters(18).Value = 0
                    cmd.Parameters(19).Value = ""
                    cmd.Parameters(20).Value = 0
                    cmd.Parameters(21).Value = 0
                    cmd.Parameters(22).Value = 0
                    cmd.Parameters(23).Value = 0
                    cmd.Parameters(24).Value = row.Cells("BatchNo").Value.ToString
                    cmd.Parameters(25).Value = 0
                    cmd.Parameters(26).Value = 0
                    cmd.Parameters(27).Value = 0
                    cmd.Parameters(28).Value = ""
                    result = cmd.ExecuteNonQuery()
                Else
                End If
            Next
            ' The second grid is written through the same command and parameters, so its rows
            ' become detail rows of the same invoice as the first grid's.
            For Each row As DataGridViewRow In DGVINVOICER.Rows
                If Not row.IsNewRow Then
                    ' Rows in the second grid with an empty ItemIDR are ignored rather than
                    ' inserted.
                    If row.Cells("ItemIDR").Value.ToString <> "" Then
                        cmd.Parameters(0).Value = TxtID.Text
                        cmd.Parameters(1).Value = row.Cells("ItemIDR").Value.ToString
                        cmd.Parameters(2).Value = row.Cells("UnitIDR").Value.ToString
                        cmd.Parameters(3).Value = row.Cells("WarehouseIDR").Value.ToString
                        cmd.Parameters(4).Value = Val(row.Cells("QuantityR").Value)
                        cmd.Parameters(5).Value = 0
                        cmd.Parameters(6).Value = Val(row.Cells("QuantityFullR").Value)
                        ' The unit price is not stored in this grid; it is derived as total
                        ' divided by quantity, rounded to three places. For example, a total of
                        ' 150 with a quantity of 4 gives a price of 37.5.
                        cmd.Parameters(7).Value = Math.Round(Val(row.Cells("TotalDetailsR").Value.ToString) / Val(row.Cells("QuantityR").Value.ToString), 3)
                        cmd.Parameters(8).Value = Val(row.Cells("TotalDetailsR").Value.ToString)
                        cmd.Parameters(9).Value = Val(row.Cells("DiscountDetailsR").Value.ToString)
                        ' Unlike the first grid, which copies NetDetails, the net value here is
                        ' built from the row's total and discount cells before Val and rounding.
                        cmd.Parameters(10).Value = Math.Round(Val(row.Cells("TotalDetailsR").Value + row.Cells("DiscountDetailsR").Value), 3)
                        ' The second grid's rows are stored with cost price 0 and empty serial and
                        ' notes text.
                        cmd.Parameters(11).Value = 0
                        cmd.Parameters(12).Value = Val(row.Cells("OtherPriceR").Value.ToString)
                        cmd.Parameters(13).Value = row.Cells("OfferItemR").Value.ToString
                        cmd.Parameters(14).Value = row.Cells("ProductItemR").Value.ToString
                        cmd.Parameters(15).Value = ""
                        cmd.Parameters(16).Value = ""
                        cmd.Parameters(17).Value = 0
                        cmd.Parameters(18).Value = 0
                        cmd.Parameters(19).Value = ""
                        cmd.Parameters(20).Value = 0
                        cmd.Parameters(21).Value = 0
                        cmd.Parameters(22).Value = 0
                        cmd.Parameters(23).Value = 0
                        cmd.Parameters(24).Value = row.Cells("BatchNoR").Value.ToString
                        cmd.Parameters(25).Value = 0
                        cmd.Parameters(26).Value = 0
                        cmd.Parameters(27).Value = 0
                        cmd.Parameters(28).Value = ""
                        result = cmd.ExecuteNonQuery()
                    Else
                    End If
                Else
                End If
            Next

            ' Commit happens before the follow-up calls. Work done by SaveRecordExpress and the
            ' posting calls is therefore not part of this transaction.
            SqlTran.Commit()
            ' result holds the count from the last ExecuteNonQuery that ran. With no detail rows
            ' in either grid, this is the header insert's count.
            If result > 0 Then
                SaveRecordExpress()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' Posting validation runs when posting is enabled for form 23. It also runs when a
                ' movement entry already exists for this document number, branch and financial
                ' year.
                If Clsmain.GetPostDoc(23) = True Then
                    Clsmain.ValdationPostDoc(23, TxtID.Text, Math.Round(SUMTotalN("TotalDetails"), 3))
                ElseIf Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 23).ToString <> "" Then
                    Clsmain.ValdationPostDoc(23, TxtID.Text, Math.Round(SUMTotalN("TotalDetails"), 3))
                End If
                ' A non-X save is audited as code 92 with flag 0. It then refills the number list,
                ' jumps to the last record and beeps. An X save is audited with flag 1, including
                ' the before and after amounts, row counts and dates, and then redisplays the
                ' current number.
                If X <> True Then
                    Clsmain.SaveAllTransfer("إضافة أمر عمل", 92, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "23", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Call Beep()
                Else
                    Clsmain.SaveAllTransferDoc("تعديل أمر عمل", 92, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    ' LisNo is set to the saved number before ListNoShow reloads the display.
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If
                BtnNew.Focus()
                ' Clearing Undo after a successful save marks the form as having no pending
                ' change.
                Undo = ""
            End If
        Catch ex As Exception
            ' After Commit, the transaction's Connection becomes Nothing. A failure in the
            ' follow-up calls therefore skips Rollback instead of rolling back an already
            ' committed transaction.
            If SqlTran.Connection IsNot Nothing Then SqlTran.Rollback()
            MsgBox(ex.Message)
        End Try
        ' Reached after both success and a caught exception; only the early Exit Sub path closes
        ' the connection on its own.
        cmd.Dispose()
        ConnCmd.Close()
    End Sub
    ''' <summary>
    ''' Opens the linked movement entry only when the label holds a non-zero number and the user has
    ''' permission 44. The new form becomes a child of this form's MDI parent.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As System.Object, e As System.EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) Then
                Dim FrmJobs As New FrmMovementsEntry
                FrmJobs.GetTypeAddj(0, LblGaidNo.Text)
                FrmJobs.MdiParent = Me.MdiParent
                FrmJobs.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the user-transaction report filtered by form type 92 (the same code used in the audit
    ''' calls) and the current invoice number. It requires a non-zero label and permission 477.
    ''' </summary>
    Private Sub LblUserNo_Click(sender As System.Object, e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) Then
                Dim FrmJobs As New FrmReportOfAllTransUser
                FrmJobs.FrmTypeID = 92
                FrmJobs.FrmInINo = TxtInvoiceNo.Text
                FrmJobs.MdiParent = Me.MdiParent
                FrmJobs.Show()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reloads the displayed invoice first and then recounts the records, so the count reflects the
    ''' data just loaded.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
End Class
