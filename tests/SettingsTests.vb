Imports System.IO
Imports System.Reflection
Imports Classes
Imports FilesManager
Imports Inventory_Account
Imports Xunit

''' <summary>
''' The printer settings and the POS sales statistics, opened from the icons screen's buttons, and
''' the registration window, opened from the main window's menu, on a new company file of a copy
''' that is not activated.
''' </summary>
Public Class SettingsTests
    Inherits ProgramSession

    ''' <summary>
    ''' Each login overwrites this with a new company file. AddSales and the SQL in each test run
    ''' against it.
    ''' </summary>
    Private ConString As String

    ''' <summary>
    ''' The trial state is cleared before the program starts. ShowSetup is written to the new file
    ''' before LogInAs, so the login reads it.
    ''' </summary>
    Private Function LogIn() As MainMDI
        ClearTrial()
        StartProgram()
        ConString = NewCompanyFile()
        Execute(ConString, "UPDATE SettingSystem SET ShowSetup=1")
        Return LogInAs(FrmProgressBackup.SeedPassword)
    End Function

    ''' <summary>
    ''' A window that a button of the icons screen opens, the icons screen opened from its menu item.
    ''' </summary>
    Private Shared Function OpenFromIcons(Of T As Form)(ByVal Main As MainMDI, ByVal Button As Func(Of FrmMainIcons, Button)) As T
        ' The icons screen is opened only when it is not already a child. A second call in the
        ' same test reuses it, and Single would fail if two were open.
        If Not Main.MdiChildren.OfType(Of FrmMainIcons).Any Then Main.FrmIconsForm.PerformClick()
        Button(Main.MdiChildren.OfType(Of FrmMainIcons).Single).PerformClick()
        ' Last returns the latest entry of type T in MdiChildren, so a second window of that type
        ' does not make the call throw.
        Return Main.MdiChildren.OfType(Of T).Last
    End Function

    Private Shared Function Printers(ByVal Main As MainMDI) As SettingSystem.FrmSettingPrinter
        Return OpenFromIcons(Of SettingSystem.FrmSettingPrinter)(Main, Function(I) I.BtnPrinterCashier)
    End Function

    Private Shared Function Statistics(ByVal Main As MainMDI) As PointOfSales.FrmReportStatisticsPOS
        Return OpenFromIcons(Of PointOfSales.FrmReportStatisticsPOS)(Main, Function(I) I.BtnReportSalesStat)
    End Function

    <Fact>
    Public Sub PrintersAreSavedAndReadBackWhereThePosPrints()
        Dim Main As MainMDI = LogIn()
        Try
            ' Group 12 holds group 13, so only the groups without sub-groups get printers.
            Execute(ConString, "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,PerNo,PrintName,PrintName1) VALUES " &
                    "(10,N'مشروبات','Drinks',2,0,0,'Bar','Bar 2'),(12,N'أطعمة','Food',2,0,0,'',''),(13,N'برجر','Burgers',2,0,12,'Kitchen','')")
            Dim Frm = Printers(Main)
            Dim Grid As DataGridView = Frm.DataGridView1
            ' Group 12 has a sub-group, so only groups 10 and 13 are listed, in that order.
            Assert.Equal({"10", "13"}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells("MDCode").Value)).ToArray)
            ' Group 13 has an empty second printer name, and the grid shows the no-printer entry
            ' for it.
            Assert.Equal("No Printer- بدون طابعه", Grid.Rows(1).Cells("PrintName1").Value)
            ' The bar's printers are taken off, the cashier prints two copies and cuts by group.
            Grid.CurrentCell = Grid.Rows(0).Cells("DeleteR")
            ' OnCellClick is protected, so it is invoked by reflection. The current cell is set
            ' first, so the click lands on row 0's delete cell as a user's would.
            GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(Grid.Columns("DeleteR").Index, 0)})
            ' Both cut boxes are checked, yet the saved values and the reopened window expect only
            ' ChCut2 set.
            Frm.ChCut1.Checked = True
            Frm.ChCut2.Checked = True
            Frm.DuCopy.SelectedIndex = 1
            Frm.ChSales.Checked = True
            Frm.DUTypePrint.SelectedIndex = 2
            Frm.BtnSave.PerformClick()
            ' A successful save closes and disposes the window.
            Assert.True(Frm.IsDisposed)

            ' Deleting the bar's printers empties both names, which leaves only the separator.
            Assert.Equal("|", CStr(Scalar(ConString, "SELECT PrintName + '|' + PrintName1 FROM MainData WHERE MDCode=10")))
            Assert.Equal("Kitchen|", CStr(Scalar(ConString, "SELECT PrintName + '|' + PrintName1 FROM MainData WHERE MDCode=13")))
            ' The POS screen prints a burger's line on the kitchen printer, with the options saved.
            Execute(ConString, "INSERT INTO Items (ItemID,ItemName,MDCodeGroup) VALUES ('B1',N'برجر لحم',13)")
            Execute(ConString, "INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID) VALUES (1,1,9,1,1)")
            Execute(ConString, "INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,Quantity,ProductItem) VALUES (1,'B1',1,'0')")
            ' The details view takes the printer from the item's group. B1 belongs to group 13, so
            ' its line prints on Kitchen.
            Assert.Equal("Kitchen", CStr(Scalar(ConString, "SELECT PrintName FROM ViewAllInvoice_InvoiceDetails WHERE InvoiceCode=1 AND BranchID=1 AND ProductItem='0'")))
            Dim App As String = Cls.GetApplicationName
            ' The saved choices are read back from the registry. No cashier printer was picked, so
            ' printcashier is empty; copy index 1 is stored as "1" and print type index 2 as "2".
            Assert.Equal({"", "False", "True", "1", "True", "2"}, {"printcashier", "CUPE1", "CUPE2", "Copy", "Sales", "TypePrint"}.Select(Function(K) CStr(Cls.GetRegValue(App, K))).ToArray)

            ' The first window was disposed, so this opens a new one. It must load the values
            ' saved above.
            Frm = Printers(Main)
            Assert.True(Frm.ChCut2.Checked)
            Assert.False(Frm.ChCut1.Checked)
            Assert.Equal(1, Frm.DuCopy.SelectedIndex)
            Assert.Equal(2, Frm.DUTypePrint.SelectedIndex)
            Assert.Equal(0, Frm.CmbCashier1.SelectedIndex)
            Assert.Equal("Kitchen", Frm.DataGridView1.Rows(1).Cells("PrintName").Value)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' The trial counter and the activation values, all that the registration window writes.
    ''' </summary>
    Private Function LicenceValues() As String
        ' ApplicationDemo names both the section and its first key. The second section is read
        ' separately, and all values are joined with "|" so that one string comparison covers
        ' every value.
        Return String.Join("|", {ApplicationDemo, KeySTr, KeySTrSC, SettingSystem.ModSetting.DateIn, SettingSystem.ModSetting.NumberIn}.Select(Function(K) CStr(Cls.GetRegValueDemo(ApplicationDemo, K)))) &
               "|" & CStr(Cls.GetRegValueDemo(ApplicationDemo1, ApplicationDemo1))
    End Function

    Private Function OpenRegistration(ByVal Main As MainMDI, ByVal InvoiceNo As String, ByVal Key As String) As SettingSystem.FrmRegisteration
        ' The menu item must open exactly one registration window, or Single throws.
        Main.FrmActiveSystem.PerformClick()
        Dim Frm As SettingSystem.FrmRegisteration = Main.MdiChildren.OfType(Of SettingSystem.FrmRegisteration).Single
        Frm.TxtInvoiceNo.Text = InvoiceNo
        ' This fixed date reappears as BillDate on the printed registration form.
        Frm.DateInvoice.Text = "2026/12/01"
        Frm.MaskProductNo.Text = Key
        Return Frm
    End Function

    <Fact>
    Public Sub ActivationAndTrialExtensionAreRefusedAndTheRegistryStaysAsItWas()
        Dim Main As MainMDI = LogIn()
        Try
            ' The values are captured before the window opens, so any write during activation or
            ' extension would change the string at the later check.
            Dim Before As String = LicenceValues()
            Assert.Equal("1", TrialStarts())
            Dim Frm = OpenRegistration(Main, "1001", "ABCDE-FGHIJ-KLMNO-PQRST")
            Assert.Equal(Cls.GetMsg("VerNotActiveN"), Frm.LblPActive.Text)
            Assert.True(Frm.BtnReOnline.Enabled)
            ' Message boxes shown during the two clicks are answered and recorded in Shown only
            ' between Start and Stop.
            Answer.Start()
            Frm.BtnReOnline.PerformClick()
            Frm.BtnDemo.PerformClick()
            Answer.Stop()
            ' The licence service knows no key: the copy stays a trial and nothing is written.
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("EnterKeyN")) OrElse S.Contains(Cls.GetMsg("InterntNotfoundN")))
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("KeyProduc")))
            Assert.Equal(Before, LicenceValues())
            Assert.Equal("1", TrialStarts())
            ' A refused attempt leaves the window open. It is closed here so that Single in
            ' OpenRegistration finds only the new one.
            Assert.False(Frm.IsDisposed)
            Frm.Close()
            Frm = OpenRegistration(Main, "", "")
            Assert.Equal(Cls.GetMsg("VerNotActiveN"), Frm.LblPActive.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AnExpiredTrialOpensTheRegistrationWindowAtLogin()
        ClearTrial()
        StartProgram()
        ' The encrypted counter is written before the company file is made and before login. The
        ' login then opens the registration window by itself.
        Cls.SetCommCurrentUserVarDemo(ApplicationDemo, ApplicationDemo, Encr_Descr_Class.Encrypt("101"))
        ConString = NewCompanyFile()
        Execute(ConString, "UPDATE SettingSystem SET ShowSetup=1")
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Try
            ' No menu item was clicked, so this window comes from the login alone.
            Dim Frm As SettingSystem.FrmRegisteration = Main.MdiChildren.OfType(Of SettingSystem.FrmRegisteration).Single
            Assert.Equal(Cls.GetMsg("VerNotActiveN"), Frm.LblPActive.Text)
            Assert.True(Frm.BtnReOnline.Enabled)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AKeyOfTheWrongLengthIsRefusedBeforeAnythingIsSent()
        Dim Main As MainMDI = LogIn()
        Try
            ' The key has only three of its four groups.
            Dim Frm = OpenRegistration(Main, "1001", "ABCDE-FGHIJ-KLMNO")
            Answer.Start()
            Frm.BtnReOnline.PerformClick()
            Answer.Stop()
            ' The local length check shows its message, and the service is never reached.
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("EnterKey")))
            ' The service's answer to a key never came.
            Assert.DoesNotContain(Shown, Function(S) S.Contains(Cls.GetMsg("EnterKeyN")) OrElse S.Contains(Cls.GetMsg("InterntNotfoundN")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub TheRegistrationFormIsPrinted()
        Dim Main As MainMDI = LogIn()
        Try
            ' A random bill number ties the printed file to this run, since Single needs exactly
            ' one match.
            Dim InvoiceNo As String = "R" & Guid.NewGuid.ToString("N").Substring(0, 8)
            OpenRegistration(Main, InvoiceNo, "ABCDE-FGHIJ-KLMNO-PQRST").BtnFax.PerformClick()
            Dim Printed As String = Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printed")).Select(Function(F) File.ReadAllText(F)).Single(Function(T) T.Contains("BillNo = " & InvoiceNo))
            Assert.Contains("Report: Registreration.rpt", Printed)
            Assert.Contains("BillDate = 2026/12/01", Printed)
            Assert.Contains("ProductNo = ABCDE-FGHIJ-KLMNO-PQRST", Printed)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' The grid's rows: number, name, orders, units, persons and net.
    ''' </summary>
    Private Shared Function Rows(ByVal Frm As PointOfSales.FrmReportStatisticsPOS) As String()
        ' Numeric cells go through Val, so "120.00" and "120" compare equal. Text cells, such as
        ' the separator and total names, are kept as they are.
        Return Frm.DGVINVOICE.Rows.Cast(Of DataGridViewRow).Select(Function(R) String.Join("|", {"Sr", "MName", "OrderNo", "QtyNo", "PersonNo", "OrderNet"}.Select(Function(C) If(IsNumeric(R.Cells(C).Value), CStr(Val(R.Cells(C).Value)), CStr(R.Cells(C).Value))))).ToArray
    End Function

    <Fact>
    Public Sub StatisticsSumThePosInvoicesInTotalAndByOrderType()
        Dim Main As MainMDI = LogIn()
        Try
            Dim Today As String = Format(Now, "yyyy/MM/dd")
            ' A dine-in sale of two coffees for two persons, a takeaway cake, and one coffee returned.
            Execute(ConString, "INSERT INTO Items (ItemID,ItemName,MDCodeGroup) VALUES ('A',N'قهوة',0),('B',N'كعك',0)")
            ' Invoices 1 and 2 are sales with FrmValue 9, of order types 1 and 2. Invoice 3 is a
            ' return with FrmValue 10, of type 1. BonusPercent is the persons column.
            Execute(ConString, "INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,UserID,DateGr,TimeIN,NetInv,BonusPercent,PayType,BookMark,TypeOrderPos) VALUES " &
                    "(1,1,9,1,1,1,'" & Today & "','10:00',100,2,0,0,1),(2,2,9,1,1,1,'" & Today & "','11:00',50,1,0,0,2),(3,1,10,1,1,1,'" & Today & "','12:00',30,0,0,0,1)")
            Execute(ConString, "INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,Quantity,QuantityBouns,QuantityFull,NetDetails,ProductItem) VALUES " &
                    "(1,'A',2,0,1,100,'0'),(2,'B',1,0,1,50,'0'),(3,'A',1,0,1,30,'0')")
            Dim Frm = Statistics(Main)
            Assert.True(Frm.CmbUserName.Enabled)
            ' The totals work out as follows. Orders are 2, since the return is not counted. Units
            ' are 2 + 1 − 1 = 2. Persons are 2 + 1 + 0 = 3. Net is 100 + 50 − 30 = 120.
            Assert.Equal({"1|= بدون =|2|2|3|120", "|=========|0|0|0|0", "|" & Cls.GetMsg("TotalN") & "|2|2|3|120"}, Rows(Frm))

            ' Index 3 groups by order type. Type 1 nets the return: units 2 − 1 = 1 and net 100 −
            ' 30 = 70, while type 2 keeps 1 unit and 50.
            Frm.CmbTypeSatNo.SelectedIndex = 3
            Frm.BtnShow.PerformClick()
            Assert.Equal({"1|محلي|1|1|2|70", "2|سفري|1|1|1|50", "|=========|0|0|0|0", "|" & Cls.GetMsg("TotalN") & "|2|2|3|120"}, Rows(Frm))

            Frm.btnPrintCashier.PerformClick()
            ' Printing opens exactly one report window, and its page text holds the report's title
            ' and group names.
            Dim Report As Reports.FrmMainReport = Application.OpenForms.OfType(Of Reports.FrmMainReport).Single
            Dim Page As String = Report.CrystalReportViewer1.Controls(0).Text
            Assert.Contains("Report: RptOfStatisticsPos.rpt", Page)
            Assert.Contains("كشف إحصائيات المبيعات حسب الطلبات", Page)
            Assert.Contains("سفري", Page)
        Finally
            CloseAll()
        End Try
    End Sub
    ''' <summary>
    ''' The search lists answer with their first row, as a user choosing it.
    ''' </summary>
    Protected Overrides Function AnswerDialog(ByVal Frm As Form) As Boolean
        ' Only the search list is answered. Its non-public Choose method takes the first row, and
        ' True marks the dialog as handled.
        If Not TypeOf Frm Is BasicData.FrmSearchData Then Return False
        Frm.GetType.GetMethod("Choose", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Frm, Nothing)
        Return True
    End Function

    ''' <summary>
    ''' A delivery sale of the admin's, and one of user 2's by car 7.
    ''' </summary>
    Private Sub AddSales()
        Dim Today As String = Format(Now, "yyyy/MM/dd")
        ' Both sales have order type 3. The admin's has car 0, 2 persons and net 100; user 2's has
        ' car 7, 1 person and net 50. Neither has detail lines.
        Execute(ConString, "INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,UserID,DateGr,TimeIN,NetInv,BonusPercent,CarID,TypeOrderPos) VALUES " &
                "(1,1,9,1,1,1,'" & Today & "','10:00',100,2,0,3),(2,2,9,1,1,2,'" & Today & "','11:00',50,1,7,3)")
    End Sub

    <Fact>
    Public Sub TheCarPickedInItsSearchListFiltersTheStatistics()
        Dim Main As MainMDI = LogIn()
        Try
            Execute(ConString, "INSERT INTO CarsData (NoID,TypeCar,PlantNo) VALUES (7,N'فان','ABC 123')")
            AddSales()
            Dim Frm = Statistics(Main)
            Answer.Start()
            ' Raising KeyUp with the Control key on the car list opens its search list, and
            ' AnswerDialog chooses its first row, car 7, the only car.
            Raise(Frm.CmbCarName, "OnKeyUp", New KeyEventArgs(Keys.ControlKey))
            Answer.Stop()
            Assert.Contains("FrmSearchData", Shown)
            Assert.Equal(7, CInt(Frm.CmbCarName.SelectedValue))
            Frm.BtnShow.PerformClick()
            ' Only invoice 2 has car 7, giving 1 order, 0 units (no detail lines), 1 person and
            ' net 50.
            Assert.Equal("1|= بدون =|1|0|1|50", Rows(Frm)(0))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub WithoutTheirRightsAUserSeesOnlyHisSalesAndCannotSavePrinters()
        Dim Main As MainMDI = LogIn()
        Try
            ' The characters at these two positions of user 1's permission string are set to "0"
            ' before either window opens.
            Dim Rights As Char() = CStr(Scalar(ConString, "SELECT PermssisonString FROM UserDataPermission WHERE UserID=1")).ToCharArray
            Rights(133) = "0"c
            Rights(613) = "0"c
            Execute(ConString, "UPDATE UserDataPermission SET PermssisonString='" & New String(Rights) & "' WHERE UserID=1")
            AddSales()
            Dim Frm = Statistics(Main)
            Assert.False(Frm.CmbUserName.Enabled)
            ' Only the admin's own sale is counted: 1 order, 2 persons, net 100.
            Assert.Equal("1|= بدون =|1|0|2|100", Rows(Frm)(0))
            Execute(ConString, "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,PerNo,PrintName,PrintName1) VALUES (10,N'مشروبات','Drinks',2,0,0,'Bar','')")
            Dim Print = Printers(Main)
            Assert.False(Print.BtnSave.Enabled)
            ' Nor does its F5 save, which would close the window.
            GetType(SettingSystem.FrmSettingPrinter).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Print, {New Message, Keys.F5})
            Assert.False(Print.IsDisposed)
        Finally
            CloseAll()
        End Try
    End Sub
End Class
