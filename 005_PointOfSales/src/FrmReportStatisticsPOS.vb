' Loads point-of-sale sales statistics for a branch and financial year into a grid, and can print
' them as a report. FillGridSearch builds one SQL query from the filter controls and runs it
' through the shared adapter into the class-level DataSet Tb. It then appends a separator row and
' a totals row and numbers the data rows. The report button prints whatever Tb holds from the last
' search. Load must run before the first search, because it fills the permission string and the
' combo boxes that the query's filters read.
Imports System.Data.SqlClient
Imports BasicData.FrmSearchData
Public Class FrmReportStatisticsPOS
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Holds the "StatisticsPos" table. FillGridSearch fills it, ADDLine and ADDTotal append rows
    ''' to it, and BTNPRINTEDC hands it to the report, so all of them share this one DataSet.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter

    Dim Cmd As SqlCommandBuilder

    Private Sub FrmReportStatisticsPOS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PermissionString has to be loaded before FillComboBoxes, which checks permission 134
        ' against it to decide whether the user combo stays open.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        CmbStatus.SelectedIndex = 0
        CmbTypeInvoice.SelectedIndex = 0
        CmbTypeSatNo.SelectedIndex = 0
        FillComboBoxes()

    End Sub

    ''' <summary>
    ''' Fills the fund, user, car and salesman lists and sets each to value 0, which FillGridSearch
    ''' reads as no filter. The local Tb shadows the class field, so these lists never touch the
    ''' report's DataSet.
    ''' </summary>
    Sub FillComboBoxes()
        Dim sqlStr As String = ""
        Dim Tb As New DataSet

        sqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=" & 0
        Clsmain.filldataset(CmbFund, Tb, sqlStr, "1")
        CmbFund.SelectedValue = 0

        ' UserName is selected twice so this query returns three columns in the same code, name,
        ' English-name order as the other list queries.
        sqlStr = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, Tb, sqlStr, "1")
        CmbUserName.SelectedValue = 0
        ' A user without permission 134 is locked to their own user ID, so the UserID filter
        ' always applies to that user.
        If Not ClsPer.HasPermission(PermissionString, 134) Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(Val(UserLoginID))
        End If

        sqlStr = "SELECT NoID,TypeCar + ' | ' + PlantNo as MA,TypeCar + ' | ' + PlantNo as ME FROM CarsData"
        Clsmain.filldataset(CmbCarName, Tb, sqlStr, "1")
        CmbCarName.SelectedValue = 0

        sqlStr = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Tb, sqlStr, "1")
        CmbNameSalesman.SelectedValue = 0
        ' A value other than "0" ties this terminal to one salesman, so the combo is locked to
        ' that salesman and the SalesManCode filter always applies.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = CInt(Val(SalesmanPosID))
        End If

    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog for salesmen (code "26"). NOR comes back as "0" when
    ''' nothing was chosen. On Error Resume Next ignores a failed selection.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = CInt(Val(Frm.NOR))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Works like the salesman search but uses dialog code "24" for users.
    ''' </summary>
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "24"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbUserName.SelectedValue = CInt(Val(Frm.NOR))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Builds and runs the statistics query. Where collects every filter as an " And ..." fragment,
    ''' and that fragment is pasted into each of the four correlated subqueries (Count, Total,
    ''' PersonCount, QtyItemsCount). The outer query supplies one row per grouping entry, and the
    ''' subqueries compute that row's figures. Filter values go in as parameters; only fixed SQL
    ''' text is concatenated into the query.
    ''' </summary>
    Private Sub FillGridSearch()

        Try
            Dim Where As String = ""
            Dim Count As String = ""
            Dim Total As String = ""
            Dim QtyItemsCount As String = ""
            Dim PersonCount As String = ""
            Dim fildName As String
            Dim FTime, TTime As String

            FTime = ""
            TTime = ""

            FTime = DTFrom.Text & " " & FromTime.Text
            TTime = DTTo.Text & " " & ToTime.Text

            ' "/  /" is what a masked date box shows when it is empty, so the date-time range
            ' applies only when both dates are filled. FTime and TTime join each date with its
            ' time box, for example "01/02/2024 08:00".
            If Not (DTFrom.Text.Trim = "/  /") And Not (DTTo.Text.Trim = "/  /") Then
                Where = Where & " And DateGr +' '+ TimeIN  BETWEEN @FTime AND @TTime"
            End If

            If CmbFund.SelectedValue = 0 Then
            Else
                ' One fund ID is matched against three account columns, so an invoice counts if
                ' the fund appears as its check account, cash account or cashier.
                Where = Where & "  And (AccCheckID =@FundID or AccCashID=@FundID or CashierID =@FundID)"
            End If

            If CmbUserName.SelectedValue = 0 Then
            Else
                Where = Where & "  And UserID = @UserID"
            End If


            ' SelectedIndex 0 adds no condition. Index 1 keeps PayType 0 and index 2 keeps PayType
            ' 1.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Where = Where & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Where = Where & "  And PayType=1"
            End If

            ' Index 0 leaves Where unchanged. Index 1 keeps BookMark 'True' and index 2 keeps
            ' BookMark 'False'.
            If CmbStatus.SelectedIndex = 0 Then
                Where = Where
            ElseIf CmbStatus.SelectedIndex = 1 Then
                Where = Where & "  And BookMark='True'"
            ElseIf CmbStatus.SelectedIndex = 2 Then
                Where = Where & "  And BookMark='False'"
            End If


            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                Where = Where & "  And SalesManCode= @SalesManCode"
            End If

            If CmbCarName.SelectedValue = 0 Then
            Else
                Where = Where & "  And CarID = @CarID"
            End If

            fildName = ""
            ' fildName picks the Arabic or English name column of MainDataDefault for the
            ' groupings at indexes 3 and 6.
            If currentLanguage = "ar-Sa" Then
                fildName = "MDDName"
            ElseIf currentLanguage = "en-Us" Then
                fildName = "MDDNameEng"
            End If


            ' In every grouping, FrmValue 9 rows count as sales and FrmValue 10 rows are
            ' subtracted. For example, sales of 100 and 50 with a return of 30 give OrderNet 120.
            ' OrderNo counts only the FrmValue 9 invoices, here 2. QtyNo multiplies (Quantity +
            ' QuantityBouns) by QuantityFull, so 2 bought plus 1 bonus in a pack of 6 adds 18.
            If CmbTypeSatNo.SelectedIndex = 0 Then

                Count = "(Select Count(*) from AllInvoices where  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                Total = "(Select sum(Case When FrmValue=9 then NetInv else -1*NetInv end) from AllInvoices where  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,10) " & Where & ")"
                PersonCount = "(Select sum(BonusPercent) from AllInvoices where  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                QtyItemsCount = "(Select sum(Case When FrmValue=9 then (Quantity+QuantityBouns)*(QuantityFull) else -1*(Quantity+QuantityBouns)*(QuantityFull) end) from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID And FinancialID= @FinancialID And FrmValue in (9,10) " & Where & ")"

                ' Index 0 returns a single overall row, because the outer query reads only the
                ' MDCode 0 entry of MainData and relabels it with a fixed name.
                Ad = New SqlDataAdapter("Select case when MDCode<>0 then MName else N'= بدون =' end as MName,isnull(" & Count & ",0) as OrderNo,isnull(" & QtyItemsCount & ",0) as QtyNo,isnull(" & PersonCount & ",0) as PersonNo,isnull(" & Total & ",0) as OrderNet from MainData Where MDCode=0", SqlConstring)

            ElseIf CmbTypeSatNo.SelectedIndex = 1 Then 'حسب الاقسام

                ' Each invoice's TablePosNo is matched by name to a MainData entry with MFrmValue
                ' 8 or MDCode 0. That entry's PerNo is then compared with the outer row's MDCode,
                ' which ties the invoice to the outer MFrmValue 14 row.
                Count = "(Select Count(*) from AllInvoices where (Select PerNo from MainData as MainData1 where  (MainData1.MFrmValue=8 or MainData1.MDCode=0) and MainData1.MName=Convert(nvarchar(50),AllInvoices.TablePosNo))=MainData.MDCode And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                Total = "(Select sum(Case When FrmValue=9 then NetInv else -1*NetInv end) from AllInvoices where (Select PerNo from MainData as MainData1 where  (MainData1.MFrmValue=8 or MainData1.MDCode=0) and MainData1.MName=Convert(nvarchar(50),AllInvoices.TablePosNo))=MainData.MDCode And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,10) " & Where & ")"
                PersonCount = "(Select sum(BonusPercent) from AllInvoices where (Select PerNo from MainData as MainData1 where  (MainData1.MFrmValue=8 or MainData1.MDCode=0) and MainData1.MName=Convert(nvarchar(50),AllInvoices.TablePosNo))=MainData.MDCode And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                QtyItemsCount = "(Select sum(Case When FrmValue=9 then (Quantity+QuantityBouns)*(QuantityFull) else -1*(Quantity+QuantityBouns)*(QuantityFull) end) from ViewAllInvoice_InvoiceDetails where (Select PerNo from MainData as MainData1 where  (MainData1.MFrmValue=8 or MainData1.MDCode=0) and MainData1.MName=Convert(nvarchar(50),ViewAllInvoice_InvoiceDetails.TablePosNo))=MainData.MDCode and BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,10) " & Where & ")"
                Ad = New SqlDataAdapter("Select case when MDCode<>0 then MName else N'= بدون =' end as MName,isnull(" & Count & ",0) as OrderNo,isnull(" & QtyItemsCount & ",0) as QtyNo,isnull(" & PersonCount & ",0) as PersonNo,isnull(" & Total & ",0) as OrderNet from MainData Where (MFrmValue=14 or MDCode=0) and MBranchID in (0,@BranchID)", SqlConstring)

            ElseIf CmbTypeSatNo.SelectedIndex = 2 Then 'حسب الجلسات

                ' Groups by MainData entries with MFrmValue 8 by comparing the invoice's
                ' TablePosNo with the entry name directly. MDCode 0 is relabelled '0' so it sorts
                ' first after the cast.
                Count = "(Select Count(*) from AllInvoices where AllInvoices.TablePosNo=MainData.MName And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                Total = "(Select sum(Case When FrmValue=9 then NetInv else -1*NetInv end) from AllInvoices where AllInvoices.TablePosNo=MainData.MName And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,10) " & Where & ")"
                PersonCount = "(Select sum(BonusPercent) from AllInvoices where AllInvoices.TablePosNo=MainData.MName And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                QtyItemsCount = "(Select sum(Case When FrmValue=9 then (Quantity+QuantityBouns)*(QuantityFull) else -1*(Quantity+QuantityBouns)*(QuantityFull) end) from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,10) " & Where & " And TablePosNo=MainData.MName)"
                ' Order By Cast(MName as INT) needs every MName of these rows to convert to an
                ' integer, or the query fails. The Catch shows the failure and the grid keeps its
                ' old data.
                Ad = New SqlDataAdapter("Select case when MDCode<>0 then MName else N'0' end as MName,isnull(" & Count & ",0) as OrderNo,isnull(" & QtyItemsCount & ",0) as QtyNo,isnull(" & PersonCount & ",0) as PersonNo,isnull(" & Total & ",0) as OrderNet from MainData Where (MFrmValue=8 or MDCode=0) and MBranchID in (0,@BranchID) Order By Cast(MName as INT)", SqlConstring)

            ElseIf CmbTypeSatNo.SelectedIndex = 3 Then 'حسب الطلبات

                ' Groups by MainDataDefault entries with MDDFrmValue 9 by matching TypeOrderPos to
                ' MDDValueNo, in MDDValueNo order.
                Count = "(Select Count(*) from AllInvoices where AllInvoices.TypeOrderPos=MainDataDefault.MDDValueNo And BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                Total = "(Select sum(Case When FrmValue=9 then NetInv else -1*NetInv end) from AllInvoices where AllInvoices.TypeOrderPos=MainDataDefault.MDDValueNo And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,10) " & Where & ")"
                PersonCount = "(Select sum(BonusPercent) from AllInvoices where AllInvoices.TypeOrderPos=MainDataDefault.MDDValueNo And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                QtyItemsCount = "(Select sum(Case When FrmValue=9 then (Quantity+QuantityBouns)*(QuantityFull) else -1*(Quantity+QuantityBouns)*(QuantityFull) end) from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,10) " & Where & " And TypeOrderPos=MainDataDefault.MDDValueNo)"
                Ad = New SqlDataAdapter("Select " & fildName & " as MName,isnull(" & Count & ",0) as OrderNo,isnull(" & QtyItemsCount & ",0) as QtyNo,isnull(" & PersonCount & ",0) as PersonNo,isnull(" & Total & ",0) as OrderNet from MainDataDefault Where MDDFrmValue=9 Order By MDDValueNo", SqlConstring)

            ElseIf CmbTypeSatNo.SelectedIndex = 4 Then 'حسب التصنيفات

                ' For MFrmValue 2 groups, an invoice is counted when any of its detail lines
                ' belongs to the group. Total, however, sums only the NetDetails of the lines in
                ' that group, so one invoice can add to OrderNo under several groups.
                Count = "(Select Count(*) from AllInvoices where InvoiceCode in (Select InvoiceCode from ViewAllInvoice_InvoiceDetails where MDCodeGroup=MainData.MDCode) And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                Total = "(Select sum(Case When FrmValue=9 then NetDetails else -1*NetDetails end)  from ViewAllInvoice_InvoiceDetails where  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,10) " & Where & " and MDCodeGroup=MainData.MDCode)"
                PersonCount = "(Select sum(BonusPercent) from AllInvoices where InvoiceCode in (Select InvoiceCode from ViewAllInvoice_InvoiceDetails where MDCodeGroup=MainData.MDCode) And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                QtyItemsCount = "(Select sum(Case When FrmValue=9 then (Quantity+QuantityBouns)*(QuantityFull) else -1*(Quantity+QuantityBouns)*(QuantityFull) end) from ViewAllInvoice_InvoiceDetails where  BranchID=@BranchID And FinancialID= @FinancialID And FrmValue in (9,10) " & Where & " and MDCodeGroup=MainData.MDCode)"
                Ad = New SqlDataAdapter("Select MName,isnull(" & Count & ",0) as OrderNo,isnull(" & QtyItemsCount & ",0) as QtyNo,isnull(" & PersonCount & ",0) as PersonNo,isnull(" & Total & ",0) as OrderNet from MainData Where MFrmValue=2 and MBranchID in (0,@BranchID)", SqlConstring)

            ElseIf CmbTypeSatNo.SelectedIndex = 5 Then 'حسب الاصناف

                ' Lists only items that appear in at least one AllInvoicesDetails row. Counting
                ' and totalling follow the same pattern as the group view, keyed by ItemID.
                Count = "(Select Count(*) from AllInvoices where InvoiceCode in (Select InvoiceCode from AllInvoicesDetails where ItemID=Items.ItemID) And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                Total = "(Select sum(Case When FrmValue=9 then NetDetails else -1*NetDetails end) from ViewAllInvoice_InvoiceDetails where  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue in (9,10) " & Where & " and ItemID=Items.ItemID)"
                PersonCount = "(Select sum(BonusPercent) from AllInvoices where InvoiceCode in (Select InvoiceCode from AllInvoicesDetails where ItemID=Items.ItemID) And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & ")"
                QtyItemsCount = "(Select sum(Case When FrmValue=9 then (Quantity+QuantityBouns)*(QuantityFull) else -1*(Quantity+QuantityBouns)*(QuantityFull) end) from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID And FinancialID= @FinancialID And FrmValue in (9,10) " & Where & " and ItemID=Items.ItemID)"
                Ad = New SqlDataAdapter("Select ItemName as MName,isnull(" & Count & ",0) as OrderNo,isnull(" & QtyItemsCount & ",0) as QtyNo,isnull(" & PersonCount & ",0) as PersonNo,isnull(" & Total & ",0) as OrderNet from Items Where ItemID in (Select ItemID from AllInvoicesDetails) ", SqlConstring)

            ElseIf CmbTypeSatNo.SelectedIndex = 6 Then 'حسب الشبكة البنكية

                ' Uses only FrmValue 9 invoices with a non-zero AmountVBank, grouped by
                ' BankCardTypeID, and subtracts no returns. OrderNet here is the summed
                ' AmountVBank, not NetInv.
                Count = "(Select Count(*) from ViewAllInvoice where  BankCardTypeID=MainDataDefault.MDDValueNo And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & " and AmountVBank<>0)"
                PersonCount = "(Select sum(BonusPercent) from ViewAllInvoice where BankCardTypeID=MainDataDefault.MDDValueNo And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue=9 " & Where & " and AmountVBank<>0)"
                QtyItemsCount = "(Select sum((Quantity+QuantityBouns)*(QuantityFull)) from ViewAllInvoice_InvoiceDetails where BranchID=@BranchID And FinancialID= @FinancialID And FrmValue=9 " & Where & " and BankCardTypeID=MainDataDefault.MDDValueNo and AmountVBank<>0)"
                Total = "(Select Sum(AmountVBank) from ViewAllInvoice where BankCardTypeID=MainDataDefault.MDDValueNo And  BranchID=@BranchID And FinancialID= @FinancialID  And FrmValue =9  and AmountVBank<>0 " & Where & ")"
                Ad = New SqlDataAdapter("Select " & fildName & " as MName,isnull(" & Count & ",0) as OrderNo,isnull(" & QtyItemsCount & ",0) as QtyNo,isnull(" & PersonCount & ",0) as PersonNo,isnull(" & Total & ",0) as OrderNet from MainDataDefault Where MDDFrmValue=10", SqlConstring)

            End If

            ' Every parameter is added whether or not Where refers to it. If turns a Nothing
            ' SelectedValue into DBNull.
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@FTime", FTime)
            Ad.SelectCommand.Parameters.AddWithValue("@TTime", TTime)
            Ad.SelectCommand.Parameters.AddWithValue("@FundID", If(CmbFund.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@UserID", If(CmbUserName.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@SalesManCode", If(CmbNameSalesman.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@CarID", If(CmbCarName.SelectedValue, DBNull.Value))

            Cmd = New SqlCommandBuilder(Ad)
            ' Clear empties the previous result, including the old separator and total rows,
            ' before the new rows are loaded.
            Tb.Clear()
            Ad.Fill(Tb, "StatisticsPos")
            ' Rows with both OrderNet and QtyNo equal to zero are hidden. Delete only marks a
            ' loaded row as deleted, so the index loop stays valid, and AcceptChanges then removes
            ' the marked rows together.
            If ChKZeroBalance.Checked = True Then
                For i = 0 To Tb.Tables("StatisticsPos").Rows.Count - 1
                    If Val(Tb.Tables("StatisticsPos").Rows(i).Item("OrderNet")) = 0 And Val(Tb.Tables("StatisticsPos").Rows(i).Item("QtyNo")) = 0 Then
                        Tb.Tables("StatisticsPos").Rows(i).BeginEdit()
                        Tb.Tables("StatisticsPos").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("StatisticsPos").AcceptChanges()
            End If
            DGVINVOICE.DataSource = Tb.Tables("StatisticsPos")
            ' ADDLine has to run before ADDTotal. SUMTotal adds up the grid rows, so the zero
            ' separator is summed harmlessly and the totals row is not yet there to be counted.
            ADDLine()
            ADDTotal()
            ' Mono raises no RowsAdded for rows that come through the data source, so number them here.
            DGVINVOICE_RowsAdded(DGVINVOICE, Nothing)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Appends a separator row with all figures at zero. DGVINVOICE_RowsAdded stops numbering when
    ''' it reaches the "=========" name. Any error is swallowed.
    ''' </summary>
    Private Sub ADDLine()
        Try
            Dim I As DataRow = Tb.Tables("StatisticsPos").NewRow
            I("MName") = "========="
            I("OrderNO") = 0
            I("OrderNet") = 0
            I("PersonNo") = 0
            I("QtyNo") = 0
            Tb.Tables("StatisticsPos").Rows.Add(I)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Numbers the Sr column from 1 in grid order and stops at the separator, so the separator and
    ''' totals rows get no number. It ignores e, so it can be called directly. Exceptions are
    ''' swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded


        Try
            Dim SrNo As Integer = 1
            For Each ROW As DataGridViewRow In Me.DGVINVOICE.Rows
                If Not ROW.IsNewRow Then
                    If Not ROW.Cells("MName").Value.ToString = "=========" Then
                        ROW.Cells("Sr").Value = SrNo
                        SrNo = SrNo + 1
                    Else
                        Exit Sub
                    End If

                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Adds column G over all grid rows, skipping DBNull cells. TN carries the running sum through
    ''' Val, and the result is rounded to 2 decimals. For example, 10.256 plus 5 returns 15.26.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String, ByVal G As String)

        For Each ROw As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(ROw.Cells("" & G & "").Value) Then Continue For
            TN = Val(ROw.Cells("" & G & "").Value) + Val(TN)
        Next
        Return Math.Round(Val(TN), 2)
    End Function

    ''' <summary>
    ''' Appends a totals row labelled with the "TotalN" message, each figure being SUMTotal over the
    ''' rows already in the grid. Errors are swallowed, so a failed total adds no row.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim T As DataRow = Tb.Tables("StatisticsPos").NewRow
            T("MName") = Clsmain.GetMsg("TotalN")
            T("OrderNO") = SUMTotal(0, "OrderNO")
            T("OrderNet") = SUMTotal(0, "OrderNet")
            T("PersonNo") = SUMTotal(0, "PersonNo")
            T("QtyNo") = SUMTotal(0, "QtyNo")
            Tb.Tables("StatisticsPos").Rows.Add(T)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 repeats the search and F4 prints, each only while its button is enabled. Escape closes
    ''' the form. The function returns False on every path, so the key is never reported as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If btnPrintCashier.Enabled = True Then
                BTNPRINTEDC()
            Else
                Exit Function
            End If
        End If


        If keyData = Keys.Escape Then
            Me.Close()
        End If



    End Function
    ''' <summary>
    ''' Looks for an MDI child of this form whose name matches frm, ignoring case. The first match
    ''' is shown, brought to the front and reported as True.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each ChildForm As Form In Me.MdiChildren
            If UCase(ChildForm.Name) = UCase(frm) Then
                NOtOpen = True
                ChildForm.Show()
                ChildForm.BringToFront()
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Opens the row's invoice in a new FrmSalesInvoices as a child of the same MDI parent. Any
    ''' exception, such as a missing cell or no current row, is swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim GBC As New FrmSalesInvoices
                GBC.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                GBC.MdiParent = Me.MdiParent
                GBC.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling this event keeps the grid from showing its default data-error dialog. Errors are
    ''' dropped silently.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Lets only Enter (13), NUL (0), Backspace (8) and digits through. Every other key is marked
    ''' handled, so it is discarded.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs one search with the default filters when the form first appears, so the grid is never
    ''' empty on open.
    ''' </summary>
    Private Sub FrmReportStatisticsPOS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        FillGridSearch()
    End Sub

    Private Sub btnPrintCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCashier.Click
        BTNPRINTEDC()
    End Sub

    ''' <summary>
    ''' Prints the rows currently in Tb, together with the separator and totals rows, using the
    ''' Arabic or English report file for the current language. The title is built from the current
    ''' date and time boxes, while the data comes from the last search run. Any failure is swallowed
    ''' and no report opens.
    ''' </summary>
    Function BTNPRINTEDC()

        Try
            Dim FTime As String = ""
            Dim TTime As String = ""
            FTime = ""
            TTime = ""
            ' The report header joins the company's Arabic name and this branch's name on two
            ' lines.
            Dim Coman As String = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbNewLine & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)


            Dim IDRPRT As String = ""

            Dim RepTitle As String = ""

            FTime = DTFrom.Text & " " & FromTime.Text
            TTime = DTTo.Text & " " & ToTime.Text

            If currentLanguage = "ar-Sa" Then
                IDRPRT = Application.StartupPath & "\RptOfStatisticsPos.rpt"
                If CmbTypeSatNo.SelectedIndex = 0 Then
                    RepTitle = "كشف إحصائيات المبيعات خلال الفترة " & vbNewLine & FTime & " - " & TTime


                ElseIf CmbTypeSatNo.SelectedIndex = 1 Then
                    RepTitle = "كشف إحصائيات المبيعات حسب الاقسام خلال الفترة " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 2 Then
                    RepTitle = "كشف إحصائيات المبيعات حسب الجلسات خلال الفترة " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 3 Then
                    RepTitle = "كشف إحصائيات المبيعات حسب الطلبات خلال الفترة " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 4 Then
                    RepTitle = "كشف إحصائيات المبيعات حسب التصنيفات خلال الفترة " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 5 Then
                    RepTitle = "كشف إحصائيات المبيعات حسب الأصناف خلال الفترة " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 6 Then
                    RepTitle = "كشف إحصائيات المبيعات حسب الشبكة البنكية خلال الفترة " & vbNewLine & FTime & " - " & TTime

                End If


            ElseIf currentLanguage = "en-Us" Then
                IDRPRT = Application.StartupPath & "\RptOfStatisticsPosEng.rpt"
                If CmbTypeSatNo.SelectedIndex = 0 Then
                    RepTitle = "Report sales statistics through period " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 1 Then
                    RepTitle = "Report Sales statistics by department through period " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 2 Then
                    RepTitle = "Report Sales statistics by sites through period " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 3 Then
                    RepTitle = "Report Sales statistics by type order through period " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 4 Then
                    RepTitle = "Report Sales statistics by groups through period " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 5 Then
                    RepTitle = "Report Sales statistics by items through period " & vbNewLine & FTime & " - " & TTime

                ElseIf CmbTypeSatNo.SelectedIndex = 6 Then
                    RepTitle = "Report Sales statistics by network Bank through period " & vbNewLine & FTime & " - " & TTime

                End If

            End If

            ' SetvaluesForReport links Tb's "StatisticsPos" table to the report file. GetValue3
            ' then passes the header and title to the report window.
            Dim objrpt As New Reports.ClsReport
            objrpt.SetvaluesForReport("", Tb, IDRPRT, "StatisticsPos")
            Dim RFrm As New Reports.FrmMainReport
            RFrm.GetValue3(11, Coman, RepTitle)
            RFrm.Show()

        Catch ex As Exception

        End Try

    End Function

    Private Sub CmbTypeSatNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeSatNo.SelectedIndexChanged

    End Sub

    Private Sub ChKZeroBalance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChKZeroBalance.CheckedChanged

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Works like the salesman search but uses dialog code "8" for cars.
    ''' </summary>
    Private Sub CmbCarName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "8"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCarName.SelectedValue = CInt(Val(Frm.NOR))
                End If
        End Select
    End Sub

    Private Sub CmbCarName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCarName.SelectedIndexChanged

    End Sub
End Class
