Imports Classes
Imports FilesManager
Imports Inventory_Account
Imports Xunit

''' <summary>
''' The program in Arabic and in English: the main window's language switch, the English texts
''' that the windows take from their satellite resources, and the messages before a company file
''' is open.
''' </summary>
Public Class LanguageTests
    Inherits ProgramSession

    ''' <summary>
    ''' A start of the program in the language that the registry's Lang holds.
    ''' </summary>
    Private Sub StartIn(ByVal Lang As String)
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "Lang", Lang)
        StartProgram()
    End Sub

    <Fact>
    Public Sub SwitchStartsTheProgramInEnglishWithEnglishWindows()
        ClearTrial()
        StartIn("ar-Sa")
        NewCompanyFile()
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            ' The switch writes the other language, then starts the program again; the test
            ' runner is no program that Application.Restart can start.
            Assert.Throws(Of NotSupportedException)(Sub() Main.FrmEngLang.PerformClick())
            Assert.Equal("en-Us", CStr(Cls.GetRegValue(Cls.GetApplicationName, "Lang")))
        Finally
            CloseAll()
        End Try
        StartProgram()
        Main = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            Dim Login As FrmLogin = Application.OpenForms.OfType(Of FrmLogin).First
            Assert.Equal("Login", Login.Text)
            Assert.Equal("Log in", Login.BtnLogin.Text)
            Assert.Equal(RightToLeft.No, Login.RightToLeft)
            Assert.True(Login.Label2.Left < Login.CmbBranchName.Left)
            Main.FrmEmployee.PerformClick()
            Dim Employee As BasicData.FrmEmployee = Application.OpenForms.OfType(Of BasicData.FrmEmployee).First
            Assert.Equal("Employees", Employee.Text)
            Assert.Equal("Employee No.", Employee.Label11.Text)
            Assert.Equal("Male", Employee.CmbGender.Items(0))
            Assert.Equal(RightToLeft.No, Employee.RightToLeft)
            Assert.True(Employee.Label11.Left < Employee.TxtEmployeeCode.Left)
        Finally
            CloseAll()
            StartIn("ar-Sa")
        End Try
    End Sub

    <Fact>
    Public Sub MessagesBeforeACompanyFileFollowTheProgramsLanguage()
        StartIn("ar-Sa")
        ' A first start: no server chosen and no company file open yet.
        ModClasses.currentLanguage = ""
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "DataPath", "")
        Dim Login As New FrmLogin
        Answer.Start()
        Try
            Login.Show()
            Login.BtnCreateRun.PerformClick()
            Assert.Contains(Shown, Function(S) S.Contains("الرجاء إدخال اسم الملف"))
        Finally
            Answer.Stop()
            CloseAll()
        End Try
    End Sub
End Class
