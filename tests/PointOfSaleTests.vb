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
            If PayBy = "cash" Then
                Pay.TxtAmountCash.Text = Pay.NetInv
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
                                   "INSERT INTO Quantity (ItemID,BranchID,WareHouseID,BatchNo,ExpireDate,QuantityAv,QuantityIn) VALUES ('A1',1,2,'','',100,100)"}.Concat(Seed)
            Execute(ConString, Sql)
        Next
        Main = LogInAs(FrmProgressBackup.SeedPassword)
        Answer.Start()
        Dim Pos As New FrmSalesInvoicesPos
        Pos.MdiParent = Main
        Pos.SitNo = "0"
        Pos.PerNo = "0"
        Pos.Show()
        Pump()
        Return Pos
    End Function

    Private Shared Sub Pump()
        For i As Integer = 1 To 10
            Application.DoEvents()
        Next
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
