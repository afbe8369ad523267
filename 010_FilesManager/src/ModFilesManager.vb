''' <summary>
''' The values that ClsFiles.Setvalues receives from the login and main windows.
''' </summary>
Friend Module ModFilesManager
    Public SqlConstring As String = ""
    Public UserLoginID As String = ""
    Public BranchID As String = ""
    Public FinancialID As String = ""
    Public FYear As String = "False"
    Public currentLanguage As String = ""
    Public DBName As String = ""
    Public DbPath As String = ""
    Public AppTyp As String = ""
    Public UserIdRemote As String = ""
    Public UserPasswordRemote As String = ""
End Module
