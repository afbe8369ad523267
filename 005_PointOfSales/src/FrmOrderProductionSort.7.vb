' Prints production-order reports for the invoice whose code is in TxtID, and resolves what the
' user types into the item fields. Both print functions build a query on
' ViewAllInvoice_InvoiceDetails from that code, pick an Arabic or English .rpt file in the startup
' folder by currentLanguage, and pass both to Reports.ClsReport. They then give a
' Reports.FrmMainReport the Clsmain.tafketArb or tafketEng text for the rounded NetDetails total
' and show it. The item-number and item-name Leave handlers find the item directly, by barcode or
' batch, or through a search dialog, then fill the unit and warehouse lists and call the selection
' handlers. WareID is shared state: a search dialog sets it, and the item-found branch of either
' Leave handler uses it and then clears it.
Imports System.Data.SqlClient
Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    Public Function BTNPRINTED()
        ' ReportShown tells the Catch whether the report already opened, and so whether the copy
        ' count raised below must be taken back.
        Dim ReportShown As Boolean = False


        Try
            Dim SearchStr As String = ""
            Dim InvRptObj As New Reports.DSReport
            ' The count goes up before anything else so frmrpt.CopyNo gets the new number; Val of
            ' an empty label is 0, so the first print is copy 1.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            ' The button is re-enabled at 78, or in the Catch if an exception occurs before that
            ' point.
            BtnPrint.Enabled = False

            ' ProductItem='0' keeps only the rows with that flag, unlike the detail report below,
            ' which prints every row of the invoice.
            SearchStr = "Select  InvNo as InvoiceID ,*  from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceCodeLiteral() & " and ProductItem='0' Order By ID"
            Dim ReportName As String = ""
            ' If currentLanguage is neither "ar-Sa" nor "en-Us", ReportName stays empty and
            ' ClsReport gets no file path.
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath() & "\ProductionOrderSorted.rpt"
            Else
                If currentLanguage = "en-Us" Then
                    ReportName = Application.StartupPath() & "\ProductionOrderSortedEng.rpt"
                End If
            End If
            Dim MainObjRep As New Reports.ClsReport
            MainObjRep.SetvaluesForReport(SearchStr, InvRptObj, ReportName, "ViewAllInvoice_InvoiceDetails")
            Dim frmrpt As New Reports.FrmMainReport
            frmrpt.CopyNo = Val(LblCopyNo.Text)
            ' The two branches differ only in the last argument to GetValueHi: False when TxtPrice
            ' masks its text with "*", True otherwise.
            If TxtPrice.PasswordChar = "*" Then
                If currentLanguage = "ar-Sa" Then
                    frmrpt.GetValueHi(2, Clsmain.tafketArb(Math.Round(SUMTotalP("NetDetails"), 2), CurrName, PartCurr), False)
                Else
                    If currentLanguage = "en-Us" Then
                        frmrpt.GetValueHi(2, Clsmain.tafketEng(Math.Round(SUMTotalP("NetDetails"), 2), CurrName, PartCurr), False)
                    End If
                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    frmrpt.GetValueHi(2, Clsmain.tafketArb(Math.Round(SUMTotalP("NetDetails"), 2), CurrName, PartCurr), True)
                Else
                    If currentLanguage = "en-Us" Then
                        frmrpt.GetValueHi(2, Clsmain.tafketEng(Math.Round(SUMTotalP("NetDetails"), 2), CurrName, PartCurr), True)
                    End If
                End If
            End If
            frmrpt.Show()
            ' This is set right after Show, so a failure in UpdateCopayInNo no longer rolls back
            ' the copy number, because the report is already on screen.
            ReportShown = True
            ' Passes the invoice number, BranchID and the fixed code "28" to
            ' Clsmain.UpdateCopayInNo only after the report is displayed.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "28")

            BtnPrint.Enabled = True
        Catch ex As Exception
            If Not ReportShown Then
                ' Example: a label showing 3 becomes 4 at the start; if InvoiceCodeLiteral then
                ' throws on a blank TxtID, it goes back to 3 and no copy is counted.
                LblCopyNo.Text = Val(LblCopyNo.Text) - 1
            End If
            BtnPrint.Enabled = True
            MessageBox.Show(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Opens the detail report for the same invoice, with no copy counter and no button disabling.
    ''' Failures are shown as a message.
    ''' </summary>
    Public Function BTNPRINTEDWORK()
        Try
            Dim SearchStr As String = ""
            Dim ArabicWord As String = ""
            Dim InvRptObj As New Reports.DSReport
            ' This query also filters by FinancialID and BranchID and keeps all ProductItem
            ' values. Cast(InvoiceID as int) sorts numerically, so "10" comes after "9" and not
            ' between "1" and "2".
            SearchStr = "Select  InvNo as InvoiceID ,*  from dbo.ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and BranchID=" & BranchID & " and InvoiceCode=" & InvoiceCodeLiteral() & "  Order By Cast(InvoiceID as int),ProductItem"

            Dim ReportName As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath() & "\ProductionDetialOrderSorted.rpt"
            Else
                If currentLanguage = "en-Us" Then
                    ReportName = Application.StartupPath() & "\ProductionDetialOrderSortedEng.rpt"
                End If
            End If
            Dim MainObjRep As New Reports.ClsReport
            MainObjRep.SetvaluesForReport(SearchStr, InvRptObj, ReportName, "ViewAllInvoice_InvoiceDetails")
            Dim frmrpt As New Reports.FrmMainReport
            ' GetValueHi5 gets the same amount text and price-mask flag as in BTNPRINTED, plus
            ' TxtID.Text and two empty strings.
            If TxtPrice.PasswordChar = "*" Then
                If currentLanguage = "ar-Sa" Then
                    frmrpt.GetValueHi5(2, Clsmain.tafketArb(Math.Round(SUMTotalP("NetDetails"), 2), CurrName, PartCurr), TxtID.Text, "", False, "")
                Else
                    If currentLanguage = "en-Us" Then
                        frmrpt.GetValueHi5(2, Clsmain.tafketEng(Math.Round(SUMTotalP("NetDetails"), 2), CurrName, PartCurr), TxtID.Text, "", False, "")
                    End If
                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    frmrpt.GetValueHi5(2, Clsmain.tafketArb(Math.Round(SUMTotalP("NetDetails"), 2), CurrName, PartCurr), TxtID.Text, "", True, "")
                Else
                    If currentLanguage = "en-Us" Then
                        frmrpt.GetValueHi5(2, Clsmain.tafketEng(Math.Round(SUMTotalP("NetDetails"), 2), CurrName, PartCurr), TxtID.Text, "", True, "")
                    End If
                End If
            End If

            frmrpt.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function
    Private Function InvoiceCodeLiteral() As String
        ' Parses TxtID as an invariant-culture decimal and writes it back the same way, so only a
        ' number is pasted into the SQL at 45 and 88. For example, "1e3" becomes "1000", "12.50"
        ' stays "12.50", and "1,000" or an empty box throws FormatException, which the callers'
        ' Try catches and shows as a message, so no report opens.
        Return Decimal.Parse(TxtID.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Suppressing the key press stops Enter from reaching the text box itself; KeyUp still sees
    ''' Enter and moves focus in TxtInvoiceNo_KeyUp.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Although named for another box, this handles TxtTimeProd. It lets through Enter (13),
    ''' character 0, Backspace (8) and characters IsNumeric accepts, and swallows the rest.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTimeProd.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Looks up the text in CmbItemNo as a unit barcode when Ty is "0", and as a batch number for
    ''' any other Ty, within the current branch. On a match it replaces CmbItemNo with the ItemID,
    ''' fills the item's lists and returns True. It returns False when nothing matches or anything
    ''' throws, because the Catch is empty.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            Dim sqlcmd1 As New SqlCommand
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            ' The result is set to False before the connection opens, so a failed Open still
            ' returns False.
            GetBarcodeUnitItems = False
            sqlcmd1.Connection = con
            con.Open()
            If Ty = "0" Then
                sqlcmd1.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=" & BranchID & ""
            Else
                sqlcmd1.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=" & BranchID & ""
            End If
            ' The code goes in as a parameter, so barcode or batch text is never pasted into the
            ' SQL.
            sqlcmd1.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            Dim DataReader As SqlDataReader = sqlcmd1.ExecuteReader
            If DataReader.Read = True Then
                CmbItemNo.Text = DataReader("ItemID").ToString
                ' The name column and the unit and warehouse display columns follow
                ' currentLanguage; only the Arabic and English cases fill anything.
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = DataReader("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, CmbWarehoseName)
                Else
                    If currentLanguage = "en-Us" Then
                        CmbItemName.Text = DataReader("ItemNameEng").ToString
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, CmbWarehoseName)
                    End If
                End If
                ' The unit is chosen only after FILLCOMBOBOXUNIT8 has loaded CmbUnitName, because
                ' SelectedValue needs the value to be in the list.
                CmbUnitName.SelectedValue = DataReader("UnitID")
                ' A WarehousePosID other than "0" locks the warehouse box to that fixed warehouse.
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                End If
                ' The batch list depends on the item and the chosen warehouse, so it is loaded
                ' after the warehouse is set, and the found batch is selected from it.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID.ToString, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = DataReader("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            DataReader.Close()
            con.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Item numbers and barcodes are typed with the English keyboard layout; failures to switch are
    ''' ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Resolves CmbItemNo in order: a known ItemID (which gives its name), then a unit barcode when
    ''' Clsmain.GetUnitBarcode returns 1, then a batch number, and finally the item search dialog
    ''' seeded with the typed number.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim Itemsearch As String = ""
                If currentLanguage = "ar-Sa" Then
                    Itemsearch = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                Else
                    If currentLanguage = "en-Us" Then
                        Itemsearch = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                    End If
                End If

                If Itemsearch = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        ' The unit handler runs after the barcode lookup so the chosen unit's
                        ' follow-up work happens as if the user had picked it.
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            Dim FrmSearch As New BasicData.FrmSearchItemsAll
                            FrmSearch.GETITEMSNO("", CmbItemNo.Text)
                            FrmSearch.ShowDialog()
                            ' An empty ItemSearchNo means the dialog closed with nothing picked,
                            ' so focus goes back to the number box.
                            If FrmSearch.ItemSearchNo.Trim = "" Then
                                CmbItemNo.Focus()
                            Else
                                CmbItemNo.Text = FrmSearch.ItemSearchNo
                                CmbItemName.Text = FrmSearch.ItemSearchName
                                CmbItemNo.Focus()
                                ' WareID is kept so the item-found branch of a Leave handler can
                                ' select that warehouse and then clear it.
                                WareID = FrmSearch.WareSearchNo
                                CmbUnitName.Focus()
                                CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                            End If
                        End If
                    End If
                Else
                    ' The item number was found, so its name is shown and its unit and warehouse
                    ' lists are loaded in the UI language.
                    CmbItemName.Text = Itemsearch
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, CmbWarehoseName)
                    Else
                        If currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, "Qty", CmbUnitName)
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, CmbWarehoseName)
                        End If
                    End If
                    ' A fixed POS warehouse takes priority over WareID. WareID is cleared after
                    ' use so a later item does not pick up a stale warehouse.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                    Else
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(WareID)
                            WareID = ""
                        End If
                    End If

                    ' Both selection handlers are called directly so the steps that depend on unit
                    ' and warehouse run as if the user had chosen them.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Item names are typed in the keyboard layout that matches the UI language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus

        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        Else
            If currentLanguage = "en-Us" Then
                SetKeyboardLanguage("en")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Works like the item-number Leave handler but looks the item up by name. It has no barcode or
    ''' batch fallback; an unknown name goes straight to the search dialog seeded with that name.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then

                Dim Itemsearch As String = ""
                If currentLanguage = "ar-Sa" Then
                    Itemsearch = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                Else
                    If currentLanguage = "en-Us" Then
                        Itemsearch = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                    End If
                End If

                If Itemsearch = "" Then

                    Dim FrmSearch As New BasicData.FrmSearchItemsAll
                    FrmSearch.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearch.ShowDialog()
                    If FrmSearch.ItemSearchNo.Trim = "" Then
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
                    ' The name matched, so the number box gets the ItemID and the lists load for
                    ' it, using the same warehouse priority as the number handler.
                    CmbItemNo.Text = Itemsearch

                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, CmbWarehoseName)
                    Else
                        If currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, "Qty", CmbUnitName)
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID.ToString, CmbWarehoseName)
                        End If
                    End If

                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                    Else
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(WareID)
                            WareID = ""
                        End If
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter skips to the cost center when the invoice date is disabled, and to the date otherwise;
    ''' On Error Resume Next ignores focus errors.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbCostCenter.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Enter on the New button moves straight to the invoice number.
    ''' </summary>
    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves on to the unit only when a name is typed. F9 opens the search dialog with the
    ''' typed name and, on a pick, fills the number, name, warehouse and batch.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Case Keys.F9
                If CmbItemName.Text.Trim <> "" Then
                    Dim FrmSearch As New BasicData.FrmSearchItemsAll
                    FrmSearch.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearch.ShowDialog()
                    If FrmSearch.ItemSearchNo.Trim = "" Then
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
    ''' <summary>
    ''' Val reads leading digits, so "3" moves on to the price, while "0", "-2" or "abc" (which Val
    ''' reads as 0) keep focus on the quantity.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
        End Select
    End Sub

End Class
