''' <summary>
''' The values that ClsAccounting.Setvalues receives from the login and main windows, shared by
''' every class of this part.
''' </summary>
Friend Module ModAccounting
    Public SqlConstring As String = ""
    Public UserLoginID As String = ""
    Public BranchID As String = ""
    Public FinancialID As String = ""
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public UserNameEnter As String = ""
    Public SalesmanPosID As String = ""
    Public CostCenterPosID As String = ""
    Public WarehousePosID As String = ""
    Public CashierPosID As String = ""
    Public DBName As String = ""
    Public DbPath As String = ""
    Public AppTyp As String = ""
    Public UserIdRemote As String = ""
    Public UserPasswordRemote As String = ""
    Public Demo As String = ""
    Public BranchCodeNo As String = ""
End Module
