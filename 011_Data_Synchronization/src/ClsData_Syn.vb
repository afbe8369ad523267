Public Class ClsData_Syn
    ''' <summary>
    ''' Copies the session settings into ModData_Syn, overwriting any earlier session. FYearR is
    ''' "True" or "False".
    ''' </summary>
    Public Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FYearR As String,
                         ByVal currentLanguageR As String, ByVal FinancialIDR As String, ByVal DBNameR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        FinancialID = FinancialIDR
        DBName = DBNameR
    End Sub
End Class
