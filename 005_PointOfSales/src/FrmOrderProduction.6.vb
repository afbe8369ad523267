' Handles the item, raw-material and cost-account grids of a production order, checks stock rows
' exist, prints the order in two report layouts and resolves a scanned barcode or batch into the
' item entry controls. Adding an item runs ValidationsData, then either EditInvoice on the row
' held in DeleteROW or an add into TbD, then FillData, FillPriceMatrila and SUMTotal, in that
' order. DeleteROW is form-level state shared by BtnAddItems and BtnAddItemsMr, and both clear it
' after use. TbD and TbE are the tables behind DGVINVOICE and DGVINVOICEE. BranchID scopes every
' stock lookup and report query.
Option Strict Off
Imports BasicData.ClsMain
Imports System.Data.SqlClient
Imports Accounting.MdlAccounting
Imports Accounting.clsAcc
Imports Reports
Partial Public Class FrmOrderProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens one connection and, for each DGVINVOICER row with an item ID, counts Quantity rows for
    ''' that item, warehouse, branch and batch. The first zero count sets False and stops the loop,
    ''' so later rows are not checked. An empty grid returns True, and any exception returns False.
    ''' The return type is String, so under Option Strict Off the Boolean assignments are stored as
    ''' the text "True" or "False".
    ''' </summary>
    Function ValtionItemFound() As String
        Try
            ValtionItemFound = True
            ' The Using block closes the connection on the Exit For path as well as at the normal
            ' end of the loop.
            Using Sqlcon As New SqlConnection(SqlConstring)
                Sqlcon.Open()
                For Each row As DataGridViewRow In DGVINVOICER.Rows
                    ' Rows with a blank item ID, such as the grid's empty entry row, are skipped
                    ' and cannot fail the check.
                    If Convert.ToString(row.Cells("ItemIDR").Value) <> "" Then
                        Using sqlcom As New SqlCommand("Select  Count(*) from Quantity where ItemID=@ItemID and WareHouseID=@WareHouseID and BranchID=@BranchID and BatchNo=@BatchNo", Sqlcon)
                            sqlcom.Parameters.AddWithValue("@ItemID", Convert.ToString(row.Cells("ItemIDR").Value))
                            sqlcom.Parameters.AddWithValue("@WareHouseID", row.Cells("WarehouseIDR").Value)
                            sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
                            sqlcom.Parameters.AddWithValue("@BatchNo", Convert.ToString(row.Cells("BatchNoR").Value))
                            ' ExecuteScalar returns the count as an object, and it is compared as
                            ' text against "0".
                            If Convert.ToString(sqlcom.ExecuteScalar()) = "0" Then
                                ValtionItemFound = False
                                Exit For
                            End If
                        End Using
                    End If
                Next
            End Using
        Catch ex As Exception
            ValtionItemFound = False

        End Try

    End Function

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        BtnAddItems()
    End Sub

    ''' <summary>
    ''' Validates the entry controls and writes the typed item into TbD. If DeleteROW holds a row
    ''' key, that row is edited first. DeleteROW is then tested again, so a new row is only
    ''' considered when it is empty after that step. Exceptions are swallowed without a message.
    ''' </summary>
    Sub BtnAddItems()
        Dim Dre As DataRow
        Dim X As Integer
        Dim YY As String

        X = 0
        ' With no item number nothing else runs, including the totals refresh at the end.
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
        Else
            Try
                If (ValidationsData() = True) Then
                    If Not DeleteROW = "" Then
                        EditInvoice(DeleteROW)
                    End If
                    If DeleteROW = "" Then
                        ' IsValis looks for an existing row with this item, warehouse and batch
                        ' and returns "" when there is none. The same item in another batch
                        ' therefore gets its own row, while a full match is handed to EditInvoice
                        ' instead of being added twice.
                        YY = IsValis(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)
                        If YY = "" Then
                            Dre = TbD.NewRow
                            Dre("ItemID") = CmbItemNo.Text
                            ' The batch is shown in the name column only when one is selected, for
                            ' example "Flour # B7".
                            If CmbBatchNo.SelectedValue = "" Then
                                Dre("CmbItemNameD") = CmbItemName.Text
                            Else
                                Dre("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                            End If
                            Dre("UnitID") = CmbUnitName.SelectedValue
                            Dre("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                            Dre("Quantity") = Val(TxtQty.Text)
                            ' Price, discount, total, net and cost columns start at zero here, and
                            ' OtherPrice receives the typed quantity rather than a price.
                            Dre("QuantityBouns") = 0
                            Dre("Price") = 0
                            Dre("DiscountDetails") = 0
                            Dre("TotalDetails") = 0
                            Dre("NetDetails") = 0
                            Dre("QuantityFull") = Val(TxtQtyFill.Text)
                            Dre("CostPrice") = 0
                            Dre("OtherPrice") = Val(TxtQty.Text)
                            Dre("OfferItem") = CmbItemNo.Text
                            Dre("ProductItem") = 0
                            Dre("SerialNo") = ""
                            Dre("NotesItem") = ""
                            Dre("BatchNo") = CmbBatchNo.SelectedValue

                            TbD.Rows.Add(Dre)
                            ' Rebinding the DataSource after each add keeps the grid pointing at
                            ' TbD.
                            DGVINVOICE.DataSource = TbD
                            ClearText()
                            CmbItemNo.Text = ""
                            CmbItemName.Text = ""
                            ' Moves the current cell to the newly added last row.
                            MoveRow(1)
                        Else
                            EditInvoice(IsValis(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                        End If
                    End If
                    FillData()

                    DeleteROW = ""
                    CmbItemNo.Focus()
                End If

                ' These run whenever an item number is present, even if validation failed, so
                ' prices and totals are always refreshed and the batch controls hidden.
                FillPriceMatrila()
                SUMTotal()
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike BtnAddItems, there is no add path: after validation it always calls EditInvoiceMr
    ''' with DeleteROW, even when DeleteROW is empty. It then runs FillPriceExpress, FillQuantity
    ''' and FillData, clears DeleteROW and hides the batch controls.
    ''' </summary>
    Sub BtnAddItemsMr()
        Dim X As Integer

        X = 0
        If CmbItemNoMr.Text.Trim = "" Then
            CmbItemNoMr.Focus()
        Else
            Try
                If (ValidationsDataMr() = True) Then
                    EditInvoiceMr(DeleteROW)
                    FillPriceExpress()
                    FillQuantity()
                    FillData()
                    DeleteROW = ""
                    LblBatchNoR.Visible = False
                    CmbBatchNoR.Visible = False
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds one cost-account line to TbE keyed by the selected sub-account. A sub-account already
    ''' present, as reported by a non-empty IsValisAcc result, is rejected with the ExpressCostAcc
    ''' message, so each sub-account appears at most once.
    ''' </summary>
    Sub BtnAddItemsAcc()
        Dim Dre As DataRow
        Dim X As Integer

        X = 0
        Try
            If ValidationsDataAcc() = True Then
                If IsValisAcc(CmbSubAcc.SelectedValue) = "" Then
                    Dre = TbE.NewRow
                    Dre("CostNo") = CmbSubAcc.SelectedValue
                    Dre("CostName") = CmbMainAcc.Text & " | " & CmbSubAcc.Text
                    ' Val returns 0 for non-numeric text, so a blank percent or amount is stored
                    ' as 0 rather than failing.
                    Dre("CostPercent") = Val(TxtPer.Text)
                    Dre("Ty") = TxtCode.Text
                    Dre("Amount") = Val(TxtAmount.Text)
                    Dre("Notes") = TxtDetails.Text
                    TbE.Rows.Add(Dre)
                    DGVINVOICEE.DataSource = TbE
                    ClearText()
                    CmbMainAcc.Focus()
                Else
                    Dim MySts As String = Clsmain.GetMsg("ExpressCostAcc")
                    MessageBox.Show(MySts, Clsmain.GetMsg("HeaderRepN"))
                    CmbMainAcc.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Puts the current cell on column 0 of the grid's last row, and does nothing when the grid has
    ''' no rows.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim ID As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, ID)
            End If

        Catch ex As Exception


        End Try

    End Sub
    ''' <summary>
    ''' Renumbers column S from 1 over every non-new row each time rows are added. For example,
    ''' three rows plus one added become 1, 2, 3, 4.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Index As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = Index
                    Index += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the order list under the same MDI parent. This form is closed before the new one is
    ''' shown.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim Frm As New FrmReportOfOrderProduction
        Frm.MdiParent = Me.MdiParent
        Me.Close()
        Frm.Show()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub


    ''' <summary>
    ''' Prints the order. It bumps the copy counter, disables the print button while working, and
    ''' queries the detail rows of this InvoiceCode whose ProductItem is '0'. The report file is
    ''' chosen by language; any other language leaves the report path empty. After showing the
    ''' report it records the copy with code "23". Errors re-enable the button and show the
    ''' exception text.
    ''' </summary>
    Function BTNPRINTED()
        Dim sql As String
        Dim MyDs As DSReport
        Dim rptStr As String

        Try
            sql = ""
            MyDs = New DSReport
            ' The counter is incremented before the query runs, so the label shows the new count
            ' even if printing then fails.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False

            ' Single quotes in the status text are doubled so it can sit inside the N'...'
            ' literal; for example A'B becomes A''B. CLng throws on a non-numeric ID, which sends
            ' control to the Catch block.
            sql = "Select N'" & CmbStats.Text.Replace("'", "''") & "' as TypeProduction,InvNo as InvoiceID ,*  from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & CLng(TxtID.Text) & " and ProductItem='0' Order By ID"
            rptStr = ""
            If currentLanguage = "ar-Sa" Then
                rptStr = Application.StartupPath & "\ProductionOrder.rpt"
            Else
                If currentLanguage = "en-Us" Then
                    rptStr = Application.StartupPath & "\ProductionOrderEng.rpt"
                End If
            End If

            Dim s As New Reports.ClsReport
            s.SetvaluesForReport(sql, MyDs, rptStr, "ViewAllInvoice_InvoiceDetails")
            Dim Rp As New Reports.FrmMainReport
            Rp.CopyNo = Val(LblCopyNo.Text)
            ' Both branches pass the same amount text, and permission 344 only changes the final
            ' Boolean given to GetValueHi.
            If (ClsPer.HasPermission(PermissionString, 344) = False) Then

                If currentLanguage = "ar-Sa" Then

                    Rp.GetValueHi(2, Clsmain.tafketArb(Math.Round(SUMTotalN("NetDetails"), 2), CurrName, PartCurr), False)
                ElseIf currentLanguage = "en-Us" Then

                    Rp.GetValueHi(2, Clsmain.tafketEng(Math.Round(SUMTotalN("NetDetails"), 2), CurrName, PartCurr), False)
                End If
            Else
                If currentLanguage = "ar-Sa" Then

                    Rp.GetValueHi(2, Clsmain.tafketArb(Math.Round(SUMTotalN("NetDetails"), 2), CurrName, PartCurr), True)
                ElseIf currentLanguage = "en-Us" Then

                    Rp.GetValueHi(2, Clsmain.tafketEng(Math.Round(SUMTotalN("NetDetails"), 2), CurrName, PartCurr), True)
                End If
            End If
            Rp.Show()


            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "23")
            BtnPrint.Enabled = True

        Catch ex As Exception
            BtnPrint.Enabled = True
            MessageBox.Show(ex.Message)

        End Try
    End Function
    ''' <summary>
    ''' Prints the detailed layout by grouping this order's rows per item, unit, warehouse, batch
    ''' and QuantityFull, and summing quantity, price, totals, discount and net. Language picks both
    ''' the PC name column and the report file. Unlike BTNPRINTED, it does not touch the copy
    ''' counter, and errors are swallowed silently.
    ''' </summary>
    Function BTNPRINTEDWORK()
        Dim sqlWork As String
        Dim sql As String
        Dim rptStr As String
        Dim MyDs As DSReport

        Dim PCNames As String
        Try
            PCNames = ""
            If currentLanguage = "ar-Sa" Then
                PCNames = "PCName"

            ElseIf currentLanguage = "en-Us" Then
                PCNames = "PCNameEng"
            End If

            sql = ""
            sqlWork = ""
            MyDs = New DSReport
            sql = "Select InvNo as InvoiceID,DateGr,ItemID,ItemName,ItemNameEng,Unit,UnitEng,PayType,DueDate,DateEnd," & PCNames & " as PCName,N'" & CmbStats.Text.Replace("'", "''") & "' as TypeProduction,ProvInvNo,Sum(Quantity) as Quantity,Sum(Price) as Price,"
            sql = sql & "Sum(TotalDetails) as TotalDetails,Sum(DiscountDetails) as DiscountDetails,Sum(NetDetails) as NetDetails,"
            ' Available stock for that item, warehouse and batch is divided by QuantityFull and
            ' floored. For example, 25 available with QuantityFull 12 gives 2.
            sql = sql & "floor((Select QuantityAv from Quantity where Quantity.ItemID=ViewAllInvoice_InvoiceDetails.ItemID and Quantity.WareHouseID=ViewAllInvoice_InvoiceDetails.WareHouseID  and Quantity.BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=" & BranchID & " )/QuantityFull) as QuantityAv,"
            ' The flag is 0 when any row in the group has ProductItem '0' and 1 otherwise. The
            ' ordering below therefore lists those groups first within each order.
            sql = sql & "Min(Case when ProductItem='0' then 0 else 1 end) as ProductItem,"
            sql = sql & "Max(NetInv) as NetInv "
            sql = sql & "from dbo.ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and BranchID=" & BranchID & " and InvoiceCode=" & CLng(TxtID.Text) & " "
            sql = sql & " Group By ItemID,ItemName,ItemNameEng,Unit,UnitEng,InvoiceID,DateGr,"
            ' InvoiceID is cast to int so orders sort numerically; without the cast "10" would
            ' come before "9".
            sql = sql & "ProvInvNo,WareHouseID,QuantityFull,PayType,DueDate,DateEnd," & PCNames & ",BatchNo,InvNo  Order By Cast(InvoiceID as int),ProductItem"
            rptStr = ""
            If currentLanguage = "ar-Sa" Then
                rptStr = Application.StartupPath & "\ProductionDetialOrder.rpt"
            Else
                If currentLanguage = "en-Us" Then
                    rptStr = Application.StartupPath & "\ProductionDetialOrderEng.rpt"
                End If
            End If
            Dim s As New Reports.ClsReport
            s.SetvaluesForReport(sql, MyDs, rptStr, "ViewAllInvoice_InvoiceDetails")

            Dim Rp As New Reports.FrmMainReport
            If (ClsPer.HasPermission(PermissionString, 344) = False) Then

                If currentLanguage = "ar-Sa" Then
                    Rp.GetValueHi5(2, Clsmain.tafketArb(Math.Round(SUMTotalN("NetDetails"), 2), CurrName, PartCurr), TxtID.Text, "", False, "")

                ElseIf currentLanguage = "en-Us" Then
                    Rp.GetValueHi5(2, Clsmain.tafketEng(Math.Round(SUMTotalN("NetDetails"), 2), CurrName, PartCurr), TxtID.Text, "", False, "")

                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    Rp.GetValueHi5(2, Clsmain.tafketArb(Math.Round(SUMTotalN("NetDetails"), 2), CurrName, PartCurr), TxtID.Text, "", True, "")

                ElseIf currentLanguage = "en-Us" Then
                    Rp.GetValueHi5(2, Clsmain.tafketEng(Math.Round(SUMTotalN("NetDetails"), 2), CurrName, PartCurr), TxtID.Text, "", True, "")

                End If
            End If
            Rp.Show()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Enter is swallowed here, so the keystroke is not passed on to the invoice number box.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Lets through only digits (codes 48 to 57), '.' (46), backspace (8) and '%' (37). Any other
    ''' character, such as 'a', is marked handled and never reaches the text box.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTimeProd.KeyPress, TxtBooking.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) = 37 Then Exit Sub
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Looks up ViewIndexOfItems by unit barcode when Ty is "0", and by batch number otherwise,
    ''' using the text typed into CmbItemNo. On a match it fills the item, name, unit, warehouse and
    ''' batch controls and returns True. No match or an exception returns False.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim sqlcom As New SqlCommand
            sqlcom.Connection = Sqlcon
            Sqlcon.Open()
            If Ty = "0" Then
                sqlcom.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@ItemCode and BranchID=@BranchID"
            Else
                sqlcom.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@ItemCode and BranchID=@BranchID"
            End If
            ' The typed code is captured as a parameter before CmbItemNo.Text is overwritten with
            ' the item ID below.
            sqlcom.Parameters.AddWithValue("@ItemCode", CmbItemNo.Text)
            sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
            Dim sdr As SqlDataReader
            sdr = sqlcom.ExecuteReader
            If sdr.Read Then
                CmbItemNo.Text = sdr("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = sdr("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = sdr("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                End If
                ' The unit can only be selected after FILLCOMBOBOXUNIT8 has loaded that item's
                ' units into the list.
                CmbUnitName.SelectedValue = sdr("UnitID")

                ' A configured POS warehouse overrides the list and locks the combo, so batches
                ' load for that warehouse.
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                End If


                ' Batches are loaded after the warehouse is settled because GetBatchNo takes the
                ' selected warehouse, and only then is the matched batch selected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = sdr("BatchNo").ToString

                GetBarcodeUnitItems = True

            End If
            sdr.Close()
            Sqlcon.Close()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Switches keyboard input to English whenever the item number box gains focus, and ignores any
    ''' failure to do so.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

End Class
