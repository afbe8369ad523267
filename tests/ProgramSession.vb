Imports System.Reflection
Imports Classes
Imports FilesManager
Imports Inventory_Account

''' <summary>
''' The program as its users start it: a company file of the SQL Server stand-in, the start-up
''' code, the login window and the main window it opens. Dialogs that the program shows modally
''' are answered by a timer, as a user would.
''' </summary>
Public MustInherit Class ProgramSession
    Implements IDisposable
    Protected ReadOnly Cls As New ClsClasses
    Protected ReadOnly Shown As New List(Of String)
    Protected WithEvents Answer As New Timer With {.Interval = 50}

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
            ElseIf AnswerDialog(Frm) Then
                Shown.Add(Frm.Name)
            ElseIf Frm.GetType.Name.Contains("MessageBox") Then
                ' Mono draws the message itself: its text is in the form's own fields.
                Shown.Add(String.Join(" ", Frm.GetType.GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(F) F.FieldType Is GetType(String)).Select(Function(F) CStr(F.GetValue(Frm)))))
                Frm.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Answers a dialog of a test's own; True when it did.
    ''' </summary>
    Protected Overridable Function AnswerDialog(ByVal Frm As Form) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' A new company file, chosen in the registry as the login window's server tab saves it.
    ''' </summary>
    Protected Function NewCompanyFile() As String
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
    Protected Shared Sub StartProgram()
        Dim AppType As Type = GetType(FrmLogin).Assembly.GetType("My.MyApplication")
        Dim App As Object = Activator.CreateInstance(AppType, True)
        AppType.GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App, {Nothing, Nothing})
    End Sub

    ''' <summary>
    ''' A machine the program has never started on.
    ''' </summary>
    Protected Shared Sub ClearTrial()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Braterix\Common", False)
        Tdemo = 0
    End Sub

    Protected Function TrialStarts() As String
        Return Encr_Descr_Class.Decrypt(CStr(Cls.GetRegValueDemo(ApplicationDemo, ApplicationDemo)))
    End Function

    Protected Function LogInAs(ByVal Password As String, Optional ByVal IdleMinutes As String = "") As MainMDI
        Dim Login As New FrmLogin
        Answer.Start()
        Login.Show()
        Login.CmbBranchName.SelectedValue = 1
        Login.CmbUserName.SelectedValue = 1
        Login.PasswordTextBox.Text = Password
        Login.TxtMin.Text = IdleMinutes
        Login.BtnLogin.PerformClick()
        For i As Integer = 1 To 20
            Application.DoEvents()
        Next
        Answer.Stop()
        Return Application.OpenForms.OfType(Of MainMDI).FirstOrDefault
    End Function

    Protected Shared Sub Pump()
        For i As Integer = 1 To 10
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On… method, as the user's action does, and
    ''' lets the program answer.
    ''' </summary>
    Protected Shared Sub Raise(ByVal Target As Object, ByVal OnEvent As String, ByVal e As EventArgs)
        Target.GetType.GetMethod(OnEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType}, Nothing).Invoke(Target, {e})
        Pump()
    End Sub

    ''' <summary>
    ''' Clicks a cell of a grid, as a touch on it does.
    ''' </summary>
    Protected Shared Sub ClickCell(ByVal Grid As DataGridView, ByVal RowIndex As Integer, ByVal Column As String)
        Dim ColIndex As Integer = Grid.Columns(Column).Index
        Grid.CurrentCell = Grid.Rows(RowIndex).Cells(Grid.Columns.Cast(Of DataGridViewColumn).First(Function(C) C.Visible).Index)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(ColIndex, RowIndex)})
    End Sub

    Protected Shared Sub CloseAll()
        FClos = "1"
        For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList
            Frm.Close()
        Next
    End Sub

    ''' <summary>
    ''' xunit disposes each test's instance after the test: its timer stops, so it answers no
    ''' dialog of a later test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Answer.Stop()
    End Sub
End Class
