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
        Arams()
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
        OpenChild(New FrmMainIcons)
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

    ' The menu items that open the windows of their names.
    Private Sub FrmChangePass_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmChangePass.Click
        OpenChild(New FilesManager.FrmChangePass)
    End Sub
    Private Sub FrmBachground_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmBachground.Click
        OpenChild(New FilesManager.FrmBachground)
    End Sub
    Private Sub FrmColorForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmColorForm.Click
        OpenChild(New FilesManager.FrmColorForm)
    End Sub
    Private Sub FrmTask_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmTask.Click, TsMsg.Click
        OpenChild(New FilesManager.FrmTask)
    End Sub
    Private Sub FrmCalnderEvenvt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCalnderEvenvt.Click
        OpenChild(New FilesManager.FrmCalnderEvenvt)
    End Sub
    Private Sub FrmEmail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmEmail.Click
        OpenChild(New FilesManager.FrmEmail)
    End Sub
    Private Sub FrmSendSMS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmSendSMS.Click
        OpenChild(New FilesManager.FrmSendSMS)
    End Sub
    Private Sub FrmBranch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmBranch.Click
        OpenChild(New BasicData.FrmBranch)
    End Sub
    Private Sub FrmWarehouse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmWarehouse.Click
        OpenChild(New BasicData.FrmWarehouse)
    End Sub
    Private Sub FrmBranchWare_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmBranchWare.Click
        OpenChild(New BasicData.FrmBranchWare)
    End Sub
    Private Sub FrmCopyItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCopyItem.Click
        OpenChild(New BasicData.FrmCopyItem)
    End Sub
    Private Sub FrmAccountingSetting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmAccountingSetting.Click
        OpenChild(New Accounting.FrmAccountingSetting)
    End Sub
    Private Sub FrmCloseFini_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCloseFini.Click
        OpenChild(New Accounting.FrmCloseFini)
    End Sub
    Private Sub FrmCurrentSystem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCurrentSystem.Click
        OpenChild(New SettingSystem.FrmCurrentSystem)
    End Sub
    Private Sub FrmSettingSMS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmSettingSMS.Click
        OpenChild(New SettingSystem.FrmSettingSMS)
    End Sub
    Private Sub FrmSettingSyn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmSettingSyn.Click
        OpenChild(New Data_Synchronization.FrmSettingSyn)
    End Sub
    Private Sub FrmDesgnReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmDesgnReport.Click
        OpenChild(New Reports.FrmDesgnReport)
    End Sub
    Private Sub FrmDesignCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmDesignCheck.Click
        OpenChild(New SettingSystem.FrmDesignCheck)
    End Sub
    Private Sub FrmBackup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmBackup.Click
        OpenChild(New FilesManager.FrmBackup)
    End Sub
    Private Sub FrmArchive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmArchive.Click
        OpenChild(New FilesManager.FrmArchive)
    End Sub

    ''' <summary>
    ''' Shows in the status bar how many of the user's tasks and messages are still unread.
    ''' </summary>
    Public Sub SelectMsg()
        TsMsg.Text = Clsmain.GetMsg("UnreadMsgN") & " " & Clsmain.GetCount5("TasksMessages", "UserID", UserLoginID, "ReadTask", False)
    End Sub
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        SelectMsg()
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
        OpenChild(New SettingSystem.FrmOptionsSystem)
    End Sub
    Public Sub UserLogin()
        OpenChild(New FilesManager.FrmPermissionsUsers)
    End Sub
End Class
End Namespace
