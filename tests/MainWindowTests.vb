Imports System.Reflection
Imports Classes
Imports FilesManager
Imports Inventory_Account
Imports Xunit

''' <summary>
''' The main window's jobs, through MainMDI as the login window opens it on a new company file.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramSession

    ''' <summary>
    ''' Answers Yes to the program's questions (the year-end transfer asks before it writes).
    ''' </summary>
    Protected Overrides Function AnswerDialog(ByVal Frm As Form) As Boolean
        ' The exit confirmation gets its No button, so the program stays open while the form
        ' counts as answered.
        If TypeOf Frm Is FrmExitSystem Then
            CType(Frm, FrmExitSystem).BtnNo.PerformClick()
            Return True
        End If
        ' Only forms whose type name contains "MessageBox" are answered, with Yes. Any other form
        ' returns False and is left alone.
        If Not Frm.GetType.Name.Contains("MessageBox") Then Return False
        Frm.DialogResult = DialogResult.Yes
        Return True
    End Function

    ''' <summary>
    ''' Builds a full-length permission string of "1"s with one "0" at the 1-based position Denied,
    ''' so only that permission is withheld. For example, Denied 3 gives "110" followed by "1"s.
    ''' </summary>
    Private Shared Function Permissions(ByVal Denied As Integer) As String
        Dim Per As Char() = New String("1"c, CInt(New ClsPermissions().PermissionStringLength)).ToCharArray
        Per(Denied - 1) = "0"c
        Return New String(Per)
    End Function

    ''' <summary>
    ''' A new company file on a machine the program has never started on.
    ''' </summary>
    Private Function NewFile() As String
        ' The program starts on a machine with the trial cleared. The value returned is the new
        ' file's connection string, which the tests pass to Execute.
        ClearTrial()
        StartProgram()
        Return NewCompanyFile()
    End Function

    <Fact>
    Public Sub APermissionDisablesItsItemAndTheBranchSwitchBringsItsOwn()
        Dim ConString As String = NewFile()
        ' User 1 loses the Items permission in branch 1.
        Execute(ConString, "UPDATE UserDataPermission SET PermssisonString='" & Permissions(ClsPermissions.Permissions.Items) & "'")
        ' Adds branch code 3, and the next row gives user 1 its own permission row there. That row
        ' withholds Customers instead of Items and names warehouse 7.
        Execute(ConString, "INSERT INTO BranchsAndWarehouse (BWCode, BwCodeID, BWBrWaName, BWBrWaNameEng, BWType) VALUES (3, '3', N'فرع الشمال', 'North', 0)")
        Execute(ConString, "INSERT INTO UserDataPermission (UserID, BranchID, PermssisonString, WareHouseID, WarehouseFromID, BranchFromID, CashierID, SalesmanID, CostCenterID) VALUES (1, 3, '" & Permissions(ClsPermissions.Permissions.Customers) & "', 7, 7, 3, 0, 0, 0)")
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            Assert.False(Main.FrmItems.Enabled)
            Assert.False(Main.TItemsD.Enabled)
            Assert.True(Main.FrmCustomer.Enabled)
            ' Each branch menu entry carries its code in Tag, so the entry for branch 3 is picked
            ' by Tag "3".
            Main.TsBranchName.DropDownItems.Cast(Of ToolStripItem).Single(Function(B) CStr(B.Tag) = "3").PerformClick()
            Assert.Equal("3", ModInventory_Account.BranchID)
            Assert.Equal("فرع الشمال", Main.TsBranchNameR.Text)
            Assert.Equal("admin", Reports.ModReports.UserName)
            ' Switching branch reloads that branch's permission row: the warehouse becomes 7,
            ' Items is enabled and Customers disabled.
            Assert.Equal("7", ModInventory_Account.WarehousePosID)
            Assert.True(Main.FrmItems.Enabled)
            Assert.False(Main.FrmCustomer.Enabled)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AMenuItemOpensItsWindowOnce()
        NewFile()
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            Main.FrmBranch.PerformClick()
            Main.FrmWarehouse.PerformClick()
            Main.FrmBranch.PerformClick()
            ' Clicking FrmBranch twice still leaves two child windows, not three.
            Assert.Equal({"FrmBranch", "FrmWarehouse"}, Main.MdiChildren.Select(Function(F) F.Name).OrderBy(Function(N) N))
            ' The second click brings the open window to the front.
            Dim Client As MdiClient = Main.Controls.OfType(Of MdiClient).Single
            ' Index 0 of a Controls collection is the top of the z-order, so the branch window,
            ' clicked last, is in front.
            Assert.Equal("FrmBranch", Client.Controls(0).Name)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub CloseAllClosesTheWindowsAndLogOutGoesBackToTheLogin()
        NewFile()
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            Main.FrmBranch.PerformClick()
            Main.FrmTask.PerformClick()
            ' FrmCloseForm closes every child window but keeps the main window.
            Main.FrmCloseForm.PerformClick()
            Pump()
            Assert.Empty(Main.MdiChildren)
            Assert.False(Main.IsDisposed)
            ' Logging out disposes the main window and shows the login window again.
            Main.FrmLogoutUser.PerformClick()
            Pump()
            Assert.True(Main.IsDisposed)
            Assert.Contains(Application.OpenForms.OfType(Of FrmLogin), Function(F) F.Visible)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TheIconsScreensExitAsksAsFileExitDoesAndNoKeepsTheLoginForTheLogOut()
        NewFile()
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            Main.FrmIconsForm.PerformClick()
            Answer.Start()
            ' Answer records the forms that appear, and AnswerDialog clicks No on the exit window.
            Main.MdiChildren.OfType(Of FrmMainIcons).Single.BtnExitSystem.PerformClick()
            Answer.Stop()
            Assert.Contains("FrmExitSystem", Shown)
            ' No closes nothing: the hidden login window stays for the log-out.
            Assert.Contains(Application.OpenForms.OfType(Of FrmLogin), Function(F) Not F.Visible)
            ' Because No closed nothing, the log-out still finds the hidden login window to show.
            Main.FrmLogoutUser.PerformClick()
            Pump()
            Assert.True(Main.IsDisposed)
            Assert.Contains(Application.OpenForms.OfType(Of FrmLogin), Function(F) F.Visible)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TheCalculatorItemStartsTheCalculatorAndTheProgramGoesOn()
        NewFile()
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        ' The program's own child processes, by /proc's parent id (the stat line's fourth field).
        Dim Children = Function() Process.GetProcesses.Where(Function(P) IO.File.Exists("/proc/" & P.Id & "/stat") AndAlso IO.File.ReadAllText("/proc/" & P.Id & "/stat").Split(")"c).Last.Split(" "c)(2) = CStr(Process.GetCurrentProcess.Id)).ToList
        Try
            Main.TColuc.PerformClick()
            ' Children splits the stat text after the last ")" because the process name in
            ' parentheses may hold spaces. The rest of the text starts with a space, so field 2 is
            ' the parent id; for example " S 4120 ..." splits into "", "S", "4120". Exactly one
            ' child must exist after the click.
            Dim Started As Process = Assert.Single(Children())
            ' Calc.exe hands on to xcalc under the same process id.
            For i As Integer = 1 To 50
                ' Polls the child's cmdline up to 50 times, 100 ms apart, about five seconds in
                ' all, for the hand-over to xcalc.
                If IO.File.ReadAllText("/proc/" & Started.Id & "/cmdline").StartsWith("xcalc") Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.StartsWith("xcalc", IO.File.ReadAllText("/proc/" & Started.Id & "/cmdline"))
            ' The calculator is killed so it does not outlive the test. The main window staying
            ' undisposed shows the program went on.
            Started.Kill()
            Assert.False(Main.IsDisposed)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TheStatusBarCountsTheUnreadMessages()
        Dim ConString As String = NewFile()
        ' Of these four rows, user 1 has two unread (ReadTask 0) and one read, and user 2's row is
        ' not counted, so the bar shows 2.
        Execute(ConString, "INSERT INTO TasksMessages (UserID, ReadTask) VALUES (1, 0), (1, 0), (1, 1), (2, 0)")
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            Assert.Equal(Cls.GetMsg("UnreadMsgN") & " 2", Main.TsMsg.Text)
            ' Timer2 refreshes the count.
            Execute(ConString, "INSERT INTO TasksMessages (UserID, ReadTask) VALUES (1, 0)")
            ' Timer.OnTick is protected, so reflection calls it to raise Timer2's Tick at once
            ' instead of waiting for the interval.
            GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.Timer2, {EventArgs.Empty})
            Assert.Equal(Cls.GetMsg("UnreadMsgN") & " 3", Main.TsMsg.Text)
            ' A click on the count opens the tasks window.
            Main.TsMsg.PerformClick()
            Assert.Contains(Main.MdiChildren, Function(F) F.Name = "FrmTask")
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TheAlertsCountADueSalesInvoice()
        Dim ConString As String = NewFile()
        ' One invoice with FrmValue 9, due today, in branch 1 and year 1.
        Execute(ConString, "INSERT INTO AllInvoices (InvoiceCode, InvoiceID, FrmValue, BranchID, FinancialID, PayType, DueDate, NetInv) VALUES (1, 1, 9, 1, 1, 1, '" & Format(Now, "yyyy/MM/dd") & "', 250)")
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            ' The main window opens the alerts by itself when one is due.
            Dim Arams As FrmArams = Main.MdiChildren.OfType(Of FrmArams).Single
            ' The customer due count finds the one invoice, and the purchase due count stays 0.
            Assert.Equal("1", Arams.TxtDueDateCuNo.Text)
            Assert.Equal("0", Arams.TxtDueDatePrNo.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TheIconsScreenOpensTheOpenOrderOfTheTableTyped()
        Dim ConString As String = NewFile()
        ' Three orders with FrmValue 29 and BookMark 1. Table 12 holds codes 1 and 2 with
        ' BonusPercent 4 and 6, and table 5 holds code 3 with 9.
        Execute(ConString, "INSERT INTO AllInvoices (InvoiceCode, InvoiceID, FrmValue, BranchID, FinancialID, BookMark, TablePosNo, BonusPercent) VALUES (1, 1, 29, 1, 1, 1, 12, 4), (2, 2, 29, 1, 1, 1, 12, 6), (3, 3, 29, 1, 1, 1, 5, 9)")
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            ' A new file shows the icon bar.
            Assert.True(Main.PIcons.Visible)
            Main.FrmIconsForm.PerformClick()
            Dim Icons As FrmMainIcons = Main.MdiChildren.OfType(Of FrmMainIcons).Single
            ' The user label joins the branch name and the user name with "  \|/  " between them.
            Assert.Equal(Main.TsBranchNameR.Text & "  \|/  admin", Icons.LblNameUser.Text)
            ' The keypad types 9, CC clears it, then 1 and 2 give "12".
            Icons.C9.PerformClick()
            Icons.CC.PerformClick()
            Icons.C1.PerformClick()
            Icons.C2.PerformClick()
            Assert.Equal("12", Icons.TxtTableNo.Text)
            Icons.FrmLocalOrderPos.PerformClick()
            ' The window is held as Object, so SitNo and PerNo are read late-bound.
            Dim Order As Object = Main.MdiChildren.Single(Function(F) F.Name = "FrmSalesInvoicesLocalPos")
            Assert.Equal("12", Order.SitNo)
            ' PerNo 6 is the BonusPercent of table 12's order with code 2, not the 4 of code 1.
            ' Table 5's order plays no part.
            Assert.Equal("6", Order.PerNo)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TheYearEndTransferCarriesBalancesQuantitiesAndCosts()
        Dim Prefix As String = "Yr" & Guid.NewGuid.ToString("N").Substring(0, 8)
        ' Two company databases share a random prefix: "_1" holds last year's figures and "_2" the
        ' current, empty ones.
        For Each File As String In {"_1", "_2"}
            Dim ConString As String = NewCompanyDatabase(Prefix & File)
            Dim Old As Boolean = File = "_1"
            Execute(ConString, "INSERT INTO TreeAccount (AccID, AccName, MainFinalAccount, MainOrSub, LevelAccount) VALUES ('1101', 'Cash', 2, 1, 3)")
            Execute(ConString, "INSERT INTO Items (ItemID, ItemName, TypeItems) VALUES ('I1', 'Item', 0)")
            ' The old account opens at 100 debit, then moves by 50 debit and 30 credit.
            Execute(ConString, "INSERT INTO AccountBalance (AccID, BranchID, FinancialID, StartDebit, StartCredit, BalanceDebit, BalanceCredit) VALUES ('1101', 1, 1, " & If(Old, "100, 0, 50, 30)", "0, 0, 0, 0)"))
            Execute(ConString, "INSERT INTO Quantity (ItemID, BranchID, WareHouseID, BatchNo, QuantityAv, QuantityIn) VALUES ('I1', 1, 2, '', " & If(Old, "7", "0") & ", 0)")
            Execute(ConString, "INSERT INTO UnitsItems (ItemID, UnitID, BranchID, UnitPriceAverage, UnitPriceCostOpen) VALUES ('I1', 1, 1, " & If(Old, "4.5", "0") & ", 0)")
        Next
        Dim Current As String = ConnectionString(Prefix & "_2")
        NewFile()
        ' Setting NameDB in the registry makes "_2" the file the login opens.
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "NameDB", Prefix & "_2")
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            Main.FrmRotatAccount.PerformClick()
            Dim Transfer As FrmTransferBalance = Main.MdiChildren.OfType(Of FrmTransferBalance).Single
            ' The transfer window offers only "_1" as the source file.
            Assert.Equal({Prefix & "_1"}, Transfer.ListBoxNameDataBase.Items.Cast(Of String))
            Transfer.ListBoxNameDataBase.SelectedIndex = 0
            Answer.Start()
            ' ComboBox1 indexes 1 to 3 run the three kinds of transfer in turn, and Answer says
            ' Yes to each confirmation.
            For Kind As Integer = 1 To 3
                Transfer.ComboBox1.SelectedIndex = Kind
                Transfer.BtnSave.PerformClick()
            Next
            Answer.Stop()
            ' The opening debit carried over is 100 + 50 − 30 = 120.
            Assert.Equal(120D, CDec(Scalar(Current, "SELECT StartDebit FROM AccountBalance WHERE AccID='1101'")))
            ' The 7 available units become both the quantity in and the available quantity of the
            ' new year.
            Assert.Equal(7.0, CDbl(Scalar(Current, "SELECT QuantityIn FROM Quantity WHERE ItemID='I1'")))
            Assert.Equal(7.0, CDbl(Scalar(Current, "SELECT QuantityAv FROM Quantity WHERE ItemID='I1'")))
            ' The old average price of 4.5 becomes the opening cost.
            Assert.Equal(4.5, CDbl(Scalar(Current, "SELECT UnitPriceCostOpen FROM UnitsItems WHERE ItemID='I1'")))
        Finally
            CloseAll()
        End Try
    End Sub
End Class
