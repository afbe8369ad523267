Imports System.Reflection
Imports FilesManager
Imports Inventory_Account
Imports PointOfSales
Imports Xunit

''' <summary>
''' The stock of the Quantity table as the documents move it, on a company file made by the
''' program: item A1 (10.00 a piece) sold and returned on the POS screens, and product P1 made of
''' 2 of M1 and 3 of M2 on a work order; each with 100 in the main warehouse.
''' </summary>
Public Class StockTests
    Inherits ProgramSession

    Private Con As String
    Private Main As MainMDI

    ''' <summary>
    ''' Pays cash, picks the sold invoice for a return, and says Yes to the questions.
    ''' </summary>
    Protected Overrides Function AnswerDialog(ByVal Frm As Form) As Boolean
        If TypeOf Frm Is FrmPaymentInvoicePosSub AndAlso Frm.Tag Is Nothing Then
            Dim Pay As FrmPaymentInvoicePosSub = Frm
            Pay.Tag = "answered"
            Pay.TxtAmountCash.Text = Pay.NetInv
            Pay.TxtPayment.Text = Pay.NetInv
            Pay.BtnOk.PerformClick()
            Return True
        End If
        If TypeOf Frm Is FrmReportOfSalesInvoicesPOS AndAlso Frm.Visible Then
            Dim Orders As FrmReportOfSalesInvoicesPOS = Frm
            Orders.DGVINVOICE.CurrentCell = Orders.DGVINVOICE.Rows(0).Cells("InvoiceCode")
            Orders.ShowInvoice()
            Return True
        End If
        Dim Yes As Button = Frm.Controls.OfType(Of Button).FirstOrDefault(Function(B) B.Text = "Yes")
        If Not Frm.GetType.Name.Contains("MessageBox") OrElse Yes Is Nothing Then Return False
        Yes.PerformClick()
        Return True
    End Function

    Private Sub Start(ByVal ParamArray Seed() As String)
        ClearTrial()
        StartProgram()
        Con = NewCompanyFile()
        For Each Sql As String In {"UPDATE SettingSystem SET ShowSetup=1",
                                   "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes) VALUES (10,N'مشروبات','Drinks',2,1,'')",
                                   "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes) VALUES (20,N'حبة','Piece',1,1,'')",
                                   "INSERT INTO GroupOrder (MDCodeGroup,BranchID,Active,GroupIndex) VALUES (10,1,1,1)",
                                   "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes,MAccID) VALUES (30,N'صندوق الكاشير','Cashier Fund',0,1,'1','1101')",
                                   "UPDATE UserDataPermission SET CashierID=30", "UPDATE MainAccCompany SET AccountID='4101' WHERE AccountValue IN (17,19)"}.Concat(Seed)
            Execute(Con, Sql)
        Next
        Main = LogInAs(FrmProgressBackup.SeedPassword)
        Answer.Start()
    End Sub

    ''' <summary>
    ''' An item of group 10 in unit 20 with 100 in the main warehouse (its QuantityIn).
    ''' </summary>
    Private Shared Function Item(ByVal ItemID As String, ByVal TypeItems As Integer) As String()
        Return {"INSERT INTO Items (ItemID,ItemName,ItemNameEng,TypeItems,StatsItems,MDCodeGroup,MDCodeUnit,AmountVan) VALUES ('" & ItemID & "','" & ItemID & "','" & ItemID & "'," & TypeItems & ",0,10,20,15)",
                "INSERT INTO UnitsItems (ItemID,UnitID,BranchID,Qty,UnitBarcode,UnitSalesPrice,UnitPriceAverage,UnitPriceCost,UnitPriceCostOpen) VALUES ('" & ItemID & "',20,1,1,'B" & ItemID & "',10,6,6,6)",
                "INSERT INTO Quantity (ItemID,BranchID,WareHouseID,BatchNo,ExpireDate,QuantityAv,QuantityIn) VALUES ('" & ItemID & "',1,2,'','',100,100)"}
    End Function

    Private Function Stock(ByVal ItemID As String) As Double
        Return CDbl(Scalar(Con, "SELECT QuantityAv FROM Quantity WHERE ItemID='" & ItemID & "'"))
    End Function

    Private Function OpenIcon(Of T As Form)(ByVal Icon As Func(Of FrmMainIcons, Button)) As T
        Main.FrmIconsForm.PerformClick()
        Icon(Main.MdiChildren.OfType(Of FrmMainIcons).Last).PerformClick()
        Pump()
        Return Main.MdiChildren.OfType(Of T).Last
    End Function

    ''' <summary>
    ''' Sold 3 of A1: 97 in the Quantity row and on the item's button, which the year-end rebuild
    ''' leaves as it is (while it mends a row that drifted); returning 1 of them gives 98.
    ''' </summary>
    <Fact>
    Public Sub APosSaleLowersTheStockAndItsReturnRaisesIt()
        Start(Item("A1", 0).Concat(Item("D1", 0)).Concat({"UPDATE Quantity SET QuantityAv=5 WHERE ItemID='D1'"}).ToArray)
        Try
            Dim Pos As FrmSalesInvoicesPos = OpenIcon(Of FrmSalesInvoicesPos)(Function(I) I.FrmSalesInvoicePos)
            Dim Group As Button = Pos.PanelGroup.Controls.OfType(Of Button).Single
            Group.PerformClick() : Pump()
            For i As Integer = 1 To 3
                CType(Pos.PanelItem.Controls("A1"), Button).PerformClick() : Pump()
            Next
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(97.0, Stock("A1"))
            Group.PerformClick() : Pump()
            Assert.Contains("( 97 )", Pos.PanelItem.Controls("A1").Text)

            Main.FrmRotatAccount.PerformClick()
            Main.MdiChildren.OfType(Of FrmTransferBalance).Single.EditQtyStock()
            Assert.Equal(100.0, Stock("D1"))
            Assert.Equal(97.0, Stock("A1"))

            Dim Ret As FrmSalesInvoicesReturnPos = OpenIcon(Of FrmSalesInvoicesReturnPos)(Function(I) I.FrmReturnSalesInvoicePos)
            CType(Ret.Controls.Find("BtnBrowseOrder", True)(0), Button).PerformClick() : Pump()
            ' One of the three back: the sold line deleted, then 1 of A1 touched in its unit.
            Dim Grid As DataGridView = Ret.Controls.Find("DGVINVOICE", True)(0)
            ClickCell(Grid, 0, "Delete")
            CType(Ret.Controls.Find("C1", True)(0), Button).PerformClick()
            CType(Ret.Controls.Find("10", True)(0), Button).PerformClick() : Pump()
            CType(Ret.Controls.Find("A1", True)(0), Button).PerformClick() : Pump()
            Dim Units As DataGridView = Ret.Controls.Find("DataGridView2", True)(0)
            ClickCell(Units, 0, "UnitNameU")
            Pump()
            CType(Ret.Controls.Find("BtnSave", True)(0), Button).PerformClick() : Pump()
            Assert.Equal(98.0, Stock("A1"))
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A work order for 4 of P1 takes 8 of M1 and 12 of M2 out; its product line counts on
    ''' neither side of the rule (a production receipt, FrmValue 24, brings the product in).
    ''' Deleting the order gives the materials back.
    ''' </summary>
    <Fact>
    Public Sub AWorkOrderTakesItsMaterialsOutAndItsDeleteGivesThemBack()
        Start(Item("P1", 4).Concat(Item("M1", 0)).Concat(Item("M2", 0)).Concat(
              {"INSERT INTO JoinItems (JoinItem,ItemID,UnitID,Qty) VALUES ('P1','M1',20,2)", "INSERT INTO JoinItems (JoinItem,ItemID,UnitID,Qty) VALUES ('P1','M2',20,3)"}).ToArray)
        Try
            Main.FrmProductionOrder.PerformClick() : Pump()
            Dim Frm As FrmOrderProduction = Main.MdiChildren.OfType(Of FrmOrderProduction).Single
            Frm.BtnNew.PerformClick()
            Frm.CmbItemNo.Text = "P1"
            Raise(Frm.CmbItemNo, "OnLeave", EventArgs.Empty)
            Frm.TxtQty.Text = "4"
            Frm.BtnAddItem.PerformClick()
            Frm.BtnSave.PerformClick()
            Assert.Equal({92.0, 88.0, 100.0}, {Stock("M1"), Stock("M2"), Stock("P1")})
            Frm.BtnDelete.PerformClick()
            Assert.Equal({100.0, 100.0, 100.0}, {Stock("M1"), Stock("M2"), Stock("P1")})
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' Maintenance gives a file made before the stock bookkeeping its trigger: a sale's line then
    ''' takes its quantity (2 cartons of 12) out.
    ''' </summary>
    <Fact>
    Public Sub MaintenanceGivesAnOlderFileTheBookkeeping()
        Dim ConString As String = NewDatabase("Old", "CREATE TABLE Items (ItemID nvarchar(50), ItemName nvarchar(100))")
        Dim Files As New ClsFiles
        Files.Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", ServerAddress, "1", "sa", "sa")
        Using Pr As New FrmProgressBackup With {.TR = "M"}
            Pr.ShowDialog()
            Assert.True(Pr.Done)
        End Using
        For Each Sql As String In {"INSERT INTO Items (ItemID,TypeItems) VALUES ('7',0)",
                                   "INSERT INTO Quantity (ItemID,BranchID,WareHouseID,BatchNo,QuantityAv,QuantityIn) VALUES ('7',1,2,'',50,50)",
                                   "INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID) VALUES (1,1,9,1,1)",
                                   "INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull) VALUES (1,'7',20,2,'',2,0,12)"}
            Execute(ConString, Sql)
        Next
        Assert.Equal(26.0, CDbl(Scalar(ConString, "SELECT QuantityAv FROM Quantity")))
    End Sub

    ''' <summary>
    ''' A1 and B1 touched, A1's line deleted, A2 touched (at 30): the invoice holds B1 and A2 alone,
    ''' and A1's stock stays whole.
    ''' </summary>
    <Fact>
    Public Sub ADeletedPosLineStaysOutOfTheInvoice()
        Start(Item("A1", 0).Concat(Item("B1", 0)).Concat(Item("A2", 0)).Concat({"UPDATE UnitsItems SET UnitSalesPrice=30 WHERE ItemID='A2'"}).ToArray)
        Try
            Dim Pos As FrmSalesInvoicesPos = OpenIcon(Of FrmSalesInvoicesPos)(Function(I) I.FrmSalesInvoicePos)
            Pos.PanelGroup.Controls.OfType(Of Button).Single.PerformClick() : Pump()
            CType(Pos.PanelItem.Controls("A1"), Button).PerformClick() : Pump()
            CType(Pos.PanelItem.Controls("B1"), Button).PerformClick() : Pump()
            ClickCell(Pos.DGVINVOICE, 0, "Delete")
            CType(Pos.PanelItem.Controls("A2"), Button).PerformClick() : Pump()
            Assert.Equal({"B1", "A2"}, Pos.DGVINVOICE.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells("ItemID").Value.ToString))
            Assert.Equal("46.00", Pos.TxtNet.Text)
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(2, CInt(Scalar(Con, "SELECT COUNT(*) FROM AllInvoicesDetails")))
            Assert.Equal({100.0, 99.0, 99.0}, {Stock("A1"), Stock("B1"), Stock("A2")})
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub
End Class
