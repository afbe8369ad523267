Imports FilesManager
Imports Inventory_Account
Imports PointOfSales
Imports Xunit

''' <summary>
''' The point-of-sale screen as the icons screen opens it, on a new company file with one group,
''' one item (A1, barcode 6281, 10.00 a piece, 15% tax) and its stock.
''' </summary>
Public Class PointOfSaleTests
    Inherits ProgramSession

    Private ConString As String
    Private Main As MainMDI
    ''' <summary>What a test pays with when the payment dialog opens: "cash" (the whole net), "" to cancel.</summary>
    Protected PayBy As String = "cash"

    Protected Overrides Function AnswerDialog(ByVal Frm As Form) As Boolean
        If TypeOf Frm Is FrmPaymentInvoicePosSub Then
            Dim Pay As FrmPaymentInvoicePosSub = Frm
            ' A payment that its checks refuse stays open: it is then cancelled.
            If Pay.Tag IsNot Nothing Then
                Pay.BtnUndo.PerformClick()
                Return True
            End If
            Pay.Tag = "answered"
            If PayBy = "cash" Then
                Pay.TxtAmountCash.Text = Pay.NetInv
                Pay.TxtPayment.Text = Pay.NetInv
                Pay.BtnOk.PerformClick()
            Else
                Pay.BtnUndo.PerformClick()
            End If
            Return True
        End If
        Return False
    End Function

    ''' <summary>Logs in on a new company file with the item, and opens the screen.</summary>
    Private Function OpenScreen(ByVal ParamArray Seed() As String) As FrmSalesInvoicesPos
        ClearTrial()
        StartProgram()
        ConString = NewCompanyFile()
        Execute(ConString, "UPDATE SettingSystem SET ShowSetup=1")
        For Each Sql As String In {"INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes) VALUES (10,N'مشروبات','Drinks',2,1,'')",
                                   "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes) VALUES (20,N'حبة','Piece',1,1,'')",
                                   "INSERT INTO GroupOrder (MDCodeGroup,BranchID,Active,GroupIndex) VALUES (10,1,1,1)",
                                   "INSERT INTO Items (ItemID,ItemName,ItemNameEng,TypeItems,StatsItems,MDCodeGroup,MDCodeUnit,AmountVan) VALUES ('A1',N'عصير','Juice',0,0,10,20,15)",
                                   "INSERT INTO UnitsItems (ItemID,UnitID,BranchID,Qty,UnitBarcode,UnitSalesPrice,UnitPriceAverage,UnitPriceCost) VALUES ('A1',20,1,1,'6281',10,6,6)",
                                   "INSERT INTO Quantity (ItemID,BranchID,WareHouseID,BatchNo,ExpireDate,QuantityAv,QuantityIn) VALUES ('A1',1,2,'','',100,100)",
                                   "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes,MAccID) VALUES (30,N'صندوق الكاشير','Cashier Fund',0,1,'1','1101')",
                                   "UPDATE UserDataPermission SET CashierID=30", "UPDATE MainAccCompany SET AccountID='4101' WHERE AccountValue IN (17,19)"}.Concat(Seed)
            Execute(ConString, Sql)
        Next
        Main = LogInAs(FrmProgressBackup.SeedPassword)
        Answer.Start()
        Main.FrmIconsForm.PerformClick()
        Main.MdiChildren.OfType(Of FrmMainIcons).Single.FrmSalesInvoicePos.PerformClick()
        Pump()
        Return Main.MdiChildren.OfType(Of FrmSalesInvoicesPos).Single
    End Function

    Private Shared Sub Pump()
        For i As Integer = 1 To 10
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Touches the first group, then its first item: the line the item gives.</summary>
    Private Function PickByTouch(ByVal Pos As FrmSalesInvoicesPos) As DataGridViewRow
        CType(Pos.PanelGroup.Controls(0), Button).PerformClick() : Pump()
        CType(Pos.PanelItem.Controls(0), Button).PerformClick() : Pump()
        Return Pos.DGVINVOICE.Rows(Pos.DGVINVOICE.Rows.Count - 1)
    End Function

    <Fact>
    Public Sub PicksAnItemByTouch()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            Dim Line As DataGridViewRow = PickByTouch(Pos)
            Assert.Equal("A1", Line.Cells("ItemID").Value.ToString)
            Assert.Equal(10.0, Val(Line.Cells("Price").Value))
            Assert.Equal(11.5, Val(Line.Cells("NetDetails").Value))
            PickByTouch(Pos)
            Assert.Equal(1, Pos.DGVINVOICE.Rows.Count)
            Assert.Equal(2.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Quantity").Value))
            Assert.Equal("23.00", Pos.TxtNet.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub SavesAndPaysByCash()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            PickByTouch(Pos)
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(11.5, CDbl(Scalar(ConString, "SELECT NetInv FROM AllInvoices WHERE FrmValue=9 AND InvoiceID=1")))
            Assert.Equal(1.5, CDbl(Scalar(ConString, "SELECT TaxAmount FROM AllInvoices WHERE FrmValue=9 AND InvoiceID=1")))
            Assert.Equal("A1", Scalar(ConString, "SELECT ItemID FROM AllInvoicesDetails WHERE InvoiceCode=1"))
            Assert.Equal(11.5, CDbl(Scalar(ConString, "SELECT AmountCash FROM AllInvoicesDetailsPayment WHERE InvoiceCode=1 AND FrmValue=1")))
            Assert.Equal("30", Scalar(ConString, "SELECT AccCashID FROM AllInvoicesDetailsPayment WHERE InvoiceCode=1").ToString)
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllInvoices WHERE InvoiceCode=1 AND QrCode IS NOT NULL")))
            ' A new invoice is ready.
            Assert.Equal("2", Pos.TxtInvoiceNo.Text)
            Assert.Equal(0, Pos.DGVINVOICE.Rows.Count)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub PrintsTheReceiptWhenTheSettingsAsk()
        Dim Printer As String = "Cashier-" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("UPDATE SettingSystem SET ChSelectPrint=1")
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "printcashier", Printer)
        Try
            PickByTouch(Pos)
            Pos.BtnSave.PerformClick() : Pump()
            Dim Receipt As String = IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printed")).Select(Function(F) IO.File.ReadAllText(F)).Single(Function(T) T.Contains(Printer))
            Assert.Contains("SalesInvoicesCash.rpt", Receipt)
            Assert.Contains("عصير", Receipt)
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT CopyNo FROM AllInvoices WHERE InvoiceCode=1")))
        Finally
            Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "printcashier", "")
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub RefusesADateOutsideTheYear()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("UPDATE FinancialYear SET EndingFYGr='2026/01/31'")
        Try
            PickByTouch(Pos)
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllInvoices WHERE FrmValue=9")))
            Assert.Equal(1, Pos.DGVINVOICE.Rows.Count)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ADemoCopyStopsSavingPastAHundredInvoices()
        Dim Seed As New List(Of String)
        For I As Integer = 1 To 101
            Seed.Add("INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,DateGr) VALUES (" & I & "," & I & ",9,1,1,'2026/01/01')")
        Next
        Dim Pos As FrmSalesInvoicesPos = OpenScreen(Seed.ToArray)
        Try
            Assert.False(Pos.BtnSave.Enabled)
            Assert.Equal("102", Pos.TxtInvoiceNo.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OpensOnANewInvoice()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            Assert.Equal("1", Pos.TxtInvoiceNo.Text)
            Assert.Equal("1", Pos.TxtOrderNo.Text)
            Assert.True(Pos.BtnSave.Enabled)
            Assert.Equal(1, Pos.PanelGroup.Controls.Count)
        Finally
            CloseAll()
        End Try
    End Sub
End Class
