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

    ''' <summary>
    ''' Connection string of the company file made by the latest OpenScreen call, used by the tests'
    ''' Scalar queries on what the screen saved.
    ''' </summary>
    Private ConString As String
    ''' <summary>
    ''' Main window returned by the login in OpenScreen; tests check whether the point-of-sale
    ''' screen is still among its MDI children.
    ''' </summary>
    Private Main As MainMDI
    ''' <summary>What a test pays with when the payment dialog opens: "cash" (the whole net), "" to cancel.</summary>
    Protected PayBy As String = "cash"

    ''' <summary>
    ''' Handles the dialogs the screen opens during a test. It returns True when it has answered the
    ''' form and False to leave the form to the base session. The checks run in order, so a form
    ''' matched by an earlier test never reaches a later one. The Tag of the supervisor and payment
    ''' windows records that they were already answered, so a window offered again is closed or
    ''' cancelled instead of being filled a second time.
    ''' </summary>
    Protected Overrides Function AnswerDialog(ByVal Frm As Form) As Boolean
        ' The customer dialog always gets card C100, the card the loyalty and open-order tests
        ' seed in CustomersPoints.
        If TypeOf Frm Is FrmDetailCustomer Then
            CType(Frm, FrmDetailCustomer).TxtCardNo.Text = "C100"
            CType(Frm, FrmDetailCustomer).BtnOk.PerformClick()
            Return True
        End If
        ' The one-time code of a points payment, read from the message the customer got.
        If Frm.Controls.OfType(Of Label).Any(Function(L) L.Text.Contains("الرقم السري")) Then
            ' Takes the newest file in the gateway outbox by last write time. The code is taken as
            ' the last line of that file, trimmed, then typed into the dialog's first text box and
            ' confirmed with its first button.
            Dim Message As String = IO.Directory.GetFiles(SmsGateway.Gateway.Outbox).OrderBy(Function(F) IO.File.GetLastWriteTime(F)).Last
            Frm.Controls.OfType(Of TextBox).First.Text = IO.File.ReadAllLines(Message).Last.Trim
            Frm.Controls.OfType(Of Button).First.PerformClick()
            Return True
        End If
        ' A supervisor signs (and gives 5% where a discount is asked).
        If TypeOf Frm Is FrmPosSupervisor Then
            Dim Sup As FrmPosSupervisor = Frm
            ' A supervisor window seen again still carries its Tag, so the signature did not close
            ' it. It is then closed rather than signed a second time, which keeps a refused
            ' signature from being retried without end.
            If Sup.Tag IsNot Nothing Then
                Sup.Close()
                Return True
            End If
            ' Marked before OK is pressed, so any later visit to this same window takes the close
            ' branch above.
            Sup.Tag = "answered"
            Sup.TxtUserName.Text = "sup"
            Sup.TxtPassword.Text = "9999"
            ' A discount window is reached here only when it is also a supervisor window. 5% stays
            ' within the 10% DiscountCash that CashierWithout gives the user sup.
            If TypeOf Frm Is FrmDiscountCashier Then CType(Frm, FrmDiscountCashier).TxtDisPer.Text = "5"
            Sup.BtnOk.PerformClick()
            Return True
        End If
        If TypeOf Frm Is FrmNumbersPos Then
            ' Every line edit through the keypad gets quantity 2 and line discount 1, the values
            ' EditsALinesQuantityAndDiscount checks.
            CType(Frm, FrmNumbersPos).TxtQty.Text = "2"
            CType(Frm, FrmNumbersPos).TxtDiscount.Text = "1"
            CType(Frm, FrmNumbersPos).BtnOk.PerformClick()
            Return True
        End If
        ' The open orders: the first one is recalled.
        If TypeOf Frm Is FrmReportOfSalesInvoicesPOS Then
            Dim Orders As FrmReportOfSalesInvoicesPOS = Frm
            ' The InvoiceID cell of row 0 is made current so ShowInvoice loads that order. This
            ' relies on at least one open order being listed.
            Orders.DGVINVOICE.CurrentCell = Orders.DGVINVOICE.Rows(0).Cells("InvoiceID")
            Orders.ShowInvoice()
            Return True
        End If
        If TypeOf Frm Is FrmPaymentInvoicePosSub Then
            Dim Pay As FrmPaymentInvoicePosSub = Frm
            ' While the points steps queued below are pending, the window is left alone, so
            ' neither the code dialog nor the later OK is disturbed.
            If Pay.Tag Is "points" Then Return True
            ' A payment that its checks refuse stays open: it is then cancelled.
            If Pay.Tag IsNot Nothing Then
                Pay.BtnUndo.PerformClick()
                Return True
            End If
            ' Marked before any button is pressed, so a payment kept open by its checks is
            ' cancelled on the next visit.
            Pay.Tag = "answered"
            If PayBy = "cash" Then
                ' Cash and payment both take NetInv as it stands, paying the whole net in cash.
                Pay.TxtAmountCash.Text = Pay.NetInv
                Pay.TxtPayment.Text = Pay.NetInv
                Pay.BtnOk.PerformClick()
            ElseIf PayBy = "card" Then
                ' The whole net goes to the bank amount and BtnVis is pressed.
                ' ACardPaymentIsRefusedWithNoTerminal expects this to leave the invoice unsaved,
                ' and the window is then cancelled on a later visit.
                Pay.TxtAmoutBank.Text = Pay.NetInv
                Pay.BtnVis.PerformClick()
            ElseIf PayBy = "points" Then
                ' Leaving the points box asks for the code in a dialog of its own, answered on a
                ' later tick.
                Pay.Tag = "points"
                Pay.TxtAmountPoint.Text = Pay.NetInv
                ' BeginInvoke queues these steps on the window's thread to run after this method
                ' returns. This leaves AnswerDialog free to answer the code dialog that raising
                ' Leave opens.
                Pay.BeginInvoke(Sub()
                                    ' OnLeave is protected, so it is found by reflection and
                                    ' invoked on the points box as if focus had left it.
                                    GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Pay.TxtAmountPoint, {EventArgs.Empty})
                                    ' The Tag goes back to answered before OK, so a window still
                                    ' open after OK is cancelled next time instead of being
                                    ' ignored.
                                    Pay.Tag = "answered"
                                    Pay.BtnOk.PerformClick()
                                End Sub)
            Else
                ' Any other PayBy, the empty string included, cancels the payment.
                Pay.BtnUndo.PerformClick()
            End If
            Return True
        End If
        Return False
    End Function

    ''' <summary>Logs in on a new company file with the item, and opens the screen.</summary>
    Private Function OpenScreen(ByVal ParamArray Seed() As String) As FrmSalesInvoicesPos
        ' Each screen is opened on a new company file, whose connection string is kept in
        ' ConString for later queries.
        ClearTrial()
        StartProgram()
        ConString = NewCompanyFile()
        Execute(ConString, "UPDATE SettingSystem SET ShowSetup=1")
        ' The fixed rows come first and Concat appends the Seed statements after them, so a test's
        ' statements can update or add to this data. A1 sells its piece unit (MDCode 20) at 10
        ' with barcode 6281, and 100 are stocked in warehouse 2. MainData 30, on account 1101, is
        ' the cashier fund the existing permission rows are pointed to.
        For Each Sql As String In {"INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes) VALUES (10,N'مشروبات','Drinks',2,1,'')",
                                   "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes) VALUES (20,N'حبة','Piece',1,1,'')",
                                   "INSERT INTO GroupOrder (MDCodeGroup,BranchID,Active,GroupIndex) VALUES (10,1,1,1)",
                                   "INSERT INTO Items (ItemID,ItemName,ItemNameEng,TypeItems,StatsItems,MDCodeGroup,MDCodeUnit,AmountVan) VALUES ('A1',N'عصير','Juice',0,0,10,20,15)",
                                   "INSERT INTO UnitsItems (ItemID,UnitID,BranchID,Qty,UnitBarcode,UnitSalesPrice,UnitPriceAverage,UnitPriceCost) VALUES ('A1',20,1,1,'6281',10,6,6)",
                                   "INSERT INTO Quantity (ItemID,BranchID,WareHouseID,BatchNo,ExpireDate,QuantityAv,QuantityIn) VALUES ('A1',1,2,'','',100,100)",
                                   "INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes,MAccID) VALUES (30,N'صندوق الكاشير','Cashier Fund',0,1,'1','1101')",
                                   "UPDATE UserDataPermission SET CashierID=30", "UPDATE MainAccCompany SET AccountID='4101' WHERE AccountValue IN (17,19)"}.Concat(Seed)
            ' Each statement runs on its own through Execute.
            Execute(ConString, Sql)
        Next
        ' Logs in with FrmProgressBackup.SeedPassword and keeps the main window for the tests.
        Main = LogInAs(FrmProgressBackup.SeedPassword)
        ' Answering starts before the screen opens, so dialogs shown while it loads are also
        ' handled. Every test stops it in its Finally.
        Answer.Start()
        Main.FrmIconsForm.PerformClick()
        ' The screen is opened from the icons window as a user would. Single requires exactly one
        ' icons window and, below, exactly one point-of-sale screen.
        Main.MdiChildren.OfType(Of FrmMainIcons).Single.FrmSalesInvoicePos.PerformClick()
        ' Pumping lets the screen finish loading before it is returned.
        Pump()
        Return Main.MdiChildren.OfType(Of FrmSalesInvoicesPos).Single
    End Function

    ''' <summary>Touches the first group, then its first item: the line the item gives.</summary>
    Private Function PickByTouch(ByVal Pos As FrmSalesInvoicesPos) As DataGridViewRow
        ' Only the first button of each panel is used. With the single seeded group and item,
        ' those are the group and A1.
        CType(Pos.PanelGroup.Controls(0), Button).PerformClick() : Pump()
        CType(Pos.PanelItem.Controls(0), Button).PerformClick() : Pump()
        ' The last row is returned because touching the same item again raises the quantity of its
        ' existing line instead of adding a row.
        Return Pos.DGVINVOICE.Rows(Pos.DGVINVOICE.Rows.Count - 1)
    End Function

    <Fact>
    Public Sub PicksAnItemByTouch()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            Dim Line As DataGridViewRow = PickByTouch(Pos)
            Assert.Equal("A1", Line.Cells("ItemID").Value.ToString)
            ' 10.00 plus 15% tax gives the line a net of 11.50.
            Assert.Equal(10.0, Val(Line.Cells("Price").Value))
            Assert.Equal(11.5, Val(Line.Cells("NetDetails").Value))
            ' A second touch of the same item adds to the first line: one row, quantity 2, and a
            ' net of 2 × 11.50 = 23.00.
            PickByTouch(Pos)
            Assert.Equal(1, Pos.DGVINVOICE.Rows.Count)
            Assert.Equal(2.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Quantity").Value))
            Assert.Equal("23.00", Pos.TxtNet.Text)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub SavesAndPaysByCash()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            PickByTouch(Pos)
            ' Saving opens the payment dialog, which AnswerDialog pays in cash because PayBy keeps
            ' its default.
            Pos.BtnSave.PerformClick() : Pump()
            ' NetInv 11.50 is the 10.00 price plus 1.50 tax, on invoice 1 of the new file.
            Assert.Equal(11.5, CDbl(Scalar(ConString, "SELECT NetInv FROM AllInvoices WHERE FrmValue=9 AND InvoiceID=1")))
            Assert.Equal(1.5, CDbl(Scalar(ConString, "SELECT TaxAmount FROM AllInvoices WHERE FrmValue=9 AND InvoiceID=1")))
            Assert.Equal("A1", Scalar(ConString, "SELECT ItemID FROM AllInvoicesDetails WHERE InvoiceCode=1"))
            Assert.Equal(11.5, CDbl(Scalar(ConString, "SELECT AmountCash FROM AllInvoicesDetailsPayment WHERE InvoiceCode=1 AND FrmValue=1")))
            ' The payment is booked to cashier fund 30, the CashierID set for the user in
            ' OpenScreen.
            Assert.Equal("30", Scalar(ConString, "SELECT AccCashID FROM AllInvoicesDetailsPayment WHERE InvoiceCode=1").ToString)
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllInvoices WHERE InvoiceCode=1 AND QrCode IS NOT NULL")))
            ' A new invoice is ready.
            Assert.Equal("2", Pos.TxtInvoiceNo.Text)
            Assert.Equal(0, Pos.DGVINVOICE.Rows.Count)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub PrintsTheReceiptAndTheKitchenSlipWhenTheSettingsAsk()
        ' A random suffix makes the printer name unique, so Single finds only this test's file
        ' among anything already in the Printed folder.
        Dim Printer As String = "Cashier-" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Kitchen As String = "Kitchen-" & Guid.NewGuid.ToString("N").Substring(0, 6)
        ' The seed sets ChSelectPrint and gives group 10, A1's group, its own PrintName.
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("UPDATE SettingSystem SET ChSelectPrint=1", "UPDATE MainData SET PrintName='" & Kitchen & "' WHERE MDCode=10")
        ' These user variables are written after the screen has opened. printcashier and Sales are
        ' reset in Finally so later tests do not inherit them.
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "printcashier", Printer)
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "Sales", "True")
        ' One copy, no second cashier printer.
        For Each Setting In {({"Copy", "0"}), ({"printcashier1", ""}), ({"CUPE1", "False"}), ({"CUPE2", "False"})}
            Cls.SetCommCurrentUserVar(Cls.GetApplicationName, Setting(0), Setting(1))
        Next
        Try
            PickByTouch(Pos)
            Pos.BtnSave.PerformClick() : Pump()
            ' Every file in Printed is read as text; the receipt and the slip are each told apart
            ' by the printer name they contain.
            Dim Prints = IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printed")).Select(Function(F) IO.File.ReadAllText(F)).ToList
            Dim Receipt As String = Prints.Single(Function(T) T.Contains("Printer: " & Printer))
            Assert.Contains("SalesInvoicesCash.rpt", Receipt)
            Assert.Contains("عصير", Receipt)
            ' With Copy set to 0, the stored CopyNo is 1.
            Assert.Equal(1, CInt(Scalar(ConString, "SELECT CopyNo FROM AllInvoices WHERE InvoiceCode=1")))
            ' The kitchen slip of the item's group goes to the group's printer.
            Assert.Contains("SalesInvoicesCashSub.rpt", Prints.Single(Function(T) T.Contains("Printer: " & Kitchen)))
        Finally
            Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "printcashier", "")
            Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "Sales", "False")
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub RefusesADateOutsideTheYear()
        ' The financial year's end is moved so the invoice date falls outside it. The save writes
        ' nothing and the line stays on the screen.
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("UPDATE FinancialYear SET EndingFYGr='2026/01/31'")
        Try
            PickByTouch(Pos)
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllInvoices WHERE FrmValue=9")))
            Assert.Equal(1, Pos.DGVINVOICE.Rows.Count)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ADemoCopyStopsSavingPastAHundredInvoices()
        Dim Seed As New List(Of String)
        ' Invoices 1 to 101 are seeded, one past a hundred. The screen then offers number 102 with
        ' saving turned off.
        For I As Integer = 1 To 101
            Seed.Add("INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,DateGr) VALUES (" & I & "," & I & ",9,1,1,'2026/01/01')")
        Next
        Dim Pos As FrmSalesInvoicesPos = OpenScreen(Seed.ToArray)
        Try
            Assert.False(Pos.BtnSave.Enabled)
            Assert.Equal("102", Pos.TxtInvoiceNo.Text)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ACardPaymentIsRefusedWithNoTerminal()
        ' The payment dialog will be answered by card.
        PayBy = "card"
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        ' PortSpan COM9 and TypeSpan 1 are set before the save. The save must then write nothing
        ' and keep the line.
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "PortSpan", "COM9")
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "TypeSpan", "1")
        Try
            PickByTouch(Pos)
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllInvoices WHERE FrmValue=9")))
            Assert.Equal(1, Pos.DGVINVOICE.Rows.Count)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ThePaymentTakesAnAmountTypedWithFractions()
        OpenScreen()
        ' Answering is stopped so the payment window opened by hand below stays as the test sets
        ' it.
        Answer.Stop()
        ' NetInv 100 is the sum the bank and cash boxes split: 100 − 30.5 leaves 69.5 for cash.
        Dim Pay As New FrmPaymentInvoicePosSub With {.NetInv = "100"}
        Try
            ' The window must be shown and pumped before typing, so its text-change handling is
            ' active.
            Pay.Show() : Pump()
            ' Each key typed is a change of its own, so "30." must stay for "30.5" to follow.
            Pay.TxtAmoutBank.Text = "30."
            Assert.Equal("30.", Pay.TxtAmoutBank.Text)
            Pay.TxtAmoutBank.Text = "30.5"
            Assert.Equal("69.5", Pay.TxtAmountCash.Text)
        Finally
            Pay.Close() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ALoyaltyCustomerPaysWithPointsByTheCodeSentToHisMobile()
        PayBy = "points"
        ' C100 starts with 50 opening points and no movement; the settings give DisPercent 10 and
        ' DisPoint 1.
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("UPDATE SettingSystem SET TypeCardNo=1,TypePayPoint=1,DisPercent=10,DisPoint=1",
                                                    "INSERT INTO CustomersPoints (PoCustomerCardNo,PoCustomerType,PoCustomerName,PoCustomerMobile,PoCustomerAddress,PoOpenBalance,PoMoveBalance) VALUES ('C100',0,N'سالم','0555123456','',50,0)")
        Try
            PickByTouch(Pos)
            ' The customer dialog is answered with card C100, whose name then shows on the screen.
            Pos.BtnBrowseCustomer.PerformClick() : Pump()
            Assert.Equal("سالم", Pos.TxtCustomerName.Text)
            ' The save is paid in points: the net 11.50 goes in the points box, and the code read
            ' from the outbox confirms it.
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(11.5, CDbl(Scalar(ConString, "SELECT PointAmount FROM AllInvoicesDetailsPayment WHERE InvoiceCode=1")))
            Assert.Equal("C100", Scalar(ConString, "SELECT CardNoCustomer FROM AllInvoicesDetailsPayment WHERE InvoiceCode=1"))
            ' 10% of the net before tax earned, the points paid taken off: 50 + 1 - 11.5.
            Assert.Equal(39.5, CDbl(Scalar(ConString, "SELECT PoOpenBalance+PoMoveBalance FROM CustomersPoints WHERE PoCustomerCardNo='C100'")))
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AddsByTheQuantityKeypadByBarcodeAndByName()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            ' Three by the keypad and a touch, then one more by the unit's barcode.
            CType(Pos.PanelGroup.Controls(0), Button).PerformClick() : Pump()
            ' Pressing C3 before the touch makes the touched item come in as quantity 3.
            Pos.C3.PerformClick()
            CType(Pos.PanelItem.Controls(0), Button).PerformClick() : Pump()
            Assert.Equal(3.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Quantity").Value))
            ' The unit barcode typed in the item box becomes the item code A1 once the box is
            ' left.
            Pos.CmbItemNo.Text = "6281"
            Raise(Pos.CmbItemNo, "OnLeave", EventArgs.Empty)
            Assert.Equal("A1", Pos.CmbItemNo.Text)
            ' Adding the same item raises the existing line to 4, and 4 × 11.50 = 46.00.
            Pos.BtnAddItems.PerformClick() : Pump()
            Assert.Equal(1, Pos.DGVINVOICE.Rows.Count)
            Assert.Equal(4.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Quantity").Value))
            Assert.Equal("46.00", Pos.TxtNet.Text)
            ' And one by its name.
            Pos.CmbItemName.Text = "عصير"
            ' The item's name resolves to the same code, and the add raises the line to 5.
            Raise(Pos.CmbItemName, "OnLeave", EventArgs.Empty)
            Assert.Equal("A1", Pos.CmbItemNo.Text)
            Pos.BtnAddItems.PerformClick() : Pump()
            Assert.Equal(5.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Quantity").Value))
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' An unknown barcode plays the warning sound (POS1.wav, in the background) and clears the
    ''' code; the window and its line stay.
    ''' </summary>
    <Fact>
    Public Sub AnUnknownBarcodeLeavesTheInvoiceAsItWas()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            PickByTouch(Pos)
            ' No unit carries this barcode.
            Pos.CmbItemNo.Text = "9999999"
            Raise(Pos.CmbItemNo, "OnLeave", EventArgs.Empty)
            ' Waits half a second and pumps, so whatever leaving the box queued has run before the
            ' checks.
            Threading.Thread.Sleep(500) : Pump()
            Assert.Equal("", Pos.CmbItemNo.Text)
            ' The screen stays open among the main window's children.
            Assert.Contains(Pos, Main.MdiChildren)
            Assert.Equal(1, Pos.DGVINVOICE.Rows.Count)
            Assert.Equal(1.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Quantity").Value))
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    ''' <summary>
    ''' A cashier without right PerNo, and a supervisor "sup" (password 9999, 10% discount limit)
    ''' who holds every right.
    ''' </summary>
    Private Shared Function CashierWithout(ByVal PerNo As Integer) As String()
        ' All rights are '1', repeated to the length ClsPermissions gives for the permission
        ' string.
        Dim All As String = New String("1"c, CInt(New Classes.ClsPermissions().PermissionStringLength))
        ' The permission at PerNo, counted from 1, becomes '0'. Substring(0, PerNo − 1) keeps the
        ' ones before it and Substring(PerNo) keeps those after, so with PerNo 346 the 346th
        ' character is the only zero. The supervisor's password is stored through Encrypt, while
        ' AnswerDialog types 9999 in plain text.
        Return {"UPDATE UserDataPermission SET PermssisonString='" & All.Substring(0, PerNo - 1) & "0" & All.Substring(PerNo) & "'",
                "INSERT INTO UsersData (UserID,UserName,UserPassword,NoActive,TypeUser,MinuteWait,DiscountCash) VALUES (2,'sup','" & Classes.Encr_Descr_Class.Encrypt("9999") & "',0,0,0,10)",
                "INSERT INTO UserDataPermission (UserID,BranchID,PermssisonString,WareHouseID,WarehouseFromID,BranchFromID,CashierID,SalesmanID,CostCenterID) VALUES (2,1,'" & All & "',2,2,1,30,0,0)"}
    End Function

    Private Sub ClickDelete(ByVal Pos As FrmSalesInvoicesPos)
        ' The current cell is set before the click is raised, so the handler finds row 0 of the
        ' Delete column selected.
        Pos.DGVINVOICE.CurrentCell = Pos.DGVINVOICE.Rows(0).Cells("Delete")
        ' OnCellClick is raised directly with the Delete column's index and row 0.
        Raise(Pos.DGVINVOICE, "OnCellClick", New DataGridViewCellEventArgs(Pos.DGVINVOICE.Columns("Delete").Index, 0))
    End Sub

    <Fact>
    Public Sub DeletesALineWithTheRight()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            PickByTouch(Pos)
            ClickDelete(Pos)
            ' With every right, the delete leaves no rows and a net of 0.00.
            Assert.Equal(0, Pos.DGVINVOICE.Rows.Count)
            Assert.Equal("0.00", Pos.TxtNet.Text)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub DeletesALineWithoutTheRightOnceASupervisorSigns()
        ' Without right 346, the delete goes through the supervisor window, which AnswerDialog
        ' signs as sup.
        Dim Pos As FrmSalesInvoicesPos = OpenScreen(CashierWithout(346))
        Try
            PickByTouch(Pos)
            ClickDelete(Pos)
            Assert.Equal(0, Pos.DGVINVOICE.Rows.Count)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub GivesAnInvoiceDiscountWithinTheSupervisorsLimit()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen(CashierWithout(413))
        Try
            PickByTouch(Pos)
            ' Without right 413, the cashier cannot type a discount.
            Assert.False(Pos.TxtDiscountPer.Enabled)
            ' Clicking Label5 asks for a discount through the supervisor window, which answers 5%,
            ' and 5% of 10.00 is 0.50.
            Raise(Pos.Label5, "OnClick", EventArgs.Empty)
            Assert.Equal("5", Pos.TxtDiscountPer.Text)
            Assert.Equal("0.5", Pos.TxtDiscountAmount.Text)
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(0.5, CDbl(Scalar(ConString, "SELECT DiscountInv FROM AllInvoices WHERE InvoiceCode=1")))
            ' 10.00 − 0.50 = 9.50, and adding 15% tax gives 10.925, saved as 10.92.
            Assert.Equal(10.92, CDbl(Scalar(ConString, "SELECT NetInv FROM AllInvoices WHERE InvoiceCode=1")))
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub RecallsAnOpenOrderAndClosesItTellingTheCustomer()
        ' With these settings the saved invoice keeps BookMark set. Closing it clears BookMark and
        ' writes one message with the customer's mobile and the CashierUnder text.
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("UPDATE SettingSystem SET TableInvoice=1,SendSMSCusto=1,CashierUnder=N'طلبك جاهز'",
                                                    "INSERT INTO CustomersPoints (PoCustomerCardNo,PoCustomerType,PoCustomerName,PoCustomerMobile,PoCustomerAddress,PoOpenBalance,PoMoveBalance) VALUES ('C100',0,N'سالم','0555123456','',0,0)")
        Try
            PickByTouch(Pos)
            Pos.BtnBrowseCustomer.PerformClick() : Pump()
            Pos.BtnSave.PerformClick() : Pump()
            Assert.True(CBool(Scalar(ConString, "SELECT BookMark FROM AllInvoices WHERE InvoiceCode=1")))
            ' The open-order list is answered by recalling its first order, invoice 1.
            Pos.BtnBrowseOrder.PerformClick() : Pump()
            Assert.Equal("1", Pos.TxtInvoiceNo.Text)
            Assert.Equal(1, Pos.DGVINVOICE.Rows.Count)
            Assert.True(Pos.BtnCloseInvoice.Enabled)
            ' The outbox may not exist yet, in which case the count starts at 0; closing must add
            ' exactly one file.
            Dim Sent As Integer = If(IO.Directory.Exists(SmsGateway.Gateway.Outbox), IO.Directory.GetFiles(SmsGateway.Gateway.Outbox).Length, 0)
            Pos.BtnCloseInvoice.PerformClick() : Pump()
            Assert.False(CBool(Scalar(ConString, "SELECT BookMark FROM AllInvoices WHERE InvoiceCode=1")))
            ' The newest file by write time is taken as the message just sent.
            Dim Message As String = IO.File.ReadAllText(IO.Directory.GetFiles(SmsGateway.Gateway.Outbox).OrderBy(Function(F) IO.File.GetLastWriteTime(F)).Last)
            Assert.Equal(Sent + 1, IO.Directory.GetFiles(SmsGateway.Gateway.Outbox).Length)
            Assert.Contains("0555123456", Message)
            Assert.Contains("طلبك جاهز", Message)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub EditsALinesQuantityAndDiscount()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            PickByTouch(Pos)
            Pos.DGVINVOICE.CurrentCell = Pos.DGVINVOICE.Rows(0).Cells("Quantity")
            ' The double click opens the keypad, which AnswerDialog answers with quantity 2 and
            ' discount 1.
            Raise(Pos.DGVINVOICE, "OnCellDoubleClick", New DataGridViewCellEventArgs(Pos.DGVINVOICE.Columns("Quantity").Index, 0))
            ' 2 at 10.00 less 1.00, and 15% tax on 19.00.
            Assert.Equal(2.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Quantity").Value))
            Assert.Equal(1.0, Val(Pos.DGVINVOICE.Rows(0).Cells("DiscountDetails").Value))
            Assert.Equal("21.85", Pos.TxtNet.Text)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AnOfferSellsTwoPiecesForItsPrice()
        ' The seeded invoice, FrmValue 21 and open over a date range, holds A1 at quantity 2 for
        ' 17.25.
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("INSERT INTO AllInvoices (InvoiceCode,InvoiceID,FrmValue,BranchID,FinancialID,DateGr,DateEnd,PayType,UpdatePrice) VALUES (500,1,21,1,1,'2026/01/01','2026/12/31',2,0)",
                                                    "INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,WarehouseID,Quantity,Price) VALUES (500,'A1',20,2,2,17.25)")
        Try
            PickByTouch(Pos)
            ' A single piece still sells at 11.50. The second piece brings the total to the
            ' offer's 17.25 instead of 23.00, and the added row is marked PS1.
            Assert.Equal("11.50", Pos.TxtNet.Text)
            PickByTouch(Pos)
            Assert.Equal("17.25", Pos.TxtNet.Text)
            Assert.Equal("PS1", Pos.DGVINVOICE.Rows(1).Cells("SGroNo").Value.ToString)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OpensTheCashDrawerThroughTheCashierPrinter()
        Dim Printer As String = "Drawer-" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "printcashier", Printer)
        Try
            ' The drawer is opened by a print of OpenCashDrower.rpt to the cashier printer, found
            ' by its unique name.
            Pos.BtnOpenCash.PerformClick() : Pump()
            Assert.Contains("OpenCashDrower.rpt", IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printed")).Select(Function(F) IO.File.ReadAllText(F)).Single(Function(T) T.Contains(Printer)))
        Finally
            Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "printcashier", "")
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AddsAnItemByItsScaleLabel()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("UPDATE SettingSystem SET BarcodeInvoice=1")
        Dim App As String = Cls.GetApplicationName
        ' The label: item code to the 2nd character, the price (3 whole digits and 2 decimals) to
        ' the 8th, a check digit.
        For Each Setting In {({"PosCode", "2"}), ({"Price", "8"}), ({"CheckDigit", "9"})}
            Cls.SetCommCurrentUserVar(App, Setting(0), Setting(1))
        Next
        Try
            ' GetScaleSetting is called after the settings are written, because the screen opened
            ' before they existed.
            Pos.GetScaleSetting()
            ' The code starts with the item code A1 and carries the price 2.50.
            Pos.CmbItemNo.Text = "A10025001"
            Raise(Pos.CmbItemNo, "OnLeave", EventArgs.Empty)
            ' 2.50 of an item sold at 10.00 a piece: a quarter.
            Assert.Equal(0.25, Val(Pos.DGVINVOICE.Rows(0).Cells("Quantity").Value))
            Assert.Equal(10.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Price").Value))
        Finally
            For Each Setting In {"PosCode", "Price", "CheckDigit"}
                Cls.SetCommCurrentUserVar(App, Setting, "")
            Next
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub PicksTheUnitOfAnItemSoldInSeveral()
        ' A second unit, a box of 6 with barcode 6282, sells at 55.
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes) VALUES (21,N'علبة','Box',1,1,'')",
                                                    "INSERT INTO UnitsItems (ItemID,UnitID,BranchID,Qty,UnitBarcode,UnitSalesPrice,UnitPriceAverage,UnitPriceCost) VALUES ('A1',21,1,6,'6282',55,36,36)")
        Try
            CType(Pos.PanelGroup.Controls(0), Button).PerformClick() : Pump()
            CType(Pos.PanelItem.Controls(0), Button).PerformClick() : Pump()
            ' The units to choose from, the piece first; the box is chosen.
            Assert.True(Pos.DataGridView2.Visible)
            Assert.Equal(2, Pos.DataGridView2.Rows.Count)
            ' Row 1 is the box, since the piece is listed first.
            Pos.DataGridView2.CurrentCell = Pos.DataGridView2.Rows(1).Cells("AddU")
            Raise(Pos.DataGridView2, "OnCellClick", New DataGridViewCellEventArgs(Pos.DataGridView2.Columns("AddU").Index, 1))
            Assert.Equal("21", Pos.DGVINVOICE.Rows(0).Cells("UnitID").Value.ToString)
            Assert.Equal(55.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Price").Value))
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub AddsABoxByItsUnitBarcode()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("INSERT INTO MainData (MDCode,MName,MNameEng,MFrmValue,MBranchID,MNotes) VALUES (21,N'علبة','Box',1,1,'')",
                                                    "INSERT INTO UnitsItems (ItemID,UnitID,BranchID,Qty,UnitBarcode,UnitSalesPrice,UnitPriceAverage,UnitPriceCost) VALUES ('A1',21,1,6,'6282',55,36,36)")
        Try
            ' The box barcode selects unit 21 directly, and 55 plus 15% tax gives 63.25.
            Pos.CmbItemNo.Text = "6282"
            Raise(Pos.CmbItemNo, "OnLeave", EventArgs.Empty)
            Pos.BtnAddItems.PerformClick() : Pump()
            Assert.Equal("21", Pos.DGVINVOICE.Rows(0).Cells("UnitID").Value.ToString)
            Assert.Equal(55.0, Val(Pos.DGVINVOICE.Rows(0).Cells("Price").Value))
            Assert.Equal("63.25", Pos.TxtNet.Text)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub RefusesADiscountAboveTheLimitAtSave()
        ' The discount limit is set to 5.
        Dim Pos As FrmSalesInvoicesPos = OpenScreen("UPDATE SettingSystem SET DisPercent=5")
        Try
            PickByTouch(Pos)
            ' 10% of the 10.00 line is 1.00, above the 5% limit, so the first save writes nothing.
            ' At 5%, the 0.50 discount is saved.
            Pos.TxtDiscountPer.Text = "10"
            Raise(Pos.TxtDiscountPer, "OnLeave", EventArgs.Empty)
            Assert.Equal("1", Pos.TxtDiscountAmount.Text)
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM AllInvoices WHERE FrmValue=9")))
            Pos.TxtDiscountPer.Text = "5"
            Raise(Pos.TxtDiscountPer, "OnLeave", EventArgs.Empty)
            Pos.BtnSave.PerformClick() : Pump()
            Assert.Equal(0.5, CDbl(Scalar(ConString, "SELECT DiscountInv FROM AllInvoices WHERE FrmValue=9")))
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OpensOnANewInvoice()
        Dim Pos As FrmSalesInvoicesPos = OpenScreen()
        Try
            ' On a new file the first invoice and order numbers are both 1, and the one seeded
            ' group gives a single group button.
            Assert.Equal("1", Pos.TxtInvoiceNo.Text)
            Assert.Equal("1", Pos.TxtOrderNo.Text)
            Assert.True(Pos.BtnSave.Enabled)
            Assert.Equal(1, Pos.PanelGroup.Controls.Count)
        Finally
            Answer.Stop() : CloseAll()
        End Try
    End Sub
End Class
