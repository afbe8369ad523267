' Copies the caller's thirteen session values into shared variables declared outside this class,
' so Setvalues must run before code that reads them.
Imports BasicData.ModBasicData
Imports Classes.ClsMain.Types

Public Class ClsPointOfSales
    ''' <summary>
    ''' Callers must follow this parameter order (salesman, cost centre, then warehouse), which
    ''' differs from the assignment order below.
    ''' </summary>
    Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FinancialIDR As String, _
                  ByVal FYearR As String, ByVal currentLanguageR As String, ByVal UserNameEnterR As String, _
                  ByVal SalesmanIDR As String, ByVal CostCenterIDR As String, ByVal WarehouseIDR As String, ByVal CashierPosIDR As String, _
                  ByVal DemoR As String, ByVal BraCode As String)


        ' Each argument is stored as given, without any checks.
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        UserNameEnter = UserNameEnterR
        WarehousePosID = WarehouseIDR
        CostCenterPosID = CostCenterIDR
        SalesmanPosID = SalesmanIDR
        CashierPosID = CashierPosIDR
        Demo = DemoR
        BranchCodeNo = BraCode

    End Sub

End Class
