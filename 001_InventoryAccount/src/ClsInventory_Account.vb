' Reads the application status from the app settings and copies caller-supplied session values
' (user, branch, financial year, language, demo) into shared fields.
Imports Classes.ClsMain.Enums

Namespace Inventory_Account
Public Class ClsInventory_Account


    Public Function GetStatuesApplication()
        Return My.Settings.Item("StatusApplication").ToString
    End Function

    Public Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FinancialIDR As String, ByVal FYearR As String, ByVal currentLanguageR As String, ByVal DemoR As String)
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinicailID = FinancialIDR
        ' CBool accepts "True"/"False" or numeric text, so "1" gives True and "0" gives False; any
        ' other text throws InvalidCastException.
        FYear = CBool(FYearR)
        currentLanguage = currentLanguageR
        Demo = DemoR
    End Sub

End Class
End Namespace
