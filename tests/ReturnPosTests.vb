Imports System.IO
Imports Classes
Imports FilesManager
Imports Inventory_Account
Imports PointOfSales
Imports Xunit

''' <summary>
''' The POS return window as the icons screen opens it, on a company file holding one sold POS
''' invoice: five juices of item 101 at 10 each, a discount of 5 and 15 % tax, paid in cash.
''' </summary>
Public Class ReturnPosTests
    Inherits ProgramSession

    Private PickInvoice As String = ""

    ''' <summary>
    ''' Picks the sold invoice in the list of POS invoices, as a double click does.
    ''' </summary>
    Protected Overrides Function AnswerDialog(ByVal Frm As Form) As Boolean
        If Not TypeOf Frm Is FrmReportOfSalesInvoicesPOS OrElse Not Frm.Visible Then Return False
        Dim Grid As DataGridView = CType(Frm.Controls.Find("DGVINVOICE", True)(0), DataGridView)
        For Each Row As DataGridViewRow In Grid.Rows
            If Row.Cells("InvoiceCode").Value.ToString = PickInvoice Then Grid.CurrentCell = Row.Cells("InvoiceCode")
        Next
        CType(Frm, FrmReportOfSalesInvoicesPOS).ShowInvoice()
        Return True
    End Function

    Private Shared Function Ctl(Of T As Control)(ByVal Frm As Form, ByVal Name As String) As T
        Return CType(Frm.Controls.Find(Name, True)(0), T)
    End Function

    ''' <summary>
    ''' A company file with the item, its two units (piece and carton of 12), its group on the
    ''' touch screen, and the sold invoice 1 (InvoiceCode 1); the main window logged in.
    ''' </summary>
    Private Function Start(ByRef ConString As String, ByVal ParamArray More() As String) As MainMDI
        ClearTrial()
        StartProgram()
        ConString = NewCompanyFile()
        For Each Sql As String In {
            "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes,PerNo,MAccID,PrintName,PrintName1) VALUES (10,N'حبة','Piece',1,1,'0',0,'0','','')",
            "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes,PerNo,MAccID,PrintName,PrintName1) VALUES (11,N'كرتون','Carton',1,1,'0',0,'0','','')",
            "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes,PerNo,MAccID,PrintName,PrintName1) VALUES (20,N'مشروبات','Drinks',2,1,'0',0,'0','','')",
            "INSERT INTO GroupOrder (MDCodeGroup,BranchID,Active,GroupIndex) VALUES (20,1,1,1)",
            "INSERT INTO Items (ItemID,ItemName,ItemNameEng,TypeItems,StatsItems,MDCodeGroup,MDCodeUnit,AmountVan) VALUES ('101',N'عصير','Juice',0,0,20,10,15)",
            "INSERT INTO UnitsItems (ItemID,UnitID,BranchID,Qty,UnitBarcode,UnitSalesPrice,UnitPriceAverage,UnitPriceCost,UnitPriceCostOpen) VALUES ('101',10,1,1,'62810',12,6,6,6)",
            "INSERT INTO UnitsItems (ItemID,UnitID,BranchID,Qty,UnitBarcode,UnitSalesPrice,UnitPriceAverage,UnitPriceCost,UnitPriceCostOpen) VALUES ('101',11,1,12,'62811',130,72,72,72)",
            "INSERT INTO Quantity (ItemID,BranchID,WareHouseID,BatchNo,ExpireDate,QuantityAv,QuantityIn) VALUES ('101',1,2,'','',100,100)",
            "INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,UserID,CashierID,PrCuID,CustomerName,DateGr,TimeIN,TotalInv,DiscountInv,NetInv,TaxAmount,BookMark,Done,ReturnInvoiceID,OrderPosNo,TablePosNo,TypeOrderPos,SalesManCode,CarID,PostionID,PayType) " &
                "VALUES (1,1,9,1,1,1,0,0,'','" & Format(Now, "yyyy/MM/dd") & "','10:00:00',50,5,51.75,6.75,0,1,0,7,0,1,0,0,0,0)",
            "INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,TaxPerItem,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,NotesItem,ItemSpID,EmployeeID,SpecialNo,SpeciaQty,SpeciaPrice,SpeciaState) " &
                "VALUES (1,'101',10,2,'',5,0,1,10,50,5,6.75,15,51.75,6,0,'0','0','','','',0,0,0,'')",
            "INSERT INTO AllInvoicesDetailsPayment (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,AccCashID,AccCheckID,PaymentInv,AmountCash,AmountVBank) VALUES (1,1,9,1,1,'1101','0',51.75,51.75,0)"}
            Execute(ConString, Sql)
        Next
        For Each Sql As String In More
            Execute(ConString, Sql)
        Next
        Dim Main As MainMDI = LogInAs(FrmProgressBackup.SeedPassword)
        Answer.Start()
        Return Main
    End Function

    ''' <summary>
    ''' Opens the icons screen from the main window and presses its return button.
    ''' </summary>
    Private Function OpenReturn(ByVal Main As MainMDI) As FrmSalesInvoicesReturnPos
        Main.FrmIconsForm.PerformClick()
        Main.MdiChildren.OfType(Of FrmMainIcons).Single.FrmReturnSalesInvoicePos.PerformClick()
        Application.DoEvents()
        Return Main.MdiChildren.OfType(Of FrmSalesInvoicesReturnPos).Single
    End Function

    ''' <summary>
    ''' Presses the sold-invoice button and picks invoice Code in the list.
    ''' </summary>
    Private Sub ChooseInvoice(ByVal Frm As Form, ByVal Code As String)
        PickInvoice = Code
        Ctl(Of Button)(Frm, "BtnBrowseOrder").PerformClick()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub ChoosesTheSoldInvoice()
        Dim ConString As String = Nothing
        ' A user without right 283 (selling beyond the stock).
        Dim Main As MainMDI = Start(ConString, "UPDATE UserDataPermission SET PermssisonString='" & New String("1"c, CInt(New ClsPermissions().PermissionStringLength)).Remove(282, 1).Insert(282, "0") & "'")
        Try
            Dim Frm As FrmSalesInvoicesReturnPos = OpenReturn(Main)
            ' No width is stored for the POS windows: the window keeps its layout's.
            Assert.True(Frm.Width >= 1000)
            ChooseInvoice(Frm, "1")
            Assert.Equal("1", Ctl(Of TextBox)(Frm, "TxtReturnNo").Text)
            Assert.Equal("7", Ctl(Of Label)(Frm, "TxtOrderNo").Text)
            Dim Grid As DataGridView = Ctl(Of DataGridView)(Frm, "DGVINVOICE")
            Assert.Equal(1, Grid.Rows.Count)
            Assert.Equal("101", Grid.Rows(0).Cells("ItemID").Value.ToString)
            Assert.Equal(5.0, Val(Grid.Rows(0).Cells("Quantity").Value))
            Assert.Equal(51.75, Cls.GetDisNo(Ctl(Of TextBox)(Frm, "TxtNet").Text))
            Assert.True(Ctl(Of Button)(Frm, "BtnSave").Enabled)
            ' The invoice's item, in stock, can be touched.
            Ctl(Of Button)(Frm, "20").PerformClick()
            Assert.True(Ctl(Of Button)(Frm, "101").Enabled)
        Finally
            Answer.Stop()
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' The sold line is taken off and juices are added again by touch: the invoice's price,
    ''' discount (10 %) and tax (15 %), three by the keypad; three more, above the two left, are
    ''' refused, and a carton (12) too.
    ''' </summary>
    <Fact>
    Public Sub AddsLinesOfTheInvoiceUpToWhatIsLeft()
        Dim ConString As String = Nothing
        Dim Main As MainMDI = Start(ConString, "UPDATE UsersData SET DiscountCash=100")
        Try
            Dim Frm As FrmSalesInvoicesReturnPos = OpenReturn(Main)
            ChooseInvoice(Frm, "1")
            Dim Grid As DataGridView = Ctl(Of DataGridView)(Frm, "DGVINVOICE")
            ClickCell(Grid, 0, "Delete")
            Assert.Equal(0, Grid.Rows.Count)
            Ctl(Of Button)(Frm, "C3").PerformClick()
            AddItem(Frm, "101", "10")
            Assert.Equal(1, Grid.Rows.Count)
            Dim Row As DataGridViewRow = Grid.Rows(0)
            Assert.Equal(3.0, Val(Row.Cells("Quantity").Value))
            Assert.Equal(10.0, Val(Row.Cells("Price").Value))
            Assert.Equal(3.0, Val(Row.Cells("DiscountDetails").Value))
            Assert.Equal(4.05, Val(Row.Cells("TaxDetails").Value))
            Assert.Equal(31.05, Val(Row.Cells("NetDetails").Value))
            Assert.Equal(6.0, Val(Row.Cells("CostPrice").Value))

            Ctl(Of Button)(Frm, "C3").PerformClick()
            AddItem(Frm, "101", "10")
            Assert.Equal(3.0, Val(Grid.Rows(0).Cells("Quantity").Value))
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("QrtChekSales")) AndAlso S.Contains("2"))
            AddItem(Frm, "101", "11")
            Assert.Equal(1, Grid.Rows.Count)
            Assert.Equal(3.0, Val(Grid.Rows(0).Cells("Quantity").Value))
        Finally
            Answer.Stop()
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Save writes the return once: its header pointing at the sold invoice, its line and the
    ''' cash paid back; the same invoice is then refused, when chosen and when saved again.
    ''' </summary>
    <Fact>
    Public Sub SavesTheReturnOnceForAnInvoice()
        Dim ConString As String = Nothing
        Dim Main As MainMDI = Start(ConString)
        Try
            Dim Frm As FrmSalesInvoicesReturnPos = OpenReturn(Main)
            ChooseInvoice(Frm, "1")
            Ctl(Of Button)(Frm, "BtnSave").PerformClick()
            Assert.Equal("1", CStr(Scalar(ConString, "SELECT InvoiceID FROM AllInvoices WHERE FrmValue=10 AND ReturnInvoiceID=1 AND BranchID=1 AND FinancialID=1")))
            Assert.Equal(51.75, CDbl(Scalar(ConString, "SELECT NetInv FROM AllInvoices WHERE FrmValue=10")))
            Assert.Equal(6.75, CDbl(Scalar(ConString, "SELECT TaxAmount FROM AllInvoices WHERE FrmValue=10")))
            Dim Code As String = Ctl(Of TextBox)(Frm, "TxtID").Text
            Assert.Equal(Code, CStr(Scalar(ConString, "SELECT InvoiceCode FROM AllInvoices WHERE FrmValue=10")))
            Assert.Equal(5.0, CDbl(Scalar(ConString, "SELECT SUM(Quantity) FROM AllInvoicesDetails WHERE ItemID='101' AND InvoiceCode=" & Code)))
            Assert.Equal(51.75, CDbl(Scalar(ConString, "SELECT AmountCash FROM AllInvoicesDetailsPayment WHERE FrmValue=10 AND InvoiceCode=" & Code)))
            Assert.Equal("1101", CStr(Scalar(ConString, "SELECT AccCashID FROM AllInvoicesDetailsPayment WHERE FrmValue=10")))
            Assert.False(Ctl(Of Button)(Frm, "BtnSave").Enabled)

            ChooseInvoice(Frm, "1")
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("ReturnSalesFoundN") & "1"))
            Ctl(Of Button)(Frm, "BtnSave").PerformClick()
            Application.DoEvents()
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllInvoices WHERE FrmValue=10")))
        Finally
            Answer.Stop()
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' In an archived year the return window saves nothing, even after an invoice is chosen.
    ''' </summary>
    <Fact>
    Public Sub SavesNothingInAnArchivedYear()
        Dim ConString As String = Nothing
        Dim Main As MainMDI = Start(ConString, "UPDATE FinancialYear SET Archive=1")
        Try
            Dim Frm As FrmSalesInvoicesReturnPos = OpenReturn(Main)
            Assert.False(Ctl(Of Button)(Frm, "BtnSave").Enabled)
            ChooseInvoice(Frm, "1")
            Assert.False(Ctl(Of Button)(Frm, "BtnSave").Enabled)
        Finally
            Answer.Stop()
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A return is dated today: outside the current financial year it is refused.
    ''' </summary>
    <Fact>
    Public Sub RefusesADayOutsideTheYear()
        Dim ConString As String = Nothing
        Dim Main As MainMDI = Start(ConString, "UPDATE FinancialYear SET BeginingFYGr='2020/01/01', EndingFYGr='2020/12/31'")
        Try
            Dim Frm As FrmSalesInvoicesReturnPos = OpenReturn(Main)
            ChooseInvoice(Frm, "1")
            Ctl(Of Button)(Frm, "BtnSave").PerformClick()
            Application.DoEvents()
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("DateNotInYearN")))
            Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllInvoices WHERE FrmValue=10")))
        Finally
            Answer.Stop()
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' The saved return prints on the cashier's printer (the return receipt with its lines) and,
    ''' as the settings ask, a slip on the printer of each group of its items.
    ''' </summary>
    <Fact>
    Public Sub PrintsTheReturnReceipt()
        Dim ConString As String = Nothing
        Dim Printer As String = "Cashier " & Guid.NewGuid.ToString("N")
        Dim Kitchen As String = "Kitchen " & Guid.NewGuid.ToString("N")
        Dim Main As MainMDI = Start(ConString, "UPDATE MainData SET PrintName='" & Kitchen & "' WHERE MDCode=20")
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "printcashier", Printer)
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "Copy", "0")
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "Return", "True")
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "printcashier1", "")
        Try
            Dim Frm As FrmSalesInvoicesReturnPos = OpenReturn(Main)
            ChooseInvoice(Frm, "1")
            Ctl(Of Button)(Frm, "BtnSave").PerformClick()
            Ctl(Of Button)(Frm, "BtnPrint").PerformClick()
            Dim Printed As String = Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printed")).Select(Function(F) File.ReadAllText(F)).Single(Function(T) T.Contains("Printer: " & Printer))
            Assert.Contains("Report: SalesInvoicesReturnCash.rpt", Printed)
            Assert.Contains("[ViewAllInvoice_InvoiceDetails]", Printed)
            Assert.Contains("عصير", Printed)
            Dim Slip As String = Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printed")).Select(Function(F) File.ReadAllText(F)).Single(Function(T) T.Contains("Printer: " & Kitchen))
            Assert.Contains("Report: SalesInvoicesReturnCashSub.rpt", Slip)
            Assert.Contains("عصير", Slip)
        Finally
            Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "printcashier", "")
            Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "Return", "")
            Answer.Stop()
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' The keypad sets the quantity of the next line; a scale label (item code in 3 digits, weight
    ''' in 5 with 3 decimals) adds 1.5 of the item at its list price, and Save writes that line
    ''' (its unset cells as 0) under the return's header.
    ''' </summary>
    <Fact>
    Public Sub AddsByKeypadAndScaleLabelAndSavesTheLine()
        Dim ConString As String = Nothing
        Dim App As String = Cls.GetApplicationName
        For Each KV As String() In {({"PostFlag", "0"}), ({"PosCode", "3"}), ({"Price", "0"}), ({"Weight", "8"}), ({"CheckDigit", "0"})}
            Cls.SetCommCurrentUserVar(App, KV(0), KV(1))
        Next
        Dim Main As MainMDI = Start(ConString, "UPDATE SettingSystem SET BarcodeInvoice='True'")
        Try
            Dim Frm As FrmSalesInvoicesReturnPos = OpenReturn(Main)
            For Each K As String In {"C1", "C2", "CC", "C2"}
                Ctl(Of Button)(Frm, K).PerformClick()
            Next
            Assert.Equal("2", Ctl(Of TextBox)(Frm, "TxtQtyNo").Text)
            ChooseInvoice(Frm, "1")
            Dim Grid As DataGridView = Ctl(Of DataGridView)(Frm, "DGVINVOICE")
            ClickCell(Grid, 0, "Delete")
            Dim Code As ComboBox = Ctl(Of ComboBox)(Frm, "CmbItemNo")
            Code.Text = "10101500"
            Raise(Code, "OnLeave", EventArgs.Empty)
            Assert.Equal(1, Grid.Rows.Count)
            Assert.Equal(1.5, Val(Grid.Rows(0).Cells("Quantity").Value))
            Assert.Equal(12.0, Val(Grid.Rows(0).Cells("Price").Value))
            Ctl(Of Button)(Frm, "BtnSave").PerformClick()
            Dim Saved As String = Ctl(Of TextBox)(Frm, "TxtID").Text
            Assert.Equal(Saved, CStr(Scalar(ConString, "SELECT InvoiceCode FROM AllInvoices WHERE FrmValue=10 AND ReturnInvoiceID=1")))
            Assert.Equal(1.5, CDbl(Scalar(ConString, "SELECT Quantity FROM AllInvoicesDetails WHERE ItemID='101' AND QuantityBouns=0 AND InvoiceCode=" & Saved)))
        Finally
            For Each K As String In {"PostFlag", "PosCode", "Price", "Weight", "CheckDigit"}
                Cls.SetCommCurrentUserVar(App, K, "")
            Next
            Answer.Stop()
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Invoice 2 sold four juices under an offer of a free cup for each two: taking the juices
    ''' off takes their cups off, and two juices returned bring one cup back with them.
    ''' </summary>
    <Fact>
    Public Sub AdjustsTheFreeItemsOfAnOffer()
        Dim ConString As String = Nothing
        Dim Main As MainMDI = Start(ConString, "UPDATE UsersData SET DiscountCash=100",
            "INSERT INTO Items (ItemID,ItemName,ItemNameEng,TypeItems,StatsItems,MDCodeGroup,MDCodeUnit,AmountVan) VALUES ('102',N'كوب','Cup',0,0,20,10,15)",
            "INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,UserID,DateGr,TimeIN,TotalInv,DiscountInv,NetInv,TaxAmount,ReturnInvoiceID,OrderPosNo,TypeOrderPos) VALUES (2,2,9,1,1,1,'" & Format(Now, "yyyy/MM/dd") & "','11:00:00',40,0,46,6,0,8,1)",
            "INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,TaxPerItem,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,NotesItem,ItemSpID,EmployeeID,SpecialNo,SpeciaQty,SpeciaPrice,SpeciaState) " &
                "VALUES (2,'101',10,2,'',4,0,1,10,40,0,6,15,46,6,0,'0','0','','','',0,2,0,'A')",
            "INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,TaxPerItem,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,NotesItem,ItemSpID,EmployeeID,SpecialNo,SpeciaQty,SpeciaPrice,SpeciaState) " &
                "VALUES (2,'102',10,2,'',2,0,1,0,0,0,0,15,0,1,0,'101','0','','','',0,1,0,'A')")
        Try
            Dim Frm As FrmSalesInvoicesReturnPos = OpenReturn(Main)
            ChooseInvoice(Frm, "2")
            Dim Grid As DataGridView = Ctl(Of DataGridView)(Frm, "DGVINVOICE")
            Assert.Equal(2, Grid.Rows.Count)
            ClickCell(Grid, 0, "Delete")
            Assert.Equal(0, Grid.Rows.Count)
            Ctl(Of Button)(Frm, "C2").PerformClick()
            AddItem(Frm, "101", "10")
            Assert.Equal(2, Grid.Rows.Count)
            Assert.Equal(2.0, Val(Grid.Rows(0).Cells("Quantity").Value))
            Assert.Equal("102", Grid.Rows(1).Cells("ItemID").Value.ToString)
            Assert.Equal("101", Grid.Rows(1).Cells("OfferItem").Value.ToString)
            Assert.Equal(1.0, Val(Grid.Rows(1).Cells("Quantity").Value))
        Finally
            Answer.Stop()
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Invoice 3 sold a piece at 10 and a carton at 110: with its piece line on the grid, a piece
    ''' scanned is refused, as the carton's pieces are not the piece's; a carton scanned back by
    ''' its barcode is a carton line at the carton's 110, not twelve pieces' 120, and only one.
    ''' </summary>
    <Fact>
    Public Sub ReturnsEachUnitScannedUpToWhatWasSoldOfItAtItsPrice()
        Dim ConString As String = Nothing
        Dim Details As String = "INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,TaxPerItem,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,NotesItem,ItemSpID,EmployeeID,SpecialNo,SpeciaQty,SpeciaPrice,SpeciaState) VALUES (3,'101',"
        Dim Main As MainMDI = Start(ConString, "UPDATE SettingSystem SET BarcodeInvoice='True'",
            "INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,UserID,DateGr,TimeIN,TotalInv,DiscountInv,NetInv,TaxAmount,ReturnInvoiceID,OrderPosNo,TypeOrderPos) VALUES (3,3,9,1,1,1,'" & Format(Now, "yyyy/MM/dd") & "','12:00:00',120,0,138,18,0,9,1)",
            Details & "10,2,'',1,0,1,10,10,0,1.5,15,11.5,6,0,'0','0','','','',0,0,0,'')",
            Details & "11,2,'',1,0,12,110,110,0,16.5,15,126.5,72,0,'0','0','','','',0,0,0,'')")
        Try
            Dim Frm As FrmSalesInvoicesReturnPos = OpenReturn(Main)
            ChooseInvoice(Frm, "3")
            Dim Grid As DataGridView = Ctl(Of DataGridView)(Frm, "DGVINVOICE")
            Dim Code As ComboBox = Ctl(Of ComboBox)(Frm, "CmbItemNo")
            Code.Text = "62810"
            Raise(Code, "OnLeave", EventArgs.Empty)
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("QrtChekSales")) AndAlso S.Contains(Cls.GetMsg("AtualQtyN") & "0"))
            Assert.Equal(2, Grid.Rows.Count)
            Assert.Equal("10", Grid.Rows(0).Cells("UnitID").Value.ToString)
            Assert.Equal(1.0, Val(Grid.Rows(0).Cells("Quantity").Value))
            ClickCell(Grid, 1, "Delete")
            For Each Scan As Integer In {1, 2}
                Code.Text = "62811"
                Raise(Code, "OnLeave", EventArgs.Empty)
            Next
            Assert.Equal(2, Grid.Rows.Count)
            Assert.Equal("11", Grid.Rows(1).Cells("UnitID").Value.ToString)
            Assert.Equal(1.0, Val(Grid.Rows(1).Cells("Quantity").Value))
            Assert.Equal(110.0, Val(Grid.Rows(1).Cells("Price").Value))
        Finally
            Answer.Stop()
            CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Touches the item's group, then the item, then the unit in the list of its units.
    ''' </summary>
    Private Shared Sub AddItem(ByVal Frm As Form, ByVal ItemID As String, ByVal UnitID As String)
        Ctl(Of Button)(Frm, "20").PerformClick()
        Ctl(Of Button)(Frm, ItemID).PerformClick()
        Application.DoEvents()
        Dim Units As DataGridView = Ctl(Of DataGridView)(Frm, "DataGridView2")
        Dim Row As DataGridViewRow = Units.Rows.Cast(Of DataGridViewRow).First(Function(R) R.Cells("UnitIDU").Value.ToString = UnitID)
        Units.CurrentCell = Row.Cells("UnitNameU")
        ClickCell(Units, Row.Index, "UnitNameU")
        Application.DoEvents()
    End Sub
End Class
