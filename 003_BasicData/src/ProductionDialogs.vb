Imports Classes

''' <summary>
''' The search windows below show the names in the current language.
''' </summary>
Friend Module SearchWindows
    ''' <summary>
    ''' Gives the English column only for the exact language name "en-Us" and the Arabic one for
    ''' anything else, including an unset language: LangField("ItemName") is "ItemNameEng" in
    ''' English and "ItemName" otherwise.
    ''' </summary>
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
    ''' <summary>
    ''' Choose sets all four fields together. An item with no Quantity row in the branch has a null
    ''' warehouse and batch, so WareSearchNo and BacthSearchNo come back as "" even after a pick.
    ''' </summary>
    Public ItemSearchNo As String = ""
    Public ItemSearchName As String = ""
    Public WareSearchNo As String = ""
    Public BacthSearchNo As String = ""
    Private WithEvents TxtSearch As New TextBox
    Private WithEvents Grid As DataGridView

    Public Sub New()
        Name = "FrmSearchItemsAll" : Text = "البحث عن الأصناف - Item Search"
        Grid = ClsListWindows.NewListGrid(Me, TxtSearch)
    End Sub

    ''' <summary>
    ''' Starts the search from the typed number, or from the name when no number is given.
    ''' </summary>
    Public Sub GETITEMSNO(ByVal ItemName As String, ByVal ItemNo As String)
        ' The number wins when both are given: ("Bolt", "1002") searches "1002", while ("Bolt",
        ' "") searches "Bolt". Changing the text refills the list through TextChanged.
        TxtSearch.Text = If(ItemNo <> "", ItemNo, ItemName)
    End Sub

    Private Sub FrmSearchItemsAll_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Setting the box to the text it already holds raises no TextChanged, so the first list is
        ' filled here, e.g. when GETITEMSNO was never called or left the box empty.
        TxtSearch_TextChanged(sender, e)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        ' The branch filter sits in the join, not in WHERE. An item without stock in BranchID
        ' still shows once with empty stock columns, and one held in several warehouses or batches
        ' shows once per Quantity row. The number matches as a prefix ("10" finds 1002, not 2100),
        ' and either name matches anywhere in it.
        ClsListWindows.FillList(Grid, {"ItemID|رقم الصنف|Item No.", "ItemName|اسم الصنف|Item Name", "Warehouse|المستودع|Warehouse", "BatchNo|رقم التشغيلة|Batch No.", "QuantityAv|الكمية المتوفرة|Quantity"},
                 "SELECT Items.ItemID,Items." & LangField("ItemName") & " AS ItemName,Quantity.WareHouseID,BranchsAndWarehouse." & LangField("BWBrWaName") & " AS Warehouse,Quantity.BatchNo,Quantity.QuantityAv FROM Items" &
                 " LEFT JOIN Quantity ON Quantity.ItemID=Items.ItemID AND Quantity.BranchID=@V0 LEFT JOIN BranchsAndWarehouse ON BranchsAndWarehouse.BWCode=Quantity.WareHouseID" &
                 " WHERE Items.ItemID LIKE @V1 OR Items.ItemName LIKE @V2 OR Items.ItemNameEng LIKE @V2 ORDER BY Items.ItemID", BranchID, TxtSearch.Text & "%", "%" & TxtSearch.Text & "%")
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' Row index -1 is the header row, so a double-click there picks nothing.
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
        ' The window closes without setting a DialogResult; the caller reads the public fields
        ' once it has closed.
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
    ''' <summary>
    ''' The window that receives the pick. It is fixed when GETITEMSNO runs, not when the pick is
    ''' made.
    ''' </summary>
    Private Caller As Form

    Public Sub New()
        Name = "FrmSearchItems" : Text = "قائمة الأصناف - Items List"
        Grid = ClsListWindows.NewListGrid(Me, TxtSearch)
    End Sub

    ''' <summary>
    ''' FrmType is the caller's code ("SIn"); ItemNo is the text the list starts from.
    ''' </summary>
    Public Sub GETITEMSNO(ByVal FrmType As String, ByVal ItemNo As String)
        ' This must run before the window is shown, or the active form would be this window
        ' itself. In an MDI frame, the active child is taken instead of the frame.
        Caller = Form.ActiveForm
        If Caller IsNot Nothing AndAlso Caller.IsMdiContainer Then Caller = Caller.ActiveMdiChild
        TxtSearch.Text = ItemNo
    End Sub

    Private Sub FrmSearchItems_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TxtSearch_TextChanged(sender, e)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        ' There is no branch filter here, so each item appears once. The number matches as a
        ' prefix and either name matches anywhere.
        ClsListWindows.FillList(Grid, {"ItemID|رقم الصنف|Item No.", "ItemName|اسم الصنف|Item Name"},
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
        ' The caller is reached late-bound: it needs a public GetItemR that takes the item number
        ' as one text argument. With no caller, the pick is dropped and the window still closes.
        If Caller IsNot Nothing Then CallByName(Caller, "GetItemR", CallType.Method, Grid.CurrentRow.Cells("ItemID").Value.ToString)
        Close()
    End Sub
End Class

''' <summary>
''' Picks a row of one basic list, chosen by Frm: "1" cost centres, "16" branches, "20"
''' customers, "8" cars, "24" users, "26" the branch's salesmen. NOR is the code picked, "0" when
''' nothing is.
''' </summary>
Public Class FrmSearchData
    Inherits Form
    ''' <summary>
    ''' Set this before the window loads. A code outside the six listed keeps the plain Search title
    ''' and leaves the list empty, because TextChanged then exits before any query.
    ''' </summary>
    Public Frm As String = ""
    Public NOR As String = "0"
    Private WithEvents TxtSearch As New TextBox
    Private WithEvents Grid As DataGridView

    Public Sub New()
        Name = "FrmSearchData" : Text = "بحث - Search"
        Grid = ClsListWindows.NewListGrid(Me, TxtSearch)
    End Sub

    Private Sub FrmSearchData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Select Case Frm
            Case "1" : Text = "مراكز التكلفة - Cost Centres"
            Case "16" : Text = "الفروع - Branches"
            Case "20" : Text = "العملاء - Customers"
            Case "8" : Text = "السيارات - Cars"
            Case "24" : Text = "المستخدمون - Users"
            Case "26" : Text = "المندوبون - Salesmen"
        End Select
        TxtSearch_TextChanged(sender, e)
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        Dim Sql As String
        Select Case Frm
            ' Each query renames its key to Code and its text to Name, so the single outer query
            ' below can filter and sort any of them.
            Case "1" : Sql = "SELECT MDCode AS Code," & LangField("MName") & " AS Name FROM MainData WHERE MFrmValue=15"
            Case "16" : Sql = "SELECT BWCode AS Code," & LangField("BWBrWaName") & " AS Name FROM BranchsAndWarehouse WHERE BWType=0"
            Case "20" : Sql = "SELECT ProviderCustomerID AS Code," & LangField("PCName") & " AS Name FROM ProviderCustomers WHERE FrmValueCust=0"
            Case "8" : Sql = "SELECT NoID AS Code,TypeCar + ' | ' + PlantNo AS Name FROM CarsData"
            Case "24" : Sql = "SELECT UserID AS Code,UserName AS Name FROM UsersData"
            ' BranchID always goes as @V1; only this query reads it, and the others leave it
            ' unused.
            Case "26" : Sql = "SELECT SalesManCode AS Code," & LangField("SalName") & " AS Name FROM SalesManInfo WHERE BranchID=@V1"
            Case Else : Exit Sub
        End Select
        ' Only Name is searched, anywhere in it: typing "ali" sends "%ali%", and typing a code
        ' finds nothing by that code.
        ClsListWindows.FillList(Grid, {"Code|الرقم|No.", "Name|الاسم|Name"}, "SELECT * FROM (" & Sql & ") AS L WHERE Name LIKE @V0 ORDER BY Code", "%" & TxtSearch.Text & "%", BranchID)
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        If e.RowIndex >= 0 Then Choose()
    End Sub

    Private Sub FrmSearchData_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Grid.CurrentRow IsNot Nothing Then Choose()
    End Sub

    Private Sub Choose()
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' Any pick replaces the starting "0" with the row's code as text.
        NOR = Grid.CurrentRow.Cells("Code").Value.ToString
        Close()
    End Sub
End Class
