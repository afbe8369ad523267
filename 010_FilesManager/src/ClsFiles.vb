Public Class ClsFiles
    ''' <summary>
    ''' Copies the session settings into the part's module: the connection string of the current
    ''' file, and the server, authentication type and SQL login that new files are made with.
    ''' </summary>
    Public Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FinancialIDR As String,
                         ByVal FYearR As String, ByVal currentLanguageR As String, ByVal DBNameR As String, ByVal DbPathR As String,
                         ByVal AppTypR As String, ByVal UserIdRemoteR As String, ByVal UserPasswordRemoteR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        DBName = DBNameR
        DbPath = DbPathR
        AppTyp = AppTypR
        UserIdRemote = UserIdRemoteR
        UserPasswordRemote = UserPasswordRemoteR
    End Sub
End Class
