' Turns typed item numbers, item names, unit barcodes and scale barcodes on the point-of-sale
' invoice form into filled item, unit, warehouse, quantity and price fields, and can add the line
' at once. It also spreads an invoice discount percentage across the grid rows, runs an on-screen
' digit keypad, opens the cash drawer by printing a report, and pages the item panel. Item entry
' starts in the Leave handlers, which may pass to GetItemWeight or the unit-barcode helpers, and
' ends in BtnAddItem when BarCodeAdd is "True". The barcode segment positions, language, branch,
' warehouse and tax flags are read here but set elsewhere.
Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices

Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits a scale barcode into fields and fills the entry controls from them. The price/weight
    ''' segment becomes the quantity, and the price comes from PricsItems. On any exception,
    ''' including a too-short segment in Substring or a bad CInt, the item fields are cleared and
    ''' the error sound plays.
    ''' </summary>
    Sub GetItemWeight(ByVal BarCode As String)
        Try
            Dim BarCodeValue As String = ""
            WeightValue = 0
            Dim I As Integer = 0
            ' A dot goes after each character whose 1-based position equals a configured segment
            ' end. Example: PosCode=6, Weight=11, barcode "2123450012349" gives "212345.00123.49".
            ' Because this is an ElseIf chain, two settings with the same position add only one
            ' dot.
            For I = 1 To BarCode.Length
                BarCodeValue &= BarCode(I - 1)
                If I = Val(POSFlag) And Val(POSFlag) > 0 Then
                    BarCodeValue &= "."
                ElseIf I = Val(PosCode) And Val(PosCode) > 0 Then
                    BarCodeValue &= "."
                ElseIf I = Val(TotalPriceCategory) And Val(TotalPriceCategory) > 0 Then
                    BarCodeValue &= "."
                ElseIf I = Val(Weight) And Val(Weight) > 0 Then
                    BarCodeValue &= "."
                ElseIf I = Val(CheckDigit) And Val(CheckDigit) > 0 Then
                    BarCodeValue &= "."
                End If
            Next
            ' After the split, Values(0) becomes PosCodeValue and Values(1) becomes
            ' TotalPriceCategoryValue. Values(2) and Values(3) fill the weight and check-digit
            ' values only when those segments exist. With the example above, Values is
            ' {"212345","00123","49"}.
            TotalPriceCategoryValue = 0
            Dim Separator As Char() = {"."c}
            Dim Values() As String = BarCodeValue.Split(Separator)
            If Values.Length > 0 Then
                PosCodeValue = Values(0)
            End If
            If Values.Length > 1 Then
                TotalPriceCategoryValue = Values(1)
            End If
            If Values.Length > 2 Then
                WeightValue = Values(2)
            End If
            If Values.Length > 3 Then
                CheckDigitValue = Values(3)
            End If
            ' The first segment is used as the item number and looked up by ItemID in the name
            ' column for the current language. An empty result means no such item.
            CmbItemNo.Text = PosCodeValue

            Dim ItemName As String = ""

            If currentLanguage = "ar-Sa" Then
                ItemName = GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)

            ElseIf currentLanguage = "en-Us" Then
                ItemName = GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If

            ' For an unknown item, the entry is cleared and focus returns to the item number box
            ' so the cashier can rescan.
            If ItemName = "" Then
                PlayBackgroundSoundFile()
                CmbItemNo.Text = ""
                CmbItemName.Text = ""
                CmbItemNo.Focus()
            Else
                CmbItemName.Text = ItemName
                ' AmountVan is stored as a percentage. Later steps multiply it by 0.01 to get the
                ' tax rate.
                TxtTaxPerItem.Text = Val(GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text))
                If (currentLanguage = "ar-Sa") Then

                    FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                ElseIf currentLanguage = "en-Us" Then
                    FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' The fixed point-of-sale warehouse is selected only when WarehousePosID is not
                ' "0". Otherwise the first warehouse filled into the combo stays selected.
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                End If
                TxtQtyFill.Text = Val(GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
                Dim TotalPrice As String = ""

                ' Price-embedded layout: the first three characters are whole units and the rest
                ' are decimals. Example: "01250" becomes "012" + "." + "50", which is 12.5. The
                ' quantity is then total divided by unit price.
                If Val(TotalPriceCategory) > 0 Then
                    TotalPrice = TotalPriceCategoryValue.Substring(0, 3)
                    TotalPrice = TotalPrice + "." + TotalPriceCategoryValue.Substring(3, TotalPrice.Length - 1)
                    TotalPriceCategoryValue = TotalPrice
                    WeightValue = "0"

                    ' With WeightTax "True", the unit price is grossed up by the item tax.
                    ' Example: price 5 at 15% gives 5.75, so a total of 12.5 gives a quantity of
                    ' 2.174.
                    Dim ResultPrice
                    If WeightTax = "True" Then

                        ResultPrice = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
                        ResultPrice = Math.Round(Val(ResultPrice) + Val(ResultPrice) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                    Else
                        ResultPrice = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)

                    End If

                    ' A zero price skips the division, so WeightValue stays "0" and the quantity
                    ' falls back to 1.
                    If ResultPrice > 0 Then
                        WeightValue = (TotalPriceCategoryValue / ResultPrice)

                    End If
                    If Val(WeightValue) > 0 Then
                        TxtQty.Text = Math.Round(Val(WeightValue), 3)

                    Else
                        TxtQty.Text = "1"

                    End If

                    ' With tax included, the barcode total is the net line amount. Tax is taken
                    ' out as net − net/(1+rate), and the pre-tax unit price is recomputed.
                    ' Example: 12.5 − 12.5/1.15 = 1.630, and (12.5 + 0 − 1.630)/2.174 ≈ 5.
                    If WeightTax = "True" Then
                        TxtNetItems.Text = TotalPriceCategoryValue
                        If Val(TxtQty.Text) > 0 Then
                            Dim TaxCalc As String = Math.Round(Val(TxtNetItems.Text) - Val(TxtNetItems.Text) / (Val(TxtTaxPerItem.Text) * 0.01 + 1), 3)
                            TxtPrice.Text = Math.Round((Val(TxtNetItems.Text) + Val(TxtDiscountItems.Text) - Val(TaxCalc)) / Val(TxtQty.Text), 3)

                        Else
                            TxtPrice.Text = 0

                        End If
                    Else

                        TxtPrice.Text = ResultPrice

                    End If
                ElseIf Val(Weight) > 0 Then
                    ' Weight-embedded layout: the first two characters are whole units and the
                    ' next three are decimals. Example: "00123" becomes "00.123", a quantity of
                    ' 0.123 at the listed unit price. A non-positive value falls back to a
                    ' quantity of 1.
                    TotalPrice = TotalPriceCategoryValue.Substring(0, 2)
                    TotalPrice = TotalPrice + "." + TotalPriceCategoryValue.Substring(2, TotalPrice.Length + 1)

                    TotalPriceCategoryValue = TotalPrice
                    WeightValue = "0"

                    Dim ResultPrice = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
                    If Val(TotalPriceCategoryValue) > 0 Then
                        TxtQty.Text = Math.Round(Val(TotalPriceCategoryValue), 3)

                    Else
                        TxtQty.Text = "1"

                    End If
                    TxtPrice.Text = ResultPrice
                End If
                ' When auto-add is on, the line is added and the item number box is cleared and
                ' focused, ready for the next scan.
                If BarCodeAdd = "True" Then
                    BtnAddItem()
                    CmbItemNo.Focus()
                    CmbItemNo.Text = ""
                End If

            End If
        Catch ex As Exception
            ' Any failure above gets the same reset as an unknown item, so a half-filled line is
            ' not left behind.
            PlayBackgroundSoundFile()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            CmbItemNo.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Resolution order: a known item number first, then a unit barcode via GetUnitBarcode, then
    ''' GetBarcodeUnitItems("1"), and last a scale barcode. All exceptions are swallowed silently.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try

            If CmbItemNo.Text.Trim <> "" Then
                Dim ItemName As String = ""

                If currentLanguage = "ar-Sa" Then
                    ItemName = GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)

                ElseIf currentLanguage = "en-Us" Then
                    ItemName = GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If

                If ItemName = "" Then
                    ' Both barcode paths rerun the unit-selection handler so the remaining fields
                    ' follow the unit those helpers chose.
                    If GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    ElseIf GetBarcodeUnitItems("1") Then
                        CmbUnitName_SelectionChangeCommitted(sender, e)

                    Else
                        ' Exit Sub skips the auto-add below, because GetItemWeight already handles
                        ' BarCodeAdd itself.
                        GetItemWeight(CmbItemNo.Text)
                        Exit Sub

                    End If
                Else
                    CmbItemName.Text = ItemName
                    TxtTaxPerItem.Text = Val(GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text))
                    If (currentLanguage = "ar-Sa") Then

                        FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    ElseIf currentLanguage = "en-Us" Then
                        FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' When a point-of-sale warehouse is configured, the combo is locked to it so
                    ' lines cannot be drawn from another warehouse.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                    End If
                    ' Quantity is reset to 1 before the unit handler runs for a manually keyed
                    ' item number.
                    TxtQty.Text = 1
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If
                ' Reached for a known item and for both unit-barcode paths, so each of them can be
                ' added automatically.
                If BarCodeAdd = "True" Then
                    BtnAddItem()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reverse lookup from the typed name to ItemID in the language's name column. Unlike the item
    ''' number path, the warehouse is always locked to WarehousePosID and there is no auto-add.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim ItemID As String = ""

                If currentLanguage = "ar-Sa" Then
                    ItemID = GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemID = GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If ItemID = "" Then
                    PlayBackgroundSoundFile()
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemName.Focus()

                Else

                    CmbItemNo.Text = ItemID
                    TxtTaxPerItem.Text = Val(GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text))

                    If (currentLanguage = "ar-Sa") Then

                        FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    ElseIf currentLanguage = "en-Us" Then
                        FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' CInt of WarehousePosID runs here without the "0" check used elsewhere. Any
                    ' exception ends in the empty Catch.
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                    TxtQty.Text = 1
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If
            End If


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each keypad button appends its own caption to TxtQtyNo and returns focus to it, so keyboard
    ''' typing can continue. CC empties the box.
    ''' </summary>
    Private Sub C9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C9.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C9.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub C8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C8.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C8.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub C7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C7.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C7.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub C6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C6.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C6.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub C5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C5.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C5.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub C4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C4.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C4.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub C3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C3.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C3.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub C2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C2.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub C1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C1.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub C0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C0.Click
        TxtQtyNo.Text = TxtQtyNo.Text & C0.Text
        TxtQtyNo.Focus()
    End Sub

    Private Sub CC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CC.Click
        TxtQtyNo.Text = ""
        TxtQtyNo.Focus()
    End Sub

    Private Sub CmbUnitName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Opens the note dialog pre-filled with the current row's note. ItemsNotes is read after the
    ''' dialog closes.
    ''' </summary>
    Private Sub BtnAddNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DGVINVOICE.Rows.Count > 0 Then
            Dim FrmNotesItems As New FrmNotesItem
            FrmNotesItems.TxtNotes.Text = DGVINVOICE.CurrentRow.Cells("NotesItem").Value
            FrmNotesItems.ShowDialog()
            ' A non-empty note is stored on the row and appended after " # " to the item name,
            ' which always comes from the ItemName column. An empty note leaves the row unchanged.
            If ItemsNotes <> "" Then
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = ItemsNotes
                DGVINVOICE.CurrentRow.Cells("CmbItemNameD").Value = GetEnter4("Items", "ItemName", "ItemID", DGVINVOICE.CurrentRow.Cells("ItemID").Value) & " # " & ItemsNotes

            End If
            ' ItemsNotes is reset so the next dialog does not reuse this note.
            ItemsNotes = ""
        End If
    End Sub

    Private Sub TxtDiscountPer_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscountPer.Leave

        GetDiscountPer()
    End Sub
    ''' <summary>
    ''' Computes the invoice discount from the percentage and spreads it over the rows in proportion
    ''' to each row's total. Each row's tax and net are then recomputed, and SUMTotal refreshes the
    ''' footer.
    ''' </summary>
    Sub GetDiscountPer()
        Try

            ' Discount = total × percent × 0.01. Example: a total of 200 at 10% gives 20.
            Me.TxtDiscountAmount.Text = Math.Round(Val(GetDisNo(TxtTotals.Text)) * Val(Me.TxtDiscountPer.Text) * 0.01, 3)
            If BtnSave.Enabled = True Then
                ' The over-total check runs only while saving is enabled. An oversized discount is
                ' rejected and both fields are set back to 0.
                If Val(Me.TxtDiscountAmount.Text) > Val(GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(GetMsg("MaxDiscN"), GetMsg("HeaderRepN"))
                    Me.TxtDiscountAmount.Text = 0
                    Me.TxtDiscountPer.Text = 0
                End If
            End If

            For Each Rows As DataGridViewRow In DGVINVOICE.Rows


                ' Row share = discount / invoice total × row total. Example: 20/200 × 50 = 5. Tax
                ' is then applied to the discounted amount: (50 − 5) × 15% = 6.75, so net is
                ' 51.75.
                Rows.Cells("DiscountDetails").Value = Math.Round(Val(Me.TxtDiscountAmount.Text) / Val(GetDisNo(TxtTotals.Text)) * Val(Rows.Cells("TotalDetails").Value), 3)
                Rows.Cells("TaxDetails").Value = Math.Round((Val(Rows.Cells("TotalDetails").Value) - Val(Rows.Cells("DiscountDetails").Value)) * Val(Rows.Cells("TaxPerItem").Value) * 0.01, 3)
                Rows.Cells("NetDetails").Value = Math.Round(Val(Rows.Cells("TotalDetails").Value) - Val(Rows.Cells("DiscountDetails").Value) + Val(Rows.Cells("TaxDetails").Value), 3)
            Next
            SUMTotal()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        BtnGetDiscountUser()
    End Sub

    ''' <summary>
    ''' Runs only while the percentage box is disabled. The cashier discount dialog supplies DisPer,
    ''' which is then applied through GetDiscountPer.
    ''' </summary>
    Sub BtnGetDiscountUser()
        If Not TxtDiscountPer.Enabled = True Then
            Dim FrmDisCashier As New FrmDiscountCashier
            FrmDisCashier.TypeIn = 0
            FrmDisCashier.ShowDialog()

            Me.TxtDiscountPer.Text = FrmDisCashier.DisPer
            GetDiscountPer()

        End If
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub BtnAddItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItems.Click
        BtnAddItem()

    End Sub

    Private Sub BtnOpenCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenCash.Click
        OpenCashDrower()
    End Sub
    ''' <summary>
    ''' The drawer opens by printing OpenCashDrower.rpt to the printer named under the registry key
    ''' "printcashier". Nothing happens when that name is empty, and print errors are ignored.
    ''' </summary>
    Function OpenCashDrower()
        Try
            If GetRegValue(GetApplicationName(), "printcashier") <> "" Then
                Dim ReportName As String = Application.StartupPath & "\OpenCashDrower.rpt"
                Report.Load(ReportName)
                Report.PrintOptions.PrinterName = GetRegValue(GetApplicationName(), "printcashier")
                ' Prints one copy, collated, from page 0 to page 0.
                Report.PrintToPrinter(1, True, 0, 0)
            End If

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Each direction keeps its own counter, moved by 570 pixels per click. The panel limits the
    ''' position to its scroll range, and the panel text shows the Y value read back.
    ''' </summary>
    Private Sub BtnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RWG += 570
        PanelGroup.AutoScrollPosition = New Point(0, RWG)
        PanelGroup.Text = PanelGroup.AutoScrollPosition.Y.ToString()
    End Sub

    Private Sub BtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RUG -= 570
        PanelGroup.AutoScrollPosition = New Point(0, RUG)
        PanelGroup.Text = PanelGroup.AutoScrollPosition.Y.ToString()
    End Sub

    ''' <summary>
    ''' Same paging as the group panel, applied to the item panel with its own pair of counters.
    ''' </summary>
    Private Sub BtnIDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIDown.Click
        RWI += 570
        PanelItem.AutoScrollPosition = New Point(0, RWI)
        PanelItem.Text = PanelItem.AutoScrollPosition.Y.ToString()
    End Sub

    Private Sub BtnIUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIUp.Click
        RUI -= 570
        PanelItem.AutoScrollPosition = New Point(0, RUI)
        PanelItem.Text = PanelItem.AutoScrollPosition.Y.ToString()
    End Sub
End Class
