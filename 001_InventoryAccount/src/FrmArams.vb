' Fills a panel of alert counts for the current branch and financial year, and opens the matching
' report when a count is clicked. On load it reads the user's permission string, then Arams turns
' day offsets from the first SettingSystem row into date thresholds and builds one count query per
' text box. Each query goes to Clsmain.MaxAccount, and the result becomes that box's text. Every
' click handler first checks PermissionString for a screen number, so PermissionString must be set
' before any click.
Imports System.Data.SqlClient
Imports System.Math
Imports Classes
Namespace Inventory_Account
Public Class FrmArams
    Dim Tb As DataSet = New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Runs the count queries in Arams and reads the permission string on load.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Used by every click handler to test PermissionString against a screen number.
    ''' </summary>
    Dim ClsPer As New ClsPermissions


    Private Sub FrmArams_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Looks up this user's permission string for the current branch; the click handlers read
        ' it, while Arams does not.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        Arams()
    End Sub
    ''' <summary>
    ''' Reads the settings first because three of the later queries compare against the dates built
    ''' here.
    ''' </summary>
    Sub Arams()
        ' These thresholds stay empty strings when SettingSystem has no row, and the queries then
        ' compare against ''.
        Dim DateEx As String = ""
        Dim WarningDays As String = ""
        Dim BookingDueDate As String = ""
        Dim DayNoInstallement As String = ""
        Dim Connection As New SqlConnection
        Connection.ConnectionString = Sqlconstring()
        Dim Command As New SqlCommand
        Command.Connection = Connection
        Connection.Open()
        Try

        Command.CommandText = "SELECT * FROM  SettingSystem"
        Using Reader As SqlDataReader = Command.ExecuteReader()
        If Reader.Read = True Then
            ' Today as yyyy/MM/dd, used as the cut-off for the expiry query.
            DateEx = Format(Now, "yyyy/MM/dd")
            WarningDays = Val(Reader!WarningDays)
            ' Val turns the setting into a number (0 if it is not numeric), and DateAdd moves
            ' today forward that many days. For example, a setting of 7 gives the date seven days
            ' from today.
            WarningDays = Format(DateAdd("d", Val(WarningDays), Format(Now, "yyyy/MM/dd")), "yyyy/MM/dd")
            BookingDueDate = Val(Reader!BookingDay)
            BookingDueDate = Format(DateAdd("d", Val(BookingDueDate), Format(Now, "yyyy/MM/dd")), "yyyy/MM/dd")

            DayNoInstallement = Val(Reader!DayNoInstallement)
            DayNoInstallement = Format(DateAdd("d", Val(DayNoInstallement), Format(Now, "yyyy/MM/dd")), "yyyy/MM/dd")
        End If
        ' The Finally block below closes the connection even when the read throws.
        Command.Dispose()
        Reader.Close()
        End Using
        Finally
        Connection.Close()
        End Try


        ' Counts branch items that have a request quantity and whose available quantity has fallen
        ' to or below the request point.
        TxtItemOrderNo.Text = Clsmain.MaxAccount("SELECT Count(*) from ViewItems   where BranchID=" & BranchID & " and RequestQuantity>0 and QuantityAv<=RequestPoint")
        ' Counts customer accounts (FrmValueCust=0) whose summed debit minus credit for this
        ' branch exceeds MaxBalance. Accounts with MaxBalance 0 are excluded.
        TxtLimiCustomerNo.Text = Clsmain.MaxAccount("Select Count(*) from TreeAccount where  MainOrSub =1 and AccID<>'0' and (Select Sum(StartDebit+BalanceDebit-StartCredit-BalanceCredit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & BranchID & ")>MaxBalance and MaxBalance<>0 and AccID in (Select AccID  from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0)")
        ' Same as the customer count but for FrmValueCust=1 accounts, using credit minus debit.
        TxtLimiProviderNo.Text = Clsmain.MaxAccount("Select Count(*) from TreeAccount where  MainOrSub =1 and AccID<>'0' and (Select Sum(BalanceCredit+StartCredit-StartDebit-BalanceDebit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & BranchID & ")>MaxBalance and MaxBalance<>0 and AccID in (Select AccID  from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1)")

        ' Counts FrmValue 5 documents whose QutationID is this branch and that no FrmValue 6
        ' document names as its ReturnInvoiceID.
        TxtTransferNo.Text = Clsmain.MaxAccount("Select Count(*) from AllInvoices where  FrmValue =5 and QutationID=" & BranchID & " and FinancialID=" & FinicailID & "  and  InvoiceID not in (Select ReturnInvoiceID from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinicailID & " and FrmValue=6)")
        ' Counts FrmValue 36 documents for this branch that no FrmValue 5 document names as its
        ' ReturnInvoiceID.
        TxtMinBranch.Text = Clsmain.MaxAccount("Select Count(*) from AllInvoices where  FrmValue =36 and QutationID=" & BranchID & " and FinancialID=" & FinicailID & "  and  InvoiceID not in (Select ReturnInvoiceID from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinicailID & " and FrmValue=5)")

        ' Stock is flagged once today reaches ExpireDate minus ExpireDayNo days, only for items
        ' that have an expiry date and quantity on hand.
        TxtExpierDataNo.Text = Clsmain.MaxAccount("Select Count(*) from dbo.ViewItems where  BranchID=" & BranchID & " and DATEADD(Day,-1*ExpireDayNo,ExpireDate)<='" & DateEx & "' and ExpireDate<>'' and QuantityAv>0")
        ' Counts FrmValue 9 invoices still open by the warning date. The outstanding amount is
        ' NetTotal minus the summed TypeDoc 1 vouchers, with isnull making no vouchers count as 0,
        ' rounded to 2 places. For example, NetTotal 100 with vouchers of 100 leaves 0, so that
        ' invoice is not counted.
        TxtDueDateCuNo.Text = Clsmain.MaxAccount("SELECT Count(*) as N from ViewDueDate where  BranchID =" & BranchID & " And FinancialID= " & FinicailID & " And Round((NetTotal-isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and TypeDoc=1 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)),2)<>0  And FrmValue=9 And DueDate <='" & WarningDays & "' ")
        ' Mirrors the previous query for FrmValue 12 invoices, using TypeDoc 2 vouchers.
        TxtDueDatePrNo.Text = Clsmain.MaxAccount("SELECT Count(*) as N from ViewDueDate where  BranchID =" & BranchID & " And FinancialID= " & FinicailID & " And Round((NetTotal-isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and TypeDoc=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)),2)<>0  And FrmValue=12 And DueDate <='" & WarningDays & "' ")
        ' Counts FrmValue 30 bookings due for delivery by the booking date that no FrmValue 9
        ' invoice references as BookingID and no FrmValue 31 document references as
        ' ReturnInvoiceID.
        TxtBookingInvoice.Text = Clsmain.MaxAccount("SELECT Count(*) as N from AllInvoices where  BranchID =" & BranchID & " And FinancialID= " & FinicailID & " And  FrmValue=30 And DateDelivery <='" & BookingDueDate & "'  And InvoiceID not in (select BookingID from AllInvoices where BranchID =" & BranchID & " And FinancialID= " & FinicailID & " and FrmValue=9) And InvoiceID  not in  (select ReturnInvoiceID from AllInvoices where BranchID =" & BranchID & " And FinancialID= " & FinicailID & " and FrmValue=31)")


        ' Counts FrmValueVoucher 3 entries whose PromissoryStats is 'False' and whose CheckDate
        ' falls by the installment threshold.
        TxtPaymentDueDate.Text = Clsmain.MaxAccount("SELECT Count(*) as N from ViewAllVouchers_VouchersDetails where  BranchID =" & BranchID & " And FinancialID= " & FinicailID & "  And PromissoryStats='False'  And FrmValueVoucher=3 And CheckDate <='" & DayNoInstallement & "' ")
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control and Escape closes the form. The base call still runs,
    ''' so other keys keep their default handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    Private Sub TxtItemOrderNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemOrderNo.Click
        ' When permission 61 is missing the click does nothing. Otherwise the report opens beside
        ' this form under the same MDI parent.
        If ClsPer.HasPermission(PermissionString, 61) = True Then
            Dim Frm61 = New Purchases.FrmItemRequierdQuantity
            Frm61.MdiParent = Me.MdiParent
            Frm61.Show()
        End If
    End Sub
    Private Sub TxtPaymentDueDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPaymentDueDate.Click
        If ClsPer.HasPermission(PermissionString, 684) = True Then
            Dim Frm684 = New Accounting.FrmReportOfVouchersPromissoryInstall
            Frm684.MdiParent = Me.MdiParent
            ' Set before Show so the report starts with state 2.
            Frm684.StatIN = 2
            Frm684.Show()
        End If
    End Sub
    Private Sub TxtMinBranch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMinBranch.Click
        If ClsPer.HasPermission(PermissionString, 671) = True Then
            Dim Frm671 = New Purchases.FrmReportOfShortagesBranches
            Frm671.MdiParent = Me.MdiParent
            Frm671.Show()
        End If
    End Sub
    Private Sub TxtDueDatePrNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDueDatePrNo.Click
        If ClsPer.HasPermission(PermissionString, 666) = True Then
            Dim Frm666 = New Purchases.FrmReportOfDueDateProvider
            Frm666.MdiParent = Me.MdiParent
            Frm666.Show()
        End If
    End Sub
    Private Sub TxtDueDateCuNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDueDateCuNo.Click
        If ClsPer.HasPermission(PermissionString, 37) = True Then
            Dim Frm37 = New PointOfSales.FrmReportOfDueDateCustomer
            Frm37.MdiParent = Me.MdiParent
            Frm37.Show()
        End If
    End Sub
    Private Sub TxtBookingInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBookingInvoice.Click
        If ClsPer.HasPermission(PermissionString, 560) = True Then
            Dim Frm560 = New PointOfSales.FrmReportOfBookingCustomer
            Frm560.MdiParent = Me.MdiParent
            Frm560.Show()
        End If
    End Sub
    Private Sub TxtTransferNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTransferNo.Click
        If ClsPer.HasPermission(PermissionString, 353) = True Then
            Dim Frm353 = New Inventory_Stocks.FrmReportOfTransferBranchesQuntirys
            Frm353.MdiParent = Me.MdiParent
            Frm353.Show()
        End If
    End Sub

    Private Sub TxtLimiCustomerNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLimiCustomerNo.Click
        If ClsPer.HasPermission(PermissionString, 42) = True Then
            Dim Frm42 = New Accounting.FrmDebitLimit
            ' TypeAccID 1 opens the limit report for customers, matching the FrmValueCust=0 count.
            Frm42.TypeAccID = 1
            Frm42.MdiParent = Me.MdiParent
            Frm42.Show()
        End If
    End Sub
    Private Sub TxtLimiProviderNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLimiProviderNo.Click
        If ClsPer.HasPermission(PermissionString, 42) = True Then
            Dim Frm42 = New Accounting.FrmDebitLimit
            ' TypeAccID 0 opens the same report for providers, matching the FrmValueCust=1 count.
            Frm42.TypeAccID = 0
            Frm42.MdiParent = Me.MdiParent
            Frm42.Show()
        End If
    End Sub
    Private Sub TxtExpierDataNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtExpierDataNo.Click
        If ClsPer.HasPermission(PermissionString, 371) = True Then
            Dim Frm371 = New Inventory_Stocks.FrmItemExpiredDate
            Frm371.MdiParent = Me.MdiParent
            Frm371.Show()
        End If
    End Sub

    ''' <summary>
    ''' Closes the form, the same as pressing Escape.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
End Namespace
