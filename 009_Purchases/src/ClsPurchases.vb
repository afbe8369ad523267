Public Class ClsPurchases
    ''' <summary>
    ''' Copies the session settings into ModPurchases, overwriting any earlier session. FYearR is
    ''' "True" or "False"; DemoR is the trial state (0 demo, 1 activated, 2 trial over).
    ''' </summary>
    Public Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FinancialIDR As String,
                         ByVal FYearR As String, ByVal currentLanguageR As String, ByVal UserNameEnterR As String,
                         ByVal SalesmanIDR As String, ByVal CostCenterIDR As String, ByVal WarehouseIDR As String, ByVal CashierPosIDR As String,
                         ByVal DemoR As String, ByVal BraCode As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        UserNameEnter = UserNameEnterR
        SalesmanPosID = SalesmanIDR
        CostCenterPosID = CostCenterIDR
        WarehousePosID = WarehouseIDR
        CashierPosID = CashierPosIDR
        Demo = DemoR
        BranchCodeNo = BraCode
    End Sub
End Class
