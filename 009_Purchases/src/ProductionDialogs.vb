Imports System.Data.SqlClient

''' <summary>
''' Finds a customer (GETTypeNO 0) or a supplier (1) by number or name; the choice comes back in
''' CustSearchNo and CustSearchName, both "" when nothing is picked.
''' </summary>
Public Class FrmSearchProviderAll
    Inherits Form
    Public CustSearchNo As String = ""
    Public CustSearchName As String = ""
    Private TypeNo As Integer
    Private WithEvents TxtSearch As New TextBox With {.Dock = DockStyle.Top}
    Private WithEvents Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .AllowUserToDeleteRows = False, .MultiSelect = False, .RowHeadersVisible = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .BackgroundColor = Color.WhiteSmoke,
        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Name = "FrmSearchProviderAll" : Text = "البحث عن العملاء والموردين - Customer and Supplier Search"
        Controls.Add(Grid)
        Controls.Add(TxtSearch)
        Font = New Font("Tahoma", 9.0!)
        Size = New Size(560, 400)
        StartPosition = FormStartPosition.CenterParent
        RightToLeft = If(currentLanguage = "en-Us", RightToLeft.No, RightToLeft.Yes)
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' 0 lists the customers, 1 the suppliers (ProviderCustomers.FrmValueCust).
    ''' </summary>
    Public Sub GETTypeNO(ByVal TypeNoR As Integer)
        TypeNo = TypeNoR
    End Sub

    Private Sub FrmSearchProviderAll_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TxtSearch_TextChanged(sender, e)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        Dim Tb As New DataTable
        Dim NameField As String = If(currentLanguage = "en-Us", "PCNameEng", "PCName")
        Try
            Using Ad As New SqlDataAdapter("SELECT ProviderCustomerID," & NameField & " AS PCName FROM ProviderCustomers WHERE FrmValueCust=@Type AND (CAST(ProviderCustomerID AS nvarchar(50)) LIKE @No OR PCName LIKE @Name OR PCNameEng LIKE @Name) ORDER BY ProviderCustomerID", SqlConstring)
                Ad.SelectCommand.Parameters.AddWithValue("@Type", TypeNo)
                Ad.SelectCommand.Parameters.AddWithValue("@No", TxtSearch.Text & "%")
                Ad.SelectCommand.Parameters.AddWithValue("@Name", "%" & TxtSearch.Text & "%")
                Ad.Fill(Tb)
            End Using
        Catch ex As Exception
        End Try
        Grid.DataSource = Tb
        If Grid.Columns.Contains("PCName") Then
            Grid.Columns("ProviderCustomerID").HeaderText = If(currentLanguage = "en-Us", "No.", "الرقم")
            Grid.Columns("PCName").HeaderText = If(currentLanguage = "en-Us", "Name", "الاسم")
        End If
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub FrmSearchProviderAll_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Enter AndAlso Grid.CurrentRow IsNot Nothing Then Choose()
    End Sub

    Private Sub Choose()
        If Grid.CurrentRow Is Nothing Then Exit Sub
        CustSearchNo = Grid.CurrentRow.Cells("ProviderCustomerID").Value.ToString
        CustSearchName = Grid.CurrentRow.Cells("PCName").Value.ToString
        Close()
    End Sub
End Class
