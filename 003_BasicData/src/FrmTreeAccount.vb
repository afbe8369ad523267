Imports System.Data.SqlClient

''' <summary>
''' The account picker: the chart of accounts (TreeAccount) as a tree, each account under its
''' MainAccountNo. OK, Enter or a double-click on an account puts its AccID in AccNoR and closes
''' the window; Cancel leaves AccNoR as it was.
''' </summary>
Public Class FrmTreeAccount
    Inherits Form

    Friend WithEvents TreeView1 As New TreeView
    Friend WithEvents BtnOk As New Button
    Friend WithEvents BtnCancel As New Button

    Public Sub New()
        Dim Eng As Boolean = currentLanguage = "en-Us"
        Name = "FrmTreeAccount"
        Text = If(Eng, "Chart of accounts", "دليل الحسابات")
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
        ClientSize = New Size(420, 520)
        If Not Eng Then RightToLeft = RightToLeft.Yes
        TreeView1.SetBounds(10, 10, 400, 464)
        TreeView1.HideSelection = False
        BtnOk.SetBounds(If(Eng, 254, 91), 484, 75, 26)
        BtnOk.Text = If(Eng, "OK", "موافق")
        BtnCancel.SetBounds(If(Eng, 335, 10), 484, 75, 26)
        BtnCancel.Text = If(Eng, "Cancel", "إلغاء")
        BtnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange({TreeView1, BtnOk, BtnCancel})
        AcceptButton = BtnOk
        CancelButton = BtnCancel
        LoadAccounts()
    End Sub

    ''' <summary>The AccID of the account chosen here; the part's shared AccNoR.</summary>
    Public Property AccNoR As String
        Get
            Return ModBasicData.AccNoR
        End Get
        Set(ByVal value As String)
            ModBasicData.AccNoR = value
        End Set
    End Property

    ''' <summary>
    ''' Reads every account and hangs each under its parent; an account whose parent is not found
    ''' is a root. No connection gives an empty tree.
    ''' </summary>
    Private Sub LoadAccounts()
        Dim Tb As New DataTable
        Try
            Using Ad As New SqlDataAdapter("SELECT AccID,AccName,AccNameEng,MainAccountNo FROM TreeAccount ORDER BY AccID", SqlConstring)
                Ad.Fill(Tb)
            End Using
        Catch ex As Exception
        End Try
        Dim Nodes As New Dictionary(Of String, TreeNode)
        For Each R As DataRow In Tb.Rows
            Dim AccName As String = R(If(currentLanguage = "en-Us", "AccNameEng", "AccName")).ToString
            Nodes(R("AccID").ToString) = New TreeNode(R("AccID").ToString & " - " & AccName) With {.Name = R("AccID").ToString}
        Next
        For Each R As DataRow In Tb.Rows
            Dim Node As TreeNode = Nodes(R("AccID").ToString)
            Dim Parent As TreeNode = Nothing
            If Nodes.TryGetValue(R("MainAccountNo").ToString, Parent) AndAlso Parent IsNot Node Then
                Parent.Nodes.Add(Node)
            Else
                TreeView1.Nodes.Add(Node)
            End If
        Next
    End Sub

    Private Sub Pick()
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        AccNoR = TreeView1.SelectedNode.Name
        DialogResult = DialogResult.OK
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Pick()
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        Pick()
    End Sub
End Class
