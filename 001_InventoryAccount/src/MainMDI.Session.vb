Imports Classes

Namespace Inventory_Account
''' <summary>
''' The main window's members that its menus, keys and load call: the branch list, title and
''' settings set up when it is shown, the idle lock, closing the open windows, logging out,
''' switching the language, and the windows that the toolbar's system buttons open.
''' </summary>
Partial Public Class MainMDI
    Private WithEvents IdleLock As IdleTimeout

    Private Sub MainMDI_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        LoadDispay()
        AppStatus()
        GetSetting()
        ' The login window sets the idle minutes after Show(), and Mono raises Shown inside Show():
        ' the lock starts once the login code has run.
        BeginInvoke(New MethodInvoker(AddressOf StartIdleLock))
    End Sub

    ''' <summary>
    ''' The idle minutes typed at login lock the session when no key or mouse is used for that long.
    ''' </summary>
    Private Sub StartIdleLock()
        If TimerClosePro > 0 Then
            IdleLock = New IdleTimeout(TimeSpan.FromMinutes(TimerClosePro))
            Application.AddMessageFilter(IdleLock)
        End If
    End Sub

    Private Sub IdleLock_UserIsIdle() Handles IdleLock.UserIsIdle
        ExitCurrentUser()
    End Sub

    ''' <summary>
    ''' Closes every open window inside the main window.
    ''' </summary>
    Public Sub CloseAllForms()
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' True when a window of that name is already open inside the main window (it stays as it is).
    ''' </summary>
    Private Function NOtOpen1(ByVal frm As String) As Boolean
        For Each FR As Form In Me.MdiChildren
            If UCase(FR.Name) = UCase(frm) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Logs the user out: the open windows and the main window close and the login window shows.
    ''' </summary>
    Public Sub ExitCurrentUser()
        If IdleLock IsNot Nothing Then
            Application.RemoveMessageFilter(IdleLock)
            IdleLock = Nothing
        End If
        CloseAllForms()
        FClos = "1"
        Me.Close()
        FrmLogin.PasswordTextBox.Text = ""
        FrmLogin.Show()
    End Sub

    ''' <summary>
    ''' Switches between Arabic and English; the language is read at start, so the program starts again.
    ''' </summary>
    Public Sub ChangeLanguageRun()
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "Lang", If(currentLanguage = "ar-Sa", "en-Us", "ar-Sa"))
        FClos = "1"
        Application.Restart()
    End Sub

    Private Sub OpenChild(ByVal Child As Form)
        If NOtOpen(Child.Name) = False Then
            Child.MdiParent = Me
            Child.Show()
        End If
    End Sub

    ' The menu items that run the same members as the toolbar and the keys.
    Private Sub FrmExitSystem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmExitSystem.Click
        BTNEXITSYSTEM()
    End Sub
    Private Sub FrmLogoutUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmLogoutUser.Click
        ExitCurrentUser()
    End Sub
    Private Sub FrmCloseForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCloseForm.Click
        CloseAllForms()
    End Sub
    Private Sub FrmEngLang_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmEngLang.Click
        ChangeLanguageRun()
    End Sub
    Private Sub FrmIconsForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmIconsForm.Click
        HideIcos()
    End Sub
    Private Sub FrmSytemArams_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmSytemArams.Click
        AramsData()
    End Sub
    Private Sub FrmUserPerm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmUserPerm.Click
        UserLogin()
    End Sub
    Private Sub FrmSystemOp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmSystemOp.Click
        SystemOptions()
    End Sub
    Private Sub FrmRecordMove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmRecordMove.Click, FrmSysRecord.Click, FrmStatRecord.Click
        RecordUser()
    End Sub
    Private Sub FrmTransferFinger_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmTransferFinger.Click
        TransferDivece()
    End Sub
    Private Sub FrmRotatAccount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmRotatAccount.Click
        OpenChild(New FrmTransferBalance)
    End Sub
    Private Sub FrmActiveSystem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmActiveSystem.Click
        OpenChild(New SettingSystem.FrmRegisteration)
    End Sub

    Public Sub AramsData()
        OpenChild(New FrmArams)
    End Sub
    Public Sub TransferDivece()
        OpenChild(New BasicData.FrmTransferFinger)
    End Sub
    Public Sub RecordUser()
        OpenChild(New SettingSystem.FrmRecordUsers)
    End Sub
    Public Sub SystemOptions()
        OpenChild(New SettingSystem.FrmSystemOptions)
    End Sub
    Public Sub UserLogin()
        OpenChild(New SettingSystem.FrmUserPermission)
    End Sub
End Class
End Namespace
