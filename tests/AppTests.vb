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
    Inherits ProgramSession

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

    <Fact>
    Public Sub IdleMinutesTypedAtLoginLogTheUserOut()
        StartProgram()
        NewCompanyFile()
        Dim IdleLock As PropertyInfo = GetType(MainMDI).GetProperty("IdleLock", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword, "0")
        Try
            Assert.Null(IdleLock.GetValue(Main))
        Finally
            CloseAll()
        End Try
        Main = LogInAs(FrmProgressBackup.SeedPassword, "1")
        Try
            Dim Lock As Object = IdleLock.GetValue(Main)
            Assert.NotNull(Lock)
            ' A minute passes with no key or mouse input.
            Lock.GetType.GetField("TargetDateTime", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Lock, Date.Now)
            Dim Until As Date = Date.Now.AddSeconds(8)
            While Not Main.IsDisposed AndAlso Date.Now < Until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.True(Main.IsDisposed)
            Assert.Contains(Application.OpenForms.OfType(Of FrmLogin), Function(F) F.Visible)
        Finally
            CloseAll()
        End Try
    End Sub
End Class
