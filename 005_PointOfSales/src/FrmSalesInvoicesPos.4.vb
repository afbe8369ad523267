' Runs the point-of-sale invoice screen: key presses, grid clicks and the save button drive it. A
' new invoice clears the inputs, numbers the invoice and its order, and enables editing. Grid rows
' hold the per-line discount, tax and net. SUMTotal folds these rows into the total boxes after
' every change. Saving first checks the discount percentage against a limit that depends on the
' user's discount settings. Many steps share form-level state such as BranchID, FinancialID,
' DeleteROW and FYear.
Imports Classes

Partial Public Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtNet As System.Windows.Forms.TextBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents PanelItem As System.Windows.Forms.Panel
    Friend WithEvents PanelGroup As System.Windows.Forms.Panel
    Friend WithEvents BtnCloseInvoice As System.Windows.Forms.Button
    Friend WithEvents TxtTotals As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiscountAmount As System.Windows.Forms.TextBox
    Friend WithEvents TxtOrderNo As System.Windows.Forms.Label
    Friend WithEvents DTInvoice As System.Windows.Forms.Label
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents CmbUnitName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbItemName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbItemNo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPrice As System.Windows.Forms.TextBox
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents TxtQtyFill As System.Windows.Forms.Label
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Lets through only digits (codes 48 to 57), the decimal point (46) and backspace (8). Any
    ''' other key is marked handled and never reaches the box, so a second point can still be typed.
    ''' </summary>
    Private Sub TxtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then Return
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then Return
        e.Handled = True
    End Sub

    ''' <summary>
    ''' A committed unit choice refreshes the fill label, price and quantity for the item number and
    ''' unit now selected, within the current branch.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))

        ' The price is rounded to three decimals, the same precision used for the per-line amounts
        ' in GetDiscountAmount.
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
        TxtQty.Text = 1
    End Sub

    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            ' Deleting only works while the invoice is editable, that is, while Save is enabled.
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                ' Users without permission 346 must get through FrmDeleteItemCashier first. An
                ' empty DeleteDone after the dialog means the delete was not allowed, so nothing
                ' is removed. A non-empty value is reset so the next delete asks again.
                If e.ColumnIndex = Me.DGVINVOICE.Columns("Delete").Index AndAlso ClsPer.HasPermission(PermissionString, 346) = False Then
                    Dim view As New FrmDeleteItemCashier
                    view.ShowDialog()
                    If DeleteDone = "" Then
                        Exit Sub
                    Else
                        DeleteDone = ""
                    End If

                End If
                If e.ColumnIndex = Me.DGVINVOICE.Columns("Delete").Index Then
                    Dim ID As String
                    ' The ItemID is read before the line is deleted, while the row still exists.
                    ID = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    Clsmain.DeleteGridRow(DGVINVOICE, DeleteROW)

                    ' After the row goes, the totals are rebuilt in this order: related rows and
                    ' offer prices first, then the sums from the remaining rows, then the data
                    ' refill.
                    DeleteMulteRows(ID, "")
                    GetOfferPrice("D")

                    SUMTotal()
                    FillData()

                    DeleteROW = ""
                    ClearText()
                    CmbItemNo.Focus()
                    Exit Sub

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Having a DataError handler at all stops the grid's default error dialog, so bad cell values
    ''' pass silently.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Outside demo mode, more than 100 type-9 invoices in this branch sets FYear. Once FYear is
    ''' set, Save stays disabled, and this is checked again on each new record.
    ''' </summary>
    Sub ArchiveFiles()
        If Demo <> "1" Then
            If Val(Clsmain.MaxAccount("Select Count(*) from AllInvoices where FrmValue =9 and BranchID=" & BranchID & "")) > 100 Then
                FYear = True
            End If
        End If
        If FYear = True Then
            BtnSave.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Routes shortcuts before the focused control sees them: Ctrl+D discount, F12 drawer, F4
    ''' reprint, F2 new, F9 close invoice, F1 customer, F5 save, Esc exit. Actions tied to a button
    ''' run only while that button is enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = (Keys.D Or Keys.Control) Then
            BtnGetDiscountUser()
        End If
        If keyData = (Keys.F12) Then
            OpenCashDrower()
        End If
        If keyData = (Keys.F4) Then
            BTNPRINTLASTINVOICE()
        End If
        If keyData = (Keys.F2) Then
            If BtnNew.Enabled = True Then
                NEWRECORD()

            End If
        End If
        If keyData = (Keys.F9) Then
            If BtnCloseInvoice.Enabled = True Then
                UpdateCloseInvoiceOnly()
            End If
        End If
        If keyData = (Keys.F1) Then
            ShowCustomer()
        End If
        If keyData = (Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If

        End If
        If keyData = (Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If

        End If
    End Function
    ''' <summary>
    ''' Locks the invoice: disables Save and every text box and combo box on the form, however
    ''' deeply nested.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()

        BtnSave.Enabled = False
        EnableFalseTextBox(Me)


    End Sub
    ''' <summary>
    ''' Opens the invoice for editing. Without permission 413 both discount boxes stay disabled,
    ''' which also means a save allows up to 100 percent.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        EnableTrueTextBox(Me)
        If ClsPer.HasPermission(PermissionString, 413) = False Then
            TxtDiscountAmount.Enabled = False
            TxtDiscountPer.Enabled = False
        End If
        PanelGroup.Enabled = True
        PanelItem.Enabled = True
        BtnNew.Enabled = False
        DGVINVOICE.Enabled = True
        DataGridView2.Visible = False
        DGVINVOICE.Dock = DockStyle.Bottom

    End Sub
    ''' <summary>
    ''' Works depth-first, recursing into child containers before checking the control itself, so
    ''' controls inside panels are reached too.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = False
        Next ctrl


    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
        Next ctrl


    End Sub
    ''' <summary>
    ''' Steps run in this order on purpose. CLEARDATA empties fields before the new number and date
    ''' are written. ArchiveFiles runs after BtnEnableFalse so that it can disable Save again.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            FillGridAdju()
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 9, "BranchID", BranchID, "FinancialID", FinancialID)
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            TxtInvoiceNo.ReadOnly = False
            BtnEnableFalse()
            CmbItemNo.Focus()

            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            TxtInvoiceNo.SelectAll()
            PostGaid(UserLoginID)
            GetOrderNo()
            ArchiveFiles()
            ColorButton()
            PanelItem.Controls.Clear()

            ' Counts type-21 records in this branch and financial year whose date range covers
            ' today's invoice date.
            OfferItems = Clsmain.MaxAccount("Select count(*) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=21 and DateEnd>='" & DTInvoice.Text & "' and DateGr<='" & DTInvoice.Text & "'")
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Only text boxes and combo boxes placed directly on the form are blanked; those inside panels
    ''' are not. TxtDiscountPer is then set back to "0" so later Val calls read zero.
    ''' </summary>
    Private Sub CLEARDATA()

        Me.TxtID.Text = ""
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        NewCardNo = ""
        NewCusName = ""
        NewAddreCu = ""
        NewMobieCu = ""
        DeriveNo = "0"
        TxtDiscountPer.Text = "0"
        SalemanPosID = "0"
        AccFID = CashierPosID

    End Sub
    ''' <summary>
    ''' Resets the four totals, then adds up every grid row. Totals come from quantity times price,
    ''' while discount, tax and net come from the stored per-row values.
    ''' </summary>
    Private Sub SUMTotal()

        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"

        For Each ROW As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = (Val(ROW.Cells("Quantity").Value) * Val(ROW.Cells("Price").Value)) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(ROW.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(ROW.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(ROW.Cells("NetDetails").Value) + Val(TxtNet.Text)
        Next
        ' The discount percentage is taken from the raw sums, before any display formatting. For
        ' example, a discount of 15 on totals of 200 gives 7.5. Zero totals give 0 rather than a
        ' division by zero.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(TxtTotals.Text), 2)
        End If
        ' Totals, tax and net pass through Clsmain.GetDis for display, so code that reads
        ' TxtTotals back uses Clsmain.GetDisNo before Val.
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
        Display4Customer()


    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Sets the highest allowed discount percentage. If objDis(2) is 0, the limit is objDis(0) once
    ''' totals reach objDis(1), and otherwise 0. If not, DisUser is the limit. For example, objDis
    ''' of (10, 500, 0) with totals of 600 allows 10 percent, so a 12 percent discount is refused.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            If DGVINVOICE.Rows.Count > 0 Then
                Dim DIS As String = ""
                If TxtDiscountAmount.Enabled = True Then
                    If objDis(2) = 0 Then
                        If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                            DIS = Val(objDis(0))
                        Else
                            DIS = 0
                        End If


                    Else
                        DIS = Val(DisUser)
                    End If
                Else
                    DIS = 100
                End If
                If Val(TxtDiscountPer.Text) > CInt(DIS) Then
                    MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & " = % " & DIS & " ", Clsmain.GetMsg("HeaderRepN"))
                Else
                    SaveRecord()
                End If
            End If
        End If
    End Sub

    Private Sub GetDiscountAmount()
        Try
            Dim DisPer As String = "0"
            Dim DisAmount As String = "0"
            If BtnSave.Enabled = True Then
                ' A discount larger than the invoice total is refused and both discount boxes are
                ' reset to zero before it is spread over the rows.
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            ' Spreads the invoice discount over the rows by each row's share of the total, then
            ' works out tax on the discounted amount. For example, a row of 50 out of 200 with a
            ' discount of 20 gets 5. At 15 percent tax that is (50-5)*15*0.01 = 6.75, so the net
            ' is 51.75.
            For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                ROW.Cells("DiscountDetails").Value = Math.Round(((Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text))) * Val(ROW.Cells("TotalDetails").Value)), 3)
                ROW.Cells("TaxDetails").Value = Math.Round(((Val(ROW.Cells("TotalDetails").Value) - Val(ROW.Cells("DiscountDetails").Value)) * Val(ROW.Cells("TaxPerItem").Value)) * 0.01, 3)
                ROW.Cells("NetDetails").Value = Math.Round((Val(ROW.Cells("TotalDetails").Value) - Val(ROW.Cells("DiscountDetails").Value)) + Val(ROW.Cells("TaxDetails").Value), 3)
            Next
            SUMTotal()

        Catch ex As Exception
        Finally

        End Try


    End Sub
    ''' <summary>
    ''' The order number counts the type-9 invoices since the last closing time, plus one. TimeClose
    ''' is compared as an "HH:mm" string, which orders correctly because both sides are zero-padded.
    ''' After closing time only today's later invoices count. Before it, the window runs from
    ''' yesterday at TimeClose to today at TimeClose.
    ''' </summary>
    Public Function GetOrderNo()
        Dim dat As Date
        Dim Date1 As String = ""
        Dim Date2 As String = ""
        dat = DateAdd("D", -1, Date.Now)
        Date1 = dat.ToString("yyyy/MM/dd")

        Date2 = Format(Now, "yyyy/MM/dd")
        Dim maxOrderNo
        If Format(Now, "HH:mm") > TimeClose Then
            maxOrderNo = Val(Clsmain.MaxAccount("SELECT count(*) from AllInvoices WHERE  BranchID=" & BranchID & "  and FinancialID=" & FinancialID & " and DateGr='" & Format(Now, "yyyy/MM/dd") & "' AND TimeIN>'" & TimeClose & "' and FrmValue=9")) + 1
        Else
            maxOrderNo = Val(Clsmain.MaxAccount("SELECT count(*) from AllInvoices WHERE  BranchID=" & BranchID & "  and FinancialID=" & FinancialID & " and DateGr +' '+ TimeIN  BETWEEN '" & Date1 & " " & TimeClose & "' AND '" & Date2 & " " & TimeClose & "' and FrmValue=9")) + 1

        End If
        TxtOrderNo.Text = maxOrderNo
        Return maxOrderNo
    End Function

End Class
