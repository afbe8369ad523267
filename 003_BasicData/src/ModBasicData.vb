''' <summary>
''' The values that ClsBasicData.Setvalues receives from the login and main windows, and the
''' user's permission string that each window loads, shared by every class of this part.
''' </summary>
Friend Module ModBasicData
    Public SqlConstring As String = ""
    Public UserLoginID As String = ""
    Public BranchID As String = ""
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public FinancialID As String = ""
    Public WarehousePosID As String = ""
    Public Demo As String = ""
    Public PermissionString As String = ""
End Module
