' Manages the production-expense screen: it spreads the expense amounts in the expense grid over
' the work-order invoices in the invoice grid, saves the shares and adjusted invoice totals to SQL
' Server, and triggers posting for those invoices. The user moves through saved documents with the
' list LisNo and the navigation buttons, and RecordCount keeps those buttons within the list's
' bounds. BTNENABLEDTRUE and BtnEnableFalse switch the form between browse and edit mode, and
' ProcessCmdKey follows that mode. NEWRECORD and BTNEDITRECORD enter edit mode and set the shared
' flag X to False or True. Database writes use BranchID and FinancialID.
Imports Accounting.PointOfSales.LangModule

Imports System.Data.SqlClient
Imports Classes
Imports SpanapiWrapper
Imports System.Resources

Partial Public Class FrmProductionExpenses
    Inherits System.Windows.Forms.Form

    Sub UpdateRecordExpress()
        ' Both column totals are summed over every invoice row before the loop, so every invoice's
        ' share is measured against the same whole.
        Dim TotalInvoice As String = Math.Round(Val(SUMTotalNM("BonusPercentR")), 2)
        Dim NetTotalInvoice As String = Math.Round(Val(SUMTotalNM("TotalInvR")), 2)
        Dim TotalExp As String = "0"

        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        If con.State = ConnectionState.Closed Then con.Open()
        Dim com As New SqlCommand
        Dim i As Integer, R As Integer
        com.Connection = con
        com.CommandType = CommandType.Text

        ' Each statement commits as it runs, with no transaction. A failure ends the loop with a
        ' message and leaves the invoices already processed in their updated state.
        Try
            For i = 0 To DGVINVOICM.Rows.Count - 1
                '================================ Save Data=============================
                com.Parameters.Clear()
                ' Only cost lines whose CostProduction entry has CostStats=1 are removed and
                ' rewritten, so other expense lines on the invoice survive and still count in the
                ' sum taken after the inserts.
                com.CommandText = "Delete From ExpensesProduction where InvoiceCode=@InvoiceCode and BranchID=@BranchID and CostNo in (Select CostNo from CostProduction where CostStats=1)"
                com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Value = DGVINVOICM.Rows(i).Cells("InvoiceCodeR").Value
                com.Parameters.Add("@BranchID", SqlDbType.Int).Value = BranchID
                R = com.ExecuteNonQuery()
                com.Parameters.Clear()
                com.CommandText = "Insert Into ExpensesProduction " & "([CostNo],[CostPerValue],[CostAmount],[CostNotes],[InvoiceCode],[BranchID]) Values (@CostNo,@CostPerValue,@CostAmount,@CostNotes,@InvoiceCode,@BranchID)"
                ' The six parameters are declared once per invoice, and only their values change
                ' for each expense row. The code below refers to them by position, so this order
                ' must match the indexes used there.
                com.Parameters.Add("@CostNo", SqlDbType.Int).Direction = ParameterDirection.Input
                com.Parameters.Add("@CostPerValue", SqlDbType.Float).Direction = ParameterDirection.Input
                com.Parameters.Add("@CostAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                com.Parameters.Add("@CostNotes", SqlDbType.NText).Direction = ParameterDirection.Input
                com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                com.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                For Each row As System.Windows.Forms.DataGridViewRow In DGVINVOICEE.Rows()
                    If Not row.IsNewRow Then
                        ' Expense rows with an empty or zero amount are skipped, so they write no
                        ' line.
                        If Val(row.Cells("CostAmount").Value.ToString) > 0 Then

                            com.Parameters(0).Value = row.Cells("CostNo").Value.ToString
                            com.Parameters(1).Value = 0
                            If CmbTypeInvoice.SelectedIndex = 1 Then
                                ' Splits by bonus share. For example, an expense of 300, a
                                ' BonusPercentR total of 150 and this invoice's 50 give 300 / 150
                                ' * 50 = 100. If the total is zero, the Double division does not
                                ' throw and gives a non-finite value instead.
                                com.Parameters(2).Value = Math.Round(Val(Val(row.Cells("CostAmount").Value) / Val(TotalInvoice) * Val(DGVINVOICM.Rows(i).Cells("BonusPercentR").Value)), 2)
                            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                                ' Splits the same way by invoice value: an expense of 300, a
                                ' TotalInvR total of 600 and this invoice's 200 give 100.
                                com.Parameters(2).Value = Math.Round(Val(Val(row.Cells("CostAmount").Value) / Val(NetTotalInvoice) * Val(DGVINVOICM.Rows(i).Cells("TotalInvR").Value)), 2)
                            End If
                            com.Parameters(3).Value = row.Cells("Notes").Value.ToString
                            com.Parameters(4).Value = DGVINVOICM.Rows(i).Cells("InvoiceCodeR").Value
                            com.Parameters(5).Value = BranchID
                            R = com.ExecuteNonQuery()
                        End If
                    End If
                Next

                com.Parameters.Clear()
                ' Sums every expense line now stored for the invoice, both the lines just inserted
                ' and the ones the delete kept. The values are joined into the SQL text here
                ' rather than passed as parameters.
                TotalExp = Clsmain.MaxAccount("Select Sum(CostAmount) from ExpensesProduction where BranchID=" & BranchID & " and InvoiceCode=" & DGVINVOICM.Rows(i).Cells("InvoiceCodeR").Value & "")
                com.CommandText = "Update  AllInvoices  set" & " DiscountInv=@DiscountInv,NetInv=@NetInv" & " where InvoiceCode=@InvoiceCode and BranchID=@BranchID and FinancialID=@FinancialID"
                com.Parameters.Add("@DiscountInv", SqlDbType.Float).Value = Math.Round(Val(TotalExp), 2)
                ' The expenses are added to the invoice total, so an invoice of 200 with 100 of
                ' expenses gets a NetInv of 300.
                com.Parameters.Add("@NetInv", SqlDbType.Float).Value = Math.Round(Val(TotalExp) + Val(DGVINVOICM.Rows(i).Cells("TotalInvR").Value), 2)
                com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Value = DGVINVOICM.Rows(i).Cells("InvoiceCodeR").Value
                com.Parameters.Add("@BranchID", SqlDbType.Int).Value = BranchID
                com.Parameters.Add("@FinancialID", SqlDbType.Int).Value = FinancialID
                R = com.ExecuteNonQuery()
                ' A transfer log entry is written only when the UPDATE found the invoice row in
                ' this branch and financial period.
                If R > 0 Then
                    Clsmain.SaveAllTransfer("تعديل أمر عمل", 92, 1, DGVINVOICM.Rows(i).Cells("InvoiceIDR").Value, BranchID)
                End If

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        com.Dispose()
        con.Close()
    End Sub
    Sub PostUpdate()
        ' When the PostType setting is on, every invoice row is re-validated for posting.
        ' Otherwise only invoices that already have a movement entry of type 23 are re-validated.
        If Clsmain.GetEnter2("SettingSystem", "PostType") = True Then
            For Each ROWS As DataGridViewRow In DGVINVOICM.Rows
                If Not ROWS.IsNewRow Then
                    Clsmain.ValdationPostDoc(23, ROWS.Cells("InvoiceCodeR").Value, Math.Round(Val(ROWS.Cells("TotalInvR").Value), 2))
                End If
            Next
        Else
            For Each ROWS As DataGridViewRow In DGVINVOICM.Rows

                If Not ROWS.IsNewRow Then
                    ' The lookup matches on the invoice ID column, but posting is called with the
                    ' invoice code and the rounded TotalInvR.
                    If Not Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", ROWS.Cells("InvoiceIDR").Value, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 23).ToString = "" Then
                        Clsmain.ValdationPostDoc(23, ROWS.Cells("InvoiceCodeR").Value, Math.Round(Val(ROWS.Cells("TotalInvR").Value), 2))
                    End If
                End If

            Next
        End If
    End Sub
    Sub UpdateRecordItems()
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        If con.State = ConnectionState.Closed Then con.Open()
        Dim com As New SqlCommand
        Dim i As Integer
        com.Connection = con
        com.CommandType = CommandType.Text

        Try
            ' Writes the discount and net amounts shown in the detail grid back to each detail row
            ' by its ID. Each statement commits alone, so an error stops the loop and keeps the
            ' rows already updated.
            For i = 0 To DGVINVOICEC.Rows.Count - 1

                com.Parameters.Clear()
                com.CommandText = "Update  AllInvoicesDetails  set" & " DiscountDetails=@DiscountDetails, NetDetails=@NetDetails" & " where ID=@ID"
                com.Parameters.Add("@DiscountDetails", SqlDbType.Float).Value = Val(DGVINVOICEC.Rows(i).Cells("DiscountDetails").Value)
                com.Parameters.Add("@NetDetails", SqlDbType.Float).Value = Val(DGVINVOICEC.Rows(i).Cells("NetDetails").Value)
                com.Parameters.Add("@ID", SqlDbType.Int).Value = DGVINVOICEC.Rows(i).Cells("ID").Value
                com.ExecuteNonQuery()
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        com.Dispose()
        con.Close()
    End Sub

    Private Sub BtnPrevious_Click(sender As Object, e As EventArgs) Handles BtnPrevious.Click

        BTNPREVIETRECORD()

    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click

        BTNNEXTRECORD()

    End Sub

    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click

        BTNLASTRECORD()

    End Sub


    Private Sub BTNFIRSTRECORD()
        ' These helpers only change the selection in LisNo and then load that document.
        ' RecordCount disables the buttons at the ends of the list, which keeps the index moves in
        ' range.
        LisNo.SelectedIndex() = 0
        GetInvoiceShow()
    End Sub

    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex() = LisNo.SelectedIndex() - 1
        GetInvoiceShow()

    End Sub

    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex() = (LisNo.SelectedIndex + 1)
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex() = (LisNo.Items.Count - 1)
        GetInvoiceShow()
    End Sub

    Private Sub RecordCount()
        Try
            Dim FIRSTREC As Boolean = False
            Dim LASTREC As Boolean = False
            Dim NumberROW As Int32
            Dim IndexROW As Int32
            NumberROW = LisNo.Items.Count()
            ' The selected index is zero-based, so it is shifted by one for display. With 5 items
            ' and the first selected, the label shows 1 and 5, First and Previous are off, and
            ' Next and Last are on.
            IndexROW = LisNo.SelectedIndex() + 1

            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & IndexROW.ToString & Clsmain.GetMsg("ToN") & NumberROW.ToString
            If LisNo.SelectedIndex() > 0 Then
                FIRSTREC = True
            End If

            If LisNo.SelectedIndex() < (LisNo.Items.Count - 1) Then
                LASTREC = True
            End If
            BtnFirst.Enabled = FIRSTREC
            BtnPrevious.Enabled = FIRSTREC
            BtnNext.Enabled = LASTREC
            BtnLast.Enabled = LASTREC

            ' An empty list clears the fields, so no stale document stays on screen. Any error in
            ' this method is ignored.
            If NumberROW = 0 Then
                CLEARDATA()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click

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

    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' A shortcut acts only when its button is enabled, so keys follow the same mode rules as the
    ''' buttons. A key that runs one is handled; any other goes on to the base, so the main
    ''' window's shortcuts work here too.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean


        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
                Return True
            Else
            End If
        End If


        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
                Return True
            Else

            End If
        End If

        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
                Return True
            Else

            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
                Return True
            Else

            End If
        End If


        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
                Return True
            Else

            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
                Return True
            Else
            End If
        End If

        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
                Return True
            Else

            End If
        End If

        ' BtnEnableFalse disables Exit in edit mode, so Escape cannot close the form while changes
        ' are unsaved.
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
                Return True
            Else
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    Private Sub BTNENABLEDTRUE()

        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnAddCostPrice.Enabled = False

        ' SetThisFormPermissions runs after every command is enabled, so the user's permissions
        ' can still turn individual buttons off again.
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        ' In browse mode the expense amounts and notes are locked, and BtnEnableFalse unlocks
        ' them.
        DGVINVOICEE.Columns("CostAmount").ReadOnly = True
        DGVINVOICEE.Columns("Notes").ReadOnly = True

    End Sub
    Private Sub BtnEnableFalse()

        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnAddCostPrice.Enabled = True

        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        ' The permission check returns a string compared with "False". Without the permission, the
        ' invoice number stays read-only even though NEWRECORD unlocks it just before this call.
        If ClsPer.HasPermission(PermissionString, 756) = "False" Then
            TxtInvoiceNo.ReadOnly = True
        End If
        'DateInvoce
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 757)

        ' The time field stays disabled in both modes, because NEWRECORD fills it with the current
        ' time.
        TxtTime.Enabled = False
        DGVINVOICEE.Columns("CostAmount").ReadOnly = False
        DGVINVOICEE.Columns("Notes").ReadOnly = False
    End Sub
    Sub EnableFalseTextBox(ByVal root As Control)
        ' Recurses into each child first, so text and combo boxes inside panels and group boxes at
        ' any depth are covered too.
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)

            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next
    End Sub

    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
        Next
    End Sub


    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    Private Sub NEWRECORD()
        Try
            ' False marks a new document, and BTNEDITRECORD sets True for an edit of an existing
            ' one.
            X = False

            CLEARDATA()
            ' The next number is read from the DistributionExpenses table for the current branch.
            TxtInvoiceNo.Text = CType(Clsmain.MaxRecord4("DistributionExpenses", "InvoiceCode", "BranchID", BranchID), String)
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text() = Format(Now, "yyyy/MM/dd")

            DTFrom.Text() = Format(Now, "yyyy/MM/dd")

            DTTo.Text() = Format(Now, "yyyy/MM/dd")

            ' This is set before BtnEnableFalse, which may make it read-only again when permission
            ' 756 is missing.
            TxtInvoiceNo.ReadOnly = False

            BtnEnableFalse()
            FillGridEx("N")
            TxtInvoiceNo.Focus()
            TxtCustomerBalance.Text = 0
            CmbTypeInvoice.SelectedIndex = 0
            TxtInvoiceNo.SelectAll()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' A failure while preparing the new document returns the form to browse mode on the
            ' last record.
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End Try

    End Sub
    Private Sub CLEARDATA()

        ' Only the form's top-level controls are cleared, unlike the recursive enable helpers, so
        ' boxes inside containers keep their text.
        For Each Txb As Control In Controls
            If TypeOf Txb Is TextBox Or TypeOf Txb Is ComboBox Then Txb.Text = ""
        Next
        TsPeriodCustomer.Text = 0
        TxtCustomerBalance.Text = 0
        TsMaxCreditCustomers.Text = 0
        NewCardNo = ""
        NewMobieCu = ""
        NewAddreCu = ""
        NewCusName = ""
    End Sub
    Function SUMTotalNM(ByVal T As String)
        ' Cells holding DBNull are skipped and every other value goes through Val. With no rows
        ' the function returns the starting 0.
        Dim SumTotal As Object = 0

        For Each ROW As System.Windows.Forms.DataGridViewRow In DGVINVOICM.Rows
            If IsDBNull(ROW.Cells("" & T & "").Value) Then
            Else
                SumTotal = Val(ROW.Cells("" & T & "").Value) + Val(SumTotal)
            End If
        Next
        SUMTotalNM = SumTotal
    End Function
    Function SUMTotalNE(ByVal T As String)
        Dim SumTotal As Object = 0
        For Each ROW As System.Windows.Forms.DataGridViewRow In DGVINVOICEE.Rows
            If IsDBNull(ROW.Cells("" & T & "").Value) Then
            Else
                SumTotal = Val(ROW.Cells("" & T & "").Value) + Val(SumTotal)
            End If
        Next
        SUMTotalNE = SumTotal
    End Function


    Private Sub ADDTotalEx()
        Try
            ' The separator and total rows are added only in browse mode. In edit mode the expense
            ' grid is read back row by row, and every row with a positive CostAmount is saved as
            ' an expense.
            If BtnSave.Enabled = False Then
                Dim TotalRow As DataRow = TbE.NewRow()
                TotalRow("CostName") = "================"
                TbE.Rows.Add(TotalRow)
                TotalRow = TbE.NewRow()
                TotalRow("CostName") = Clsmain.GetMsg("TotalN")
                ' The sum runs over the grid after the separator row is added. That row has no
                ' CostAmount, so it is skipped as DBNull.
                TotalRow("CostAmount") = Math.Round(Val(SUMTotalNE("CostAmount")), 2)
                TbE.Rows.Add(TotalRow)
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()

        ' The record is saved only if Validations passes.
        If Validations() = True Then
            SaveRecordExpress()
        End If
    End Sub
    Private Sub DELETERECORDmESSGE()
        If BtnDelete.Enabled = True Then
            Dim Response As String
            If Not TxtInvoiceNo.Text = "" Then
                ' The second button, No, is the default, and the text is right-aligned. A result
                ' of 6 is DialogResult.Yes.
                Response = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If Response = 6 Then
                    DeleteExpress()
                Else
                    Exit Sub
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Sub ListNoShow()

        ' The list is reloaded before RecordCount, so the label and button states reflect the
        ' fresh item count.
        LoadDispayInvoices()
        RecordCount()

    End Sub
    Private Sub BTNEDITRECORD()

        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        X = True
        BtnEnableFalse()

        ' The expense grid is filled before its row count is captured. DateBefer and RecordBefer
        ' keep the date and expense row count as they stood when editing began.
        FillGridEx("S")
        DateBefer = DTInvoice.Text
        RecordBefer = DGVINVOICEE.Rows.Count
    End Sub

End Class
