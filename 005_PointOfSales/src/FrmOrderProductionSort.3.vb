' Handles the cost grid, record navigation, switching between view and edit modes, and running
' totals for a production-order form built on three grids: products (DGVINVOICE), materials
' (DGVINVOICER) and costs (DGVINVOICEE). FillGridEx fills the cost grid in one of two ways: it
' estimates costs from the product and material totals, or it loads the amounts stored for the
' current invoice. Navigation moves LisNo's selection and then calls GetInvoiceShow, and
' RecordCount sets the navigation buttons from that selection. BtnEnableFalse and BTNENABLEDTRUE
' switch between editing and browsing, and the keyboard shortcuts depend on the same button
' Enabled states. The summing helpers read cells through Val, so blank or non-numeric cells count
' as zero.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    Private Sub FillGridEx(ByVal T As String)
        Dim ColumnNameAr As String = ""
        Dim ColumnNameEn As String = ""

        ' Only "ar-Sa" and "en-Us" set the column names. The displayed CostName is built as
        ' ColumnNameEn + ' | ' + ColumnNameAr, so for ar-Sa it reads CostName | AccName.
        Select Case currentLanguage
            Case "ar-Sa"
                ColumnNameAr = "AccName"
                ColumnNameEn = "CostName"
            Case "en-Us"
                ColumnNameAr = "AccNameEng"
                ColumnNameEn = "CostNameEng"
        End Select
        ' TotalTax is the sum of TotalDetailsR over the material rows, and Qty is the sum of
        ' Quantity over the product rows. Both are put into the SQL text as literal numbers.
        Dim TotalTax As String = SUMTotalM("TotalDetailsR")
        Dim Qty As String = SUMTotalP("Quantity")
        If T = "N" Then
            ' Estimate mode. Percentage costs (CostType 0) are CostPercent × material total ×
            ' 0.01, and other costs are CostPercent × product quantity, both rounded to 2 places.
            ' Example: percent 5 on a material total of 2000 gives 100.00, and a per-unit value of
            ' 3 with Qty 40 gives 120.00. Notes start empty.
            Ad = New SqlClient.SqlDataAdapter("Select CostNo," & ColumnNameEn & "  +' | '+ " & ColumnNameAr & " as CostName,CostPercent,Case When CostType=0 Then '(%)' else '(*)' End as Ty,Case When CostType=0 then Round((CostPercent*" & TotalTax & ")*(0.01),2) else Round((CostPercent*" & Qty & "),2) End as Amount,'' as Notes from View_CostProduction", SqlConstring)
        ElseIf T = "S" Then
            ' Saved mode. Only costs that have an ExpensesProduction row for this invoice code and
            ' branch are returned. Each one shows its stored percent, amount and notes, and a
            ' missing percent or amount becomes 0.
            Ad = New SqlClient.SqlDataAdapter("Select CostNo," & ColumnNameEn & "  +' | '+ " & ColumnNameAr & " as CostName,isnull((Select CostPerValue  from ExpensesProduction where ExpensesProduction.CostNo=View_CostProduction.CostNo and ExpensesProduction.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ),0) as CostPercent,Case When CostType=0 Then '(%)' else '(*)' End as Ty, isnull((Select CostAmount  from ExpensesProduction where ExpensesProduction.CostNo=View_CostProduction.CostNo and ExpensesProduction.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ),0) as Amount,(Select CostNotes from ExpensesProduction where ExpensesProduction.CostNo=View_CostProduction.CostNo and ExpensesProduction.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ) as Notes from View_CostProduction where CostNo in (Select CostNo from ExpensesProduction where BranchID=@BranchID and InvoiceCode=@InvoiceCode)", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        End If
        ' The command builder is created from the adapter's select command and is kept in the
        ' shared cmd field.
        cmd = New SqlCommandBuilder(Ad)
        ' TbE is cleared before Fill so that repeated calls replace the cost rows instead of
        ' adding to them.
        TbE.Clear()
        Ad.Fill(TbE)
        DGVINVOICEE.DataSource = TbE

        ' ADDTotalEx runs only in browse mode (Save disabled). In edit mode, for example when
        ' NEWRECORD calls this, it is skipped.
        If BtnSave.Enabled = False Then
            ADDTotalEx()
        End If
    End Sub


    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    ''' <summary>
    ''' The four navigation routines only change LisNo's selection and reload through
    ''' GetInvoiceShow. They depend on RecordCount disabling the buttons at the ends of the list.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub

    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()

        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()


        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Shows a 1-based position, so index 2 of 5 items shows 3 and 5 around the FromN/ToN messages.
    ''' First and Previous are enabled only above index 0, and Next and Last only below the last
    ''' index. With an empty list all four are disabled and the form is cleared. Exceptions are
    ''' swallowed.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim FirstCount As Boolean = False
            Dim LastCount As Boolean = False
            Dim cu As Integer
            Dim Tot As Integer
            Tot = LisNo.Items.Count
            cu = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = GetMsg("FromN") + cu.ToString + GetMsg("ToN") + Tot.ToString
            If LisNo.SelectedIndex > 0 Then
                FirstCount = True
            End If
            If LisNo.SelectedIndex < (LisNo.Items.Count - 1) Then
                LastCount = True
            End If
            BtnFirst.Enabled = FirstCount
            BtnPrevious.Enabled = FirstCount
            BtnNext.Enabled = LastCount
            BtnLast.Enabled = LastCount
            If Tot = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub

    Private Sub BTNCONTRALFALSE()

        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub

    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' Lets through digits (48–57), the decimal point (46) and backspace (8). Every other key is
    ''' marked as handled, so it never reaches TxtPrice or TxtBounQty.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPrice.KeyPress, TxtBounQty.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If

    End Sub


    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Looks up the unit's fill quantity in UnitsItems by item, unit and branch. Val turns a
        ' missing or non-numeric result into 0.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", ModPointOfSales.BranchID))

        ' The sale price and the cost price come from the same PricsItems call with the same
        ' arguments, rounded to 3 places.
        TxtPrice.Text = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 2)), 3)

        TxtPriceCost.Text = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 2)), 3)
    End Sub
    ''' <summary>
    ''' Works only in edit mode. A click in the Delete column asks for confirmation. Any other
    ''' column loads the row into the editing controls.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Dim Result As String
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Result = MessageBox.Show(GetMsg("DeleteN"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    ' 6 is DialogResult.Yes. After the row is removed, the data, the material
                    ' pricing (FillPriceMatrila) and the totals are recomputed so the grids stay
                    ' consistent.
                    If Result = 6 Then
                        Clsmain.DeleteGridRow(DGVINVOICE, DeleteROW)
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                        FillPriceMatrila()
                        SUMTotal()
                    End If
                Else
                    ' The order matters. The item is set first so CmbItemNo_Leave can prepare the
                    ' dependent controls. The unit handler then fills the quantity and prices, and
                    ' the batch list is loaded before a batch is selected. Last, the row's own
                    ' prices overwrite the ones the unit handler looked up.
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells("WarehouseID").Value
                    GetBatchNo(CmbItemNo.Text, ModPointOfSales.BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString), 2)
                    TxtBounQty.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 3)
                    TxtPriceCost.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("CostPrice").Value.ToString), 3)
                    TxtQty.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Shortcuts: F8 delete, F2 new, F6 undo, F7 find, F3 edit, F4 print, F5 save, Esc close. Each
    ''' acts only when its button is enabled and returns True to consume the key. Otherwise the key
    ''' goes to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then DELETERECORDmESSGE() : Return True Else

        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then NEWRECORD() : Return True Else
            End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then BTNUNDORECORD() : Return True Else
            End If

        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then BTNFINDRECORD() : Return True Else
            End If

        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then BTNEDITRECORD() : Return True Else

            End If


        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then BTNPRINTED() : Return True Else

            End If


        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then BTNSAVEANDUPDATERECORD() : Return True Else

            End If


        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then Close() : Return True Else

            End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Browse mode: Save and Undo are off and the other commands are on. The item grid fills the
    ''' form with headers shown, and all text boxes and combo boxes are disabled.
    ''' SetThisFormPermissions runs after the general enable/disable, so permission restrictions are
    ''' applied last.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnPrintDe.Enabled = True
        BtnAddCostPrice.Enabled = False
        BtnEditPrice.Enabled = True
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        TxtTime.Enabled = False
        TxtPriceCost.Visible = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        DGVINVOICEE.Columns("Amount").ReadOnly = True
        DGVINVOICEE.Columns("Notes").ReadOnly = True
        DGVINVOICER.Columns("QuantityR").ReadOnly = True
        DGVINVOICER.Columns("CmbWarehouse").ReadOnly = True
        DGVINVOICER.Columns("PriceR").ReadOnly = True
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ' The Enabled = True set above is overridden here: price editing stays enabled only when
        ' CmbUpdatePrice is at index 0.
        If CmbUpdatePrice.SelectedIndex = 0 Then
            BtnEditPrice.Enabled = True
        Else
            BtnEditPrice.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the same index-0 rule whenever the price-update choice changes.
    ''' </summary>
    Private Sub CmbUpdatePrice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUpdatePrice.SelectedIndexChanged
        If CmbUpdatePrice.SelectedIndex = 0 Then
            BtnEditPrice.Enabled = True
        Else
            BtnEditPrice.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Edit mode, the reverse of BTNENABLEDTRUE. All text boxes and combo boxes are enabled first,
    ''' and then specific ones are locked again according to permissions.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False

        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnPrintDe.Enabled = False

        BtnAddCostPrice.Enabled = True
        BtnEditPrice.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        ' Permission 739 is compared with the string "False" to lock the invoice number.
        ' Permission 740's result is assigned straight to the date picker's Enabled.
        If ClsPer.HasPermission(ModPointOfSales.PermissionString, 739) = "False" Then
            TxtInvoiceNo.ReadOnly = True
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(ModPointOfSales.PermissionString, 740)
        TxtTime.Enabled = False
        TxtPriceCost.Visible = False
        DGVINVOICEE.Columns("Amount").ReadOnly = False
        DGVINVOICEE.Columns("Notes").ReadOnly = False
        DGVINVOICER.Columns("QuantityR").ReadOnly = False
        DGVINVOICER.Columns("CmbWarehouse").ReadOnly = False
        DGVINVOICER.Columns("PriceR").ReadOnly = False
        ' If a POS cost center is configured, the combo is locked and, while X is False, set to
        ' that center. Otherwise, while X is False, it is reset to 0.
        If CostCenterPosID <> "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CInt(ModPointOfSales.CostCenterPosID)
            End If
            CmbCostCenter.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If

        End If
        ClearText()
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub


    ''' <summary>
    ''' Recurses into each child before testing it, so controls inside panels and tabs are reached.
    ''' Only TextBox and ComboBox controls are changed.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)

            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = False

            End If

            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same recursive walk as EnableFalseTextBox, but it enables the controls.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
                EnableTrueTextBox(ctl)

                If TypeOf ctl Is TextBox Then
                    CType(ctl, TextBox).Enabled = True

                End If

                If TypeOf ctl Is ComboBox Then
                    CType(ctl, ComboBox).Enabled = True
                End If
            Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    ''' <summary>
    ''' X is set to False before BtnEnableFalse so the cost-center default is applied.
    ''' FillGridEx("N") runs after edit mode is on, so ADDTotalEx is not called for a new record.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()

            ' TxtID comes from MaxRecord2 over AllInvoices.InvoiceCode. The visible invoice number
            ' comes from MaxRecord8, filtered by FrmValue 28, the branch and the financial period.
            TxtID.Text = MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 28, "BranchID", BranchID, "FinancialID", FinancialID)

            FillGridAdju()
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            TxtTime.Text = Format(Now, "HH:mm")
            TxtInvoiceNo.ReadOnly = False
            BtnEnableFalse()
            FillGridEx("N")
            TabControl1.SelectedIndex = 0
            TxtInvoiceNo.Focus()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            TxtInvoiceNo.SelectAll()

            PostGaid(UserLoginID)
            PerPrice()
            CmbUpdatePrice.SelectedIndex = 0

        Catch ex As Exception
            ' On any failure the error is shown, the form goes back to browse mode and it moves to
            ' the last record.
            MessageBox.Show(ex.Message)
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the enable routines, this loop does not recurse. Only text boxes and combo boxes
    ''' placed directly on the form are blanked, and those inside containers keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctrl As Control
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        LblProviderBalance.Text = 0
        LblID.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblReturnInNo.Text = 0

        ' Clears the module-level new-customer fields that other forms share.
        ModPointOfSales.NewCardNo = ""
        ModPointOfSales.NewMobieCu = ""
        ModPointOfSales.NewAddreCu = ""
        ModPointOfSales.NewCusName = ""


    End Sub


    ''' <summary>
    ''' Totals column TF over the material rows that belong to product ItemNoR, skipping rows whose
    ''' ItemIDR is DBNull. Example: two rows for the product with 10 and 15.5 give 25.5.
    ''' </summary>
    Public Function SUMTotalPrice(ByVal ItemNoR As String, ByVal TF As String)
        Dim SufR As DataGridViewRow
        Dim Suf1R As Object = 0
        For Each SufR In DGVINVOICER.Rows
            If Not IsDBNull(SufR.Cells("ItemIDR").Value) Then
                If ItemNoR = SufR.Cells("ProductItemR").Value Then
                    Suf1R = Val(SufR.Cells("" & TF & "").Value) + Val(Suf1R)
                End If
            End If
        Next
        Return Suf1R
    End Function

    ''' <summary>
    ''' Returns Quantity + QuantityBouns of the first product row for item i and stops there, so
    ''' later rows for the same item are ignored. Returns 0 if there is no match or an error occurs.
    ''' </summary>
    Public Function SumQtyP(ByVal i As String) As String
        Dim SumQty As String
        Try

            SumQty = 0

            Dim rw As DataGridViewRow

            For Each rw In DGVINVOICE.Rows

                If rw.Cells("ItemID").Value = i Then
                    SumQty = Val(rw.Cells("Quantity").Value) + Val(rw.Cells("QuantityBouns").Value)
                    Exit For
                Else

                End If
            Next
        Catch ex As Exception
        End Try

        Return SumQty
    End Function
    ''' <summary>
    ''' Adds up QuantityR over every material row for product i. Example: rows with 2, 4 and 1 give
    ''' 7. If an exception occurs, the total accumulated so far is returned.
    ''' </summary>
    Public Function SumQtyM(ByVal i As String) As String
        Dim SumQtyR As String
        Try

            SumQtyR = 0

            Dim M As DataGridViewRow

            For Each M In DGVINVOICER.Rows

                If M.Cells("ProductItemR").Value = i Then
                    SumQtyR = Val(M.Cells("QuantityR").Value) + Val(SumQtyR)
                Else

                End If
            Next
        Catch ex As Exception
        End Try

        Return SumQtyR
    End Function
    ''' <summary>
    ''' Sums column T over all material rows whose ItemIDR is not DBNull. FillGridEx uses this for
    ''' the percentage-cost base.
    ''' </summary>
    Public Function SUMTotalM(ByVal T As String)
        Dim Sumtttf As Object = 0
        For Each row As DataGridViewRow In DGVINVOICER.Rows
            If Not IsDBNull(row.Cells("ItemIDR").Value) Then

                Sumtttf = Val(row.Cells("" & T & "").Value) + Val(Sumtttf)
            End If
        Next
        Return Sumtttf

    End Function
    ''' <summary>
    ''' Sums column T over the product rows, skipping only rows where that same cell is DBNull.
    ''' </summary>
    Public Function SUMTotalP(ByVal T As String)
        Dim Sumtt As Object = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not IsDBNull(row.Cells("" & T & "").Value) Then
                Sumtt = Val(row.Cells("" & T & "").Value) + Val(Sumtt)
            End If
        Next
        Return Sumtt
    End Function

    ''' <summary>
    ''' Sums column T over the cost rows but leaves out any row whose CostName equals the localized
    ''' TotalN label, so a totals row is not counted twice.
    ''' </summary>
    Public Function SUMTotalNE(ByVal T As String)
        Dim Sumtttf As Object = 0
        For Each row As DataGridViewRow In DGVINVOICEE.Rows
            If Not IsDBNull(row.Cells("" & T & "").Value) Then
                If row.Cells("CostName").Value <> GetMsg("TotalN") Then
                    Sumtttf = Val(row.Cells("" & T & "").Value) + Val(Sumtttf)
                End If
            End If
        Next
        Return Sumtttf

    End Function


End Class
