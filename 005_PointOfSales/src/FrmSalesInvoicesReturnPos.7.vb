' Resolves what the cashier types or scans on the sales-return POS form into an item line, and
' keeps the invoice discount and loyalty values in step with the grid. Leaving the item-number box
' looks the code up as an item ID first, then as a unit barcode, and finally hands it to
' GetItemWeight, which reads a scale-style barcode carrying a price or a weight. Every path fills
' the name, tax rate, unit and warehouse combos, quantity and price, and may then call BtnAddItem
' when the BarCodeAdd setting is "True". Barcode slicing is driven by shared position settings
' (POSFlag, PosCode, TotalPriceCategory, Weight, CheckDigit) and writes shared fields such as
' PosCodeValue and WeightValue. The file also holds the on-screen quantity keypad, panel scroll
' buttons, the proportional discount spread and the customer points formula.
Imports BasicData.ClsMain
Imports BasicData.clsRegular
Imports System.Data.SqlClient
Imports PointOfSales.ModPointOfSales
Imports Accounting.ClsAccountingMain
Imports System.Media
Imports System.Windows


Partial Public Class FrmSalesInvoicesReturnPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits a scanned barcode into item code, price-or-weight digits and check digit, then fills
    ''' the entry fields from it; any exception, such as a segment too short for the Substring calls
    ''' below, drops into the Catch, which beeps and clears the item boxes.
    ''' </summary>
    Sub GetItemWeight(ByVal BarCode As String)
        Try

            Dim M As Integer
            Dim _PosCode As String
            Dim X() As String
            Dim Key As Object
            Dim _ItemName As String

            _PosCode = ""
            WeightValue = 0
            M = 0

            ' Copies the barcode one character at a time and appends a "." after each position
            ' named by a setting greater than zero; the ElseIf chain adds at most one dot per
            ' position. Example: with cuts at 5 and 10, "123450012349" becomes "12345.00123.49".
            For M = 1 To BarCode.Length
                _PosCode = _PosCode & BarCode(M - 1)
                If M = Val(POSFlag) And Val(POSFlag) > 0 Then
                    _PosCode = _PosCode & "."
                ElseIf M = Val(PosCode) And Val(PosCode) > 0 Then
                    _PosCode = _PosCode & "."
                ElseIf M = Val(TotalPriceCategory) And Val(TotalPriceCategory) > 0 Then
                    _PosCode = _PosCode & "."
                ElseIf M = Val(Weight) And Val(Weight) > 0 Then
                    _PosCode = _PosCode & "."
                ElseIf M = Val(CheckDigit) And Val(CheckDigit) > 0 Then
                    _PosCode = _PosCode & "."
                Else
                End If
            Next
            TotalPriceCategoryValue = 0
            '+++++++++++++++++++++++++++++++++++++++++++++
            X = _PosCode.Split(".")

            If X.Length > 0 Then
                PosCodeValue = X(0)
            End If
            If X.Length > 1 Then
                TotalPriceCategoryValue = X(1)
            End If
            If X.Length > 2 Then
                WeightValue = X(2)
            End If
            If X.Length > 3 Then
                CheckDigitValue = X(3)
            End If
            '++++++++++++++++++++++++++++++++++++++++++++
            CmbItemNo.Text = PosCodeValue
            _ItemName = ""
            If currentLanguage = "ar-Sa" Then
                _ItemName = GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                _ItemName = GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If
            ' An empty name means the code is not an item ID, so the line is abandoned with a beep
            ' and focus returns to the item-number box.
            If _ItemName = "" Then
                PlayBackgroundSoundFile()
                CmbItemNo.Text = ""
                CmbItemName.Text = ""
                CmbItemNo.Focus()
                Exit Sub
            Else
                CmbItemName.Text = _ItemName
                ' AmountVan is used below as a percentage, multiplied by 0.01.
                TxtTaxPerItem.Text = Val(GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text))
                If currentLanguage = "ar-Sa" Then
                    FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If

                ' Reads the UnitsItems Qty for whichever unit CmbUnitName holds after the fill
                ' above, so it must stay after the combo is loaded.
                TxtQtyFill.Text = Val(GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))

                Dim _TotalPriceCategoryValue As String
                _TotalPriceCategoryValue = ""
                ' Price-embedded barcode: segment two becomes three integer digits and two
                ' decimals. The second Substring length is 3 - 1 = 2, so "01000" becomes "010.00",
                ' worth 10.
                If Val(TotalPriceCategory) > 0 Then
                    _TotalPriceCategoryValue = TotalPriceCategoryValue.Substring(0, 3)
                    _TotalPriceCategoryValue = _TotalPriceCategoryValue & "." & TotalPriceCategoryValue.Substring(3, _TotalPriceCategoryValue.Length - 1)
                    TotalPriceCategoryValue = _TotalPriceCategoryValue
                    WeightValue = "0"

                    ' When WeightTax is "True", the unit price is grossed up by the tax rate,
                    ' because the barcode price is taken to include tax. Example: base price 4 at
                    ' 25% gives Key = 4 + 4 × 25 × 0.01 = 5.
                    If WeightTax = "True" Then
                        Key = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
                        Key = Math.Round(Val(Key) + Val(Key) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                    Else
                        Key = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
                    End If

                    If Key > 0 Then
                        ' Quantity is derived as the barcode total divided by the unit price: 10 /
                        ' 5 = 2. With a zero price, WeightValue stays "0" and the quantity falls
                        ' back to 1.
                        WeightValue = (TotalPriceCategoryValue / Key)
                    End If
                    If Val(WeightValue) > 0 Then
                        TxtQty.Text = Math.Round(Val(WeightValue), 3)
                    Else
                        TxtQty.Text = "1"
                    End If
                    If WeightTax = "True" Then
                        TxtNetItems.Text = TotalPriceCategoryValue
                        If Val(TxtQty.Text) > 0 Then
                            Dim XPP As String
                            ' XPP is the tax contained in the gross total: 10 - 10 / 1.25 = 2. The
                            ' price then becomes (10 + discount 0 - 2) / 2 = 4, which recovers the
                            ' pre-tax unit price.
                            XPP = Math.Round(Val(TxtNetItems.Text) - (Val(TxtNetItems.Text) / (Val(TxtTaxPerItem.Text) * 0.01 + 1)), 3)
                            TxtPrice.Text = Math.Round((Val(TxtNetItems.Text) + Val(TxtDiscountItems.Text) - Val(XPP)) / Val(TxtQty.Text), 3)
                        Else
                            TxtPrice.Text = 0
                        End If

                    Else
                        TxtPrice.Text = Key
                    End If

                ElseIf Val(Weight) > 0 Then
                    _TotalPriceCategoryValue = TotalPriceCategoryValue.Substring(0, 2)
                    _TotalPriceCategoryValue = _TotalPriceCategoryValue & "." & TotalPriceCategoryValue.Substring(2, _TotalPriceCategoryValue.Length + 1)
                    TotalPriceCategoryValue = _TotalPriceCategoryValue
                    WeightValue = "0"


                    Key = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)

                    If Val(TotalPriceCategoryValue) > 0 Then
                        TxtQty.Text = Math.Round(Val(TotalPriceCategoryValue), 3)
                    Else
                        TxtQty.Text = "1"
                    End If
                    TxtPrice.Text = Key
                End If
                '++++++++++++++++++++++++++++++++++
                If BarCodeAdd = "True" Then
                    BtnAddItem()
                    CmbItemNo.Focus()
                    CmbItemNo.Text = ""

                End If
            End If

        Catch ex As Exception
            PlayBackgroundSoundFile()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            CmbItemNo.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Tries the typed text first as an item ID. If it is not one, it tries the unit-barcode
    ''' lookups in turn and then the scale-barcode parser. Errors are swallowed silently.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try

            If CmbItemNo.Text.Trim <> "" Then
                Dim _ItemName As String
                _ItemName = ""
                If currentLanguage = "ar-Sa" Then
                    _ItemName = GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    _ItemName = GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If _ItemName = "" Then
                    ' GetBarcodeUnitItems("1") is evaluated only when GetUnitBarcode does not
                    ' return 1.
                    If GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")

                        CmbUnitName_SelectionChangeCommitted(sender, e)

                    ElseIf GetBarcodeUnitItems("1") = True Then

                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        ' Exits early because GetItemWeight already performs its own BarCodeAdd
                        ' step; falling through would add the line a second time.
                        GetItemWeight(CmbItemNo.Text)
                        Exit Sub
                    End If

                Else
                    CmbItemName.Text = _ItemName
                    TxtTaxPerItem.Text = Val(GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text))
                    If currentLanguage = "ar-Sa" Then
                        FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' A configured POS warehouse other than "0" locks the warehouse combo to that
                    ' warehouse.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = 0
                        CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                    End If
                    ' A manually entered item defaults to quantity 1 before the unit handler runs.
                    TxtQty.Text = 1
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If

                If BarCodeAdd = "True" Then
                    BtnAddItem()
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reverse lookup from the typed name to the item ID. Unlike CmbItemNo_Leave, it always locks
    ''' the warehouse combo to WarehousePosID and never triggers BarCodeAdd.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim MNo As String
                MNo = ""
                If currentLanguage = "ar-Sa" Then
                    MNo = GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    MNo = GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If MNo = "" Then
                    PlayBackgroundSoundFile()
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemName.Focus()
                    Exit Sub
                Else
                    CmbItemNo.Text = MNo
                    TxtTaxPerItem.Text = Val(GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text))
                    If currentLanguage = "ar-Sa" Then
                        FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    CmbWarehoseName.Enabled = 0
                    CmbWarehoseName.SelectedValue = CInt(WarehousePosID)
                    TxtQty.Text = 1
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each keypad digit button appends its own caption to TxtQtyNo, so the digit comes from the
    ''' button text and not from the handler; CC below empties the box.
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

    Private Sub TxtDiscountPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountPer.Leave
        GetDiscountPer()
    End Sub

    ''' <summary>
    ''' Converts the discount percentage into an amount, caps it at the totals only while BtnSave is
    ''' enabled, and spreads it over the grid rows before SUMTotal recomputes the footer. Errors are
    ''' swallowed.
    ''' </summary>
    Sub GetDiscountPer()
        Try
            ' Example: totals 200 at 10% gives a discount amount of 20.
            TxtDiscountAmount.Text = Math.Round(Val(GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 3)
            If BtnSave.Enabled = True Then
                ' A discount larger than the totals shows a message and resets both the amount and
                ' the percentage to 0.
                If Val(TxtDiscountAmount.Text) > Val(GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(GetMsg("MaxDiscN"), GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            For Each a As DataGridViewRow In DGVINVOICE.Rows
                ' Each row gets a share proportional to its total. A 50 row gets 20 / 200 × 50 =
                ' 5. Its tax is then (50 - 5) × 15% = 6.75 and its net is 45 + 6.75 = 51.75.
                a.Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountAmount.Text) / Val(GetDisNo(TxtTotals.Text)) * Val(a.Cells("TotalDetails").Value), 3)
                a.Cells("TaxDetails").Value = Math.Round((Val(a.Cells("TotalDetails").Value) - Val(a.Cells("DiscountDetails").Value)) * Val(a.Cells("TaxPerItem").Value) * 0.01, 3)
                a.Cells("NetDetails").Value = Math.Round((Val(a.Cells("TotalDetails").Value) - Val(a.Cells("DiscountDetails").Value)) + Val(a.Cells("TaxDetails").Value), 3)
            Next
            SUMTotal()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' RWG grows by 570 per press and is applied as the panel's scroll offset. Down and up keep
        ' separate counters (RWG and RUG), so one button's presses do not move the other's
        ' starting point.
        RWG = RWG + 570
        PanelGroup.AutoScrollPosition = New Drawing.Point(0, RWG)
        PanelGroup.Text = PanelGroup.AutoScrollPosition.Y.ToString()
    End Sub

    Private Sub BtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RUG = RUG - 570
        PanelGroup.AutoScrollPosition = New Drawing.Point(0, RUG)
        PanelGroup.Text = PanelGroup.AutoScrollPosition.Y.ToString()
    End Sub

    Private Sub BtnIDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIDown.Click
        ' Same scheme for the item panel, using RWI for down and RUI for up.
        RWI = RWI + 570
        PanelItem.AutoScrollPosition = New Drawing.Point(0, RWI)
        PanelItem.Text = PanelItem.AutoScrollPosition.Y.ToString()
    End Sub

    Private Sub BtnIUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIUp.Click
        RUI = RUI - 570
        PanelItem.AutoScrollPosition = New Drawing.Point(0, RUI)
        PanelItem.Text = PanelItem.AutoScrollPosition.Y.ToString()
    End Sub


    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++Code Discount++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function GetPointCustomer(ByVal T As String)
        ' Returns 0 unless objDis(2) is 1 and the totals reach the threshold objDis(1). "Di"
        ' returns objDis(0) percent of net minus tax, and "Po" multiplies that by objDis(3).
        ' Example: net 115, tax 15, objDis(0) = 5 gives 5.00; with objDis(3) = 10 that becomes 50
        ' points. Any other T returns 0.
        Try
            GetPointCustomer = 0
            If objDis(2) = 1 And Val(GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                If T = "Di" Then
                    GetPointCustomer = Math.Round(((GetDisNo(TxtNet.Text) - GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0)) / 100), 2)
                ElseIf T = "Po" Then
                    GetPointCustomer = Math.Round(((GetDisNo(TxtNet.Text) - GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0)) / 100), 2)
                    GetPointCustomer = Math.Round(Val(GetPointCustomer) * Val(objDis(3)), 2)
                End If
            End If
        Catch ex As Exception

        End Try

    End Function

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub LblInfor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblInfor.Click

    End Sub

End Class
