Imports System.Data.SqlClient

''' <summary>
''' Prepares a report for FrmMainReport: the forms fill a DSReport (or their own DataSet) and name
''' the report file and the table the report reads.
''' </summary>
Public Class ClsReport
    Public Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FinancialIDR As String, ByVal FYearR As String, ByVal BranchNameR As String, ByVal UserNameR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
        FYear = FYearR
        BranchName = BranchNameR
        UserName = UserNameR
    End Sub

    ''' <summary>
    ''' Fills Ds's table TableName from StrSql (when it is not empty) and keeps the data set, the
    ''' table and the report file for the report window that is opened next.
    ''' </summary>
    Public Sub SetvaluesForReport(ByVal StrSql As String, ByVal Ds As DataSet, ByVal ReportPathR As String, ByVal TableName As String)
        If StrSql <> "" Then
            Using Cn As New SqlConnection(SqlConstring), Ad As New SqlDataAdapter(StrSql, Cn)
                Ad.Fill(Ds, TableName)
            End Using
        End If
        ReportDataSet = Ds
        ReportTableName = TableName
        ReportPath = ReportPathR
    End Sub
End Class
