' Drives the sales-return form's customer display and its grid of invoice lines. Three display
' routines each open a serial port on PortNo using the shared Speed, ParitySelected, DataSelected
' and StopSelected settings. Each one sends byte 12, waits half a second, writes text and then
' closes the port. Only the welcome routine turns the stored setting names into those values, so
' the other two reuse whatever it last set. FillGridAdju loads the rows for PosNo, SUMTotal
' rebuilds the footer totals from them and updates the display, and GetDiscountAmount spreads a
' header discount over the rows before summing again.
Imports System.Data.SqlClient
Imports System.Math
Imports Accounting.ClsMain
Imports Accounting.ClsMain.Temp
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports BasicData.GlobalRoutines
Imports BasicData.CResSystem
Imports BasicData.ClsPer
Imports BasicData.ClsFinal
Imports BasicData.ClsMain
Imports System.IO.Ports
Imports System.Threading

Partial Public Class FrmSalesInvoicesReturnPos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing when PortNo is empty. Each setting string is compared exactly after trimming. A
    ''' string with no match leaves the matching shared field at its previous value. Any exception,
    ''' such as a port that cannot be opened, is swallowed after the port is disposed, so the sale
    ''' goes on without the display.
    ''' </summary>
    Private Sub Display4CustomerWelcome()
        Dim byData() As Byte
        Dim Port As SerialPort

        Try


            If PortNo <> "" Then

                Dim paritys As String
                paritys = ParityNo.Trim
                If paritys = "rdoOdd" Then
                    ParitySelected = System.IO.Ports.Parity.Odd
                ElseIf (paritys = "rdoEven") Then
                    ParitySelected = System.IO.Ports.Parity.Even
                ElseIf (paritys = "rdoNonePartiy") Then
                    ParitySelected = System.IO.Ports.Parity.None
                ElseIf (paritys = "rdoMark") Then
                    ParitySelected = System.IO.Ports.Parity.Mark
                ElseIf (paritys = "rdoSpace") Then
                    ParitySelected = System.IO.Ports.Parity.Space
                End If

                Dim dataBits As String
                dataBits = DataBit.Trim
                If dataBits = "rdo4" Then
                    DataSelected = 4
                ElseIf (dataBits = "rdo5") Then
                    DataSelected = 5
                ElseIf (dataBits = "rdo6") Then
                    DataSelected = 6
                ElseIf (dataBits = "rdo7") Then
                    DataSelected = 7
                ElseIf (dataBits = "rdo8") Then
                    DataSelected = 8
                End If

                Dim stopBits As String
                stopBits = StopBit.Trim
                If stopBits = "rdo1" Then
                    StopSelected = 1
                ElseIf (stopBits = "rd1Point5") Then
                    ' In the System.IO.Ports StopBits enumeration, 3 is OnePointFive, and 1 and 2
                    ' are One and Two.
                    StopSelected = 3
                ElseIf (stopBits = "rdo2") Then
                    StopSelected = 2
                End If

                Port = New System.IO.Ports.SerialPort()
                Port.PortName = PortNo
                Port.BaudRate = Speed
                Port.Parity = ParitySelected
                Port.DataBits = DataSelected
                Port.StopBits = StopSelected


                Port.Open()

                ReDim byData(0)
                byData(0) = 12

                Port.Write(byData, 0, 1)

                ' The single byte goes out first, and the 500 ms pause comes before any text is
                ' written. All three display routines start with this same sequence.
                Thread.Sleep(500)
                Port.WriteLine(MSGWelcome)
                Port.Close()
                Port.Dispose()
                Port = Nothing


            End If
        Catch ex As Exception
            If Port IsNot Nothing Then Port.Dispose()


        End Try

    End Sub

    ''' <summary>
    ''' Shows the value of TxtNetItems and the invoice net on the display. It does not parse the
    ''' port settings itself, so it depends on Display4CustomerWelcome having stored them. SUMTotal
    ''' calls it after every recalculation.
    ''' </summary>
    Private Sub Display4Customer()
        Dim byData() As Byte
        Dim Port As SerialPort

        Try

            If PortNo <> "" Then

                Port = New System.IO.Ports.SerialPort()
                Port.PortName = PortNo
                Port.BaudRate = Speed
                Port.Parity = ParitySelected
                Port.DataBits = DataSelected
                Port.StopBits = StopSelected


                Port.Open()

                Dim Valu As Double


                ReDim byData(0)
                byData(0) = 12

                Port.Write(byData, 0, 1)

                Thread.Sleep(500)

                ' Val reads only the leading numeric part of the text, so "12.5x" gives 12.5 and
                ' empty text gives 0, which is then sent as "0".
                Valu = Val(TxtNetItems.Text)
                Port.WriteLine(Valu.ToString)
                Port.WriteLine("Total =" & TxtNet.Text)
                Port.Close()
                Port.Dispose()
                Port = Nothing


            End If
        Catch ex As Exception
            If Port IsNot Nothing Then Port.Dispose()


        End Try

    End Sub
    ' for Tptal
    Private Sub Display4CustomerTotal()
        Dim byData() As Byte
        Dim Port As SerialPort

        Try

            If PortNo <> "" Then


                Port = New System.IO.Ports.SerialPort()
                Port.PortName = PortNo
                Port.BaudRate = Speed
                Port.Parity = ParitySelected
                Port.DataBits = DataSelected
                Port.StopBits = StopSelected


                Port.Open()


                ReDim byData(0)
                byData(0) = 12

                Port.Write(byData, 0, 1)
                Thread.Sleep(500)


                ' Write adds no line ending, so the label and TxtNet appear on one line, which
                ' WriteLine then ends.
                Port.Write("Total =")
                Port.WriteLine(TxtNet.Text)
                Port.Close()
                Port.Dispose()
                Port = Nothing


            End If
        Catch ex As Exception
            If Port IsNot Nothing Then Port.Dispose()


        End Try

    End Sub
    ''' <summary>
    ''' Only detail rows whose ProductItem is '0' are loaded. The item name column in the subquery
    ''' is chosen by currentLanguage. A null PosNo is passed as an empty string.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim NameSal As String = ""
        If currentLanguage = "ar-Sa" Then
            NameSal = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            NameSal = "ItemNameEng"
        End If

        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,(select " & NameSal & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) as CmbItemNameD,UnitID,WarehouseID,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,NotesItem,TaxPerItem,OfferItem,ProductItem,ItemSpID,EmployeeID,BatchNo,SpecialNo as SNo,SpeciaQty as QuantityS,SpeciaPrice as PriceS,SpeciaState as St from AllInvoicesDetails where InvoiceCode =@PosNo and ProductItem='0'", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@PosNo", If(PosNo, ""))
        ' The command builder derives insert, update and delete commands from this select, so the
        ' adapter can write TbD's changes back to AllInvoicesDetails.
        cmd = New SqlCommandBuilder(Ad)
        ' TbD is cleared first so that Fill does not append to the rows left from the previous
        ' invoice.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
        FillData()
    End Sub
    ''' <summary>
    ''' Lets through digits (codes 48–57), the decimal point (46) and backspace (8). Any other key
    ''' is marked handled and dropped, for both the price and quantity boxes.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPrice.KeyPress, TxtQty.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        e.Handled = True
        Exit Sub
    End Sub
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' The fill quantity for the item and unit in this branch is refreshed on every unit
        ' choice, whether or not a return number is set.
        TxtQtyFill.Text = Val(GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        If TxtReturnNo.Text = "" Then
            ' Prices are rounded to three decimals, so 12.34567 becomes 12.346.
            TxtPrice.Text = Math.Round((Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0))), 3)
            TxtQty.Text = 1
            TxtDiscountItems.Text = 0
        Else
            ' With a return number, GetPriceReturn supplies the price (code PR), the discount
            ' percentage (DR) and the tax rate (V). The quantity defaults to TxtQtyNo, or to 1
            ' when that is zero.
            TxtPrice.Text = Math.Round((Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtReturnNo.Text, FinancialID, "9", "PR"))), 3)
            TxtQty.Text = If(Val(TxtQtyNo.Text) = 0, 1, Val(TxtQtyNo.Text))
            ' TxtQty (the keypad's quantity, which the callers then give the line) and TxtPrice
            ' are set before this line because the discount uses them. The "DR" value is a
            ' percentage, so 10 × (1 × 25.5) × 0.01 = 2.55.
            TxtDiscountItems.Text = Math.Round((Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtReturnNo.Text, FinancialID, "9", "DR")) * ((Val(TxtQty.Text) * Val(TxtPrice.Text)) * Val(0.01))), 3)
            TxtTaxPerItem.Text = Math.Round((Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtReturnNo.Text, FinancialID, "9", "V"))), 3)
        End If

    End Sub
    ''' <summary>
    ''' Acts only while BtnSave is enabled, so no row can be removed once editing is switched off,
    ''' for example by ArchiveFiles. Any exception is swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                ' DeleteROW holds the clicked row index as text, is handed to DeleteGridRow, and
                ' is cleared after the deletion.
                DeleteROW = e.RowIndex.ToString
                ' Without permission 346, the authorisation dialog must set DeleteDone, or the
                ' click is ignored. This check runs only for a click on the Delete column.
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index AndAlso ClsPer.HasPermission(PermissionString, 346) = False Then
                    Dim frm As New FrmDeleteItemCashier
                    frm.ShowDialog()
                    If DeleteDone = "" Then
                        Exit Sub
                    End If
                    DeleteDone = ""

                End If

                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim ItemID, ExtID As String
                    ' The item ID must be read before the row is deleted, because the row no longer exists
                    ' afterwards.
                    ItemID = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    ExtID = ""
                    Clsmain.DeleteGridRow(DGVINVOICE, DeleteROW)
                    DeleteMulteRows(ItemID, ExtID)
                    ' After the row and its related rows are removed, SUMTotal recalculates the
                    ' totals and refreshes the display before FillData runs.
                    SUMTotal()
                    FillData()

                    DeleteROW = ""
                    ClearText()
                    CmbItemNo.Focus()

                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Because this handler exists, the grid does not show its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Public Sub ArchiveFiles()

        ' Called at the end of NEWRECORD, after BtnEnableFalse has enabled saving, so for a past
        ' financial year it turns saving off again.
        If FYear = True Then BtnSave.Enabled = False ' أرشيف البيانات لا يمكن التعديل على السنوات السابقة

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = 115 Then ' F4

            BTNPRINTED()

        ElseIf keyData = 116 Then ' F5

            ' F5 saves only while BtnSave is enabled, and Esc closes the form only while BtnExit
            ' is enabled.
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If

        ElseIf keyData = 27 Then ' Esc
            If BtnExit.Enabled = True Then
                Me.Close()
            End If

        End If
    End Function
    ''' <summary>
    ''' Disables BtnSave and, through EnableFalseTextBox, every TextBox and ComboBox on the form, at
    ''' any depth.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSave.Enabled = False
        EnableFalseTextBox(Me)
    End Sub
    ''' <summary>
    ''' Enables BtnSave and all text and combo boxes. Without permission 285 it then disables the
    ''' item panels and the item and unit selectors again. The permission check must come after
    ''' EnableTrueTextBox, because that call would otherwise re-enable those boxes.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True

        EnableTrueTextBox(Me)

        If ClsPer.HasPermission(PermissionString, 285) = False Then
            PanelGroup.Enabled = False
            PanelItem.Enabled = False
            CmbItemNo.Enabled = False
            CmbItemName.Enabled = False
            CmbUnitName.Enabled = False

        Else
            PanelGroup.Enabled = True
            PanelItem.Enabled = True

        End If

        DGVINVOICE.Enabled = True
        DataGridView2.Visible = False
    End Sub
    ''' <summary>
    ''' Recurses before checking the control itself, so text and combo boxes inside panels and group
    ''' boxes are reached too. Other control types keep their state.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf (ctrl) Is ComboBox Then CType(ctrl, ComboBox).Enabled = False
        Next
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf (ctrl) Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
        Next
    End Sub
    ''' <summary>
    ''' Resets the form for a new return. CLEARDATA runs first, so FillGridAdju reloads the grid for
    ''' an empty invoice code instead of the previous one. The next number comes from MaxRecord8 for
    ''' FrmValue 10 within the current branch and financial year. Errors are shown in a message box.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False

            CLEARDATA()
            TxtID.Text = ""
            FillGridAdju()
            TxtInvoiceNo.Text = MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 10, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            BtnEnableFalse()
            CmbItemNo.Focus()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            TxtInvoiceNo.SelectAll()
            PostGaid(UserLoginID)
            ArchiveFiles()
            ColorButton()
            PanelItem.Controls.Clear()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    Private Sub CLEARDATA()

        ' Only the form's direct children are cleared, unlike the recursive enable routines, so
        ' boxes inside panels keep their text.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then

                ctrl.Text = ""
            End If

        Next

        NewCardNo = ""
        NewCusName = ""
        NewAddreCu = ""
        NewMobieCu = ""
        ' The shared customer, order and salesman fields are reset too, with DeriveNo and
        ' SalemanPosID set to "0" instead of empty.
        DeriveNo = "0"
        PosNo = ""

        SalemanPosID = "0"
        TxtOrderNo.Text = ""
        TyOrder = 0

    End Sub


    ''' <summary>
    ''' Rebuilds the footer from the grid rows. The total is quantity times price for each row,
    ''' while discount, tax and net add up the stored row values. Example: rows 2 × 10 and 1 × 5
    ''' with discounts adding up to 2.5 give a total of 25 and a discount percentage of 2.5 × 100 /
    ''' 25 = 10.
    ''' </summary>
    Private Sub SUMTotal()

        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = Val(Row.Cells("Quantity").Value) * Val(Row.Cells("Price").Value) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(Row.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(Row.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(Row.Cells("NetDetails").Value) + Val(TxtNet.Text)
        Next
        ' A zero total gives a percentage of 0 instead of a division by zero.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(TxtTotals.Text), 2)
        End If

        ' The percentage is taken before GetDis formats these totals. The other routines here read
        ' TxtTotals back through GetDisNo.
        TxtTotals.Text = GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = GetDis(Math.Round(Val(TxtNet.Text), 2))
        Display4Customer()

    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click


        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Runs SaveRecord only when Validations passes and the grid has at least one row. Otherwise
    ''' nothing happens.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then SaveRecord()


        End If

    End Sub
    ''' <summary>
    ''' Uses the same zero guard and formula as SUMTotal, but it reads the formatted TxtTotals
    ''' through GetDisNo.
    ''' </summary>
    Public Sub DiscountPetsent()
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = "0"

        Else
            TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(GetDisNo(TxtTotals.Text)), 2)
        End If
    End Sub

    ''' <summary>
    ''' Spreads the header discount over the rows in proportion to each row's TotalDetails, then
    ''' recomputes each row's tax and net and sums again. Example: a discount of 10 on a total of
    ''' 200 gives a row of 50 a discount of 10 / 200 × 50 = 2.5. At 15% tax, the tax is (50 − 2.5) ×
    ''' 15 × 0.01 = 7.125, and the net is 50 − 2.5 + 7.125 = 54.625. Exceptions are swallowed.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            Dim Sum As String = "0"
            Dim Vat As String = "0"
            If BtnSave.Enabled = True Then
                ' A discount larger than the total is rejected and both the amount and the
                ' percentage are set to 0, but this check runs only while saving is enabled.
                If Val(TxtDiscountAmount.Text) > Val(GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(GetMsg("MaxDiscN"), GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If

            End If
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                row.Cells("DiscountDetails").Value = Math.Round((Val(TxtDiscountAmount.Text) / Val(GetDisNo(TxtTotals.Text)) * Val(row.Cells("TotalDetails").Value)), 3)
                row.Cells("TaxDetails").Value = Math.Round((Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value)) * Val(row.Cells("TaxPerItem").Value) * 0.01, 3)
                row.Cells("NetDetails").Value = Math.Round(Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value) + Val(row.Cells("TaxDetails").Value), 3)
            Next
            SUMTotal()
        Catch ex As Exception


        End Try

    End Sub
End Class
