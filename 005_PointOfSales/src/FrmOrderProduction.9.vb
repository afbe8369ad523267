' Partial form code for a production order. It loads a saved production invoice's product lines
' into the entry controls, adding each one through the normal add routine, and loads its material
' lines into the return grid. It also checks whether a booking number already has a production
' record before loading it. The cost tab computes a cost amount from a cost account's percentage
' or per-unit rate. The material section handles item lookup and keyboard navigation. The routines
' share the adapter Ad, the command builder cmd, the tables TbD and TbR, and the fields WareID,
' WarehousePosID and BranchID.
Imports System.Data.SqlClient
Imports BasicData
Partial Public Class FrmOrderProduction
    Inherits System.Windows.Forms.Form

    Private Sub FillGridAdjuReturn(ByVal ID As String)

        ' The display column names are picked from the current language, so the material query
        ' below reads Arabic or English names into the same output aliases.
        Dim ItemNames As String = ""
        Dim UnitNames As String = ""
        Dim Warehousenames As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemNames = "ItemName"
            UnitNames = "Unit"
            Warehousenames = "Warehouse"
        ElseIf currentLanguage = "en-Us" Then
            ItemNames = "ItemNameEng"
            UnitNames = "UnitEng"
            Warehousenames = "WarehouseEng"
        End If
        Dim TbP As New DataSet
        ' Product lines are the invoice rows with OfferItem '0' whose item has TypeItems 4, taken
        ' in ID order so they are added in their saved order.
        Ad = New SqlClient.SqlDataAdapter("Select * from AllInvoicesDetails where InvoiceCode =@ID and OfferItem='0' and ItemID in (Select ItemID from Items Where TypeItems=4) Order By ID ", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@ID", ID)
        cmd = New SqlCommandBuilder(Ad)
        TbP.Clear()
        ' TbD is cleared before the loop, so the product lines re-added by BtnAddItems replace any
        ' rows already there.
        TbD.Clear()
        Ad.Fill(TbP, "Pro")
        ' Each saved product row is put through the same controls a user fills by hand, and then
        ' BtnAddItems is called, so totals and grid rows are built exactly as for manual entry.
        For I As Integer = 0 To TbP.Tables("Pro").Rows.Count - 1
            CmbItemNo.Text = TbP.Tables("Pro").Rows(I)("ItemID").ToString
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ' The unit and warehouse combos are filled for this item before their
                ' SelectedValue is set; setting a value that is not yet in the list would not
                ' select it.
                Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
            End If
            ' A non-zero WarehousePosID overrides the warehouse for every line; otherwise whatever
            ' the fill left selected stays.
            If WarehousePosID <> "0" Then
                CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
            End If
            CmbUnitName.SelectedValue = TbP.Tables("Pro").Rows(I)("UnitID")
            ' The batch list depends on the selected warehouse, so it must be filled after the
            ' warehouse is chosen and before the saved batch is selected.
            Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
            CmbBatchNo.SelectedValue = TbP.Tables("Pro").Rows(I)("BatchNo").ToString
            TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
            ' The cost price is the PricsItems result rounded to 3 decimals, e.g. 4.12345 becomes
            ' 4.123.
            TxtPriceCost.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
            TxtQty.Text = Val(TbP.Tables("Pro").Rows(I)("Quantity").ToString)
            BtnAddItems()
        Next
        ' The material lines are loaded only when the return grid's row count is exactly 2.
        If DGVINVOICER.Rows.Count - 2 = 0 Then
            ' Aliases end in R to match the return grid's columns. A non-empty batch is appended
            ' to the name, e.g. "Flour # B12". QuantityR is Quantity minus OtherPrice. QtyAv is
            ' the branch's available stock in that warehouse (0 when none) divided by QuantityFull
            ' and floored, e.g. 25 / 12 gives 2. Price, total, discount and net start at 0.
            Ad = New SqlClient.SqlDataAdapter("Select ItemID as ItemIDR, Case When  BatchNo ='' then " & ItemNames & "  else " & ItemNames & "  +' # '+ BatchNo end  as ItemName,UnitID as UnitIDR," & UnitNames & " as Unit,WarehouseID as WarehouseIDR," & Warehousenames & " as Warehouse,BatchNo as BatchNoR ,(Quantity-OtherPrice) as QuantityR,floor(isnull((Select QuantityAv from Quantity where Quantity.ItemID=ViewAllInvoice_InvoiceDetails.ItemID and Quantity.WareHouseID=ViewAllInvoice_InvoiceDetails.WareHouseID  and BranchID=@BranchID),0)/QuantityFull) as QtyAv,QuantityFull as QuantityFullR,0 as PriceR,0 as TotalDetailsR ,0 as DiscountDetailsR,0 as NetDetailsR,@ProductItem as ProductItemR,OfferItem as OfferItemR,0 as OtherPriceR from ViewAllInvoice_InvoiceDetails where InvoiceCode =@ID and OfferItem='1'", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ID", ID)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            ' ProductItemR ties every material row to the first product line's item; Rows(0)
            ' requires the product query to have returned at least one row.
            Ad.SelectCommand.Parameters.AddWithValue("@ProductItem", TbP.Tables("Pro").Rows(0)("ItemID").ToString)
            cmd = New SqlCommandBuilder(Ad)
            TbR.Clear()
            Ad.Fill(TbR)
            ' Binding TbR and then running totals, express price and quantity refreshes keeps the
            ' summary fields in step with the loaded materials.
            DGVINVOICER.DataSource = TbR
            ADDTotal()
            FillPriceExpress()
            FillQuantity()

        End If
    End Sub

    ''' <summary>
    ''' Returns the InvoiceID of the first FrmValue 23 record for this booking number, branch and
    ''' financial period whose OrderPurchase equals the selected branch. Without a match, or if an
    ''' exception occurs, it keeps the initial empty result.
    ''' </summary>
    Function GetBookingPurduction()

        Try

            GetBookingPurduction = ""
            Dim dbConnection As New SqlClient.SqlConnection
            dbConnection.ConnectionString = SqlConstring
            Dim dbCommand As New SqlClient.SqlCommand
            dbCommand.Connection = dbConnection
            dbConnection.Open()
            dbCommand.CommandText = "SELECT InvoiceID FROM AllInvoices WHERE  OrderPurchase=@OrderPurchase and BranchID =@BranchID and  FinancialID=@FinancialID and BookingID=@BookingID and FrmValue=23"
            dbCommand.Parameters.AddWithValue("@OrderPurchase", CmbBranchName.SelectedValue)
            dbCommand.Parameters.AddWithValue("@BranchID", BranchID)
            dbCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            dbCommand.Parameters.AddWithValue("@BookingID", TxtBooking.Text)
            Dim sdr As SqlClient.SqlDataReader = dbCommand.ExecuteReader()
            ' Only the first matching row is read; any further matches are ignored.
            If sdr.Read() Then GetBookingPurduction = sdr(0).ToString()
            dbCommand.Dispose()
            sdr.Close()
            dbConnection.Close()
        Catch ex As Exception

        End Try

    End Function
    Private Sub TxtBooking_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBooking.Leave
        GetBookingNo()
    End Sub
    ''' <summary>
    ''' Runs only while saving is enabled and a booking number is entered. An existing production
    ''' record triggers a Yes/No prompt that defaults to No, and only Yes, or no existing record,
    ''' goes on to load the booking.
    ''' </summary>
    Sub GetBookingNo()
        Dim YN As String
        Dim BID As String
        Try
            If BtnSave.Enabled = True Then
                If TxtBooking.Text <> "" Then
                    ' Val turns the lookup result into a number, so an empty result becomes 0 and
                    ' an ID such as "57" stays "57"; only a non-zero value counts as an existing
                    ' record.
                    BID = Val(GetBookingPurduction)
                    If BID <> "0" Then
                        YN = MessageBox.Show(Clsmain.GetMsg("ProdcutionTransfer") + BID + vbCrLf + Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                        If YN = vbYes Then

                        Else
                            Exit Sub
                        End If
                    End If
                    LoadDispayInvoicesReturn()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Enter stays on the main account while its value is "0" and otherwise moves to the sub
    ''' account, so the fields are entered in order.
    ''' </summary>
    Private Sub CmbMainAcc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbMainAcc.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbMainAcc.SelectedValue = "0" Then
                    CmbMainAcc.Focus()
                Else
                    CmbSubAcc.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbMainAcc_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbMainAcc.SelectionChangeCommitted
        FillSubCost()
    End Sub
    ''' <summary>
    ''' The sub-account list is narrowed to costs whose CostValue equals the chosen main account,
    ''' with single quotes doubled inside the literal; a main value of "0" lists every cost. The
    ''' selection is reset to 0 afterwards, so an old sub account is not kept.
    ''' </summary>
    Sub FillSubCost()
        Dim MainC As String = ""
        Dim TbS As New DataSet
        If CmbMainAcc.SelectedValue <> "0" Then MainC = " where CostValue=N'" & CStr(CmbMainAcc.SelectedValue).Replace("'", "''") & "'"
        MainC = "SELECT CostNo,AccName,AccNameEng FROM View_CostProduction" & MainC
        Clsmain.filldataset(CmbSubAcc, TbS, MainC, "2")
        CmbSubAcc.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Enter moves on to the amount only once a sub account other than "0" is chosen.
    ''' </summary>
    Private Sub CmbSubAcc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbSubAcc.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbSubAcc.SelectedValue = "0" Then
                    CmbSubAcc.Focus()
                Else
                    TxtAmount.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDetails.Focus()
        End Select
    End Sub

    Private Sub BtnAddAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddAcc.Click
        BtnAddItemsAcc()
    End Sub

    Private Sub TxtDetails_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDetails.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddAcc.Focus()
        End Select
    End Sub

    Private Sub CmbSubAcc_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSubAcc.SelectionChangeCommitted
        ' The amount is recalculated only while the form is editable, so viewing a saved order
        ' does not overwrite its stored cost lines.
        If BtnSave.Enabled = True Then GetDateAcc()
    End Sub
    ''' <summary>
    ''' A CostType of 0 treats CostPercent as a percentage of the value from SUMTotal for
    ''' TotalDetailsR, e.g. 4 percent of 1500 gives 60.00. Any other type multiplies the quantity
    ''' value from SUMTotalN by the rate, e.g. 20 times 2.5 gives 50.00. TxtCode marks which rule
    ''' was used, and when no cost row is found all three fields are cleared.
    ''' </summary>
    Sub GetDateAcc()
        Dim Tot As String = SUMTotal("TotalDetailsR")
        Dim TotN As String = SUMTotalN("Quantity")
        Dim dbConnection As New SqlClient.SqlConnection
        dbConnection.ConnectionString = SqlConstring
        Dim dbCommand As New SqlClient.SqlCommand
        dbCommand.Connection = dbConnection
        dbConnection.Open()
        dbCommand.CommandText = "Select CostPercent,CostValue,CostType from CostProduction where CostNo = @CostNo"
        dbCommand.Parameters.AddWithValue("@CostNo", CmbSubAcc.SelectedValue)
        Dim sdr As SqlClient.SqlDataReader = dbCommand.ExecuteReader()
        If sdr.Read() Then
            TxtPer.Text = sdr("CostPercent").ToString()
            If Val(sdr("CostType").ToString) = 0 Then
                TxtCode.Text = "(%)"
                TxtAmount.Text = Math.Round(Val(Tot) * Val(TxtPer.Text) * 0.01, 2)
            Else
                TxtCode.Text = "(*)"
                TxtAmount.Text = Math.Round(Val(TotN) * Val(TxtPer.Text), 2)
            End If
        Else
            TxtPer.Text = ""
            TxtCode.Text = ""
            TxtAmount.Text = ""
        End If
        dbCommand.Dispose()
        sdr.Close()
        dbConnection.Close()
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tab index 2 holds the cost entry, so focus goes straight to its first combo.
        If TabControl1.SelectedIndex = 2 Then CmbMainAcc.Focus()
    End Sub

    ''' <summary>
    ''' The item card opens only when the form is not in edit mode and the user has permission 22.
    ''' It opens as a child of the same MDI parent, positioned on the double-clicked row's ItemID.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                Dim ObgFrm As New FrmItems
                ObgFrm.MdiParent = Me.MdiParent
                ObgFrm.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                ObgFrm.Show()
            End If
        End If
    End Sub

#Region "AddMatrial"
    ''' <summary>
    ''' F1 with a typed number opens the item search dialog. An empty pick returns focus to the
    ''' number. Otherwise the item's number, name, warehouse and batch are taken, and the warehouse
    ''' is kept in WareID for the Leave handler to apply.
    ''' </summary>
    Private Sub CmbItemNoMr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNoMr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemNoMr.Text.Trim = "" Then
                    CmbItemNoMr.Focus()
                Else
                    CmbUnitNameMr.Focus()
                End If
            Case Keys.F1
                If CmbItemNoMr.Text.Trim <> "" Then
                    Dim FItem As New FrmSearchItemsAll
                    FItem.GETITEMSNO("", CmbItemNoMr.Text)
                    FItem.ShowDialog()
                    If FItem.ItemSearchNo.Trim = "" Then
                        CmbItemNoMr.Focus()
                        Exit Sub
                    End If
                    CmbItemNoMr.Text = FItem.ItemSearchNo
                    CmbItemNameMr.Text = FItem.ItemSearchName
                    WareID = FItem.WareSearchNo
                    CmbUnitNameMr.Focus()
                    CmbBatchNoR.SelectedValue = FItem.BacthSearchNo
                End If
        End Select
    End Sub

    ''' <summary>
    ''' When the item number's name lookup comes back empty, the search dialog is used instead.
    ''' Otherwise the unit and warehouse lists are filled, a warehouse is chosen, and the unit and
    ''' warehouse selection handlers are run directly, so quantity and price update as if the user
    ''' had picked them.
    ''' </summary>
    Private Sub CmbItemNoMr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNoMr.Leave
        Try
            If CmbItemNoMr.Text.Trim <> "" Then
                Dim pID As String = ""
                If currentLanguage = "ar-Sa" Then
                    pID = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNoMr.Text)
                ElseIf currentLanguage = "en-Us" Then
                    pID = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNoMr.Text)
                End If
                If pID = "" Then
                    Dim FItem As New FrmSearchItemsAll
                    FItem.GETITEMSNO("", CmbItemNoMr.Text)
                    FItem.ShowDialog()
                    If FItem.ItemSearchNo.Trim = "" Then
                        CmbItemNoMr.Focus()
                        Exit Sub
                    End If
                    CmbItemNoMr.Text = FItem.ItemSearchNo
                    CmbItemNameMr.Text = FItem.ItemSearchName
                    CmbItemNoMr.Focus()
                    WareID = FItem.WareSearchNo
                    CmbUnitNameMr.Focus()
                    CmbBatchNoR.SelectedValue = FItem.BacthSearchNo
                Else
                    CmbItemNameMr.Text = pID
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, "Qty", CmbUnitNameMr)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, CmbWarehoseNameMr)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, "Qty", CmbUnitNameMr)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, CmbWarehoseNameMr)
                    End If
                    ' A fixed POS warehouse locks the combo to that warehouse. Otherwise a
                    ' warehouse carried in WareID from the search dialog is applied once and then
                    ' cleared, so it does not leak into the next item.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseNameMr.Enabled = False
                        CmbWarehoseNameMr.SelectedValue = CInt(WarehousePosID)
                    Else
                        If WareID <> "" Then
                            CmbWarehoseNameMr.SelectedValue = CInt(WareID)
                            WareID = ""
                        End If
                    End If
                    CmbUnitNameMr_SelectionChangeCommitted(sender, e)
                    CmbWarehoseNameMr_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub CmbItemNameMr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNameMr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemNameMr.Text.Trim = "" Then
                    CmbItemNameMr.Focus()
                Else
                    CmbUnitNameMr.Focus()
                End If
            Case Keys.F1
                If CmbItemNameMr.Text.Trim <> "" Then
                    Dim FItem As New FrmSearchItemsAll
                    FItem.GETITEMSNO(CmbItemNameMr.Text, "")
                    FItem.ShowDialog()
                    If FItem.ItemSearchNo.Trim = "" Then
                        CmbItemNameMr.Focus()
                        Exit Sub
                    End If
                    CmbItemNoMr.Text = FItem.ItemSearchNo
                    CmbItemNameMr.Text = FItem.ItemSearchName
                    WareID = FItem.WareSearchNo
                    CmbUnitNameMr.Focus()
                    CmbBatchNoR.SelectedValue = FItem.BacthSearchNo
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors the number's Leave handler in reverse: the typed name is looked up for its item ID
    ''' in the current language, and an empty result falls back to the search dialog.
    ''' </summary>
    Private Sub CmbItemNameMr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNameMr.Leave
        Try
            If CmbItemNameMr.Text.Trim <> "" Then
                Dim pID As String = ""
                If currentLanguage = "ar-Sa" Then
                    pID = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemNameMr.Text)
                ElseIf currentLanguage = "en-Us" Then
                    pID = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemNameMr.Text)
                End If
                If pID = "" Then
                    Dim FItem As New FrmSearchItemsAll
                    FItem.GETITEMSNO(CmbItemNameMr.Text, "")
                    FItem.ShowDialog()
                    If FItem.ItemSearchNo.Trim = "" Then
                        CmbItemNameMr.Focus()
                        Exit Sub
                    End If
                    CmbItemNoMr.Text = FItem.ItemSearchNo
                    CmbItemNameMr.Text = FItem.ItemSearchName
                    CmbItemNoMr.Focus()
                    WareID = FItem.WareSearchNo
                    CmbUnitNameMr.Focus()
                    CmbBatchNoR.SelectedValue = FItem.BacthSearchNo
                Else
                    CmbItemNoMr.Text = pID
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, "Qty", CmbUnitNameMr)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, CmbWarehoseNameMr)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, "Qty", CmbUnitNameMr)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNoMr.Text, "BranchID", BranchID, CmbWarehoseNameMr)
                    End If
                    If WarehousePosID <> "0" Then
                        CmbWarehoseNameMr.Enabled = False
                        CmbWarehoseNameMr.SelectedValue = CInt(WarehousePosID)
                    Else
                        If WareID <> "" Then
                            CmbWarehoseNameMr.SelectedValue = CInt(WareID)
                            WareID = ""
                        End If
                    End If
                    CmbUnitNameMr_SelectionChangeCommitted(sender, e)
                    CmbWarehoseNameMr_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Enter skips the warehouse when its combo is disabled by a fixed POS warehouse.
    ''' </summary>
    Private Sub CmbUnitNameMr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitNameMr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbWarehoseNameMr.Enabled = True Then
                    CmbWarehoseNameMr.Focus()
                Else
                    BtnAddMt.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter shows the batch controls only when a batch value is selected and otherwise hides them
    ''' and goes to quantity; F1 toggles their visibility by hand.
    ''' </summary>
    Private Sub CmbWarehoseNameMr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseNameMr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbBatchNoR.SelectedValue = "" Then
                    LblBatchNoR.Visible = False
                    CmbBatchNoR.Visible = False
                    TxtQtymr.Focus()
                Else
                    LblBatchNoR.Visible = True
                    CmbBatchNoR.Visible = True
                    CmbBatchNoR.Focus()
                End If
            Case Keys.F1
                If LblBatchNoR.Visible = True Then
                    LblBatchNoR.Visible = False
                    CmbBatchNoR.Visible = False
                Else
                    LblBatchNoR.Visible = True
                    CmbBatchNoR.Visible = True
                    CmbBatchNoR.Focus()
                End If

        End Select
    End Sub

    Private Sub BtnAddMt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddMt.Click
        BtnAddItemsMr()
    End Sub
    ''' <summary>
    ''' Changing the unit reloads the per-unit Qty for this item, unit and branch from UnitsItems,
    ''' and the price from PricsItems rounded to 3 decimals.
    ''' </summary>
    Private Sub CmbUnitNameMr_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitNameMr.SelectionChangeCommitted
        TxtQtyFillMr.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNoMr.Text, "UnitID", CmbUnitNameMr.SelectedValue, "BranchID", BranchID))
        TxtPriceMr.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNoMr.Text, CmbUnitNameMr.SelectedValue, BranchID, 2)), 3)
    End Sub
    ''' <summary>
    ''' Material cost prices are refilled only while the form is editable.
    ''' </summary>
    Private Sub BtnAddCostPriceMr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCostPriceMr.Click
        If BtnSave.Enabled = True Then
            FillPriceMatrila()
        End If
    End Sub

    Private Sub TxtQtymr_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQtymr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddMt.Focus()
        End Select
    End Sub


#End Region
End Class
