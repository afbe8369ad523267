' Validates, saves, deletes, prints and navigates production expense distribution documents in the
' DistributionExpenses table, where each kept grid line is one row keyed by InvoiceCode and
' BranchID. Saving replaces the whole document: it deletes the document's rows and re-inserts the
' grid rows inside one transaction, then refreshes the order, price and quantity grids and runs
' the update helpers. The shared flag X marks edit mode (False means a new document), and Undo
' clears it before reloading the last record. FillPriceExpress spreads each invoice's discount
' across its detail rows and puts any rounding remainder on the first matching row.
Imports Classes
Imports Reports
Imports System.Data.Sql
Imports System.Data.SqlClient
Partial Public Class FrmProductionExpenses
    Inherits System.Windows.Forms.Form

#Region "Validations"
    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, focusing the control at
    ''' fault and returning False. The checks are: a numeric document number, a type other than
    ''' index 0, a parsable invoice date, a from date not after the to date, an invoice date inside
    ''' the financial year, and, for a new number, no existing row with that number.
    ''' </summary>
    Function Validations() As Boolean
        Dim vv = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            vv = False
            Return vv
        End If
        If (CmbTypeInvoice.SelectedIndex = 0) Then
            MessageBox.Show(Clsmain.GetMsg("SelectTypeExp"), Clsmain.GetMsg("HeaderRepN"))
            CmbTypeInvoice.Focus()
            vv = False
            Return vv
        End If
        ' An unparsable invoice date only moves the focus; no message is shown.
        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            vv = False
            Return vv
        End If
        ' Both sides are the controls' Text strings, so they are compared character by character
        ' as strings, not as dates.
        If DTFrom.Text > DTTo.Text Then
            MessageBox.Show(Clsmain.GetMsg("DateMaxProduction"), Clsmain.GetMsg("HeaderRepN"))
            DTTo.Focus()
            vv = False
            Return vv
        End If
        ' GetEnter4 reads the end and begin columns of the current FinancialID's year. Because Or
        ' is not short-circuit, both lookups always run.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            vv = False
            Return vv
        End If
        ' A writable number box means a new document. GetCount5 must return "0" for this branch
        ' and number, and any other count is rejected as a duplicate.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount5("DistributionExpenses", "BranchID", BranchID, "InvoiceCode", TxtInvoiceNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                vv = False
                Return vv
            End If
        End If

        Return vv
    End Function
#End Region

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

#Region "Undo"
    ''' <summary>
    ''' The Yes/No prompt defaults to No. Yes leaves edit mode by clearing X, re-enables the buttons
    ''' and reloads the last record; No changes nothing.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim A As String
        A = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If A = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region
#Region "FIND"

    ''' <summary>
    ''' The MDI parent is copied onto the report list form before this form closes, so the new form
    ''' opens in the same MDI container.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfProductionExpenses()
        frm.MdiParent = Me.MdiParent
        Me.Close()
        frm.Show()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
#End Region
#Region "Printed..."
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Builds a SQL query and a report file path from currentLanguage ("ar-Sa" or "en-Us") and
    ''' hands both to ClsReport. Any exception is swallowed and no message is shown.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim oDs As DSReport
            Dim oRs As FrmMainReport
            Dim oClsRep As ClsReport
            Dim FilppName As String
            Dim ReportName As String = ""

            If currentLanguage = "ar-Sa" Then
                ReportName = "CostName"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = "CostNameEng"

            End If
            Dim QuerySt As String = ""
            oDs = New DSReport
            ' Single quotes in the branch code are doubled before it is embedded, and the number
            ' goes through Val. For example, branch code B1 and InvoiceCode 15 give "B1-15". The
            ' subquery reads the cost name column for the chosen language for each expense row.
            QuerySt = "Select '" & Replace(BranchCodeNo, "'", "''") & "'+N'-'+Cast(InvoiceCode As Nvarchar) as InvoiceCode,DateGr,TimeIN,FromDate,ToDate,Note,CostAmount,CostNotes,CostPerValue,DisType ,(Select " & ReportName & " from CostProduction where CostProduction.CostNo=DistributionExpenses.CostID) as CosName from DistributionExpenses where InvoiceCode=" & Val(TxtInvoiceNo.Text) & " and BranchID=" & Val(BranchID) & ""


            FilppName = ""
            If currentLanguage = "ar-Sa" Then
                FilppName = Application.StartupPath & "\ProductionExpenses.rpt"
            ElseIf currentLanguage = "en-Us" Then
                FilppName = Application.StartupPath & "\ProductionExpensesEng.rpt"
            End If
            oClsRep = New ClsReport
            ' The report is fed the query, the empty DSReport, the .rpt path and the table name
            ' DistributionExpenses, and then FrmMainReport is shown.
            oClsRep.SetvaluesForReport(QuerySt, oDs, FilppName, "DistributionExpenses")
            oRs = New FrmMainReport
            oRs.Show()
        Catch ex As Exception

        End Try
    End Function
#End Region
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown
        ' Suppressing Enter here keeps the key out of the text box, while KeyUp still fires and
        ' moves the focus.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TxtAdjuNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        ' Lets through Enter (13), code 0, Backspace (8) and digits only. Any other character is
        ' dropped, which keeps the number box numeric as typed.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        ' When the date is disabled, Enter skips straight to the note field; otherwise it goes to
        ' the invoice date.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    TxtNote.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub

    Private Sub BtnNew_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub
#Region "Delete"

    ''' <summary>
    ''' Unlike the save, this runs without a transaction. Any error is shown in a message,
    ''' and the connection is still closed below.
    ''' </summary>
    Sub DeleteExpress()
        ' The connection is opened before the Try, so an open failure goes to the caller. After
        ' the delete, the log entry is written with 2 as its third argument, the number list is
        ' refilled and the last record is loaded.
        Dim oCmd As SqlCommand
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        If con.State = ConnectionState.Closed Then con.Open()
        oCmd = New SqlCommand()
        oCmd.Connection = con
        oCmd.CommandType = CommandType.Text
        Dim ct As Integer
        Try

            oCmd.CommandText = "Delete From DistributionExpenses where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            ' The text is assigned to an Int parameter and converted when the command runs. A
            ' non-numeric value throws inside the Try, and its message is shown.
            oCmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Value = TxtInvoiceNo.Text
            oCmd.Parameters.Add("@BranchID", SqlDbType.Int).Value = BranchID
            ct = oCmd.ExecuteNonQuery()
            Clsmain.SaveAllTransferDoc("حذف توزيع مصروفات", 200, 2, TxtInvoiceNo.Text, BranchID, 0, 0, DGVINVOICEE.Rows.Count, 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOX6("DistributionExpenses", "InvoiceCode", "InvoiceCode", "BranchID", BranchID, LisNo)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

        oCmd.Dispose()
        con.Close()
    End Sub
#End Region

    ''' <summary>
    ''' A delete followed by inserts replaces the whole document in one transaction, so the rows of
    ''' an edited document never end up mixed with its old rows.
    ''' </summary>
    Sub SaveRecordExpress()
        Dim oCmd As SqlCommand
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        If con.State = ConnectionState.Closed Then con.Open()
        oCmd = New SqlCommand()
        oCmd.Connection = con
        Dim Transactions As SqlTransaction
        Transactions = con.BeginTransaction()
        oCmd.Transaction = Transactions
        oCmd.CommandType = CommandType.Text
        Dim ct As Integer
        Try
            oCmd.CommandText = "Delete From DistributionExpenses where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            oCmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Value = TxtInvoiceNo.Text
            oCmd.Parameters.Add("@BranchID", SqlDbType.Int).Value = BranchID
            ct = oCmd.ExecuteNonQuery()

            oCmd.Parameters.Clear()
            oCmd.CommandText = "Insert Into DistributionExpenses ([InvoiceCode],[DateGr],[TimeIN],[FromDate],[ToDate],[Note],[CostAmount],[CostNotes],[CostPerValue],[BranchID],[CostID],[AccID],[DisType]) " & _
                             "Values (@InvoiceCode,@DateGr,@TimeIN,@FromDate,@ToDate,@Note,@CostAmount,@CostNotes,@CostPerValue,@BranchID,@CostID,@AccID,@DisType)"
            ' The parameters are added once, in a fixed order, because the loop below sets them by
            ' position 0 to 12. Reordering these lines would shift every value into the wrong
            ' column.
            oCmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@FromDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@ToDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@CostAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@CostNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@CostPerValue", SqlDbType.Float).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@CostID", SqlDbType.Int).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            oCmd.Parameters.Add("@DisType", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each R As DataGridViewRow In Me.DGVINVOICEE.Rows

                If Not R.IsNewRow Then
                    ' Rows whose CostAmount is zero, negative or non-numeric (Val gives 0) are not
                    ' saved. A cell whose Value is Nothing throws on ToString, which rolls the
                    ' whole save back.
                    If Val(R.Cells("CostAmount").Value.ToString) > 0 Then
                        oCmd.Parameters(0).Value = TxtInvoiceNo.Text
                        oCmd.Parameters(1).Value = DTInvoice.Text
                        oCmd.Parameters(2).Value = TxtTime.Text
                        oCmd.Parameters(3).Value = DTFrom.Text
                        oCmd.Parameters(4).Value = DTTo.Text
                        oCmd.Parameters(5).Value = TxtNote.Text
                        oCmd.Parameters(6).Value = Val(R.Cells("CostAmount").Value.ToString)
                        oCmd.Parameters(7).Value = R.Cells("Notes").Value.ToString
                        oCmd.Parameters(8).Value = Val(R.Cells("CostPercent").Value.ToString)
                        oCmd.Parameters(9).Value = BranchID
                        oCmd.Parameters(10).Value = R.Cells("CostNo").Value.ToString
                        oCmd.Parameters(11).Value = R.Cells("AccID").Value.ToString
                        ' DisType stores the selected index of the type combo, not its text.
                        oCmd.Parameters(12).Value = CmbTypeInvoice.SelectedIndex
                        ct = oCmd.ExecuteNonQuery()
                    End If
                End If
            Next

            ' ct holds the result of the last ExecuteNonQuery. If no row was inserted, it is the
            ' delete's count. So a new document with no positive rows commits nothing visible and
            ' shows no message, while an existing one loses its rows and still runs the steps
            ' below.
            Transactions.Commit()
            If ct > 0 Then
                UpdateRecordExpress()
                FillGridOrder()
                FillPriceExpress()
                FillQuantity()

                UpdateRecordItems()
                PostUpdate()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' When adding (X False), the log is written with 0 as its third argument, the
                ' number list is refilled and the last record is loaded. When editing, the log is
                ' written with 1, RecordBefer and DateBefer as the before values, and the saved
                ' number is reselected.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة توزيع مصروفات", 200, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOX6("DistributionExpenses", "InvoiceCode", "InvoiceCode", "BranchID", BranchID, LisNo)
                    BTNLASTRECORD()
                    Beep()
                Else
                    Clsmain.SaveAllTransferDoc("تعديل توزيع مصروفات", 200, 1, TxtInvoiceNo.Text, BranchID, 0, 0, RecordBefer, DGVINVOICEE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If
                BtnNew.Focus()
                Undo = ""
            End If

        Catch ex As Exception
            ' After Commit the transaction's Connection is Nothing, so exceptions from the refresh
            ' and logging steps skip the rollback and only show their message.
            If Transactions.Connection IsNot Nothing Then Transactions.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))

        End Try
        oCmd.Dispose()
        con.Close()
    End Sub

    Private Sub DGVINVOICEE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEE.CellClick
        Try
            ' A click in the DelE column removes that row. DeleteGridRow receives the row index as
            ' a string.
            If e.ColumnIndex = Me.DGVINVOICEE.Columns("DelE").Index Then


                DeleteROW = e.RowIndex.ToString
                ' A header click (RowIndex -1) or a click on the uncommitted new row makes the
                ' removal throw. The empty Catch ignores it.
                Clsmain.DeleteGridRow(DGVINVOICEE, DeleteROW)
                DeleteROW = ""

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICEE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEE.CellContentClick

    End Sub

    ''' <summary>
    ''' Handling this event stops the grid's default data error dialog, so bad cell values are
    ''' silently ignored.
    ''' </summary>
    Private Sub DGVINVOICEE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICEE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers the SE column from 1 over the committed rows and stops at the first row whose
    ''' CostName is the "================" separator. For example, three rows followed by the
    ''' separator are numbered 1, 2 and 3, and the rows after it keep their old values.
    ''' </summary>
    Private Sub DGVINVOICEE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each R As DataGridViewRow In Me.DGVINVOICEE.Rows
                If R.IsNewRow = False Then
                    If R.Cells("CostName").Value = "================" Then
                        Exit For
                    End If
                    R.Cells("SE").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The expenses grid is filled with "N" first, and then every dependent grid is refilled from
    ''' it.
    ''' </summary>
    Private Sub BtnAddCostPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCostPrice.Click
        FillGridEx("N")
        RefreshAllData()
    End Sub
    ''' <summary>
    ''' FillPriceExpress reads the invoice and detail grids, so it runs after FillGridOrder and
    ''' before FillQuantity.
    ''' </summary>
    Sub RefreshAllData()
        FillGridProd()
        FillGridOrder()
        FillPriceExpress()
        FillQuantity()
    End Sub
    ''' <summary>
    ''' For each invoice row, the unit discount is DiscountInvR divided by TotalInvR, or 0 when the
    ''' total is 0. Each matching detail row gets DiscountDetails = round(TotalDetails × unit, 3)
    ''' and NetDetails = TotalDetails + DiscountDetails. For example, a total of 300, a discount of
    ''' 10 and three rows of 100 each give 3.333 per row, a sum of 9.999, and a remainder of 0.001
    ''' added to the first row, which becomes 3.334.
    ''' </summary>
    Private Sub FillPriceExpress()
        Dim idInvoice As String = "0"
        Dim TotalExpress As String = "0"
        Dim DiscountExpress As String = "0"
        Dim NetExpress As String = "0"
        Dim i As Integer
        Dim UnitDis As Double
        For i = 0 To Me.DGVINVOICM.Rows.Count - 1
            ' These accumulators are reset for each invoice. NetExpress collects the sum of the
            ' rounded row discounts, not net amounts.
            NetExpress = 0
            TotalExpress = 0
            idInvoice = Val(DGVINVOICM.Rows(i).Cells("TotalInvR").Value)
            DiscountExpress = Val(DGVINVOICM.Rows(i).Cells("DiscountInvR").Value)
            UnitDis = 0
            If Val(idInvoice) = 0 Then
                UnitDis = 0
            Else
                UnitDis = Val(DiscountExpress) / Val(idInvoice)
            End If
            If Me.DGVINVOICEC.Rows.Count > 0 Then
                For Each R4 As DataGridViewRow In Me.DGVINVOICEC.Rows

                    If Not R4.IsNewRow Then
                        If Not IsDBNull(R4.Cells("ItemID").Value) Then
                            If R4.Cells("InvoiceID").Value = Me.DGVINVOICM.Rows(i).Cells("InvoiceIDR").Value Then
                                ' Detail rows with ProductItem "0" get no share of the discount.
                                If R4.Cells("ProductItem").Value <> "0" Then
                                    R4.Cells("DiscountDetails").Value = Math.Round(Val(R4.Cells("TotalDetails").Value * UnitDis), 3)
                                    R4.Cells("NetDetails").Value = Math.Round(Val(R4.Cells("TotalDetails").Value) + Val(R4.Cells("DiscountDetails").Value), 3)
                                    NetExpress = Val(R4.Cells("DiscountDetails").Value) + Val(NetExpress)
                                End If
                            End If
                        End If
                    End If
                Next


                ' The difference between the invoice discount and the rounded sum goes entirely to
                ' the first matching row, up or down, so the row discounts add up exactly to
                ' DiscountInvR. GoTo ENDX2 ends that loop after one row, just as Exit For does in
                ' the branch below.
                If Val(DiscountExpress) > Val(NetExpress) Then
                    TotalExpress = Math.Round(Val(DiscountExpress) - Val(NetExpress), 3)
                    For Each R4 As DataGridViewRow In Me.DGVINVOICEC.Rows
                        If R4.Cells("InvoiceID").Value = Me.DGVINVOICM.Rows(i).Cells("InvoiceIDR").Value Then
                            If R4.Cells("ProductItem").Value <> "0" Then
                                R4.Cells("DiscountDetails").Value = Math.Round(Val(TotalExpress) + Val(R4.Cells("DiscountDetails").Value), 3)
                                R4.Cells("NetDetails").Value = Math.Round(Val(R4.Cells("TotalDetails").Value) + Val(R4.Cells("DiscountDetails").Value), 3)
                                GoTo ENDX2
                            End If
                        End If
                    Next

ENDX2:

                ElseIf Val(DiscountExpress) < Val(NetExpress) Then
                    TotalExpress = Math.Round(Val(NetExpress) - Val(DiscountExpress), 3)
                    For Each R4 As DataGridViewRow In Me.DGVINVOICEC.Rows
                        If R4.Cells("InvoiceID").Value = Me.DGVINVOICM.Rows(i).Cells("InvoiceIDR").Value Then
                            If R4.Cells("ProductItem").Value <> "0" Then
                                R4.Cells("DiscountDetails").Value = Math.Round(Val(R4.Cells("DiscountDetails").Value) - Val(TotalExpress), 3)
                                R4.Cells("NetDetails").Value = Math.Round(Val(R4.Cells("TotalDetails").Value) + Val(R4.Cells("DiscountDetails").Value), 3)
                                Exit For
                            End If
                        End If
                    Next
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds up the column named by TF over the detail rows whose ProductItem equals ItemNoR and
    ''' whose InvoiceID text equals invoiceID, skipping rows with a DBNull ItemID. Values are read
    ''' through Val, and the result is 0 when no row matches.
    ''' </summary>
    Public Function SUMTotalPrice(ByVal ItemNoR As String, ByVal TF As String, ByVal invoiceID As String) As Object
        Dim total As Object = 0
        For Each R4 As DataGridViewRow In Me.DGVINVOICEC.Rows
            If Not IsDBNull(R4.Cells("ItemID").Value) Then
                If ItemNoR = R4.Cells("ProductItem").Value And R4.Cells("InvoiceID").Value.ToString = invoiceID Then
                    total = Val(R4.Cells("" & TF & "").Value) + Val(total)
                End If
            End If
        Next
        Return total
    End Function
End Class
