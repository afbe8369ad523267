Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the settings that saving and printing use, and fills the cost centres and the
    ''' customers the order is sorted for.
    ''' </summary>
    Private Sub FrmOrderProductionSort_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        GetSetting()
        Dim Eng As String = If(currentLanguage = "en-Us", "Eng", "")
        Dim Ds As New DataSet
        ' Cost centres are MainData 15, with a first "none" row of value 0 that a new order selects.
        Clsmain.filldataset(CmbCostCenter, Ds, "SELECT MDCode,MName,MNameEng FROM MainData WHERE MFrmValue=15", "2")
        Clsmain.FILLCOMBOBOX6("ProviderCustomers", "PCName" & Eng, "ProviderCustomerID", "FrmValueCust", 0, CmbNameProvider)
        ' The unit and warehouse columns of the product grid show names for the IDs FillData copies in.
        Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName" & Eng, "MDCode", CmbUnitD)
        Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName" & Eng, "BWCode", "BWType", 1, CmbWare)
    End Sub
End Class
