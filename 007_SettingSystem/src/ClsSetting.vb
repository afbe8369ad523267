''' <summary>
''' Copies eleven session values, all passed as strings, into the module-wide fields, and leaves
''' PermissionString untouched. FYearR lands in a Boolean through VB's implicit conversion, so
''' "True" or "False" in any letter case converts, and so does a number. Any other text throws
''' InvalidCastException.
''' </summary>
Public Class ClsSetting
    ''' <summary>
    ''' Copies the session settings into ModSetting, overwriting any earlier session. FYearR is
    ''' "True" or "False".
    ''' </summary>
    Public Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FYearR As String,
                         ByVal currentLanguageR As String, ByVal FinancialIDR As String, ByVal DBNameR As String, ByVal DbPathR As String,
                         ByVal AppTypR As String, ByVal UserIdRemoteR As String, ByVal UserPasswordRemoteR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        FinancialID = FinancialIDR
        DBName = DBNameR
        DbPath = DbPathR
        AppTyp = AppTypR
        UserIdRemote = UserIdRemoteR
        UserPasswordRemote = UserPasswordRemoteR
    End Sub
End Class
