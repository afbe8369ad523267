' Sets up the main MDI window and lets the user switch the active branch, open update and
' bulk-delete screens behind a password check, run a maintenance backup, and rebuild the form or
' its title bar. Load and GetBranchData share the same order of steps: first set BranchID and the
' branch and user names in shared variables, then call SelectMsg, then fetch the two permission
' strings for that user and branch, and only then apply them through SetThisFormPermissions.
' LoadDispay builds the branch menu items whose Click is handled by GetBranchData.
Imports Classes
Imports SettingSystem
Imports FilesManager

Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits System.Windows.Forms.Form

#Region "Scripts"

    Private Sub MainMDI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
        End If
        ' The UI culture is changed before any text is assigned, so SetLanguageTexts and SelectMsg
        ' below see the selected language.
        My.Application.ChangeUICulture(currentLanguage)
        SynGaid = Clsmain.GetCount3("Synchronization", "SynGaidEntry", "True")
        If currentLanguage = "ar-Sa" Then
            ' Uses the Arabic name column for the branch whose BWCode equals BranchID and whose
            ' BWType is 0, the same filter LoadDispay uses for the branch menu.
            TsBranchNameR.Text = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID, "BWType", 0)
        ElseIf currentLanguage = "en-Us" Then
            TsBranchNameR.Text = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", BranchID, "BWType", 0)
        End If
        TsUserNameR.Text = Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserLoginID)
        ' Copies the displayed names into shared variables so other code can read the current
        ' branch and user.
        BranchName = TsBranchNameR.Text : UserName = TsUserNameR.Text
        SetLanguageTexts()
        SelectMsg()
        ' Both permission strings must be loaded before SetThisFormPermissions runs, because they
        ' are keyed by the current user and branch.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringHr = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        Dim time As DateTime = DateTime.Now
        ' Both the Gregorian and the Hijri date come from one DateTime value, so the two labels
        ' show the same day.
        TsDateM.Text = Clsmain.ConvertDateCalendarG(time)
        TsDateH.Text = Clsmain.ConvertDateCalendarH(time)
    End Sub

#End Region

    Public Sub GetBranchData(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' If a child form is still open after CloseAllForms, the loop below exits on its first
        ' item and the branch is not changed.
        CloseAllForms()
        For Each foundForm As Form In Me.MdiChildren 'If a child form found
            Exit Sub
        Next
        Dim TsBranch = TryCast(sender, System.Windows.Forms.ToolStripItem)
        TsBranchNameR.Text = TsBranch.Text
        BranchName = TsBranch.Text
        ' The Tag holds the BWCode value that LoadDispay stored, so BranchID becomes that branch's
        ' code.
        BranchID = TsBranch.Tag.ToString
        SelectMsg()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringHr = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        GetUserOthers()
        SetModuleValues()

    End Sub
    'Branch Select
    Private Sub LoadDispay()
        Dim ds As New DataSet
        Dim conB As New SqlClient.SqlConnection
        conB.ConnectionString = Sqlconstring()
        ' Constraints are turned off so Fill loads the rows without checking keys.
        ds.EnforceConstraints = False
        Dim Mysql As String
        If conB.State = ConnectionState.Closed Then conB.Open()
        Mysql = "Select  BWCode,BWBrWaName,BWBrWaNameEng from BranchsAndWarehouse where BWType=0"
        Dim da As New SqlClient.SqlDataAdapter(Mysql, conB)
        ds.Clear()
        da.Fill(ds, "BranchsAndWarehouse")
        da.Dispose()
        conB.Close()

        For Each rowMain As DataRow In ds.Tables("BranchsAndWarehouse").Rows
            Dim tsBranch As New ToolStripMenuItem
            ' Rows with a null BWCode get no menu item. A row's text is set only for ar-Sa or
            ' en-Us.
            If Not rowMain.IsNull("BWCode") Then
                tsBranch.Tag = rowMain("BWCode")
                If currentLanguage = "ar-Sa" Then
                    tsBranch.Text = rowMain("BWBrWaName")
                ElseIf currentLanguage = "en-Us" Then
                    tsBranch.Text = rowMain("BWBrWaNameEng")
                End If
                AddHandler tsBranch.Click, AddressOf GetBranchData
                TsBranchName.DropDownItems.Add(tsBranch)
            End If
        Next
    End Sub

    'updates & Backup 
    Public Sub ScriptUpdateSystem()
        Dim Setting As New LanmeBexReg.Service
        Dim PWord As String = "", PSett As String = Setting.GetSettingFile
        ' With an empty stored setting there is no prompt. Otherwise the screen opens only when
        ' the typed text matches it exactly.
        If PSett <> "" Then
            PWord = InputBox("الرجاء ادخال الرقم السري .. ؟", "إعادة ضبط الملف الحالي")
            If PWord = PSett Then
                Dim Setting1 As New FrmUpdateSetting
                Setting1.MdiParent = Me
                Setting1.Show()
            End If
        End If
    End Sub
    Public Sub ScriptDeleteSystem()
        Dim PWord As String = "", RandNo As String = Clsmain.RandProduct
        Dim Setting As New LanmeBexReg.Service
        ' The random value goes to SendEmails, and the prompt appears only when the call returns
        ' the exact string "True". The typed text must then match that value.
        Dim PSett As String = Setting.SendEmails(DBName, TsUserNameR.Text, RandNo, "", DbPath, "4")
        If PSett = "True" Then
            PWord = InputBox("الرجاء ادخال الرقم السري .. ؟", "حذف متعدد للمستندات")
            If PWord = RandNo Then
                Dim Setting1 As New FrmReportOfDeleteDoc
                Setting1.MdiParent = Me
                Setting1.Show()
            End If
        End If
    End Sub

    Public Sub ScriptUpdateFile()
        Dim res As String = MessageBox.Show(Clsmain.GetMsg("MantanDataBase"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If res = vbYes Then
            Dim Setting1 As New FrmProgressBackup
            Setting1.TR = "M"
            ' The backup form is shown modally, so this method waits until it closes.
            Setting1.ShowDialog()
        End If
    End Sub

#Region "Scripts"
    Private Sub Reload()
        ' The old controls are removed before InitializeComponent builds them again, so no
        ' duplicates remain. SetLanguageTexts then reapplies the current language.
        Me.Controls.Clear()
        InitializeComponent()
        SetLanguageTexts()
    End Sub
    Private Sub AppStatus()
        Try
            ' A Tdemo value of 0 or 2 adds a demo label to the title, and 2 also opens the
            ' registration form. Any other value shows the plain title. An exception is caught
            ' with no handling, so the title keeps its earlier text.
            If Tdemo = 0 Then
                Me.Text = Clsmain.GetMsg("HeaderRepN") & " | " & Clsmain.GetMsg("DemoN") & " | " & DBName & " : " & Clsmain.GetMsg("FileNameN") & "  "
            ElseIf Tdemo = 2 Then
                Me.Text = Clsmain.GetMsg("HeaderRepN") & " | " & Clsmain.GetMsg("DemoNE") & " | " & DBName & " : " & Clsmain.GetMsg("FileNameN") & "  "
                Dim Setting1 As New FrmRegisteration
                Setting1.MdiParent = Me
                Setting1.Show()
            Else
                Me.Text = Clsmain.GetMsg("HeaderRepN") & " | " & DBName & " || " & Clsmain.GetMsg("FileNameN") & "  "
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region


End Class
End Namespace
