''' <summary>
''' The values that ClsReport.Setvalues receives from the login and main windows, and the report
''' that ClsReport.SetvaluesForReport hands to the next FrmMainReport.
''' </summary>
Friend Module ModReports
    Public SqlConstring As String = ""
    Public UserLoginID As String = ""
    Public BranchID As String = ""
    Public FinancialID As String = ""
    Public FYear As String = "False"
    Public BranchName As String = ""
    Public UserName As String = ""

    Public ReportDataSet As DataSet
    Public ReportTableName As String = ""
    Public ReportPath As String = ""
End Module
