' Saves a document with form value 28 as one header row plus detail rows taken from two grids, all
' inside one SQL transaction, and puts a loaded document into edit mode. The flag X links the two
' methods. BTNEDITRECORD sets X to True and records the date and row count before editing.
' SaveRecord then deletes the stored document and re-inserts it under the same code, instead of
' drawing new numbers. After commit, SaveRecord posts the document, writes an audit entry and
' refreshes the record list through ListNoShow or last-record navigation.
Imports System.Data.SqlClient
Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Success shows as a committed transaction followed by UI refresh. Any exception inside the
    ''' try block rolls back and shows the message. Connection and command are closed at the end on
    ''' both of those paths, while the early abort path closes them itself before leaving.
    ''' </summary>
    Sub SaveRecord()
        Dim CnSave As New SqlConnection
        CnSave.ConnectionString = SqlConstring
        If CnSave.State = ConnectionState.Closed Then
            CnSave.Open()
        End If
        Dim SqlSave As New SqlCommand
        SqlSave.Connection = CnSave
        Dim RowEffect As Integer
        Dim SqlTrans As SqlTransaction
        ' Every command below runs on this one transaction: the header delete, the header insert
        ' and each detail insert. If an edit deletes the old document and then fails part way, the
        ' stored document is left unchanged.
        SqlTrans = CnSave.BeginTransaction
        SqlSave.Transaction = SqlTrans
        SqlSave.CommandType = CommandType.StoredProcedure
        Try
            ' Edit mode removes the stored document under its existing code first, so the header
            ' insert below can reuse the same TxtID value.
            If X = True Then
                'Delete All Record's
                SqlSave.CommandText = "Delete_AllInvioces"
                SqlSave.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws on an empty or non-numeric code; the catch block then rolls back and
                ' shows the message.
                SqlSave.Parameters(0).Value = CInt(TxtID.Text)
                RowEffect = SqlSave.ExecuteNonQuery()
            ElseIf X = False Then
' Target of the retry jump below. A new document takes the next code from MaxRecord2. When the
' number box is read-only, it also takes the next invoice number for form value 28 within this
' BranchID and FinancialID.
Check:

                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                If TxtInvoiceNo.ReadOnly = True Then
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", CStr(28), "BranchID", BranchID, "FinancialID", FinancialID)
                End If
            End If
            ' Clearing is needed because the edit-mode delete or an earlier retry pass left
            ' parameters on the command. The header insert sets values by position 0 to 52, so
            ' these positions must match the Add order exactly. Adding a new parameter mid-list
            ' shifts every later index.
            SqlSave.Parameters.Clear()
            SqlSave.CommandText = "Insert_AllInvoices"

            SqlSave.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(0).Value = TxtID.Text
            SqlSave.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(1).Value = TxtInvoiceNo.Text
            SqlSave.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(2).Value = 0
            SqlSave.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(3).Value = BranchID


            SqlSave.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' When no provider is chosen, either as empty text or with no bound value, 0 is
            ' stored. CustomerName below still takes the raw combo text.
            If CmbNameProvider.Text = "" Or CmbNameProvider.SelectedValue Is Nothing Then
                SqlSave.Parameters(4).Value = 0
            Else
                SqlSave.Parameters(4).Value = CmbNameProvider.SelectedValue
            End If

            SqlSave.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new document is stamped with the logged-in user. An edit keeps the previous user
            ' number only when ChangeUserNo is the string "True"; otherwise the edit is also
            ' stamped with the logged-in user.
            If X = False Then
                SqlSave.Parameters(5).Value = UserLoginID
            ElseIf ChangeUserNo = "True" Then
                SqlSave.Parameters(5).Value = UserOldNo
            Else
                SqlSave.Parameters(5).Value = UserLoginID
            End If
            SqlSave.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(6).Value = FinancialID
            SqlSave.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            SqlSave.Parameters(7).Value = ""
            SqlSave.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(8).Value = ""
            SqlSave.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(9).Value = ""
            SqlSave.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(10).Value = DTInvoice.Text
            SqlSave.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' DateHi holds the invoice date passed through the converter that CalnderID selects:
            ' ConvertDateCalendarH when it is 0, ConvertDateCalendarG otherwise. CDate throws on
            ' text it cannot parse, which lands in the catch and rolls back.
            If CalnderID = 0 Then
                SqlSave.Parameters(11).Value = Clsmain.ConvertDateCalendarH(CDate(DTInvoice.Text))
            Else
                SqlSave.Parameters(11).Value = Clsmain.ConvertDateCalendarG(CDate(DTInvoice.Text))
            End If
            SqlSave.Parameters.Add("@TotalInv", SqlDbType.[Money]).Direction = ParameterDirection.Input
            ' Header amounts come from SUMTotalP over the named detail column and are rounded to
            ' three decimals. For example, 152.4567 is stored as 152.457.
            SqlSave.Parameters(12).Value = Math.Round(SUMTotalP("TotalDetails"), 3)
            SqlSave.Parameters.Add("@DiscountInv", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters(13).Value = Math.Round(SUMTotalP("DiscountDetails"), 3)
            SqlSave.Parameters.Add("@NetInv", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters(14).Value = Math.Round(SUMTotalP("NetDetails"), 3)
            SqlSave.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlSave.Parameters(15).Value = TxtNote.Text
            SqlSave.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlSave.Parameters(16).Value = False
            SqlSave.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The combo position is stored, not a value, so -1 is sent when nothing is selected
            ' and reordering the combo items changes the stored meaning.
            SqlSave.Parameters(17).Value = CmbUpdatePrice.SelectedIndex
            SqlSave.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(18).Value = 0
            SqlSave.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(19).Value = 0
            SqlSave.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(20).Value = 28
            SqlSave.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlSave.Parameters(21).Value = CmbNameProvider.Text
            SqlSave.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(22).Value = 0

            SqlSave.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(23).Value = 0

            SqlSave.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(24).Value = 0

            SqlSave.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(25).Value = ""

            SqlSave.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(26).Value = 0
            SqlSave.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(27).Value = False
            SqlSave.Parameters.Add("@PofitInvoice", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters(28).Value = 0
            SqlSave.Parameters.Add("@BonusPercent", SqlDbType.[Money]).Direction = ParameterDirection.Input
            ' The production time text is saved in the BonusPercent column. Val reads the leading
            ' number and yields 0 for non-numeric text; for example, "2.5h" gives 2.5.
            SqlSave.Parameters(29).Value = Val(TxtTimeProd.Text)
            SqlSave.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(30).Value = 0

            SqlSave.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(31).Value = TxtTime.Text

            SqlSave.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(32).Value = CmbCostCenter.SelectedValue
            SqlSave.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(33).Value = 0
            SqlSave.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(34).Value = 0
            SqlSave.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(35).Value = 0
            SqlSave.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(36).Value = 0
            SqlSave.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(37).Value = 0
            SqlSave.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(38).Value = 0
            SqlSave.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(39).Value = 0
            SqlSave.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(40).Value = 0

            SqlSave.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(41).Value = 0

            SqlSave.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(42).Value = 0
            SqlSave.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(43).Value = ""
            SqlSave.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(44).Value = ""
            SqlSave.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(45).Value = 0

            SqlSave.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlSave.Parameters(46).Value = 0
            SqlSave.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlSave.Parameters(47).Value = 0
            SqlSave.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(48).Value = ""
            SqlSave.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlSave.Parameters(49).Value = 0
            SqlSave.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters(50).Value = 0

            'Waybill
            SqlSave.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters(51).Value = ""
            SqlSave.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            SqlSave.Parameters(52).Value = DBNull.Value

            ' RowEffect here is the header insert result. For a new document, a count of zero or
            ' less triggers the retry or abort below. In edit mode it is not checked.
            RowEffect = SqlSave.ExecuteNonQuery()

            If RowEffect <= 0 Then
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        ' With automatic numbering (read-only number box), a failed insert jumps
                        ' back to Check to draw a fresh code and number and tries again. This
                        ' repeats until an insert affects a row.
                        GoTo Check
                    Else
                        ' A manually typed number that cannot be inserted aborts the whole save.
                        ' No detail rows have been written at this point, so only the edit-mode
                        ' delete, if any, is undone.
                        SqlTrans.Rollback()
                        SqlSave.Dispose()
                        CnSave.Close()
                        Exit Sub
                    End If
                End If
            End If
            '///Chick Insert Details1
            SqlSave.Parameters.Clear()
            ' The detail command declares its 29 parameters once, and both loops below only
            ' overwrite values at positions 0 to 28 for each row. The Add order here and the
            ' indexes used in each loop must therefore stay in step.
            SqlSave.CommandText = "Insert_AllInvoicesDetails"
            SqlSave.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input

            SqlSave.Parameters.Add("@Price", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@TotalDetails", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@DiscountDetails", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@NetDetails", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@CostPrice", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@OtherPrice", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@TaxDetails", SqlDbType.[Money]).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlSave.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            Dim DGV1 As DataGridViewRow
            ' Every row of the main grid except the new-row placeholder is inserted, with no item
            ' or quantity filter. An empty numeric cell becomes 0 through Val. Any exception from
            ' a row, such as ToString on a cell holding Nothing, rolls back the header and all
            ' rows together.
            For Each DGV1 In DGVINVOICE.Rows
                If DGV1.IsNewRow = False Then
                    SqlSave.Parameters(0).Value = TxtID.Text
                    SqlSave.Parameters(1).Value = DGV1.Cells("ItemID").Value.ToString
                    SqlSave.Parameters(2).Value = DGV1.Cells("UnitID").Value.ToString
                    SqlSave.Parameters(3).Value = DGV1.Cells("WarehouseID").Value.ToString
                    SqlSave.Parameters(4).Value = Val(DGV1.Cells("Quantity").Value)
                    SqlSave.Parameters(5).Value = Val(DGV1.Cells("QuantityBouns").Value)
                    SqlSave.Parameters(6).Value = Val(DGV1.Cells("QuantityFull").Value)
                    SqlSave.Parameters(7).Value = Val(DGV1.Cells("Price").Value.ToString)
                    SqlSave.Parameters(8).Value = Val(DGV1.Cells("TotalDetails").Value.ToString)
                    SqlSave.Parameters(9).Value = Val(DGV1.Cells("DiscountDetails").Value.ToString)
                    SqlSave.Parameters(10).Value = Val(DGV1.Cells("NetDetails").Value.ToString)
                    SqlSave.Parameters(11).Value = Val(DGV1.Cells("CostPrice").Value.ToString)
                    SqlSave.Parameters(12).Value = Val(DGV1.Cells("OtherPrice").Value.ToString)
                    SqlSave.Parameters(13).Value = DGV1.Cells("OfferItem").Value.ToString
                    SqlSave.Parameters(14).Value = DGV1.Cells("ProductItem").Value.ToString
                    SqlSave.Parameters(15).Value = ""
                    SqlSave.Parameters(16).Value = DGV1.Cells("NotesItem").Value.ToString
                    SqlSave.Parameters(17).Value = 0
                    SqlSave.Parameters(18).Value = 0
                    SqlSave.Parameters(19).Value = ""
                    SqlSave.Parameters(20).Value = 0
                    SqlSave.Parameters(21).Value = 0
                    SqlSave.Parameters(22).Value = 0
                    SqlSave.Parameters(23).Value = 0
                    SqlSave.Parameters(24).Value = DGV1.Cells("BatchNo").Value.ToString
                    SqlSave.Parameters(25).Value = 0
                    SqlSave.Parameters(26).Value = 0
                    SqlSave.Parameters(27).Value = 0
                    SqlSave.Parameters(28).Value = ""
                    RowEffect = SqlSave.ExecuteNonQuery()
                End If
            Next
            '////Details2
            Dim DGVR1 As DataGridViewRow
            ' Rows of the second grid are inserted only when they carry an item and a positive
            ' quantity; for example, a quantity of 0 or blank is skipped. Their price and amount
            ' fields are rounded to three decimals, and CostPrice is always sent as 0.
            For Each DGVR1 In DGVINVOICER.Rows
                If DGVR1.IsNewRow = False Then
                    If DGVR1.Cells("ItemIDR").Value.ToString <> "" Then
                        If Val(DGVR1.Cells("QuantityR").Value.ToString) > 0 Then
                            SqlSave.Parameters(0).Value = TxtID.Text
                            SqlSave.Parameters(1).Value = DGVR1.Cells("ItemIDR").Value.ToString
                            SqlSave.Parameters(2).Value = DGVR1.Cells("UnitIDR").Value.ToString
                            SqlSave.Parameters(3).Value = DGVR1.Cells("WarehouseIDR").Value.ToString
                            SqlSave.Parameters(4).Value = Val(DGVR1.Cells("QuantityR").Value)
                            SqlSave.Parameters(5).Value = Val(DGVR1.Cells("QuantityBounsR").Value)
                            SqlSave.Parameters(6).Value = Val(DGVR1.Cells("QuantityFullR").Value)
                            SqlSave.Parameters(7).Value = Math.Round(Val(DGVR1.Cells("PriceR").Value.ToString), 3)
                            SqlSave.Parameters(8).Value = Math.Round(Val(DGVR1.Cells("TotalDetailsR").Value.ToString), 3)
                            SqlSave.Parameters(9).Value = Math.Round(Val(DGVR1.Cells("DiscountDetailsR").Value.ToString), 3)
                            SqlSave.Parameters(10).Value = Math.Round(Val(DGVR1.Cells("NetDetailsR").Value), 3)
                            SqlSave.Parameters(11).Value = 0
                            SqlSave.Parameters(12).Value = Val(DGVR1.Cells("OtherPriceR").Value.ToString)
                            SqlSave.Parameters(13).Value = DGVR1.Cells("OfferItemR").Value.ToString
                            SqlSave.Parameters(14).Value = DGVR1.Cells("ProductItemR").Value.ToString
                            SqlSave.Parameters(15).Value = ""
                            SqlSave.Parameters(16).Value = DGVR1.Cells("NotesItemR").Value.ToString
                            SqlSave.Parameters(17).Value = 0
                            SqlSave.Parameters(18).Value = 0
                            SqlSave.Parameters(19).Value = ""
                            SqlSave.Parameters(20).Value = 0
                            SqlSave.Parameters(21).Value = 0
                            SqlSave.Parameters(22).Value = 0
                            SqlSave.Parameters(23).Value = 0
                            SqlSave.Parameters(24).Value = DGVR1.Cells("BatchNoR").Value.ToString
                            SqlSave.Parameters(25).Value = 0
                            SqlSave.Parameters(26).Value = 0
                            SqlSave.Parameters(27).Value = 0
                            SqlSave.Parameters(28).Value = ""
                            RowEffect = SqlSave.ExecuteNonQuery()
                        End If
                    End If
                End If
            Next
            ' The commit happens before the UI follow-up, so a later failure in posting, logging
            ' or price updating cannot undo the saved document.
            SqlTrans.Commit()
            ' RowEffect is the count from the last statement executed. That is the last qualifying
            ' detail insert, or the header insert when no detail row ran. A value of 0 here skips
            ' all follow-up even though the commit already happened.
            If RowEffect > 0 Then
                SaveRecordExpress()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' When GetPostDoc reports posting is on for form 28, the document is posted with
                ' its net total rounded to three decimals. Otherwise it is posted again only when
                ' a movement entry already exists for this document number, branch, FinancialID
                ' and type 28.
                If Clsmain.GetPostDoc("28") = True Then
                    Clsmain.ValdationPostDoc(CStr(28), TxtID.Text, CStr(Math.Round(SUMTotalP("NetDetails"), 3)))
                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", CStr(28)).ToString <> "" Then
                        Clsmain.ValdationPostDoc(CStr(28), TxtID.Text, CStr(Math.Round(SUMTotalP("NetDetails"), 3)))
                    End If
                End If
                ' A new document logs an add entry, refreshes the number list with the new number
                ' and moves to the last record. An edit logs the row count and date captured by
                ' BTNEDITRECORD beside the current ones, then reloads the list showing this
                ' number.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة أمر فرز اصناف", 201, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "28", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else
                    Clsmain.SaveAllTransferDoc("تعديل أمر فرز أصناف", 201, 1, TxtInvoiceNo.Text, BranchID, CStr(0), CStr(0), CStr(RecordBefer), CStr(DGVINVOICE.Rows.Count), DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If
                If UpdatePr = "True" Then
                    ' Runs after the commit, outside the transaction, so its outcome does not
                    ' affect the stored document.
                    UpdatePriceItems()
                End If
                BtnNew.Focus()
                Undo = ""
            End If
        Catch ex As Exception
            ' A failure after the commit has nothing left to roll back.
            If SqlTrans.Connection IsNot Nothing Then SqlTrans.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Reached after success or after a caught exception; the early abort path has already
        ' closed these before Exit Sub.
        SqlSave.Dispose()
        CnSave.Close()
    End Sub

    ''' <summary>
    ''' Reloads the displayed invoices and then the record counter, in that order. SaveRecord calls
    ''' it after an edit once LisNo holds the saved number.
    ''' </summary>
    Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    ''' <summary>
    ''' Refuses to start when no invoice number is loaded. Without permission 581, it continues only
    ''' when the PIN dialog returns a nonzero P.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim frmPIN As New Classes.FrmConfimPasswordPIN
            frmPIN.ShowDialog()
            If frmPIN.P = 0 Then
                Exit Sub
            End If
        End If

        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        ' With X = True, the next SaveRecord deletes this document and re-inserts it under its
        ' current code instead of drawing new numbers. It also keeps the old user when
        ' ChangeUserNo is "True".
        X = True
        BtnEnableFalse()
        FillGridEx("S")
        CmbItemNo.Focus()
        ' These snapshots feed the edit audit entry in SaveRecord, which logs them beside the grid
        ' row count and date at save time. They must be taken here, before the user changes the
        ' grid or date.
        DateBefer = DTInvoice.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub
End Class
