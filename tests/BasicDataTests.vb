Imports System.Reflection
Imports BasicData
Imports Classes
Imports FilesManager
Imports Inventory_Account
Imports Reports
Imports Xunit

''' <summary>
''' The cost types window and the employees window as the main window opens them, on a company
''' file made by the program; the account picker, the PIN dialog and the confirmations are
''' answered as a user would.
''' </summary>
Public Class BasicDataTests
    Inherits ProgramSession

    ''' <summary>
    ''' Set by LogIn from NewCompanyFile, and used by every Execute and Scalar in the tests, so
    ''' LogIn has to run before any row is inserted or checked.
    ''' </summary>
    Private ConString As String
    ''' <summary>
    ''' The main window that LogIn opens; Open and NewEmployee look up their windows among its MDI
    ''' children.
    ''' </summary>
    Private Main As MainMDI
    ''' <summary>The account the picker chooses, the password typed in the PIN dialog, a Yes to confirmations.</summary>
    Private PickAccount As String = "5101"
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so the changes a test makes to
    ''' PickAccount, Pin, SayYes and FindCode never carry over into the next test.
    ''' </summary>
    Private Pin As String = ""
    ''' <summary>
    ''' False until a test sets it, so message boxes fall through to the Else branch of AnswerDialog
    ''' and are not answered here; once set it stays on for the rest of that test.
    ''' </summary>
    Private SayYes As Boolean
    ''' <summary>The employee code chosen in the find list.</summary>
    Private FindCode As String

    ''' <summary>
    ''' Tried in order: the account picker, the PIN dialog, any owned form holding a grid (the find
    ''' list), then a message box. It returns True when it dealt with the form and False for any
    ''' other form.
    ''' </summary>
    Protected Overrides Function AnswerDialog(ByVal Frm As Form) As Boolean
        If TypeOf Frm Is FrmTreeAccount Then
            ' Single throws unless the picker holds exactly one TreeView. Nodes.Find with True
            ' searches every level by node name, and (0) throws when no node is named PickAccount,
            ' so tests may only pick accounts that exist in the tree.
            Dim Tree As TreeView = Frm.Controls.OfType(Of TreeView).Single
            Tree.SelectedNode = Tree.Nodes.Find(PickAccount, True)(0)
            Frm.AcceptButton.PerformClick()
        ElseIf TypeOf Frm Is FrmConfimPasswordPIN Then
            Dim Dialog As FrmConfimPasswordPIN = Frm
            ' On a second visit the box already holds Pin, which means the typed password was
            ' refused and the dialog is still asking, so Cancel ends it; with Pin "1111" the test
            ' sees the wrong-password message and the edit is not allowed.
            If Dialog.TxtPassword.Text = Pin Then
                Dialog.BtnCancel.PerformClick()
                Return True
            End If
            Dialog.TxtPassword.Text = Pin
            ' Later, so that the timer also answers the message of a wrong password.
            Dialog.BeginInvoke(New MethodInvoker(AddressOf Dialog.BtnOk.PerformClick))
        ElseIf Frm.Owner IsNot Nothing AndAlso Frm.Controls.OfType(Of DataGridView).Any Then
            Dim Gv As DataGridView = Frm.Controls.OfType(Of DataGridView).Single
            Gv.CurrentCell = Gv.Rows.Cast(Of DataGridViewRow).Single(Function(R) R.Cells("EmployeeCode").Value.ToString = FindCode).Cells(0)
            Frm.DialogResult = DialogResult.OK
        ElseIf SayYes AndAlso Frm.GetType.Name.Contains("MessageBox") Then
            Frm.DialogResult = DialogResult.Yes
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>A company file with an expense account and the employees' parent account; its admin logged in.</summary>
    Private Sub LogIn()
        ' Order matters: the trial is cleared and the program started before the company file is
        ' made, and the accounts are written before LogInAs so that they are in the file when the
        ' windows load them.
        ClearTrial()
        StartProgram()
        ConString = NewCompanyFile()
        ' 5101 and 5102 sit at the top level under parent "0"; 23 is the parent account that
        ' FirstEmployee hangs 2301 under and that new employees' accounts are proposed below.
        Account("5101", "كهرباء", "0")
        Account("5102", "ماء", "0")
        Account("23", "الموظفون", "0")
        Main = LogInAs(FrmProgressBackup.SeedPassword)
    End Sub

    Private Sub Account(ByVal AccID As String, ByVal Name As String, ByVal Parent As String)
        ' The same text goes into the Arabic (as an N'' literal) and English name columns. The
        ' parent goes into MainAccountNo, and every other column gets a fixed value.
        Execute(ConString, "INSERT INTO TreeAccount (AccID, AccName, AccNameEng, MainAccountNo, MainFinalAccount, MainOrSub, LevelAccount, MaxBalance, AccPeriod, JoinCostCenter, TaxNo, TypeCash) " &
                "VALUES ('" & AccID & "', N'" & Name & "', '" & Name & "', '" & Parent & "', 0, 0, 1, 0, '0', 0, '', 0)")
    End Sub

    ''' <summary>Runs a step while the timer answers the dialogs it opens.</summary>
    Private Sub Answering(ByVal [Step] As Action)
        ' The timer is started before the step so that the modal dialogs the step opens are
        ' answered while it blocks. The ten DoEvents afterwards let queued messages, such as the
        ' OK click posted with BeginInvoke, run before the timer stops.
        Answer.Start()
        [Step]()
        For i As Integer = 1 To 10
            Application.DoEvents()
        Next
        Answer.Stop()
    End Sub

    Private Function Open(Of T As Form)(ByVal Item As ToolStripItem) As T
        ' Single throws when the click opens no window of type T, or when one is already open, so
        ' each test opens a given window only once.
        Item.PerformClick()
        Return Main.MdiChildren.OfType(Of T).Single
    End Function

    ''' <summary>True when the box takes the key.</summary>
    Private Shared Function Takes(ByVal Box As TextBox, ByVal Key As Char) As Boolean
        ' The box's KeyPress handling refuses a key by setting Handled, so a key counts as taken
        ' when Handled is still False after OnKeyPress is raised.
        Dim e As New KeyPressEventArgs(Key)
        Raise(Box, "OnKeyPress", e)
        Return Not e.Handled
    End Function

    Private Function Printed() As String
        ' Last picks the most recently opened report window, so each check reads the newest print,
        ' for example the card printed after the employee list.
        Return Application.OpenForms.OfType(Of FrmMainReport).Last.CrystalReportViewer1.Controls(0).Text
    End Function

#Region "Cost types"
    ''' <summary>New, a name and an account chosen in the picker from the grid's button, then Save.</summary>
    Private Sub NewCostType(ByVal Frm As FrmCostProduction, ByVal Name As String)
        ' New comes first so that the fields and grid start empty. TxtValue "10" is the
        ' CostPercent the save tests expect.
        Frm.BtnNew.PerformClick()
        Frm.TxtUnitArb.Text = Name
        Frm.TxtValue.Text = "10"
        ' The current cell is moved to row 0's account button before the click is raised on that
        ' cell, as a real click would leave it. The picker opens inside Answering and takes
        ' PickAccount.
        Frm.DataGridView2.CurrentCell = Frm.DataGridView2.Rows(0).Cells("BtnAcc")
        Answering(Sub() Raise(Frm.DataGridView2, "OnCellClick", New DataGridViewCellEventArgs(Frm.DataGridView2.Columns("BtnAcc").Index, 0)))
        Answering(Sub() Frm.BtnSave.PerformClick())
    End Sub

    <Fact>
    Public Sub CostTypeIsSavedWithAnAccountFromThePicker()
        LogIn()
        Try
            Dim Frm As FrmCostProduction = Open(Of FrmCostProduction)(Main.FrmTypeCostProduction)
            NewCostType(Frm, "كهرباء المصنع")
            ' The first cost type gets number 1. The log row with FrmValue 90 and OperationType 0
            ' records the save, after which Save is disabled and the search list holds the new
            ' entry.
            Assert.Equal("1", Frm.TxtCostValue.Text)
            ' One row, the picked account's: no blank row beside it.
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT COUNT(*) FROM CostProduction")))
            ' The checks use || and group_concat, so they run as SQLite SQL against the company
            ' file.
            Assert.Equal("كهرباء المصنع|كهرباء المصنع|5101|10", CStr(Scalar(ConString, "SELECT CostName || '|' || CostNameEng || '|' || AccID || '|' || CAST(CostPercent AS int) FROM CostProduction WHERE CostValue=1")))
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=90 AND OperationType=0")))
            Assert.False(Frm.BtnSave.Enabled)
            Assert.Equal(1, Frm.LisBSearch.Items.Count)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>Presses the mouse on a cell of the grid, as a user's click does.</summary>
    Private Sub Press(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Column As String)
        ' The mouse point is the centre of the cell; the cell has to be on screen, since
        ' GetCellDisplayRectangle gives an empty rectangle for a hidden cell.
        Dim Cell As Rectangle = Grid.GetCellDisplayRectangle(Grid.Columns(Column).Index, Row, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, Cell.X + Cell.Width \ 2, Cell.Y + Cell.Height \ 2, 0)
        ' The grid gets focus first, as with a real click; both mouse events run inside Answering
        ' so that any picker the click opens is answered.
        Grid.Select()
        Answering(Sub()
                      Raise(Grid, "OnMouseDown", e)
                      Raise(Grid, "OnMouseUp", e)
                  End Sub)
    End Sub

    ''' <summary>
    ''' A click into the new row that chooses no account leaves no row, so Save still asks for one.
    ''' Accounts clicked into the new row one after another, the first from the row's drop-down and
    ''' the next two from the picker, stand in the rows clicked with their names; a drop-down
    ''' entered and left changes no account and adds none. Save writes their numbers, and the
    ''' names show again.
    ''' </summary>
    <Fact>
    Public Sub CostTypeTakesTheAccountsClickedIntoTheNewRow()
        LogIn()
        Try
            Dim Frm As FrmCostProduction = Open(Of FrmCostProduction)(Main.FrmTypeCostProduction)
            Dim Grid As DataGridView = Frm.DataGridView2
            Frm.BtnNew.PerformClick()
            Frm.TxtUnitArb.Text = "نقل"
            ' Entering the drop-down and leaving it for TxtValue without choosing adds no row, so
            ' Save reports the missing account, writes nothing and keeps the typed name.
            Press(Grid, 0, "CmbAccountName")
            Frm.TxtValue.Select()
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("TxtAccountNoN")))
            Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM CostProduction")))
            Assert.Equal("نقل", Frm.TxtUnitArb.Text)
            Press(Grid, 0, "CmbAccountName")
            ' The grid has an EditingControl only after the press has put the drop-down cell into
            ' edit mode.
            Dim Names As ComboBox = CType(Grid.EditingControl, ComboBox)
            ' Row 0 takes 5102 from the drop-down. Row 1 then takes 5101 (still the default
            ' PickAccount), and row 2 takes 23 after PickAccount changes.
            Names.SelectedIndex = Names.FindStringExact("ماء")
            Press(Grid, 1, "BtnAcc")
            PickAccount = "23"
            Press(Grid, 2, "BtnAcc")
            ' Entering the drop-downs of rows 1 and 3 and then pressing row 0's number cell ends
            ' editing without changing an account or adding one.
            Press(Grid, 1, "CmbAccountName")
            Press(Grid, 3, "CmbAccountName")
            Press(Grid, 0, "AccountID")
            Dim Accounts As Func(Of String) = Function() String.Join(",", Grid.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("CmbAccountName").FormattedValue))
            ' The trailing empty entry is the grid's new row; the three accounts keep the order
            ' they were clicked in, and that is also the order Save writes them.
            Assert.Equal("ماء,كهرباء,الموظفون,", Accounts())
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Equal("5102,5101,23", CStr(Scalar(ConString, "SELECT group_concat(AccID) FROM CostProduction")))
            Frm.LisBSearch.SelectedIndex = 0
            ' Reloading the saved cost type from the search list shows the same three names, now
            ' without the new row's empty entry.
            Assert.Equal("ماء,كهرباء,الموظفون", Accounts())
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub CostTypesAreFoundByNumberAndName()
        LogIn()
        ' Two cost types: number 1 named كهرباء with a fixed amount of 250 and type 1, and number
        ' 12 named ماء with CostStats 1 and a percent of 5.
        Execute(ConString, "INSERT INTO CostProduction (CostNo,CostValue,CostName,CostNameEng,CostStats,CostType,CostPercent,AccID) VALUES (1,1,N'كهرباء','Power',0,1,250,'5101')")
        Execute(ConString, "INSERT INTO CostProduction (CostNo,CostValue,CostName,CostNameEng,CostStats,CostType,CostPercent,AccID) VALUES (2,12,N'ماء','Water',1,0,5,'5101')")
        Try
            Dim Frm As FrmCostProduction = Open(Of FrmCostProduction)(Main.FrmTypeCostProduction)
            ' The default search is by name: "ما" matches only ماء. Selecting it fills the fields,
            ' and CmbActive index 1 mirrors CostStats 1.
            Frm.TxtSearch.Text = "ما"
            Assert.Equal({"ماء"}, Frm.LisBSearch.Items.Cast(Of DataRowView).Select(Function(R) R("CostName").ToString))
            Frm.LisBSearch.SelectedIndex = 0
            Assert.Equal({"12", "ماء", "Water", "5", "1"}, {Frm.TxtCostValue.Text, Frm.TxtUnitArb.Text, Frm.TxtUnitEng.Text, Frm.TxtValue.Text, CStr(Frm.CmbActive.SelectedIndex)})
            Frm.CmbSearch.SelectedIndex = 0
            ' Searching by number, "1" finds both 1 and 12, and "12" finds only the second.
            Frm.TxtSearch.Text = "1"
            Assert.Equal(2, Frm.LisBSearch.Items.Count)
            Frm.TxtSearch.Text = "12"
            Frm.LisBSearch.SelectedIndex = 0
            Assert.Equal("ماء", Frm.TxtUnitArb.Text)
            ' A fixed amount above 100 stays as it is.
            Frm.TxtSearch.Text = ""
            Frm.CmbSearch.SelectedIndex = 1
            Frm.TxtSearch.Text = "كه"
            Frm.LisBSearch.SelectedIndex = 0
            Assert.Equal("250", Frm.TxtValue.Text)
            Assert.Equal("5101", Frm.DataGridView2.Rows(0).Cells("AccountID").Value.ToString)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub CostTypeSaveNeedsANameAnUnusedNameAndAnAccount()
        LogIn()
        Try
            Dim Frm As FrmCostProduction = Open(Of FrmCostProduction)(Main.FrmTypeCostProduction)
            NewCostType(Frm, "كهرباء")
            ' A second new cost type in the same window: the grid offers its new row again.
            PickAccount = "5102"
            ' The name is left empty, so Save reports SelectNameN. The account 5102 picked during
            ' that attempt stays in the grid through the duplicate-name refusal, and it is the
            ' account saved with ماء.
            NewCostType(Frm, "")
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("SelectNameN")))
            Frm.TxtUnitArb.Text = "كهرباء"
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("NameFoundN")))
            Frm.TxtUnitArb.Text = "ماء"
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Equal("1:كهرباء:5101,2:ماء:5102", CStr(Scalar(ConString, "SELECT group_concat(CostValue || ':' || CostName || ':' || AccID) FROM CostProduction")))
            ' A new name but no account.
            Frm.BtnNew.PerformClick()
            Frm.TxtUnitArb.Text = "غاز"
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("TxtAccountNoN")))
            Assert.Equal(2, CInt(Scalar(ConString, "SELECT COUNT(*) FROM CostProduction")))
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Without the PIN right, edit and delete go on only after a user who holds it types his
    ''' password; in edit mode an account is attached through the picker, undo brings back what is
    ''' stored, and a detach deletes at once.
    ''' </summary>
    <Fact>
    Public Sub CostTypeEditAndDeleteAskThePin()
        LogIn()
        ' User 2 gets the admin's original permission string and password 4321, encrypted as the
        ' program stores it. Only the admin's string is changed, at index 580, so the supervisor's
        ' password is the one that lets the edit and the delete go on.
        Dim Per As String = CStr(Scalar(ConString, "SELECT PermssisonString FROM UserDataPermission WHERE UserID=1"))
        Execute(ConString, "INSERT INTO UsersData (UserID,UserName,UserPassword,NoActive) VALUES (2,'supervisor','" & Encr_Descr_Class.Encrypt("4321") & "',0)")
        Execute(ConString, "INSERT INTO UserDataPermission (UserID,BranchID,PermssisonString) VALUES (2,1,'" & Per & "')")
        Execute(ConString, "UPDATE UserDataPermission SET PermssisonString='" & Per.Remove(580, 1).Insert(580, "0") & "' WHERE UserID=1")
        Try
            Dim Frm As FrmCostProduction = Open(Of FrmCostProduction)(Main.FrmTypeCostProduction)
            NewCostType(Frm, "كهرباء")
            Pin = "1111"
            ' With Pin "1111" the PIN dialog refuses, the wrong-password message shows, and the
            ' window stays out of edit mode; "4321" then enables Save.
            Answering(Sub() Frm.BtnEdit.PerformClick())
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("PassWordErrorN")))
            Assert.False(Frm.BtnSave.Enabled)
            Pin = "4321"
            Answering(Sub() Frm.BtnEdit.PerformClick())
            Assert.True(Frm.BtnSave.Enabled)
            PickAccount = "5102"
            ' Row 1 is the new row below 5101. Both rows are saved under cost value 1, as CostNo 1
            ' and 2.
            Frm.DataGridView2.CurrentCell = Frm.DataGridView2.Rows(1).Cells("BtnAcc")
            Answering(Sub() Raise(Frm.DataGridView2, "OnCellClick", New DataGridViewCellEventArgs(Frm.DataGridView2.Columns("BtnAcc").Index, 1)))
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Equal("1:5101,2:5102", CStr(Scalar(ConString, "SELECT group_concat(CostNo || ':' || AccID) FROM CostProduction WHERE CostValue=1")))
            Answering(Sub() Frm.BtnEdit.PerformClick())
            Frm.TxtUnitArb.Text = "كهرباء وماء"
            Frm.BtnUndo.PerformClick()
            Assert.Equal("كهرباء", Frm.TxtUnitArb.Text)
            ' In edit mode a detached account is deleted at once.
            Answering(Sub() Frm.BtnEdit.PerformClick())
            ' Clicking AddAcc1 on row 1 in edit mode removes 5102 from the file at once, with no
            ' Save.
            Frm.DataGridView2.CurrentCell = Frm.DataGridView2.Rows(1).Cells("AddAcc1")
            Raise(Frm.DataGridView2, "OnCellClick", New DataGridViewCellEventArgs(Frm.DataGridView2.Columns("AddAcc1").Index, 1))
            Assert.Equal("5101", CStr(Scalar(ConString, "SELECT group_concat(AccID) FROM CostProduction")))
            ' Undo leaves edit mode. The cost type is selected again, and with SayYes on the
            ' delete confirmation is answered Yes; Pin is still 4321 for the PIN dialog. The
            ' delete leaves an OperationType 3 log row.
            Frm.BtnUndo.PerformClick()
            Frm.LisBSearch.SelectedIndex = 0
            SayYes = True
            Answering(Sub() Frm.BtnDelete.PerformClick())
            Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM CostProduction")))
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=90 AND OperationType=3")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub CostTypesArePrintedThroughTheReportWindow()
        LogIn()
        Try
            Dim Frm As FrmCostProduction = Open(Of FrmCostProduction)(Main.FrmTypeCostProduction)
            NewCostType(Frm, "كهرباء")
            Frm.BtnPrint.PerformClick()
            Assert.Contains("Report: CostProduction.rpt", Printed)
            ' The printed row holds the cost number, both names (the same text here) and the
            ' percent of 10.
            Assert.Contains("1 | كهرباء | كهرباء | 10", Printed)
        Finally
            CloseAll()
        End Try
    End Sub
#End Region

#Region "Employees"
    ''' <summary>An employee of code 7 whose account 2301 is under the employees' parent 23.</summary>
    Private Sub FirstEmployee()
        ' Needs ConString, so it may only be called after LogIn.
        Account("2301", "سالم", "23")
        Execute(ConString, "INSERT INTO EmployeesDetails (EmployeeCode,EmployeeNameA,EmployeeNameE,BranchID,Active,AccIDDe) VALUES ('7',N'سالم','Salem',1,0,'2301')")
    End Sub

    Private Function NewEmployee(ByVal Name As String) As FrmEmployee
        ' The employees window has to be open already; New clears it, and branch 1 is chosen
        ' because a branch is needed to save.
        Dim Frm As FrmEmployee = Main.MdiChildren.OfType(Of FrmEmployee).Single
        Frm.BtnNew.PerformClick()
        Frm.TxtEmployeeNameA.Text = Name
        Frm.CmbBranchName.SelectedValue = 1
        Return Frm
    End Function

    <Fact>
    Public Sub NewEmployeeTakesTheNextCodeAndAProposedAccount()
        LogIn()
        FirstEmployee()
        Try
            ' TEmployeeD and FrmEmployee are two menu items, and both open FrmEmployee. The code 8
            ' is one past the stored 7, and 2302 is the next number after 2301 under parent 23.
            Main.TEmployeeD.PerformClick()
            Dim Frm As FrmEmployee = NewEmployee("خالد")
            Assert.Equal("8", Frm.TxtEmployeeCode.Text)
            Assert.Equal("2302", Frm.TxtAccountNo.Text)
            Frm.TxtMobile.Text = "0500000000"
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Equal("خالد|خالد|0500000000|2302", CStr(Scalar(ConString, "SELECT EmployeeNameA || '|' || EmployeeNameE || '|' || Mobile || '|' || AccIDDe FROM EmployeesDetails WHERE EmployeeCode='8'")))
            ' Saving also creates the proposed account 2302 in the tree, under 23.
            Assert.Equal("23", CStr(Scalar(ConString, "SELECT MainAccountNo FROM TreeAccount WHERE AccID='2302'")))
            Assert.False(Frm.BtnSave.Enabled)
            ' Edit and save again: the same row is updated.
            Frm.BtnEdit.PerformClick()
            Frm.TxtMobile.Text = "0555555555"
            Answering(Sub() Frm.BtnSave.PerformClick())
            ' group_concat would join several rows with commas, so a single "0555555555" also
            ' shows that the edit updated the row and did not add a second one.
            Assert.Equal("0555555555", CStr(Scalar(ConString, "SELECT group_concat(Mobile) FROM EmployeesDetails WHERE EmployeeCode='8'")))
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=104 AND OperationType=1 AND TransferDesc=N'تعديل موظف'")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ContractKeepsTheNetSalary()
        LogIn()
        Try
            Main.FrmEmployee.PerformClick()
            Dim Frm As FrmEmployee = NewEmployee("خالد")
            ' Net is the sum of the pay items less the insurance: 5000+1250+500+100+150 = 7000,
            ' and 7000−450 = 6550. With basic 6000 it becomes 7550.
            Frm.TxtBasicSalary.Text = "5000"
            Frm.TxtHousAllow.Text = "1250"
            Frm.TxtTransAllow.Text = "500"
            Frm.TxtHostP.Text = "100"
            Frm.TxtOtherAllow.Text = "150"
            Frm.TxtSocialInsurance.Text = "450"
            Frm.CmbEmpPayment.SelectedIndex = 1
            Assert.Equal("6550", Frm.TxtNet.Text)
            Answering(Sub() Frm.BtnSave.PerformClick())
            ' Without FirstEmployee the new employee gets code 1 and contract 1; PayType 1 is
            ' CmbEmpPayment index 1.
            Assert.Equal("1|1|5000|6550|450", CStr(Scalar(ConString, "SELECT ContractID || '|' || PayType || '|' || CAST(BasicSalary AS int) || '|' || CAST(Net AS int) || '|' || CAST(SocialnsuranceAmount AS int) FROM Contracts WHERE EmployeeCode='1'")))
            ' A new salary updates the same contract.
            Frm.BtnEdit.PerformClick()
            Frm.TxtBasicSalary.Text = "6000"
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Equal("1|7550", CStr(Scalar(ConString, "SELECT group_concat(ContractID || '|' || CAST(Net AS int)) FROM Contracts")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AttendanceScheduleOfOneDayGoesToEveryDay()
        LogIn()
        FirstEmployee()
        Try
            Main.FrmEmployee.PerformClick()
            Dim Frm As FrmEmployee = NewEmployee("خالد")
            Dim Gv As DataGridView = Frm.DataGridView2
            ' One row per day. Row 2's periods, 08:00–12:00 (4 h) and 16:00–20:30 (4.5 h), give
            ' 8.5 hours once OnCellEndEdit is raised on the last time.
            Assert.Equal(6, Gv.Rows.Count)
            For Each Cell In {"FromTime1=08:00", "ToTime1=12:00", "FromTime2=16:00", "ToTime2=20:30"}
                Gv.Rows(2).Cells(Cell.Split("="c)(0)).Value = Cell.Split("="c)(1)
            Next
            Raise(Gv, "OnCellEndEdit", New DataGridViewCellEventArgs(Gv.Columns("ToTime2").Index, 2))
            Assert.Equal("8.5", Gv.Rows(2).Cells("Hourse").Value.ToString)
            Frm.TabControl1.SelectedIndex = 2
            Gv.CurrentCell = Gv.Rows(2).Cells("NameDayArb")
            ' BtnAllDays copies the current row, row 2, to every day, so every row's second period
            ' starts at 16:00.
            Frm.BtnAllDays.PerformClick()
            Assert.All(Gv.Rows.Cast(Of DataGridViewRow), Sub(R) Assert.Equal("16:00", R.Cells("FromTime2").Value.ToString))
            ' Saved for this employee, then, after a Yes, for every other one too.
            Frm.ChAddStock.Checked = True
            SayYes = True
            Answering(Sub() Frm.BtnSave.PerformClick())
            ' Six days of two periods make 12 rows per employee, each of 4 or 4.5 hours, so
            ' employee 8's hours total 6 × 8.5 = 51; with ChAddStock checked and the question
            ' answered Yes, employee 7 gets the same 12 rows.
            Assert.Equal(12, CInt(Scalar(ConString, "SELECT COUNT(*) FROM EmployessPeriod WHERE EmployeeCode='8'")))
            Assert.Equal(12, CInt(Scalar(ConString, "SELECT COUNT(*) FROM EmployessPeriod WHERE EmployeeCode='7' AND HourseAll>=4")))
            Assert.Equal(6 * 8.5, CDbl(Scalar(ConString, "SELECT SUM(HourseAll) FROM EmployessPeriod WHERE EmployeeCode='8'")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub EmployeeAccountsArePickedFromTheTree()
        LogIn()
        Try
            Main.FrmEmployee.PerformClick()
            Dim Frm As FrmEmployee = NewEmployee("خالد")
            Frm.TabControl1.SelectedIndex = 3
            ' Each button opens the picker on PickAccount, and the chosen number has to land in
            ' its own box before the next pick; the picker needs a node named "0" for the third
            ' pick.
            For Each Pick In {New With {.Btn = Frm.BtnBrowse2, .Box = Frm.TxtAccountNo, .Acc = "23"}, New With {.Btn = Frm.BtnBrowse3, .Box = Frm.TxtAccountNoSD, .Acc = "5101"},
                              New With {.Btn = Frm.BtnBrowse4, .Box = Frm.TxtAccountNoOh, .Acc = "0"}, New With {.Btn = Frm.BtnBrowse5, .Box = Frm.TxtAccountNoLoans, .Acc = "5101"}}
                PickAccount = Pick.Acc
                Answering(Sub() Pick.Btn.PerformClick())
                Assert.Equal(Pick.Acc, Pick.Box.Text)
            Next
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Equal("23|5101|0|5101", CStr(Scalar(ConString, "SELECT AccIDDe || '|' || AccIDSD || '|' || AccIDOh || '|' || AccIDLoans FROM EmployeesDetails")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub EmployeeIsFoundAndDeleted()
        LogIn()
        FirstEmployee()
        ' Employee 9 has a contract and one period with DayID 1, which the window shows in grid
        ' row 1 once the find list picks code 9.
        Execute(ConString, "INSERT INTO EmployeesDetails (EmployeeCode,EmployeeNameA,EmployeeNameE,BranchID,Active,AccIDDe,Mobile) VALUES ('9',N'خالد','Khaled',1,0,'0','0511')")
        Execute(ConString, "INSERT INTO Contracts (ContractID,EmployeeCode,BasicSalary,Net) VALUES (1,'9',3000,3000)")
        Execute(ConString, "INSERT INTO EmployessPeriod (EmployeeCode,DayID,PeriodNo,FromTime,ToTime,HourseAll) VALUES ('9',1,1,'08:00','16:00',8)")
        Try
            Main.FrmEmployee.PerformClick()
            Dim Frm As FrmEmployee = Main.MdiChildren.OfType(Of FrmEmployee).Single
            FindCode = "9"
            Answering(Sub() Frm.BtnFind.PerformClick())
            Assert.Equal({"9", "خالد", "0511", "3000", "08:00"}, {Frm.TxtEmployeeCode.Text, Frm.TxtEmployeeNameA.Text, Frm.TxtMobile.Text, Frm.TxtNet.Text, Frm.DataGridView2.Rows(1).Cells("FromTime1").Value.ToString})
            SayYes = True
            Answering(Sub() Frm.BtnDelete.PerformClick())
            ' Deleting 9 also removes its contract and period rows, leaves 7, and clears the
            ' window.
            Assert.Equal("7", CStr(Scalar(ConString, "SELECT group_concat(EmployeeCode) FROM EmployeesDetails")))
            Assert.Equal(0, CInt(Scalar(ConString, "SELECT (SELECT COUNT(*) FROM Contracts) + (SELECT COUNT(*) FROM EmployessPeriod)")))
            Assert.Equal("", Frm.TxtEmployeeCode.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub EmployeesAndOneCardArePrinted()
        LogIn()
        FirstEmployee()
        Execute(ConString, "INSERT INTO EmployeesDetails (EmployeeCode,EmployeeNameA,EmployeeNameE,BranchID,Active,AccIDDe) VALUES ('9',N'خالد','Khaled',1,0,'0')")
        Try
            Main.FrmEmployee.PerformClick()
            Dim Frm As FrmEmployee = Main.MdiChildren.OfType(Of FrmEmployee).Single
            Frm.BtnPrint.PerformClick()
            Assert.Contains("Report: Employees.rpt", Printed)
            Assert.Contains("7 | سالم | Salem", Printed)
            Assert.Contains("9 | خالد | Khaled", Printed)
            FindCode = "9"
            Answering(Sub() Frm.BtnFind.PerformClick())
            ' After Find the card prints only employee 9, so سالم, who is in the earlier list
            ' print, must be missing from it.
            Frm.BtnPrintCard.PerformClick()
            Assert.Contains("Report: EmployeeCard.rpt", Printed)
            Assert.Contains("9 | خالد | Khaled", Printed)
            Assert.DoesNotContain("سالم", Printed)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>The stored photo is shown; with no camera here the camera leaves it, and Clear takes it off.</summary>
    <Fact>
    Public Sub EmployeePhotoIsShownAndCleared()
        LogIn()
        ' A 4×4 PNG in the temp folder serves as the stored photo path; it is deleted in Finally
        ' after CloseAll has closed the windows.
        Dim Photo As String = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString("N") & ".png")
        Using Bmp As New Drawing.Bitmap(4, 4)
            Bmp.Save(Photo, Drawing.Imaging.ImageFormat.Png)
        End Using
        Execute(ConString, "INSERT INTO EmployeesDetails (EmployeeCode,EmployeeNameA,EmployeeNameE,BranchID,Active,AccIDDe,ImageLog) VALUES ('1',N'خالد','Khaled',1,0,'0','" & Photo & "')")
        Try
            Main.FrmEmployee.PerformClick()
            Dim Frm As FrmEmployee = Main.MdiChildren.OfType(Of FrmEmployee).Single
            FindCode = "1"
            Answering(Sub() Frm.BtnFind.PerformClick())
            Assert.Equal(Photo, Frm.PCBLog.ImageLocation)
            ' The box loads the photo in the background.
            Dim Until As Date = Now.AddSeconds(5)
            ' Waits at most five seconds for the picture box to finish loading before asserting.
            While Frm.PCBLog.Image Is Nothing AndAlso Now < Until
                Application.DoEvents()
            End While
            Assert.NotNull(Frm.PCBLog.Image)
            Frm.BtnEdit.PerformClick()
            ' With no camera the camera button leaves the stored path. Clear empties the box, and
            ' Save then stores an empty ImageLog.
            Frm.BtnCamra.PerformClick()
            Assert.Equal(Photo, Frm.TxtImageLog.Text)
            Frm.BtnClear.PerformClick()
            Assert.Null(Frm.PCBLog.Image)
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Equal("", CStr(Scalar(ConString, "SELECT ImageLog FROM EmployeesDetails")))
        Finally
            CloseAll()
            IO.File.Delete(Photo)
        End Try
    End Sub

    <Fact>
    Public Sub NumberFieldsRefuseLetters()
        LogIn()
        Try
            Main.FrmEmployee.PerformClick()
            Dim Frm As FrmEmployee = NewEmployee("خالد")
            ' Code, phone, passport, residence and password boxes take digits and backspace but
            ' refuse letters and the dot; the amount and count boxes below also take the dot.
            For Each Box In {Frm.TxtEmployeeCode, Frm.TxtMobile, Frm.TxtPhone, Frm.TxtPassportNo, Frm.TxtResidenceNo, Frm.TxtPassword}
                Assert.Equal({True, True, False, False}, {Takes(Box, "5"c), Takes(Box, ChrW(8)), Takes(Box, "a"c), Takes(Box, "."c)})
            Next
            For Each Box In {Frm.TxtBasicSalary, Frm.TxtHousAllow, Frm.TxtTransAllow, Frm.TxtHostP, Frm.TxtOtherAllow, Frm.TxtSocialInsurance,
                             Frm.TxtHouersNo, Frm.TxtBounsNo, Frm.TxtAbsenNo, Frm.TxtLeatNo, Frm.TxtLeatMNo}
                Assert.Equal({True, True, True, False}, {Takes(Box, "5"c), Takes(Box, ChrW(8)), Takes(Box, "."c), Takes(Box, "a"c)})
            Next
            Assert.True(Takes(Frm.TxtEmployeeNameA, "a"c))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub EmployeeSaveIsRefusedWithoutAName()
        LogIn()
        Try
            Main.FrmEmployee.PerformClick()
            Dim Frm As FrmEmployee = NewEmployee("")
            ' An empty name is refused with SelectNameN before any row is written, and Save stays
            ' enabled so the user can still fix the name.
            Answering(Sub() Frm.BtnSave.PerformClick())
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("SelectNameN")))
            Assert.True(Frm.BtnSave.Enabled)
            Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM EmployeesDetails")))
        Finally
            CloseAll()
        End Try
    End Sub
#End Region
End Class
