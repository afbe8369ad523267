Imports System.Reflection
Imports Classes
Imports FilesManager
Imports Inventory_Account
Imports Xunit

''' <summary>
''' The start of the program as its users run it: the trial counter of the start-up code, the
''' login window and the main window it opens, on a company file of the SQL Server stand-in.
''' Dialogs that the program shows modally are answered by a timer, as a user would.
''' </summary>
Public Class AppTests
    Private ReadOnly Cls As New ClsClasses
    Private ReadOnly Shown As New List(Of String)
    Private WithEvents Answer As New Timer With {.Interval = 50}

    ''' <summary>
    ''' Presses Save on the first-run setup and OK on the trial warning, and closes message
    ''' boxes, noting what each said.
    ''' </summary>
    Private Sub Answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answer.Tick
        For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf Frm Is FrmSettingSetup Then
                Shown.Add(Frm.Name)
                CType(Frm, FrmSettingSetup).BtnSave.PerformClick()
            ElseIf TypeOf Frm Is FrmDemoWarning Then
                Shown.Add(Frm.Name)
                CType(Frm, FrmDemoWarning).BtnOk.PerformClick()
            ElseIf Frm.GetType.Name.Contains("MessageBox") Then
                ' Mono draws the message itself: its text is in the form's own fields.
                Shown.Add(String.Join(" ", Frm.GetType.GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(F) F.FieldType Is GetType(String)).Select(Function(F) CStr(F.GetValue(Frm)))))
                Frm.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' A new company file, chosen in the registry as the login window's server tab saves it.
    ''' </summary>
    Private Function NewCompanyFile() As String
        Dim Name As String = "App" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim ConString As String = NewCompanyDatabase(Name)
        Dim App As String = Cls.GetApplicationName
        Cls.SetCommCurrentUserVar(App, "DataPath", ServerAddress)
        Cls.SetCommCurrentUserVar(App, "AppTyp", "1")
        Cls.SetCommCurrentUserVar(App, "UserName", "sa")
        Cls.SetCommCurrentUserVar(App, "UserPassword", "sa")
        Cls.SetCommCurrentUserVar(App, "NameDB", Name)
        FClos = "0"
        ModInventory_Account.FYear = False
        Return ConString
    End Function

    ''' <summary>
    ''' Runs the program's start-up code (My.MyApplication's Startup), as each start does.
    ''' </summary>
    Private Shared Sub StartProgram()
        Dim AppType As Type = GetType(FrmLogin).Assembly.GetType("My.MyApplication")
        Dim App As Object = Activator.CreateInstance(AppType, True)
        AppType.GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App, {Nothing, Nothing})
    End Sub

    ''' <summary>
    ''' A machine the program has never started on.
    ''' </summary>
    Private Shared Sub ClearTrial()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Braterix\Common", False)
        Tdemo = 0
    End Sub

    Private Function TrialStarts() As String
        Return Encr_Descr_Class.Decrypt(CStr(Cls.GetRegValueDemo(ApplicationDemo, ApplicationDemo)))
    End Function

    Private Function LogInAs(ByVal Password As String) As MainMDI
        Dim Login As New FrmLogin
        Answer.Start()
        Login.Show()
        Login.CmbBranchName.SelectedValue = 1
        Login.CmbUserName.SelectedValue = 1
        Login.PasswordTextBox.Text = Password
        Login.BtnLogin.PerformClick()
        For i As Integer = 1 To 20
            Application.DoEvents()
        Next
        Answer.Stop()
        Return Application.OpenForms.OfType(Of MainMDI).FirstOrDefault
    End Function

    Private Shared Sub CloseAll()
        FClos = "1"
        For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList
            Frm.Close()
        Next
    End Sub

    <Fact>
    Public Sub LoginOpensTheMainWindow()
        ClearTrial()
        StartProgram()
        Dim ConString As String = NewCompanyFile()
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            Assert.NotNull(Main)
            Assert.Equal("admin", Main.TsUserNameR.Text)
            Assert.True(Main.IsMdiContainer)
            ' A trial copy: the setup ran once, the trial warning showed, the title says so.
            Assert.Contains("FrmSettingSetup", Shown)
            Assert.Contains("FrmDemoWarning", Shown)
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT ShowSetup FROM SettingSystem")))
            Assert.Contains(Cls.GetMsg("DemoN"), Main.Text)
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=-1 AND OperationType=0")))
            ' The seed user holds every right, so the menus are open.
            Assert.True(Main.FrmItems.Enabled)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndCounted()
        ClearTrial()
        StartProgram()
        Dim ConString As String = NewCompanyFile()
        Execute(ConString, "UPDATE SettingSystem SET ShowSetup=1")
        Try
            Assert.Null(LogInAs("wrong"))
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("PassWordErrorN")))
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=-1 AND OperationType=1")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TrialCountsStartsAndExpiresAfterAHundred()
        ClearTrial()
        StartProgram()
        StartProgram()
        Assert.Equal("2", TrialStarts())
        ' Past 100 starts the copy is an expired trial: the year opens archived (read-only).
        Cls.SetCommCurrentUserVarDemo(ApplicationDemo, ApplicationDemo, Encr_Descr_Class.Encrypt("101"))
        Dim ConString As String = NewCompanyFile()
        Execute(ConString, "UPDATE SettingSystem SET ShowSetup=1")
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            Assert.Equal(2, Tdemo)
            Assert.True(CBool(ModInventory_Account.FYear))
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("FinishDemoN")))
            Assert.Contains(Cls.GetMsg("DemoNE"), Main.Text)
            Assert.Equal(Active, CStr(Cls.GetRegValueDemo(ApplicationDemo1, ApplicationDemo1)))
        Finally
            CloseAll()
        End Try
        ' The expiry mark holds the counter at the end on the next start.
        StartProgram()
        Assert.True(Val(TrialStarts()) >= 100)
    End Sub
End Class
