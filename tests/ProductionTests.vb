Imports System.Reflection
Imports FilesManager
Imports Inventory_Account
Imports PointOfSales
Imports Xunit

''' <summary>
''' The production windows as the main window's production menu opens them, on a company file
''' made by the program: the work order, the sorting order and the distribution of expenses.
''' </summary>
Public Class ProductionTests
    Inherits ProgramSession

    ''' <summary>
    ''' Connection string of the company file that Start creates. Count, NewWorkOrder and the SQL
    ''' checks in every test read it.
    ''' </summary>
    Private Con As String
    ''' <summary>
    ''' Main window returned by the login in Start. Open reads its menu items and MDI children.
    ''' </summary>
    Private Main As MainMDI

    ''' <summary>
    ''' A product 101 made of 2 of 201 and 3 of 202 (unit 10, cost 5 and 4), both in stock in the
    ''' main warehouse, and a cost type of 10 percent on account 5.
    ''' </summary>
    Private Sub Start(Optional ByVal Archived As Boolean = False, Optional ByVal CostCenter As Integer = 0)
        ' Each test begins on a fresh company file: clear the trial state, start the program,
        ' create the file, then seed it.
        ClearTrial()
        StartProgram()
        Con = NewCompanyFile()
        Execute(Con, "UPDATE SettingSystem SET ShowSetup=1")
        Execute(Con, "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue) VALUES (10,N'حبة','Piece',1)")
        ' Each array holds the item ID, its TypeItems value and one price. 101 takes type 4 at
        ' price 0; 201 and 202 take type 1 at 5 and 4.
        For Each Item As String() In {New String() {"101", "4", "0"}, New String() {"201", "1", "5"}, New String() {"202", "1", "4"}}
            Execute(Con, "INSERT INTO Items (ItemID,ItemName,ItemNameEng,TypeItems,StatsItems) VALUES ('" & Item(0) & "','" & Item(0) & "','" & Item(0) & "'," & Item(1) & ",0)")
            ' The single price fills the sales, average, cost and opening cost columns alike. That
            ' is why the materials are valued at 5 and 4 in the asserts below.
            Execute(Con, "INSERT INTO UnitsItems (ItemID,UnitID,BranchID,Qty,UnitBarcode,UnitSalesPrice,UnitPriceAverage,UnitPriceCost,UnitPriceCostOpen) VALUES ('" & Item(0) & "',10,1,1,'B" & Item(0) & "'," & Item(2) & "," & Item(2) & "," & Item(2) & "," & Item(2) & ")")
            ' Every item starts with 100 available, in warehouse 2 of branch 1. This gives the
            ' QtyAv of 100 that the material grids show.
            Execute(Con, "INSERT INTO Quantity (ItemID,BranchID,WareHouseID,BatchNo,QuantityAv,QuantityIn) VALUES ('" & Item(0) & "',1,2,'',100,100)")
        Next
        ' The two JoinItems rows make up 101's recipe: 2 of 201 and 3 of 202, both in unit 10.
        Execute(Con, "INSERT INTO JoinItems (JoinItem,ItemID,UnitID,Qty) VALUES ('101','201',10,2)")
        Execute(Con, "INSERT INTO JoinItems (JoinItem,ItemID,UnitID,Qty) VALUES ('101','202',10,3)")
        Execute(Con, "INSERT INTO TreeAccount (AccID,AccName,AccNameEng,MainAccountNo,MainOrSub,LevelAccount) VALUES ('5',N'مصروفات التشغيل','Running costs','0',1,1)")
        ' Cost type number 1 is a 10 percent charge on account 5. NewWorkOrder and the first test
        ' select it by the value 1.
        Execute(Con, "INSERT INTO CostProduction (CostNo,CostValue,CostName,CostNameEng,CostStats,CostType,CostPercent,AccID) VALUES (1,1,N'كهرباء','Power',1,0,10,'5')")
        ' The financial year's Archive flag is set before login. The window states checked in
        ' ArchivedYearLocksTheProductionWindows come from this.
        If Archived Then Execute(Con, "UPDATE FinancialYear SET Archive=1")
        If CostCenter <> 0 Then
            ' The user's fixed cost center.
            Execute(Con, "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue) VALUES (" & CostCenter & ",N'الورشة','Workshop',15)")
            ' There is no WHERE clause, so every permission row gets the cost center. The repeat
            ' check in the first test compares against this value.
            Execute(Con, "UPDATE UserDataPermission SET CostCenterID=" & CostCenter)
        End If
        ' The login has to follow all the seeding above, so the main window opens on the finished
        ' file.
        Main = LogInAs(FrmProgressBackup.SeedPassword)
        ' Message boxes and questions the windows ask on the way are answered too.
        Answer.Start()
    End Sub

    Private Sub Finish()
        ' CloseAll runs before Answer.Stop, so any question raised while the windows close is
        ' still answered.
        CloseAll()
        Answer.Stop()
    End Sub

    Private Function Open(Of T As Form)(ByVal Item As ToolStripItem) As T
        ' The menu item is clicked as a user would click it. DoEvents then lets the new child
        ' window load before the MDI children are searched.
        Item.PerformClick()
        Application.DoEvents()
        ' Last takes the most recently added child of type T, which is the window this click just
        ' opened.
        Return Main.MdiChildren.OfType(Of T).Last
    End Function

    ''' <summary>
    ''' Raises a control's event as the user's action would (e.g. "OnLeave").
    ''' </summary>
    Private Function Count(ByVal Sql As String) As Integer
        ' The first cell of the query result goes through CInt. That suits counts and whole
        ' quantities; the tests read fractional values such as 8.8 with CDbl(Scalar) instead.
        Return CInt(Scalar(Con, Sql))
    End Function

    ''' <summary>
    ''' Presses Yes on the questions the windows ask (delete, undo, go on).
    ''' </summary>
    Protected Overrides Function AnswerDialog(ByVal Frm As Form) As Boolean
        ' Mono's message box: its Yes button carries no DialogResult, only its text.
        If Not Frm.GetType.Name.Contains("MessageBox") Then Return False
        ' The button is found by its caption "Yes", because it carries no DialogResult.
        Dim Yes As Button = Frm.Controls.OfType(Of Button).FirstOrDefault(Function(B) B.Text = "Yes")
        ' Returning False leaves any message box without a Yes button to the base handling.
        If Yes Is Nothing Then Return False
        Yes.PerformClick()
        Return True
    End Function

    Private Shared Sub AddProduct(ByVal Frm As FrmOrderProduction, ByVal Qty As Integer, Optional ByVal Product As String = "101")
        ' Tab 0 is selected first because NewWorkOrder and the tests leave the window on the costs
        ' tab (index 2). The product fields are read from tab 0.
        Frm.TabControl1.SelectedIndex = 0
        Frm.CmbItemNo.Text = Product
        ' Raising OnLeave copies focus leaving the combo. This is what makes the window load the
        ' typed product before the quantity is set.
        Raise(Frm.CmbItemNo, "OnLeave", EventArgs.Empty)
        Frm.TxtQty.Text = Qty.ToString
        ' Adding the product also fills the materials grid from the product's JoinItems recipe, as
        ' the asserts on DGVINVOICER show.
        Frm.BtnAddItem.PerformClick()
    End Sub

    ''' <summary>
    ''' New, Qty of 101, the cost type, save; the code of the order saved.
    ''' </summary>
    Private Function NewWorkOrder(ByVal Frm As FrmOrderProduction, ByVal Qty As Integer) As Integer
        Frm.BtnNew.PerformClick()
        AddProduct(Frm, Qty)
        Frm.TabControl1.SelectedIndex = 2
        ' The value 1 is the CostNo seeded in Start. Raising SelectionChangeCommitted makes the
        ' window work out the amount before BtnAddAcc adds it.
        Frm.CmbSubAcc.SelectedValue = 1
        Raise(Frm.CmbSubAcc, "OnSelectionChangeCommitted", EventArgs.Empty)
        Frm.BtnAddAcc.PerformClick()
        Frm.BtnSave.PerformClick()
        ' The saved order is taken to be the highest InvoiceCode among rows with FrmValue 23. This
        ' holds because each test starts from an empty file.
        Return Count("SELECT MAX(InvoiceCode) FROM AllInvoices WHERE FrmValue=23")
    End Function

    Private Function ReportPage() As String
        ' The most recently opened report window is used. The text of its viewer's first control
        ' is the page the asserts search for the report name and values.
        Return Application.OpenForms.OfType(Of Reports.FrmMainReport).Last.CrystalReportViewer1.Controls(0).Text
    End Function

    <Fact>
    Public Sub WorkOrderIsSavedWithItsMaterialsAndCosts()
        ' The cost center value 30 is seeded so that the repeat at the end can check it.
        Start(CostCenter:=30)
        Try
            Dim Frm As FrmOrderProduction = Open(Of FrmOrderProduction)(Main.FrmProductionOrder)
            Frm.BtnNew.PerformClick()
            AddProduct(Frm, 4)
            ' 4 of 101 need 8 of 201 at 5 and 12 of 202 at 4, each against the 100 in stock.
            Dim Materials = Frm.DGVINVOICER.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not IsDBNull(R.Cells("ItemIDR").Value)).ToList
            ' Each expected string joins item, quantity, stock available and total. 8 × 5 = 40 and
            ' 12 × 4 = 48.
            Assert.Equal({"201|8|100|40", "202|12|100|48"}, Materials.Select(Function(R) R.Cells("ItemIDR").Value & "|" & R.Cells("QuantityR").Value & "|" & R.Cells("QtyAv").Value & "|" & R.Cells("TotalDetailsR").Value))
            Frm.TabControl1.SelectedIndex = 2
            Frm.CmbSubAcc.SelectedValue = 1
            Raise(Frm.CmbSubAcc, "OnSelectionChangeCommitted", EventArgs.Empty)
            ' The cost type's 10 percent of the 88 in materials (40 + 48) gives 8.8.
            Assert.Equal("8.8", Frm.TxtAmount.Text)
            Frm.BtnAddAcc.PerformClick()
            Frm.BtnSave.PerformClick()
            Dim Code As Integer = Count("SELECT MAX(InvoiceCode) FROM AllInvoices WHERE FrmValue=23")
            Assert.Equal(8, Count("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode=" & Code & " AND ItemID='201'"))
            Assert.Equal(12, Count("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode=" & Code & " AND ItemID='202'"))
            ' The product carries the materials' cost and their share of the expenses.
            Assert.Equal(96.8, CDbl(Scalar(Con, "SELECT NetDetails FROM AllInvoicesDetails WHERE InvoiceCode=" & Code & " AND ProductItem='0'")))
            Assert.Equal(8.8, CDbl(Scalar(Con, "SELECT CostAmount FROM ExpensesProduction WHERE CostNo=1 AND InvoiceCode=" & Code)))
            ' A first save is expected to leave exactly one AllTransfer row with FrmValue 92 and
            ' OperationType 0.
            Assert.Equal(1, Count("SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=92 AND OperationType=0"))
            Assert.Equal("1", Frm.TxtInvoiceNo.Text)
            ' Once saved, the order can no longer be saved again from the same state.
            Assert.False(Frm.BtnSave.Enabled)
            ' A repeat keeps the user's fixed cost center.
            Frm.BtnRepetInvoice.PerformClick()
            ' CmbCostCenter must show 30 after the repeat, not an empty or default value.
            Assert.Equal(30, CInt(Frm.CmbCostCenter.SelectedValue))
        Finally
            Finish()
        End Try
    End Sub

    ''' <summary>
    ''' 101 ×4 and 103 ×1, 103's line removed, 102 ×3 added: the removed line stays out of the grid,
    ''' the materials and the saved order (102 made of 1 of 201, 103 of 1 of 202).
    ''' </summary>
    <Fact>
    Public Sub ARemovedProductLineStaysOutOfTheWorkOrder()
        Start()
        Try
            ' Two more products, each with no price and no stock: 102 is made of one 201 and 103
            ' of one 202.
            For Each Product As String() In {New String() {"102", "201"}, New String() {"103", "202"}}
                Execute(Con, "INSERT INTO Items (ItemID,ItemName,ItemNameEng,TypeItems,StatsItems) VALUES ('" & Product(0) & "','" & Product(0) & "','" & Product(0) & "',4,0)")
                Execute(Con, "INSERT INTO UnitsItems (ItemID,UnitID,BranchID,Qty,UnitBarcode,UnitSalesPrice,UnitPriceAverage,UnitPriceCost,UnitPriceCostOpen) VALUES ('" & Product(0) & "',10,1,1,'B" & Product(0) & "',0,0,0,0)")
                Execute(Con, "INSERT INTO JoinItems (JoinItem,ItemID,UnitID,Qty) VALUES ('" & Product(0) & "','" & Product(1) & "',10,1)")
                Execute(Con, "INSERT INTO Quantity (ItemID,BranchID,WareHouseID,BatchNo,QuantityAv,QuantityIn) VALUES ('" & Product(0) & "',1,2,'',0,0)")
            Next
            Dim Frm As FrmOrderProduction = Open(Of FrmOrderProduction)(Main.FrmProductionOrder)
            Frm.BtnNew.PerformClick()
            AddProduct(Frm, 4)
            AddProduct(Frm, 1, "103")
            ' ClickCell on row 1's Delete cell removes the 103 line that was just added.
            ClickCell(Frm.DGVINVOICE, 1, "Delete")
            AddProduct(Frm, 3, "102")
            ' IsNewRow skips the grid's blank entry row, so only the two remaining lines are
            ' compared.
            Assert.Equal({"101|4", "102|3"}, Frm.DGVINVOICE.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) R.Cells("ItemID").Value & "|" & R.Cells("Quantity").Value))
            Dim Materials = Frm.DGVINVOICER.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not IsDBNull(R.Cells("ItemIDR").Value))
            ' 102 × 3 takes 3 of 201. No 202 line remains for 103, because its product line was
            ' deleted.
            Assert.Equal({"101|201|8", "101|202|12", "102|201|3"}, Materials.Select(Function(R) R.Cells("ProductItemR").Value & "|" & R.Cells("ItemIDR").Value & "|" & R.Cells("QuantityR").Value))
            Frm.BtnSave.PerformClick()
            ' The deleted product must leave nothing behind, either as an item or as the parent of
            ' a material line.
            Assert.Equal(0, Count("SELECT COUNT(*) FROM AllInvoicesDetails WHERE ItemID='103' OR ProductItem='103'"))
            Assert.Equal(3, Count("SELECT Quantity FROM AllInvoicesDetails WHERE ItemID='102'"))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub WorkOrdersAreBrowsedEditedAndDeletedWithTheirJournal()
        Start()
        Try
            Dim Frm As FrmOrderProduction = Open(Of FrmOrderProduction)(Main.FrmProductionOrder)
            NewWorkOrder(Frm, 4)
            ' The code of the second order is kept so that its rows can be checked after the edit
            ' and the delete.
            Dim Second As Integer = NewWorkOrder(Frm, 2)
            Frm.BtnFirst.PerformClick()
            Assert.Equal("1", Frm.TxtInvoiceNo.Text)
            ' On the first order there is no earlier one, so Previous is disabled.
            Assert.False(Frm.BtnPrevious.Enabled)
            Frm.BtnNext.PerformClick()
            Assert.Equal("2", Frm.TxtInvoiceNo.Text)
            Frm.BtnPrevious.PerformClick()
            Assert.Equal("1", Frm.TxtInvoiceNo.Text)
            Frm.BtnLast.PerformClick()
            ' Edit: one more of 101 joins its line, and the materials follow.
            Frm.BtnEdit.PerformClick()
            AddProduct(Frm, 1)
            Frm.BtnSave.PerformClick()
            ' The edit adds one more 101 to order 2 (2 + 1 = 3), so 201 needs 3 × 2 = 6.
            Assert.Equal(6, Count("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode=" & Second & " AND ItemID='201'"))
            ' The edit is expected to add one AllTransfer row with FrmValue 92 and OperationType
            ' 1.
            Assert.Equal(1, Count("SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=92 AND OperationType=1"))
            ' A journal entry that posts the order shows in the window, and goes with the order.
            Execute(Con, "INSERT INTO MoveGaid (MoveID,DateGr,BranchID,FinancialID) VALUES (7,'2026/05/01',1,1)")
            Execute(Con, "INSERT INTO MoveGaidDetail (MoveID,AccID,Debit,Credit,DocNo,GaneralType,BranchID,FinancialID) VALUES (7,'5',10,0,2,23,1,1)")
            ' Moving to the first order and back to the last makes the window reload order 2, so
            ' it reads the journal inserted behind its back.
            Frm.BtnFirst.PerformClick()
            Frm.BtnLast.PerformClick()
            Assert.Equal("7", Frm.LblGaidNo.Text)
            Frm.BtnDelete.PerformClick()
            ' The delete must remove the order's header, its lines and its cost rows, and also the
            ' linked journal.
            Assert.Equal(0, Count("SELECT COUNT(*) FROM AllInvoices WHERE InvoiceCode=" & Second))
            Assert.Equal(0, Count("SELECT COUNT(*) FROM AllInvoicesDetails WHERE InvoiceCode=" & Second))
            Assert.Equal(0, Count("SELECT COUNT(*) FROM ExpensesProduction WHERE InvoiceCode=" & Second))
            Assert.Equal(0, Count("SELECT COUNT(*) FROM MoveGaid"))
            ' After the delete, the window shows the remaining order, number 1.
            Assert.Equal("1", Frm.TxtInvoiceNo.Text)
            ' Find opens the orders' report in place of the window.
            Frm.BtnFind.PerformClick()
            Application.DoEvents()
            ' Single checks that exactly one report window of that type was opened.
            Assert.Single(Main.MdiChildren.OfType(Of FrmReportOfOrderProduction))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub WorkOrderPrintsTheOrderAndTheWorkSheet()
        Start()
        Try
            ' The toolbar's production button opens the same window.
            Dim Frm As FrmOrderProduction = Open(Of FrmOrderProduction)(Main.TProdction)
            NewWorkOrder(Frm, 4)
            Frm.BtnPrint.PerformClick()
            ' ReportPage is read again after each print, so every assert sees the newest report.
            Assert.Contains("Report: ProductionOrder.rpt", ReportPage)
            Assert.Contains("101", ReportPage)
            Assert.Contains("CopyNo = 1", ReportPage)
            ' The first print sets the order's CopyNo to 1, matching "CopyNo = 1" on the page.
            Assert.Equal(1, Count("SELECT CopyNo FROM AllInvoices WHERE FrmValue=23"))
            Frm.BtnPrintDe.PerformClick()
            Assert.Contains("Report: ProductionDetialOrder.rpt", ReportPage)
            Assert.Contains("202", ReportPage)
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub WorkOrderLoadsABookingAndShowsItsReceipt()
        Start()
        Try
            ' A booking with FrmValue 30 and InvoiceID 9 for 3 of 101. The order window finds it
            ' by that InvoiceID.
            Execute(Con, "INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,PrCuID,PayType,DateGr) VALUES (50,9,30,1,1,0,0,'2026/05/01')")
            Execute(Con, "INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,WarehouseID,BatchNo,Quantity,QuantityFull,OfferItem,ProductItem) VALUES (50,'101',10,2,'',3,1,'0','0')")
            Dim Frm As FrmOrderProduction = Open(Of FrmOrderProduction)(Main.FrmProductionOrder)
            Frm.BtnNew.PerformClick()
            Frm.TxtBooking.Text = "9"
            ' Raising OnLeave on the booking box loads the booking's lines into the product grid.
            Raise(Frm.TxtBooking, "OnLeave", EventArgs.Empty)
            Assert.Equal("101", Frm.DGVINVOICE.Rows(0).Cells("ItemID").Value)
            Assert.Equal(3, CInt(Frm.DGVINVOICE.Rows(0).Cells("Quantity").Value))
            Frm.BtnSave.PerformClick()
            ' The saved order keeps the booking's number 9 in BookingID.
            Assert.Equal(9, Count("SELECT BookingID FROM AllInvoices WHERE FrmValue=23"))
            ' A receipt of the order's production shows its number, and the order can't be deleted.
            Execute(Con, "INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,ReturnInvoiceID) VALUES (60,4,24,1,1,1)")
            ' The window is closed and opened again so that it reloads order 1 together with the
            ' receipt.
            Frm.Close()
            Frm = Open(Of FrmOrderProduction)(Main.FrmProductionOrder)
            Assert.Equal("4", Frm.LblReturnInNo.Text)
            ' An order that has a receipt pointing at it cannot be deleted.
            Assert.False(Frm.BtnDelete.Enabled)
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub WorkOrderOutsideTheYearIsRefused()
        Start()
        Try
            Dim Frm As FrmOrderProduction = Open(Of FrmOrderProduction)(Main.FrmProductionOrder)
            Frm.BtnNew.PerformClick()
            AddProduct(Frm, 4)
            ' The test expects 2025/05/01 to lie outside the file's financial year.
            Frm.DTInvoice.Text = "2025/05/01"
            Frm.BtnSave.PerformClick()
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("DateNotInYearN")))
            Assert.Equal(0, Count("SELECT COUNT(*) FROM AllInvoices"))
            ' After the refusal Save stays enabled, so the user can correct the date.
            Assert.True(Frm.BtnSave.Enabled)
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub WorkOrderTakesEachComponentOnceFromItsFirstWarehouse()
        Start()
        Try
            ' 201 in two warehouses, the one of the lower number added last.
            Execute(Con, "INSERT INTO BranchsAndWarehouse (BWCode,BwCodeID,BWBrWaName,BWBrWaNameEng,BWType) VALUES (3,'3',N'مستودع 3','Store 3',1)")
            ' The original 100 of 201 moves to warehouse 3. A second row of 40 in warehouse 2 is
            ' then inserted after it.
            Execute(Con, "UPDATE Quantity SET WareHouseID=3 WHERE ItemID='201'")
            Execute(Con, "INSERT INTO Quantity (ItemID,BranchID,WareHouseID,BatchNo,QuantityAv,QuantityIn) VALUES ('201',1,2,'',40,40)")
            Dim Frm As FrmOrderProduction = Open(Of FrmOrderProduction)(Main.FrmProductionOrder)
            Frm.BtnNew.PerformClick()
            AddProduct(Frm, 1)
            Dim Materials = Frm.DGVINVOICER.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not IsDBNull(R.Cells("ItemIDR").Value)).ToList
            ' Only warehouse 2 is used for 201, with its 40 available. Totals are 2 × 5 = 10 and 3
            ' × 4 = 12.
            Assert.Equal({"201|2|2|40|10", "202|3|2|100|12"}, Materials.Select(Function(R) R.Cells("ItemIDR").Value & "|" & R.Cells("QuantityR").Value & "|" & R.Cells("WarehouseIDR").Value & "|" & R.Cells("QtyAv").Value & "|" & R.Cells("TotalDetailsR").Value))
            Frm.BtnSave.PerformClick()
            ' A single line for 201 is saved, not one per warehouse.
            Assert.Equal(1, Count("SELECT COUNT(*) FROM AllInvoicesDetails WHERE ItemID='201'"))
            ' 10 + 12 = 22. No cost type was added, so the product carries the materials alone.
            Assert.Equal(22, CDbl(Scalar(Con, "SELECT NetDetails FROM AllInvoicesDetails WHERE ProductItem='0'")))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub WorkOrderWithAComponentOutOfStockIsRefused()
        Start()
        Try
            ' With 202's only stock row gone, the product cannot be fully supplied.
            Execute(Con, "DELETE FROM Quantity WHERE ItemID='202'")
            Dim Frm As FrmOrderProduction = Open(Of FrmOrderProduction)(Main.FrmProductionOrder)
            Frm.BtnNew.PerformClick()
            AddProduct(Frm, 1)
            Frm.BtnSave.PerformClick()
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("NotFoundItemWarehouse")))
            ' The refusal leaves no invoice row at all.
            Assert.Equal(0, Count("SELECT COUNT(*) FROM AllInvoices"))
        Finally
            Finish()
        End Try
    End Sub

    ''' <summary>
    ''' New sorting order: 10 of 101 at 9, sorted into 201 and 202.
    ''' </summary>
    Private Shared Sub NewSort(ByVal Frm As FrmOrderProductionSort, ByVal M1 As Integer, ByVal M2 As Integer)
        Frm.BtnNew.PerformClick()
        ' OnLeave is raised on CmbItemNo, just as AddProduct does for the work order.
        Frm.CmbItemNo.Text = "101"
        Raise(Frm.CmbItemNo, "OnLeave", EventArgs.Empty)
        Frm.TxtQty.Text = "10"
        Frm.TxtPrice.Text = "9"
        Frm.BtnAddItem.PerformClick()
        ' Every material line gets a sorted quantity: 201 takes M1 and every other line takes M2.
        For Each R As DataGridViewRow In Frm.DGVINVOICER.Rows
            If Not IsDBNull(R.Cells("ItemIDR").Value) Then R.Cells("QuantityR").Value = If(R.Cells("ItemIDR").Value = "201", M1, M2)
        Next
        ' The cost types' amounts on what was sorted, from the costs' tab.
        Frm.TabControl1.SelectedIndex = 2
        ' BtnAddCostPrice fills the cost types' amounts from what was sorted. Save then follows
        ' directly.
        Frm.BtnAddCostPrice.PerformClick()
        Frm.BtnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub SortingOrderIsSavedEditedPrintedAndDeleted()
        Start()
        Try
            Dim Frm As FrmOrderProductionSort = Open(Of FrmOrderProductionSort)(Main.FrmSortedOrder)
            NewSort(Frm, 6, 3)
            ' The sorting order is taken as the highest InvoiceCode among rows with FrmValue 28.
            Dim Code As Integer = Count("SELECT MAX(InvoiceCode) FROM AllInvoices WHERE FrmValue=28")
            Assert.Equal(6, Count("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode=" & Code & " AND ItemID='201'"))
            Assert.Equal(3, Count("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode=" & Code & " AND ItemID='202'"))
            ' The save is expected to add one AllTransfer row with FrmValue 201 and OperationType
            ' 0.
            Assert.Equal(1, Count("SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=201 AND OperationType=0"))
            ' 10 percent of the 81 sorted at 9 is spread over the sorted items by their totals.
            Assert.Equal(8.1, CDbl(Scalar(Con, "SELECT CostAmount FROM ExpensesProduction WHERE InvoiceCode=" & Code)))
            Assert.Equal(5.4, CDbl(Scalar(Con, "SELECT DiscountDetails FROM AllInvoicesDetails WHERE InvoiceCode=" & Code & " AND ItemID='201'")))
            Frm.BtnEdit.PerformClick()
            For Each R As DataGridViewRow In Frm.DGVINVOICER.Rows
                ' During the edit only 202 changes, from 3 to 4, so the sorted total becomes 6 + 4
                ' = 10.
                If Not IsDBNull(R.Cells("ItemIDR").Value) AndAlso R.Cells("ItemIDR").Value = "202" Then R.Cells("QuantityR").Value = 4
            Next
            Frm.BtnSave.PerformClick()
            Assert.Equal(4, Count("SELECT Quantity FROM AllInvoicesDetails WHERE InvoiceCode=" & Code & " AND ItemID='202'"))
            Frm.BtnPrint.PerformClick()
            Assert.Contains("Report: ProductionOrderSorted.rpt", ReportPage)
            Assert.Contains("101", ReportPage)
            Frm.BtnDelete.PerformClick()
            Assert.Equal(0, Count("SELECT COUNT(*) FROM AllInvoicesDetails WHERE InvoiceCode=" & Code))
            ' The delete removes both the lines and the header of the sorting order.
            Assert.Equal(0, Count("SELECT COUNT(*) FROM AllInvoices WHERE FrmValue=28"))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub SortingMoreThanProducedIsRefused()
        Start()
        Try
            Dim Frm As FrmOrderProductionSort = Open(Of FrmOrderProductionSort)(Main.FrmSortedOrder)
            ' 8 + 3 = 11 is above the 10 of 101 entered. The save inside NewSort is expected to
            ' show QtySorted and write nothing.
            NewSort(Frm, 8, 3)
            Assert.Contains(Shown, Function(S) S.Contains(Cls.GetMsg("QtySorted")))
            Assert.Equal(0, Count("SELECT COUNT(*) FROM AllInvoices"))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub SortingOrderUpdatesThePricesOfTheSortedItems()
        Start()
        Try
            Dim Frm As FrmOrderProductionSort = Open(Of FrmOrderProductionSort)(Main.FrmSortedOrder)
            ' 6 + 4 = 10 sorted, which matches the 10 of 101 entered.
            NewSort(Frm, 6, 4)
            ' BtnEditPrice is expected to set UpdatePrice to 1 on the saved order and move
            ' CmbUpdatePrice to index 1.
            Frm.BtnEditPrice.PerformClick()
            Assert.Equal(1, Count("SELECT UpdatePrice FROM AllInvoices WHERE FrmValue=28"))
            Assert.Equal(1, Frm.CmbUpdatePrice.SelectedIndex)
            ' 201's cost: 54 sorted at 9 and its 5.4 of the expenses, over the 6 sorted, over the 2
            ' of it in each 101: 4.95; its average weighs the 12 sorted at 4.95 against the 88 more
            ' in stock at 5.
            Assert.Equal(4.95, CDbl(Scalar(Con, "SELECT UnitPriceCost FROM UnitsItems WHERE ItemID='201'")))
            Assert.Equal(4.994, CDbl(Scalar(Con, "SELECT UnitPriceAverage FROM UnitsItems WHERE ItemID='201'")))
            ' Updating the prices is expected to add one AllTransfer row with FrmValue 64.
            Assert.Equal(1, Count("SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=64"))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub ExpensesOfAPeriodAreSpreadOverItsWorkOrders()
        Start()
        Try
            ' Two work orders of 4 and 2 of 101 (materials 88 and 44), 3 and 1 hours long, and
            ' 120 spent on the cost type's account in the year.
            Dim Order As FrmOrderProduction = Open(Of FrmOrderProduction)(Main.FrmProductionOrder)
            For Each Qty As Integer In {4, 2}
                Order.BtnNew.PerformClick()
                ' TxtTimeProd is Qty − 1: 3 hours for the order of 4 and 1 hour for the order of
                ' 2. No cost type is added, so each order carries only its materials (4 × 22 = 88,
                ' 2 × 22 = 44).
                Order.TxtTimeProd.Text = (Qty - 1).ToString
                AddProduct(Order, Qty)
                Order.BtnSave.PerformClick()
            Next
            Order.Close()
            ' A journal dated within the period puts 120 on account 5, the account of cost type 1.
            Execute(Con, "INSERT INTO MoveGaid (MoveID,DateGr,BranchID,FinancialID) VALUES (3,'2026/06/01',1,1)")
            Execute(Con, "INSERT INTO MoveGaidDetail (MoveID,AccID,Debit,Credit,DocNo,GaneralType,BranchID,FinancialID) VALUES (3,'5',120,0,1,1,1,1)")
            ' Without the rights 756 and 757 the number and date are locked, whatever the
            ' discount's 696 and 697 grant.
            Dim Per As String = CStr(Scalar(Con, "SELECT PermssisonString FROM UserDataPermission WHERE UserID=1"))
            ' Remove and Insert at index 755 replace characters 756 and 757 of the permission
            ' string with "00".
            Execute(Con, "UPDATE UserDataPermission SET PermssisonString='" & Per.Remove(755, 2).Insert(755, "00") & "'")
            Dim Frm As FrmProductionExpenses = Open(Of FrmProductionExpenses)(Main.FrmExpenessDistribution)
            Frm.BtnNew.PerformClick()
            Assert.True(Frm.TxtInvoiceNo.ReadOnly)
            Assert.False(Frm.DTInvoice.Enabled)
            ' The period runs from 2026/01/01 to 2026/12/31 and covers both orders.
            ' BtnAddCostPrice lists them, giving two grid rows.
            Frm.DTFrom.Text = "2026/01/01"
            Frm.DTTo.Text = "2026/12/31"
            Frm.BtnAddCostPrice.PerformClick()
            Assert.Equal(2, Frm.DGVINVOICM.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow))
            ' By total: 120 over 88 and 44.
            Frm.CmbTypeInvoice.SelectedIndex = 2
            Frm.BtnSave.PerformClick()
            ' The whole 120 is recorded against cost 1.
            Assert.Equal(120, CDbl(Scalar(Con, "SELECT CostAmount FROM DistributionExpenses WHERE CostID=1")))
            ' 120 × 88 / 132 = 80 goes to order 1, and 120 × 44 / 132 = 40 goes to order 2.
            Assert.Equal(80, CDbl(Scalar(Con, "SELECT CostAmount FROM ExpensesProduction WHERE CostNo=1 AND InvoiceCode=1")))
            Assert.Equal(40, CDbl(Scalar(Con, "SELECT DiscountInv FROM AllInvoices WHERE InvoiceCode=2")))
            ' Order 1's net is 88 in materials plus its 80 share, which is 168.
            Assert.Equal(168, CDbl(Scalar(Con, "SELECT NetInv FROM AllInvoices WHERE InvoiceCode=1")))
            Assert.Equal(1, Count("SELECT COUNT(*) FROM AllTransfer WHERE FrmValue=200 AND OperationType=0"))
            ' Edit, by percentage of the production time: 3 to 1.
            Frm.BtnEdit.PerformClick()
            Frm.CmbTypeInvoice.SelectedIndex = 1
            Frm.BtnSave.PerformClick()
            ' At 3 hours to 1 the split is 120 × 3/4 = 90 and 120 × 1/4 = 30.
            Assert.Equal(90, CDbl(Scalar(Con, "SELECT CostAmount FROM ExpensesProduction WHERE CostNo=1 AND InvoiceCode=1")))
            Assert.Equal(30, CDbl(Scalar(Con, "SELECT DiscountInv FROM AllInvoices WHERE InvoiceCode=2")))
            ' The product's line carries its materials and its share.
            Assert.Equal(178, CDbl(Scalar(Con, "SELECT NetDetails FROM AllInvoicesDetails WHERE InvoiceCode=1 AND ProductItem='0'")))
            ' DisType stores the index chosen in CmbTypeInvoice, here 1.
            Assert.Equal(1, Count("SELECT DisType FROM DistributionExpenses"))
            Frm.BtnPrint.PerformClick()
            Assert.Contains("Report: ProductionExpenses.rpt", ReportPage)
            Assert.Contains("120", ReportPage)
            Frm.BtnDelete.PerformClick()
            ' The delete removes the distribution row.
            Assert.Equal(0, Count("SELECT COUNT(*) FROM DistributionExpenses"))
        Finally
            Finish()
        End Try
    End Sub

    <Fact>
    Public Sub ArchivedYearLocksTheProductionWindows()
        Start(Archived:=True)
        Try
            ' The CType on the first element gives the array the element type Form, so the three
            ' different windows fit together in one loop.
            For Each Frm As Form In {CType(Open(Of FrmOrderProduction)(Main.FrmProductionOrder), Form), Open(Of FrmOrderProductionSort)(Main.FrmSortedOrder), Open(Of FrmProductionExpenses)(Main.FrmExpenessDistribution)}
                For Each Name As String In {"BtnNew", "BtnEdit", "BtnDelete", "BtnSave", "BtnUndo"}
                    ' Find searches child controls too, and Single requires exactly one match. The
                    ' message names the form and the button when the assert fails.
                    Assert.False(Frm.Controls.Find(Name, True).Single.Enabled, Frm.Name & "." & Name)
                Next
            Next
        Finally
            Finish()
        End Try
    End Sub
End Class
