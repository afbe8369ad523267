''' <summary>
''' The values that ClsData_Syn.Setvalues receives from the login and main windows, shared by
''' every class of this part.
''' </summary>
Friend Module ModData_Syn
    Public SqlConstring As String = ""
    Public UserLoginID As String = ""
    Public BranchID As String = ""
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public FinancialID As String = ""
    Public DBName As String = ""
End Module
