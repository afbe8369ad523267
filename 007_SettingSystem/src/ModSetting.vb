''' <summary>
''' The values that ClsSetting.Setvalues receives from the login and main windows, the user's
''' permission string, and the names of the registry values that hold the trial counter and the
''' activation (the same names as the program's own module uses), shared by every class of this
''' part.
''' </summary>
Friend Module ModSetting
    Public SqlConstring As String = ""
    Public UserLoginID As String = ""
    Public BranchID As String = ""
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public FinancialID As String = ""
    Public DBName As String = ""
    Public DbPath As String = ""
    Public AppTyp As String = ""
    Public UserIdRemote As String = ""
    Public UserPasswordRemote As String = ""
    Public PermissionString As String = ""

    Public ApplicationDemo As String = "INErpVD"
    Public ApplicationDemo1 As String = "WindowSys32"
    Public KeySTr As String = "KeyInErp"
    Public KeySTrSC As String = "KeyInErpSC"
    Public Active As String = "0X000000(0)"
    ''' <summary>
    ''' The activation's invoice date, which the information window reads as the start of support.
    ''' </summary>
    Public DateIn As String = "DateInvoice"
    Public NumberIn As String = "NumberInvoice"
End Module
