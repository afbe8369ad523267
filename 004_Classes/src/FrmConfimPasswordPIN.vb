Imports Classes.ModClasses

''' <summary>
''' The PIN dialog that lets an edit or delete go on for a user without that right: a user who
''' holds the PIN right (ClsPermissions.OperationPIN) in this branch types his password. P is that
''' user's ID once confirmed, and 0 when the dialog is cancelled.
''' </summary>
Public Class FrmConfimPasswordPIN
    Inherits Form

    Public P As Integer = 0
    Friend WithEvents TxtPassword As New TextBox
    Friend WithEvents BtnOk As New Button
    Friend WithEvents BtnCancel As New Button
    Private Clsmain As New ClsClasses
    Private ClsPer As New ClsPermissions

    Public Sub New()
        Name = "FrmConfimPasswordPIN"
        Text = Clsmain.GetMsg("PinTitleN")
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        ClientSize = New Size(260, 80)
        TxtPassword.SetBounds(10, 12, 240, 23)
        TxtPassword.UseSystemPasswordChar = True
        BtnOk.SetBounds(94, 45, 75, 26)
        BtnOk.Text = Clsmain.GetMsg("OkN")
        BtnCancel.SetBounds(175, 45, 75, 26)
        BtnCancel.Text = Clsmain.GetMsg("CancelN")
        Controls.AddRange({TxtPassword, BtnOk, BtnCancel})
        AcceptButton = BtnOk
        CancelButton = BtnCancel
    End Sub

    ''' <summary>
    ''' The ID of the active user whose password this is and who holds the PIN right here, else 0.
    ''' </summary>
    Public Function CheckPIN(ByVal Password As String) As Integer
        Dim Users As New DataTable
        Try
            Using Ad As New SqlClient.SqlDataAdapter("SELECT UserID,UserPassword FROM UsersData WHERE NoActive='False'", SqlConstring)
                Ad.Fill(Users)
            End Using
        Catch ex As Exception
            Return 0
        End Try
        For Each Row As DataRow In Users.Rows
            If Encr_Descr_Class.Decrypt(Row("UserPassword").ToString) = Password AndAlso
               ClsPer.HasPermission(CStr(Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", Row("UserID"), "BranchID", Val(BranchID))), ClsPermissions.Permissions.OperationPIN) Then
                Return CInt(Row("UserID"))
            End If
        Next
        Return 0
    End Function

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        P = CheckPIN(TxtPassword.Text)
        If P = 0 Then
            MessageBox.Show(Clsmain.GetMsg("PassWordErrorN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPassword.SelectAll()
            TxtPassword.Focus()
        Else
            Close()
        End If
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click
        P = 0
        Close()
    End Sub
End Class
