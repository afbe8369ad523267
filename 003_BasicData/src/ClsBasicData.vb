Public Class ClsBasicData
    ''' <summary>
    ''' Copies the session settings into ModBasicData, overwriting any earlier session. FYearR is
    ''' "True" or "False"; DemoR is the trial state (0 demo, 1 activated, 2 trial over).
    ''' </summary>
    Public Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FYearR As String,
                         ByVal currentLanguageR As String, ByVal FinancialIDR As String, ByVal WarehouseIDR As String, ByVal DemoR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        FinancialID = FinancialIDR
        WarehousePosID = WarehouseIDR
        Demo = DemoR
    End Sub
End Class
