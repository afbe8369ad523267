''' <summary>
''' The values that ClsBasicData.Setvalues receives from the login and main windows, the user's
''' permission strings that each window loads, and the account that FrmTreeAccount last picked,
''' shared by every class of this part.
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
    ''' <summary>The user's HR permission string (UserDataPermissionHR), read by the employee window.</summary>
    Public PermissionStringHr As String = ""
    ''' <summary>The AccID last chosen in FrmTreeAccount; "0" when none was chosen.</summary>
    Public AccNoR As String = "0"

    ''' <summary>
    ''' Switches the keyboard to the input language of Culture ("ar-SA", "en") when one is installed.
    ''' </summary>
    Public Sub SetKeyboardLanguage(ByVal Culture As String)
        Call New Classes.ClsClasses().SetKeyboardLanguage(Culture)
    End Sub
End Module
