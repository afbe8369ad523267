Imports Classes

''' <summary>
''' Finds a customer (GETTypeNO 0) or a supplier (1) by number or name; the choice comes back in
''' CustSearchNo and CustSearchName, both "" when nothing is picked.
''' </summary>
Public Class FrmSearchProviderAll
    Inherits Form
    Public CustSearchNo As String = ""
    Public CustSearchName As String = ""
    ''' <summary>
    ''' TypeNo stays 0, the customers, when GETTypeNO is never called.
    ''' </summary>
    Private TypeNo As Integer
    Private WithEvents TxtSearch As New TextBox
    Private WithEvents Grid As DataGridView

    Public Sub New()
        Name = "FrmSearchProviderAll" : Text = "البحث عن العملاء والموردين - Customer and Supplier Search"
        Grid = ClsListWindows.NewListGrid(Me, TxtSearch)
        Size = New Size(560, 400)
    End Sub

    ''' <summary>
    ''' 0 lists the customers, 1 the suppliers (ProviderCustomers.FrmValueCust).
    ''' </summary>
    Public Sub GETTypeNO(ByVal TypeNoR As Integer)
        TypeNo = TypeNoR
    End Sub

    ''' <summary>
    ''' Running the search with the box empty fills the list at once: the patterns become "%" and
    ''' "%%", which match every row of the chosen type.
    ''' </summary>
    Private Sub FrmSearchProviderAll_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TxtSearch_TextChanged(sender, e)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        ' The English name column is read under the alias PCName. This keeps the grid column, and
        ' Choose's lookup by that name, the same in either language.
        Dim NameField As String = If(currentLanguage = "en-Us", "PCNameEng", "PCName")
        ClsListWindows.FillList(Grid, {"ProviderCustomerID|الرقم|No.", "PCName|الاسم|Name"},
                                "SELECT ProviderCustomerID," & NameField & " AS PCName FROM ProviderCustomers WHERE FrmValueCust=@V0 AND (CAST(ProviderCustomerID AS nvarchar(50)) LIKE @V1 OR PCName LIKE @V2 OR PCNameEng LIKE @V2) ORDER BY ProviderCustomerID",
                                TypeNo, TxtSearch.Text & "%", "%" & TxtSearch.Text & "%")
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' RowIndex is -1 when the header is double-clicked, and that must not pick a row.
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub FrmSearchProviderAll_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Grid.CurrentRow IsNot Nothing Then Choose()
    End Sub

    Private Sub Choose()
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' The cells are read by column name, so these names must match the keys given to FillList.
        CustSearchNo = Grid.CurrentRow.Cells("ProviderCustomerID").Value.ToString
        CustSearchName = Grid.CurrentRow.Cells("PCName").Value.ToString
        ' Closing with the fields set is how the caller learns the choice; closing any other way
        ' leaves both fields "".
        Close()
    End Sub
End Class
