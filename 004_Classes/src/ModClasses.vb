''' <summary>
''' The values that ClsClasses.Setvalues receives from the login and main windows, shared by
''' every class of this part.
''' </summary>
Friend Module ModClasses
    Public SqlConstring As String = ""
    Public UserLoginID As String = ""
    Public BranchID As String = ""
    Public FinancialID As String = ""
    Public FYear As String = "False"
    Public currentLanguage As String = ""
    Public BGINDATE As String = ""
    Public ENDDATE As String = ""
End Module
