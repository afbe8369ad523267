Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices

''' <summary>
''' What the search windows below share: a search box over a list that is filled again as the
''' text changes; a double click or Enter picks the current row, Escape closes with nothing.
''' </summary>
Friend Module SearchWindows
    Function NewSearchList(ByVal Frm As Form, ByVal Search As TextBox) As DataGridView
        Dim Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .MultiSelect = False, .RowHeadersVisible = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .BackgroundColor = Color.WhiteSmoke,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Search.Dock = DockStyle.Top
        Frm.Controls.Add(Grid)
        Frm.Controls.Add(Search)
        Frm.Font = New Font("Tahoma", 9.0!)
        Frm.Size = New Size(640, 420)
        Frm.StartPosition = FormStartPosition.CenterParent
        Frm.RightToLeft = If(currentLanguage = "en-Us", RightToLeft.No, RightToLeft.Yes)
        Frm.MinimizeBox = False
        Frm.MaximizeBox = False
        Frm.ShowInTaskbar = False
        Frm.KeyPreview = True
        AddHandler Frm.KeyDown, Sub(s, e) If e.KeyCode = Keys.Escape Then Frm.Close()
        Return Grid
    End Function

    ''' <summary>
    ''' The rows of the SQL, its values given as @V0, @V1 …; the grid shows the columns named in
    ''' Headers ("Column|Arabic|English"), in that order, and hides the others.
    ''' </summary>
    Sub FillList(ByVal Grid As DataGridView, ByVal Headers() As String, ByVal Sql As String, ByVal ParamArray Values() As Object)
        Dim Tb As New DataTable
        Try
            Using Ad As New SqlDataAdapter(Sql, SqlConstring)
                For i As Integer = 0 To Values.Length - 1
                    Ad.SelectCommand.Parameters.AddWithValue("@V" & i, Values(i))
                Next
                Ad.Fill(Tb)
            End Using
        Catch ex As Exception
        End Try
        Grid.DataSource = Tb
        For Each Col As DataGridViewColumn In Grid.Columns
            Col.Visible = False
        Next
        For i As Integer = 0 To Headers.Length - 1
            Dim P() As String = Headers(i).Split("|"c)
            If Grid.Columns.Contains(P(0)) Then
                Grid.Columns(P(0)).Visible = True
                Grid.Columns(P(0)).HeaderText = If(currentLanguage = "en-Us", P(2), P(1))
                Grid.Columns(P(0)).DisplayIndex = i
            End If
        Next
    End Sub

    Function LangField(ByVal Field As String) As String
        Return If(currentLanguage = "en-Us", Field & "Eng", Field)
    End Function
End Module

''' <summary>
''' Finds an item in the branch's stock by number or name. The choice comes back in
''' ItemSearchNo, ItemSearchName, WareSearchNo and BacthSearchNo, all "" when nothing is picked.
''' </summary>
Public Class FrmSearchItemsAll
    Inherits Form
    Public ItemSearchNo As String = ""
    Public ItemSearchName As String = ""
    Public WareSearchNo As String = ""
    Public BacthSearchNo As String = ""
    Private WithEvents TxtSearch As New TextBox
    Private WithEvents Grid As DataGridView

    Public Sub New()
        Name = "FrmSearchItemsAll" : Text = "البحث عن الأصناف - Item Search"
        Grid = NewSearchList(Me, TxtSearch)
    End Sub

    ''' <summary>
    ''' Starts the search from the typed number, or from the name when no number is given.
    ''' </summary>
    Public Sub GETITEMSNO(ByVal ItemName As String, ByVal ItemNo As String)
        TxtSearch.Text = If(ItemNo <> "", ItemNo, ItemName)
    End Sub

    Private Sub FrmSearchItemsAll_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TxtSearch_TextChanged(sender, e)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        FillList(Grid, {"ItemID|رقم الصنف|Item No.", "ItemName|اسم الصنف|Item Name", "Warehouse|المستودع|Warehouse", "BatchNo|رقم التشغيلة|Batch No.", "QuantityAv|الكمية المتوفرة|Quantity"},
                 "SELECT Items.ItemID,Items." & LangField("ItemName") & " AS ItemName,Quantity.WareHouseID,BranchsAndWarehouse." & LangField("BWBrWaName") & " AS Warehouse,Quantity.BatchNo,Quantity.QuantityAv FROM Items" &
                 " LEFT JOIN Quantity ON Quantity.ItemID=Items.ItemID AND Quantity.BranchID=@V0 LEFT JOIN BranchsAndWarehouse ON BranchsAndWarehouse.BWCode=Quantity.WareHouseID" &
                 " WHERE Items.ItemID LIKE @V1 OR Items.ItemName LIKE @V2 OR Items.ItemNameEng LIKE @V2 ORDER BY Items.ItemID", BranchID, TxtSearch.Text & "%", "%" & TxtSearch.Text & "%")
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub FrmSearchItemsAll_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Grid.CurrentRow IsNot Nothing Then Choose()
    End Sub

    Private Sub Choose()
        Dim R As DataGridViewRow = Grid.CurrentRow
        If R Is Nothing Then Exit Sub
        ItemSearchNo = R.Cells("ItemID").Value.ToString
        ItemSearchName = R.Cells("ItemName").Value.ToString
        WareSearchNo = R.Cells("WareHouseID").Value.ToString
        BacthSearchNo = R.Cells("BatchNo").Value.ToString
        Close()
    End Sub
End Class

''' <summary>
''' Lists the items; the one picked goes to GetItemR of the window that opened the search, which
''' is the window active when GETITEMSNO is called.
''' </summary>
Public Class FrmSearchItems
    Inherits Form
    Private WithEvents TxtSearch As New TextBox
    Private WithEvents Grid As DataGridView
    Private Caller As Form

    Public Sub New()
        Name = "FrmSearchItems" : Text = "قائمة الأصناف - Items List"
        Grid = NewSearchList(Me, TxtSearch)
    End Sub

    ''' <summary>
    ''' FrmType is the caller's code ("SIn"); ItemNo is the text the list starts from.
    ''' </summary>
    Public Sub GETITEMSNO(ByVal FrmType As String, ByVal ItemNo As String)
        Caller = Form.ActiveForm
        If Caller IsNot Nothing AndAlso Caller.IsMdiContainer Then Caller = Caller.ActiveMdiChild
        TxtSearch.Text = ItemNo
    End Sub

    Private Sub FrmSearchItems_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TxtSearch_TextChanged(sender, e)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        FillList(Grid, {"ItemID|رقم الصنف|Item No.", "ItemName|اسم الصنف|Item Name"},
                 "SELECT ItemID," & LangField("ItemName") & " AS ItemName FROM Items WHERE ItemID LIKE @V0 OR ItemName LIKE @V1 OR ItemNameEng LIKE @V1 ORDER BY ItemID",
                 TxtSearch.Text & "%", "%" & TxtSearch.Text & "%")
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub FrmSearchItems_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Grid.CurrentRow IsNot Nothing Then Choose()
    End Sub

    Private Sub Choose()
        If Grid.CurrentRow Is Nothing Then Exit Sub
        If Caller IsNot Nothing Then CallByName(Caller, "GetItemR", CallType.Method, Grid.CurrentRow.Cells("ItemID").Value.ToString)
        Close()
    End Sub
End Class

''' <summary>
''' Picks a row of one basic list, chosen by Frm: "1" cost centres, "16" branches, "20"
''' customers. NOR is the code picked, "0" when nothing is.
''' </summary>
Public Class FrmSearchData
    Inherits Form
    Public Frm As String = ""
    Public NOR As String = "0"
    Private WithEvents TxtSearch As New TextBox
    Private WithEvents Grid As DataGridView

    Public Sub New()
        Name = "FrmSearchData" : Text = "بحث - Search"
        Grid = NewSearchList(Me, TxtSearch)
    End Sub

    Private Sub FrmSearchData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Select Case Frm
            Case "1" : Text = "مراكز التكلفة - Cost Centres"
            Case "16" : Text = "الفروع - Branches"
            Case "20" : Text = "العملاء - Customers"
        End Select
        TxtSearch_TextChanged(sender, e)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        Dim Sql As String
        Select Case Frm
            Case "1" : Sql = "SELECT MDCode AS Code," & LangField("MName") & " AS Name FROM MainData WHERE MFrmValue=15"
            Case "16" : Sql = "SELECT BWCode AS Code," & LangField("BWBrWaName") & " AS Name FROM BranchsAndWarehouse WHERE BWType=0"
            Case "20" : Sql = "SELECT ProviderCustomerID AS Code," & LangField("PCName") & " AS Name FROM ProviderCustomers WHERE FrmValueCust=0"
            Case Else : Exit Sub
        End Select
        FillList(Grid, {"Code|الرقم|No.", "Name|الاسم|Name"}, "SELECT * FROM (" & Sql & ") AS L WHERE Name LIKE @V0 ORDER BY Code", "%" & TxtSearch.Text & "%")
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub FrmSearchData_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Grid.CurrentRow IsNot Nothing Then Choose()
    End Sub

    Private Sub Choose()
        If Grid.CurrentRow Is Nothing Then Exit Sub
        NOR = Grid.CurrentRow.Cells("Code").Value.ToString
        Close()
    End Sub
End Class
