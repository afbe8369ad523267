' Part of the main MDI window: it loads per-user and system settings from SQL Server, passes
' session values on to the feature modules, and manages the child windows. GetUserOthers fills the
' branch-level IDs (cost center, warehouse, salesman, cashier) that SetModuleValues then hands to
' every module, so it has to run first for those values to arrive. Synchronization, GetSetting and
' Arams each open a short-lived connection, read one row or one count, and then act on it. The
' form's closing and key handling route to exit, language and form-opening routines.
Imports System.Data.SqlClient

Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator175 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSettingBank As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Minimizes every open MDI child. Windows already minimized are simply set again.
    ''' </summary>
    Public Sub Min()
        For Each childForm As Form In Me.MdiChildren
            childForm.WindowState = FormWindowState.Minimized
        Next
    End Sub
    ''' <summary>
    ''' Hands the current session values (connection string, user, branch, financial period,
    ''' language and the POS-related IDs) to each module's Setvalues, so the modules run their
    ''' queries under the same context as the main window.
    ''' </summary>
    Public Sub SetModuleValues()
        ' Looks up this branch's row in BranchsAndWarehouse and passes the value to Account,
        ' Stocks, Sales and Purchases as PosSalesmanOneName.
        Dim PosSalesmanOneName As String = Clsmain.GetEnter4("BranchsAndWarehouse", "BwCodeID", "BWCode", BranchID)

        Clsmain.Setvalues(Sqlconstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, BeginDateYearG, EndDateYearG)
        FileManager.Setvalues(Sqlconstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, DBName, DbPath, AppTyp, UserIdRemote, UserPasswordRemote)
        BasicData.Setvalues(Sqlconstring, UserLoginID, BranchID, FYear, currentLanguage, FinicailID, WarehousePosID, Tdemo)
        Report.Setvalues(Sqlconstring, UserLoginID, BranchID, FinicailID, FYear, TsBranchNameR.Text, TsUserNameR.Text)
        Setting.Setvalues(Sqlconstring, UserLoginID, BranchID, FYear, currentLanguage, FinicailID, DBName, DbPath, AppTyp, UserIdRemote, UserPasswordRemote)
        Account.Setvalues(Sqlconstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, TsUserNameR.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, CashierPosID, DBName, DbPath, AppTyp, UserIdRemote, UserPasswordRemote, Tdemo, PosSalesmanOneName)
        SynData.Setvalues(Sqlconstring, UserLoginID, BranchID, FYear, currentLanguage, FinicailID, DBName)
        'stoks
        Stocks.Setvalues(Sqlconstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, TsUserNameR.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, BranchFromPosID, WarehouseFromPosID, PosSalesmanOneName)

        'sales
        Sales.Setvalues(Sqlconstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, TsUserNameR.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, CashierPosID, Tdemo, PosSalesmanOneName)

        'purchase
        Purchases.Setvalues(Sqlconstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, TsUserNameR.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, CashierPosID, Tdemo, PosSalesmanOneName)
    End Sub
    ''' <summary>
    ''' Reads the current user's permission row for the current branch and stores the four POS IDs
    ''' that SetModuleValues passes on.
    ''' </summary>
    Public Sub GetUserOthers()
        Dim cnCompanys As New SqlConnection
        cnCompanys.ConnectionString = Sqlconstring
        Dim Comm As New SqlCommand
        Comm.Connection = cnCompanys
        If cnCompanys.State = ConnectionState.Closed Then cnCompanys.Open()
        Comm.CommandText = "SELECT * FROM  UserDataPermission where BranchID=@BranchID and UserID=@UserID"
        Comm.Parameters.AddWithValue("@BranchID", BranchID)
        Comm.Parameters.AddWithValue("@UserID", UserLoginID)
        Dim DR As SqlClient.SqlDataReader
        DR = Comm.ExecuteReader()
        ' Only the first matching row is used. If no row exists, the four IDs keep whatever values
        ' they had before.
        If DR.Read Then
            ' Val turns the column into a number, so numeric text such as "12" gives 12.
            CostCenterPosID = Val(DR("CostCenterID"))
            WarehousePosID = Val(DR("WareHouseID"))
            SalesmanPosID = Val(DR("SalesmanID"))
            CashierPosID = Val(DR("CashierID"))
        End If
        Comm.Dispose()
        DR.Close()
        cnCompanys.Close()
    End Sub
    ''' <summary>
    ''' Looks for an open child whose type name matches, ignoring case. On the first match it
    ''' activates that window, restores it if minimized and returns True, so the caller can skip
    ''' creating a second instance. It returns False when no child matches.
    ''' </summary>
    Private Function ISMDIChiled(MDIChildFromName As String) As Boolean
        For Each childForm As Form In Me.MdiChildren

            If TypeName(childForm).ToUpper() = MDIChildFromName.ToUpper() Then

                childForm.Activate()

                If childForm.WindowState = FormWindowState.Minimized Then
                    childForm.WindowState = FormWindowState.Normal
                End If

                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Despite its name, returns True when a child whose Name property matches (ignoring case) is
    ''' already open, after showing it and bringing it to the front. Unlike ISMDIChiled, it matches
    ''' on the form's Name and not its type.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each FR As Form In Me.MdiChildren
            If UCase(FR.Name) = UCase(frm) Then
                NOtOpen = True
                FR.Show()
                FR.BringToFront()
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Closing goes ahead at once when FClos is "1". Otherwise BTNEXITSYSTEM runs first, and the
    ''' close is cancelled only if FClos is still "0" afterwards. Any other value lets the window
    ''' close.
    ''' </summary>
    Private Sub MainMDI_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If FClos = "1" Then
            Exit Sub
        Else
            BTNEXITSYSTEM()
            If FClos = "0" Then e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Runs only when Clsmain.GetCount5 gives a nonzero result for this branch and this computer's
    ''' name. Any exception is swallowed, so a failed check leaves the program running without
    ''' synchronizing.
    ''' </summary>
    Public Sub Synchronization()
        Try
            If Clsmain.GetCount5("Synchronization", "BranchID", BranchID, "PC_Name", My.Computer.Name) = 0 Then
                Exit Sub
            End If
            Dim cnCompanys As New SqlConnection
            cnCompanys.ConnectionString = Sqlconstring
            If cnCompanys.State = ConnectionState.Closed Then cnCompanys.Open()
            Dim SQL As String
            SQL = "SELECT count(*) from Synchronization where Manual=3"
            Dim Comm As New SqlCommand(SQL, cnCompanys)
            Dim DR As SqlClient.SqlDataReader
            DR = Comm.ExecuteReader()
            If DR.Read Then
                ' The count is compared as text against "1", so automatic synchronization starts
                ' only when exactly one row has Manual=3. A count of 0 or 2 does nothing.
                If DR(0).ToString = "1" Then
                    SynchronizAuto("1")
                End If
            End If
            Comm.Dispose()
            DR.Close()
            cnCompanys.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads the first SettingSystem row. ShowDetailsForm goes into Clsmain.SizeWeith, and a
    ''' ShowIcons value of True calls HideIcos. Errors are swallowed, so the previous settings stay
    ''' in place.
    ''' </summary>
    Public Sub GetSetting()
        Try
            Dim cnCompanys As New SqlConnection
            cnCompanys.ConnectionString = Sqlconstring
            Dim Comm As New SqlCommand
            Comm.Connection = cnCompanys
            If cnCompanys.State = ConnectionState.Closed Then cnCompanys.Open()
            Comm.CommandText = "SELECT * FROM  SettingSystem"
            Dim DR As SqlClient.SqlDataReader
            DR = Comm.ExecuteReader()
            If DR.Read Then
                Clsmain.SizeWeith = DR("ShowDetailsForm")

                ' A NULL ShowIcons is skipped, which avoids comparing DBNull to True.
                If IsDBNull(DR("ShowIcons")) Then
                Else
                    If DR("ShowIcons") = True Then
                        HideIcos()
                    End If
                End If
            End If
            Comm.Dispose()
            DR.Close()
            cnCompanys.Close()
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Counts pending alerts in several categories and opens FrmArams only when at least one count
    ''' is above zero. Nothing runs unless the user holds permission 565, and any exception ends the
    ''' check silently.
    ''' </summary>
    Public Sub Arams()

        Try
            Dim PalAram As Boolean
            PalAram = ClsPer.HasPermission(PermissionString, 565)
            If PalAram = False Then Exit Sub
            Dim Day2, Day3, Day4, Day5 As String
            Day2 = "" : Day3 = "" : Day4 = "" : Day5 = ""
            Dim cnCompanys As New SqlConnection
            cnCompanys.ConnectionString = Sqlconstring
            Dim Comm As New SqlCommand
            Comm.Connection = cnCompanys
            If cnCompanys.State = ConnectionState.Closed Then cnCompanys.Open()
            Comm.CommandText = "SELECT * FROM  SettingSystem"
            Dim DR As SqlClient.SqlDataReader
            DR = Comm.ExecuteReader()
            If DR.Read Then
                ' All dates are formatted as yyyy/MM/dd text and compared with date columns inside
                ' the SQL. Day2 is today. Day3, Day4 and Day5 are today plus the WarningDays,
                ' BookingDay and DayNoInstallement settings, so a WarningDays of 7 makes Day3 the
                ' date one week ahead.
                Day2 = Format(Now, "yyyy/MM/dd")
                Day3 = Val(DR("WarningDays"))
                Day3 = Format(DateAdd("d", Val(Day3), Now), "yyyy/MM/dd")

                Day4 = Val(DR("BookingDay"))
                Day4 = Format(DateAdd("d", Val(Day4), Now), "yyyy/MM/dd")

                Day5 = Val(DR("DayNoInstallement"))
                Day5 = Format(DateAdd("d", Val(Day5), Now), "yyyy/MM/dd")

            End If
            Comm.Dispose()
            DR.Close()
            cnCompanys.Close()
            Dim Item2 As String = ""
            Dim ClaenvoInvoice As String = ""
            Dim PurchaseInvoice As String = ""
            Dim ItemStoshortage As String = ""
            Dim MaxCusts As String = ""
            Dim MaxProvider As String = ""
            Dim PaymentOrder As String = ""
            Dim QuotationOrder As String = ""
            Dim Item3 As String = ""
            Dim ReadMessage As String = ""
            Dim DueDateVoucher As String = ""
            ' Counts items in stock whose expiry date, moved earlier by ExpireDayNo days, falls on
            ' or before today.
            Item2 = Clsmain.MaxAccount("Select Count(*) from ViewItems where  BranchID=" & BranchID & " and DATEADD(Day,-1*ExpireDayNo,ExpireDate)<='" & Day2 & "' and ExpireDate<>'' and QuantityAv>0")
            ' Counts documents due by Day3 that still have a balance after subtracting the
            ' matching voucher amounts. Sales (FrmValue 9, TypeDoc 1) and, on the next line,
            ' purchases (FrmValue 12, TypeDoc 2) are handled the same way. Rounding to 2 places
            ' keeps tiny leftovers from counting.
            ClaenvoInvoice = Clsmain.MaxAccount("SELECT Count(*) from ViewDueDate where  BranchID =" & BranchID & " And FinancialID= " & FinicailID & " And Round((NetTotal-isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and TypeDoc=1 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)),2) <>0   And FrmValue=9 And DueDate <='" & Day3 & "' ")
            PurchaseInvoice = Clsmain.MaxAccount("SELECT Count(*) from ViewDueDate where  BranchID =" & BranchID & " And FinancialID= " & FinicailID & " And Round((NetTotal-isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and TypeDoc=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)),2) <>0  And FrmValue=12 And DueDate <='" & Day3 & "' ")
            ItemStoshortage = Clsmain.MaxAccount("SELECT Count(*) from ViewItems   where BranchID=" & BranchID & " and RequestQuantity>0 and QuantityAv<=RequestPoint")
            ' Counts accounts whose summed balance is above their nonzero MaxBalance. Customers
            ' (FrmValueCust 0) use debit minus credit; providers on the next line (FrmValueCust 1)
            ' use credit minus debit.
            MaxCusts = Clsmain.MaxAccount("Select Count(*) from TreeAccount where  MainOrSub =1 and AccID<>'0' and (Select Sum(StartDebit+BalanceDebit-StartCredit-BalanceCredit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & BranchID & ")>MaxBalance and MaxBalance<>0 and AccID in (Select AccID  from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0)")
            MaxProvider = Clsmain.MaxAccount("Select Count(*) from TreeAccount where  MainOrSub =1 and AccID<>'0' and (Select Sum(BalanceCredit+StartCredit-StartDebit-BalanceDebit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & BranchID & ")>MaxBalance and MaxBalance<>0 and AccID in (Select AccID  from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1)")
            PaymentOrder = Clsmain.MaxAccount("Select Count(*) from AllInvoices where  FrmValue =5 and QutationID=" & BranchID & " and  InvoiceID not in (Select ReturnInvoiceID from AllInvoices where BranchID=" & BranchID & " and FrmValue=6)")
            QuotationOrder = Clsmain.MaxAccount("Select Count(*) from AllInvoices where  FrmValue =36 and QutationID=" & BranchID & " and FinancialID=" & FinicailID & "  and  InvoiceID not in (Select ReturnInvoiceID from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinicailID & " and FrmValue=5)")
            ' Counts FrmValue 30 documents whose DateDelivery is on or before Day4 and that are
            ' not referenced as a BookingID by a FrmValue 9 document or as a ReturnInvoiceID by a
            ' FrmValue 31 document.
            Item3 = Clsmain.MaxAccount("SELECT Count(*) from AllInvoices where  BranchID =" & BranchID & " And FinancialID= " & FinicailID & " And  FrmValue=30 And DateDelivery <='" & Day4 & "'  And InvoiceID not in (select BookingID from AllInvoices where BranchID =" & BranchID & " And FinancialID= " & FinicailID & " and FrmValue=9) And InvoiceID  not in  (select ReturnInvoiceID from AllInvoices where BranchID =" & BranchID & " And FinancialID= " & FinicailID & " and FrmValue=31)")
            ReadMessage = Clsmain.MaxAccount("Select count(*) from TasksMessages where UserID ='" & UserLoginID & "' And ReadTask='False'")
            DueDateVoucher = Clsmain.MaxAccount("SELECT Count(*) as N from ViewAllVouchers_VouchersDetails where  BranchID =" & BranchID & " And FinancialID= " & FinicailID & "  And PromissoryStats='False'  And FrmValueVoucher=3 And CheckDate <='" & Day5 & "' ")
            ' MaxAccount returns text, so each count is converted with Val. A single nonzero
            ' category is enough to show the alert form.
            If Val(Item2) > 0 Or Val(ClaenvoInvoice) > 0 Or Val(PurchaseInvoice) > 0 Or Val(ItemStoshortage) > 0 Or Val(MaxCusts) > 0 Or Val(MaxProvider) > 0 Or Val(PaymentOrder) > 0 Or Val(QuotationOrder) > 0 Or Val(Item3) > 0 Or Val(ReadMessage) > 0 Or Val(DueDateVoucher) > 0 Then
                ' The alert form opens as an MDI child pinned near the top-left corner of the main
                ' window.
                Dim frmsliderInvoice As New FrmArams
                frmsliderInvoice.StartPosition = FormStartPosition.Manual
                frmsliderInvoice.Left = 1
                frmsliderInvoice.Top = 1
                frmsliderInvoice.MdiParent = Me
                frmsliderInvoice.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' keyData carries modifier bits, so each test matches only that exact combination; for
    ''' example, Shift+F1 does not trigger the F1 action. Each shortcut acts only while its gating
    ''' object's Enabled is True. No result is assigned, so the function returns False and the key
    ''' also goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = (Keys.Shift Or Keys.Escape) Then

            ExitCurrentUser()

        End If

        If keyData = Keys.F1 Then
            If FrmSalesInvoiceCashier.Enabled Then
                CashierInvoice()
            End If

        End If
        If keyData = Keys.F2 Then

            If FrmInventoryStock.Enabled Then
                InventoryStock()
            End If
        End If
        If keyData = Keys.F3 Then
            If FrmItems.Enabled Then
                ItemsData()
            End If
        End If
        If keyData = Keys.F4 Then
            If FrmReceiptVouchersN.Enabled Then
                ReceiptVouchars()
            End If
        End If
        If keyData = Keys.F5 Then

            If FrmPaymentVouchersN.Enabled Then
                PaymentVouchers()
            End If
        End If
        If keyData = Keys.F6 Then

            If FrmDiscountVouchares.Enabled Then
                DiscountOrder()
            End If
        End If
        If keyData = Keys.F7 Then

            If FrmSearchBarcodeNo.Enabled Then
                SearchBarcode()
            End If
        End If
        If keyData = Keys.F8 Then

            If FrmProductionOrder.Enabled Then
                ProductionOrder()
            End If
        End If
        If keyData = Keys.F9 Then

            If FrmCardAccount.Enabled Then
                CardAccounts()
            End If
        End If
        If keyData = Keys.F10 Then

            If FrmGaidEntry.Enabled Then
                JournalEntry()
            End If
        End If
        If keyData = Keys.F11 Then

            If FrmPurchaseInvoice.Enabled Then
                PurchasesInvoice()
            End If
        End If
        If keyData = Keys.F12 Then

            If FrmSalesInvoice.Enabled Then
                SalesInvoice()
            End If
        End If

        If keyData = (Keys.Control Or Keys.M) Then
            If FrmMantFile.Enabled Then
                ScriptUpdateFile()
            End If
        End If
        If keyData = (Keys.Control Or Keys.S) Then
            If FrmSearchDoc.Enabled Then
                SearchDoc()

            End If
        End If
        ' The language toggle depends on the current language: Ctrl+E while it is "ar-Sa", and
        ' Ctrl+A while it is "en-Us". The comparison is case-sensitive, so any other spelling
        ' matches neither branch.
        If currentLanguage = "ar-Sa" Then
            If keyData = (Keys.Control Or Keys.E) Then
                ChangeLanguageRun()
            End If
        ElseIf currentLanguage = "en-Us" Then
            If keyData = (Keys.Control Or Keys.A) Then
                ChangeLanguageRun()
            End If

        End If
    End Function
End Class
End Namespace
