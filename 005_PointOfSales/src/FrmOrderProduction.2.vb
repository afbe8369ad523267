' Runs part of a production order form: it loads the cost grid DGVINVOICEE from
' View_CostProduction, moves through records by changing the selected entry of LisNo and reloading
' through GetInvoiceShow, and switches the toolbar, grids and inputs between a browse mode and an
' edit mode. BtnSave.Enabled acts as the shared mode flag, and shortcuts, grid clicks and the cost
' grid's total step all check it. Totals are summed straight from grid rows, so the item grids
' must be filled before FillGridEx turns cost percentages into amounts. ADDTotal appends a
' separator row and a total row to TbR.
Imports System.Data.SqlClient
Partial Public Class FrmOrderProduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' T picks the query: "A" lists every cost with amounts computed from the current grid totals,
    ''' "S" lists only the costs saved in ExpensesProduction for this invoice code and branch, and
    ''' "N" uses the "A" columns filtered to CostNo=0. Any other value leaves Ad as it was, so the
    ''' previous adapter is refilled.
    ''' </summary>
    Private Sub FillGridEx(ByVal T As String)
        Dim No As String = ""
        Dim NameA As String = ""
        ' The comparison is case-sensitive and matches only these two culture strings. It sets
        ' which name columns are joined as "name | account" in CostName.
        If currentLanguage = "ar-Sa" Then
            No = "AccName"
            NameA = "CostName"
        ElseIf currentLanguage = "en-Us" Then
            No = "AccNameEng"
            NameA = "CostNameEng"
        End If
        ' TTT is the TotalDetailsR sum over DGVINVOICER rows that have an ItemIDR, and ZZZ is the
        ' Quantity sum over DGVINVOICE. Both are pasted into the SQL as text, so they reflect the
        ' grids at the moment of the call. For example, CostType 0 with CostPercent 5 and TTT 2000
        ' gives Round(5*2000*0.01,2) = 100, while any other CostType with CostPercent 1.5 and ZZZ
        ' 40 gives 60.
        Dim TTT As String = Me.SUMTotal("TotalDetailsR")
        Dim ZZZ As String = Me.SUMTotalN("Quantity")
        If T = "A" Then
            Ad = New SqlDataAdapter("Select CostNo," & NameA & " +' | '+ " & No & " as CostName,CostPercent" & _
                                                      ",Case When CostType=0 Then '(%)' else '(*)' End as Ty" & _
                                                      ",Case When CostType=0 then Round((CostPercent*" & TTT & ")*(0.01),2)" & _
                                                      " else Round((CostPercent*" & ZZZ & "),2) End as Amount,'' as Notes" & _
                                                      ",CostStats from View_CostProduction", SqlConstring)
        ElseIf T = "S" Then
            ' Each saved value comes from a subquery on the same invoice and branch. Percent and
            ' amount fall back to 0 through isnull, but Notes stays NULL when no row matches. Rows
            ' are ordered by saved percent, highest first.
            Ad = New SqlDataAdapter("Select CostNo," & NameA & " +' | '+ " & No & " as CostName" & _
                                      ", isnull((Select CostPerValue  from ExpensesProduction where ExpensesProduction.CostNo=View_CostProduction.CostNo and ExpensesProduction.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ),0) as CostPercent" & _
                                      ",Case When CostType=0 Then '(%)' else '(*)' End as Ty" & _
                                      ", isnull((Select CostAmount  from ExpensesProduction where ExpensesProduction.CostNo=View_CostProduction.CostNo and ExpensesProduction.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ),0) as Amount" & _
                                      ",(Select CostNotes from ExpensesProduction where ExpensesProduction.CostNo=View_CostProduction.CostNo and ExpensesProduction.InvoiceCode=@InvoiceCode  and BranchID=@BranchID ) as Notes" & _
                                      ",CostStats from View_CostProduction where CostNo in (Select CostNo from ExpensesProduction where BranchID=@BranchID and InvoiceCode=@InvoiceCode) Order by CostPercent DESC", SqlConstring)
            ' These parameters exist only in the "S" query; the other two branches have no
            ' placeholders.
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        ElseIf T = "N" Then
            Ad = New SqlDataAdapter("Select CostNo," & NameA & " +' | '+ " & No & " as CostName,CostPercent" & _
                                    ",Case When CostType=0 Then '(%)' else '(*)' End as Ty" & _
                                    ",Case When CostType=0 then Round((CostPercent*" & TTT & ")*(0.01),2)" & _
                                                      " else Round((CostPercent*" & ZZZ & "),2) End as Amount,'' as Notes" & _
                                    ",CostStats from View_CostProduction where CostNo=0 ", SqlConstring)
        End If
        ' The command builder derives insert, update and delete commands from this select, so a
        ' later update through Ad writes back to the same source.
        cmd = New SqlCommandBuilder(Ad)
        ' Fill appends to a table, so TbE is cleared first to stop rows from a previous load from
        ' piling up.
        TbE.Clear()
        Ad.Fill(TbE)
        DGVINVOICEE.DataSource = TbE

        ' Only in browse mode, and only after the grid is bound, is ADDTotalEx called. NEWRECORD
        ' calls this with Save enabled, so no total step runs for a new record.
        If BtnSave.Enabled = False Then Call ADDTotalEx()
    End Sub

    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        Call BTNPREVIETRECORD()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        Call BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        Call BTNLASTRECORD()
    End Sub

    ''' <summary>
    ''' The navigation helpers set the LisNo index and reload through GetInvoiceShow. They rely on
    ''' RecordCount disabling Previous and Next at the ends; on an empty list, BTNLASTRECORD sets
    ''' the index to -1.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        Call GetInvoiceShow()
    End Sub

    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        Call GetInvoiceShow()
    End Sub

    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        Call GetInvoiceShow()
    End Sub

    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        Call GetInvoiceShow()
    End Sub

    ''' <summary>
    ''' The label shows a 1-based position; for example, index 2 of 5 entries shows 3 and 5 between
    ''' the FromN and ToN texts. First and Previous are enabled only past the first entry, Next and
    ''' Last only before the last. With no entries the index is -1, so the label shows 0 of 0, all
    ''' four buttons are disabled and the inputs are cleared. Any exception is ignored.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim VACANT As Boolean = False
            Dim VACANT2 As Boolean = False
            Dim RECORDCOUNTEER As Integer = LisNo.Items.Count
            Dim RECORDINDEX As Integer = LisNo.SelectedIndex
            RECORDINDEX += 1
            RECORDSLABEL.Text = GetMsg("FromN") & RECORDINDEX.ToString & GetMsg("ToN") & RECORDCOUNTEER.ToString
            If LisNo.SelectedIndex > 0 Then VACANT = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then VACANT2 = True
            BtnFirst.Enabled = VACANT
            BtnPrevious.Enabled = VACANT
            BtnNext.Enabled = VACANT2
            BtnLast.Enabled = VACANT2
            If RECORDCOUNTEER = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        Call BTNFIRSTRECORD()
    End Sub

    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    ''' <summary>
    ''' Enables all four navigation buttons regardless of position; RecordCount is what narrows them
    ''' to the current entry.
    ''' </summary>
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub

    ''' <summary>
    ''' Despite its name, this handles TxtAmount, TxtPer and TxtQtymr. It lets digits (48–57), the
    ''' period (46) and backspace (8) through and swallows every other key by setting Handled. Only
    ''' typed keys are filtered, and more than one period is accepted.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmount.KeyPress, TxtPer.KeyPress, TxtQtymr.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Return
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Return
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Loads the unit's quantity for the chosen item, unit and branch from UnitsItems, then the
        ' unit's cost price rounded to 3 decimals.
        TxtQtyFill.Text = Val(GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))

        TxtPriceCost.Text = Math.Round(Val(PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 3)
    End Sub

    ''' <summary>
    ''' Acts only in edit mode. A click in the Delete column asks for confirmation with No as the
    ''' default, then removes the row and refills, clears and re-totals. Any other cell copies the
    ''' row into the inputs, and the order matters. The item is set and its Leave handler run before
    ''' the unit is chosen, and the warehouse is set before GetBatchNo fills the batch list the
    ''' batch is then picked from. The unit handler's price is replaced by the stored CostPrice
    ''' afterwards. Exceptions, such as a header click, are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Dim A As String
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    A = MessageBox.Show(GetMsg("DeleteN"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                    If A = vbYes Then
                        Clsmain.DeleteGridRow(DGVINVOICE, DeleteROW)
                        Call FillData()
                        DeleteROW = ""
                        Call ClearText()
                        CmbItemNo.Focus()
                        FillPriceMatrila()
                        Me.SUMTotal()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells("WarehouseID").Value
                    GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtPriceCost.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("CostPrice").Value.ToString), 3)
                    TxtQty.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Handling DataError at all stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub


    ''' <summary>
    ''' Each shortcut runs only when its button is enabled, so the keys follow the same mode as the
    ''' toolbar. A key that runs one is handled; any other goes on to the base, so the main
    ''' window's shortcuts work here too.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETERECORDmESSGE()
                Return True
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                Call NEWRECORD()
                Return True
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled Then
                Call BTNUNDORECORD()
                Return True
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                Call BTNFINDRECORD()
                Return True
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNEDITRECORD()
                Return True
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
                Return True
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
                Return True
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function


    ''' <summary>
    ''' Browse mode: only Save, Undo, the cost-price button and BtbJobOrderNo are off. Both item
    ''' grids fill their area with headers shown, and every TextBox and ComboBox is disabled.
    ''' SetThisFormPermissions runs after the general enabling so its settings are the last applied
    ''' to the buttons. The cost grid's Amount and Notes columns become read-only.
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
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        DGVINVOICER.Dock = DockStyle.Fill
        DGVINVOICER.ColumnHeadersVisible = True
        BtbJobOrderNo.Enabled = False
        BtnRepetInvoice.Enabled = True
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)
        Call SetThisFormPermissions()
        TxtTime.Enabled = False
        TxtPriceCost.Visible = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        DGVINVOICEE.Columns("Amount").ReadOnly = True
        DGVINVOICEE.Columns("Notes").ReadOnly = True
        DGVINVOICER.Columns("QuantityR").ReadOnly = True


        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        LblBatchNoR.Visible = False
        CmbBatchNoR.Visible = False
    End Sub


    ''' <summary>
    ''' Edit mode, the mirror of BTNENABLEDTRUE: Save and Undo are on, the other toolbar buttons and
    ''' navigation are off, and the grids dock to the bottom without headers. All inputs are
    ''' enabled, and then permission 742 decides whether the invoice number stays editable and 743
    ''' whether the date can be changed.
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
        BtnRepetInvoice.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        DGVINVOICER.Dock = DockStyle.Bottom
        DGVINVOICER.ColumnHeadersVisible = False
        BtbJobOrderNo.Enabled = True
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        If HasPermission(PermissionString, 742) = "False" Then
            TxtInvoiceNo.ReadOnly = True
        End If
        DTInvoice.Enabled = HasPermission(PermissionString, 743)
        TxtTime.Enabled = False
        TxtPriceCost.Visible = False
        DGVINVOICEE.Columns("Amount").ReadOnly = False
        DGVINVOICEE.Columns("Notes").ReadOnly = False

        ' A user with a fixed cost center ("0" means none) gets it selected and locked. The
        ' selection is set only while X is False, which NEWRECORD and NEWRECORD1 set before
        ' calling here.
        If CostCenterPosID <> "0" Then
            If X = False Then CmbCostCenter.SelectedValue = CInt(CostCenterPosID)
            CmbCostCenter.Enabled = False
        Else
            If X = False Then CmbCostCenter.SelectedValue = 0
        End If

        ' Inputs are cleared after being enabled, and the batch fields are hidden again at the end
        ' of this step.
        ClearText()
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        LblBatchNoR.Visible = False
        CmbBatchNoR.Visible = False
    End Sub


    ''' <summary>
    ''' Recurses into each child before testing it, so text boxes and combo boxes inside nested
    ''' panels and tabs are reached too. Buttons, grids and other controls are left as they are.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = False
        Next
    End Sub

    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = True
        Next
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call NEWRECORD()
    End Sub

    ''' <summary>
    ''' This differs from NEWRECORD: it does not call CLEARDATA or FillGridAdju, it sets the cost
    ''' center to the user's fixed one (0 when none), and it resets the main account to 0.
    ''' </summary>
    Private Sub NEWRECORD1()
        Try
            X = False
            TxtID.Text = MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 23, "BranchID", BranchID, "FinancialID", FinancialID)
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            TxtTime.Text = Format(Now, "HH:mm")
            TxtInvoiceNo.ReadOnly = False
            Call BtnEnableFalse()
            FillGridEx("N")
            CmbStats.SelectedValue = 0
            TabControl1.SelectedIndex = 0
            TxtInvoiceNo.Focus()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            TxtInvoiceNo.SelectAll()
            Call PostGaid(UserLoginID)
            CmbTypeInvoice.SelectedIndex = 0
            CmbCostCenter.SelectedValue = CInt(CostCenterPosID)
            CmbBranchName.SelectedValue = CInt(BranchID)
            CmbMainAcc.SelectedValue = 0
            TypeProduction()
        Catch ex As Exception
            ' On any failure the message is shown and the form falls back to browse mode on the
            ' last record.
            MessageBox.Show(ex.Message)
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End Try
    End Sub

    ''' <summary>
    ''' The form is cleared first, then new numbers are taken from AllInvoices: the next InvoiceCode
    ''' overall and the next InvoiceID for form value 23 within this branch and financial period.
    ''' FillGridEx("N") runs after BtnEnableFalse, so Save is already enabled and the cost grid gets
    ''' no total step.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()

            TxtID.Text = MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 23, "BranchID", BranchID, "FinancialID", FinancialID)

            FillGridAdju()

            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            TxtTime.Text = Format(Now, "HH:mm")
            TxtInvoiceNo.ReadOnly = False
            Call BtnEnableFalse()
            FillGridEx("N")
            CmbStats.SelectedValue = 0
            TabControl1.SelectedIndex = 0
            TxtInvoiceNo.Focus()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            TxtInvoiceNo.SelectAll()
            Call PostGaid(UserLoginID)
            CmbTypeInvoice.SelectedIndex = 0
            CmbBranchName.SelectedValue = CInt(BranchID)
            TypeProduction()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End Try
    End Sub

    ''' <summary>
    ''' Only the form's direct children are cleared; text boxes and combo boxes inside containers
    ''' keep their text. The count and quantity labels are reset to 0.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctrl As Control
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        LblCustomerBalance.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblReturnInNo.Text = 0
        LblQtyUnit.Text = ""

        NewCardNo = ""
        NewMobieCu = ""
        NewAddreCu = ""
        NewCusName = ""
    End Sub

    ''' <summary>
    ''' Counts the rows of DGVINVOICE and adds up Quantity using the label itself as the running
    ''' total. For example, rows of 2 and 3.5 show 5.5, rounded to 2 decimals. It then fills TxtNet
    ''' from the NetDetails sum and refreshes the unit grid.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        LbLItemQty.Text = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            LbLItemQty.Text = Val(row.Cells("Quantity").Value) + Val(LbLItemQty.Text)
        Next
        TxtNet.Text = GetDis(Math.Round(Val(SUMTotalN("NetDetails")), 2))
        LbLItemQty.Text = Math.Round(Val(LbLItemQty.Text), 2)
        Call FillGridUnit()
    End Sub


    ''' <summary>
    ''' Sums column T over DGVINVOICER, skipping rows whose ItemIDR is DBNull. ADDTotal never sets
    ''' ItemIDR on its separator and total rows, so if those rows appear in this grid they are not
    ''' counted again.
    ''' </summary>
    Public Function SUMTotal(ByVal T As String) As Object
        Dim sum As Object = 0
        For Each row As DataGridViewRow In DGVINVOICER.Rows
            If IsDBNull(row.Cells("ItemIDR").Value) Then
            Else
                sum = Val(row.Cells("" & T & "").Value) + Val(sum)
            End If
        Next
        Return sum
    End Function

    ''' <summary>
    ''' Adds up Amount over every row of the cost grid, with no row skipped.
    ''' </summary>
    Public Function SUMTotalE() As Object
        Dim sum As Object = 0
        For Each row As DataGridViewRow In DGVINVOICEE.Rows
            sum = Val(row.Cells("Amount").Value) + Val(sum)
        Next
        Return sum
    End Function


    ''' <summary>
    ''' Unlike SUMTotal(T), this skips only cells of the summed column that are DBNull, and it reads
    ''' DGVINVOICE.
    ''' </summary>
    Public Function SUMTotalN(ByVal T As String) As Object
        Dim sum As Object = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(row.Cells("" & T & "").Value) Then
            Else
                sum = Val(row.Cells("" & T & "").Value) + Val(sum)
            End If
        Next
        sum = sum
        Return sum
    End Function

    ''' <summary>
    ''' Same as SUMTotalN but over the cost grid DGVINVOICEE.
    ''' </summary>
    Public Function SUMTotalNE(ByVal T As String) As Object
        Dim sum As Object = 0
        For Each row As DataGridViewRow In DGVINVOICEE.Rows
            If IsDBNull(row.Cells("" & T & "").Value) Then
            Else
                sum = Val(row.Cells("" & T & "").Value) + Val(sum)
            End If
        Next
        sum = sum
        Return sum
    End Function

    ''' <summary>
    ''' The separator is added before the totals are computed. Quantity is rounded to 2 decimals and
    ''' the line total to 3. An exception stops the method silently, possibly after the separator
    ''' has already been added.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim row As DataRow = TbR.NewRow
            row("ItemName") = "================"
            row("Unit") = "====="
            TbR.Rows.Add(row)
            row = TbR.NewRow
            row("ItemName") = GetMsg("TotalN")
            row("QuantityR") = Math.Round(Val(SUMTotal("QuantityR")), 2)
            row("TotalDetailsR") = Math.Round(Val(SUMTotal("TotalDetailsR")), 3)
            TbR.Rows.Add(row)
        Catch ex As Exception
        End Try
    End Sub

End Class
