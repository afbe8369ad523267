Imports System.Data.SqlClient

Namespace Inventory_Account
''' <summary>
''' The icons screen: the touch-screen launcher of the point of sale inside the main window, with a
''' keypad for the table number. Each button opens its window in the main window.
''' </summary>
Partial Public Class FrmMainIcons
    ''' <summary>
    ''' clsmain serves this screen's database lookups, message texts and date formats; ClsPer
    ''' answers whether PermissionString grants a numeric permission id.
    ''' </summary>
    Dim clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' SiteNo and PerNo start at "0", and CB_Click puts both back to "0". The order buttons pass
    ''' the keypad text and GetLastOrderInvoice to the windows they open, not these fields.
    ''' </summary>
    Dim SiteNo As String = "0"
    Dim PerNo As String = "0"
    ''' <summary>
    ''' Enables each launcher button only when PermissionString grants its id, so PermissionString
    ''' must be loaded before this runs, as the Shown handler does. Two pairs share an id and always
    ''' switch together: BtnReportCashierTotal with BtnReportNetwork on 348, and FrmTransferSites
    ''' with BtnReportTransferSite on 619.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        FrmLocalOrderPos.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("563"))
        FrmSalesInvoicePos.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("588"))
        FrmReturnSalesInvoicePos.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("591"))
        FrmBookingCustomer.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("555"))
        FrmTransferSites.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("619"))
        BtnCompanyInf.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("9"))
        BtnOptions.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("8"))
        BtnPrinterCashier.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("613"))
        BtnGroups.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("21"))
        BtnItems.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("22"))
        BtnUnit.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("20"))
        BtnUsers.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("14"))
        BtnNotes.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("609"))
        BtnDep.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("547"))
        BtnSite.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("419"))
        BtnDriver.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("489"))
        BtnEmployee.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("39"))
        BtnScreenOrder.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("494"))
        BtnPlanSite.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("530"))
        BtnReportCashierTotal.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("348"))
        BtnReportNetwork.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("348"))
        BtnReportSalesInvoice.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("66"))
        BtnReturnSalesInvoice.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("67"))
        BtnReportSalesStat.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("552"))
        BtnReportOutOrder.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("488"))
        BtnReportTransferSite.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("619"))
        BtnReportReturnOrder.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("623"))
        BtnPaymentSiteNo.Enabled = ClsPer.HasPermission(PermissionString, Convert.ToInt32("634"))
        ' The group-order button does not use PermissionString. It is enabled only when the
        ' TypeUser value of the logged-in user's UsersData row reads as 0, and disabled for any
        ' other value.
        If clsmain.GetEnter4("UsersData", "TypeUser", "UserID", UserLoginID) = 0 Then
            BtnOrderGroup.Enabled = True
        Else
            BtnOrderGroup.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Works on Me.MdiChildren, the children of this form itself; the buttons below attach their
    ''' windows to Me.MdiParent instead.
    ''' </summary>
    Public Sub Min()
        For Each f1 As Form In Me.MdiChildren
            f1.WindowState = FormWindowState.Minimized
        Next
    End Sub

    ''' <summary>
    ''' Finds the first child whose class name equals MDIChildFromName, ignoring case, activates it,
    ''' restores it if minimized and returns True. Returns False when no child matches; two windows
    ''' of one class are not told apart.
    ''' </summary>
    Private Function ISMDIChiled(MDIChildFromName As String) As Boolean
        For Each f As Form In Me.MdiChildren
            If TypeName(f).ToUpper() = MDIChildFromName.ToUpper() Then
                f.Activate()
                If f.WindowState = FormWindowState.Minimized Then
                    f.WindowState = FormWindowState.Normal
                End If
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Returns True when a child whose Name property equals frm, ignoring case, is found; that
    ''' child is brought to the front and the search stops there. Returns False when none matches.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each _MdiChild As Form In Me.MdiChildren
            If UCase(_MdiChild.Name) = UCase(frm) Then
                NOtOpen = True
                _MdiChild.BringToFront()
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Each button handler creates a new window on every click and makes it a child of this
    ''' screen's own MdiParent, so it opens beside this screen in the main window. A second click
    ''' opens a second copy.
    ''' </summary>
    Private Sub BtnCompanyInf_Click(sender As Object, e As EventArgs) Handles BtnCompanyInf.Click
        Dim c As New FrmSettingSetup
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnUsers_Click(sender As Object, e As EventArgs) Handles BtnUsers.Click
        Dim c As New FilesManager.FrmPermissionsUsers
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnSite_Click(sender As Object, e As EventArgs) Handles BtnSite.Click
        Dim c As New BasicData.FrmTables
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnNotes_Click(sender As Object, e As EventArgs) Handles BtnNotes.Click
        Dim c As New BasicData.FrmJoinItems
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnGroups_Click(sender As Object, e As EventArgs) Handles BtnGroups.Click
        Dim c As New BasicData.FrmGroups
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnItems_Click(sender As Object, e As EventArgs) Handles BtnItems.Click
        Dim c As New BasicData.FrmItems
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnUnit_Click(sender As Object, e As EventArgs) Handles BtnUnit.Click
        Dim c As New BasicData.FrmUnits
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnDep_Click(sender As Object, e As EventArgs) Handles BtnDep.Click
        Dim c As New BasicData.FrmDepartements
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnReportOutOrder_Click(sender As Object, e As EventArgs) Handles BtnReportOutOrder.Click
        Dim c As New PointOfSales.FrmReportOfClosePOS
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnReportTransferSite_Click(sender As Object, e As EventArgs) Handles BtnReportTransferSite.Click
        Dim c As New PointOfSales.FrmReportOfTransferSites
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub FrmLocalOrderPos_Click(sender As Object, e As EventArgs) Handles FrmLocalOrderPos.Click
        Try
            Dim c As New PointOfSales.FrmSalesInvoicesLocalPos
            c.MdiParent = Me.MdiParent
            ' The window is sized by GetSize. It gets the raw keypad text as its table number
            ' (possibly empty) and the value GetLastOrderInvoice reads for that table. Any
            ' exception here is swallowed, so a failed open shows nothing.
            c.Width = clsmain.GetSize()
            c.SitNo = TxtTableNo.Text
            c.PerNo = GetLastOrderInvoice()
            c.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmSalesInvoicePos_Click(sender As Object, e As EventArgs) Handles FrmSalesInvoicePos.Click
        Try
            ' Opened exactly like the local order window above: same width, table text and PerNo
            ' lookup, and the same silent Catch.
            Dim c As New PointOfSales.FrmSalesInvoicesPos
            c.MdiParent = Me.MdiParent
            c.Width = clsmain.GetSize()
            c.SitNo = TxtTableNo.Text
            c.PerNo = GetLastOrderInvoice()
            c.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmReturnSalesInvoicePos_Click(sender As Object, e As EventArgs) Handles FrmReturnSalesInvoicePos.Click
        ' The return window gets neither a table number nor a PerNo value, only the width from
        ' GetSize, and it is not wrapped in a Try.
        Dim c As New PointOfSales.FrmSalesInvoicesReturnPos
        c.MdiParent = Me.MdiParent
        c.Width = clsmain.GetSize()
        c.Show()
    End Sub

    Private Sub BtnOptions_Click(sender As Object, e As EventArgs) Handles BtnOptions.Click
        Dim c As New SettingSystem.FrmOptionsSystem
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnPrinterCashier_Click(sender As Object, e As EventArgs) Handles BtnPrinterCashier.Click
        Dim f As SettingSystem.FrmSettingPrinter = New SettingSystem.FrmSettingPrinter
        f.MdiParent = Me.MdiParent
        f.Show()
    End Sub

    Private Sub BtnDriver_Click(sender As Object, e As EventArgs) Handles BtnDriver.Click
        Dim c As New BasicData.FrmCarsData
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnExitSystem_Click(sender As Object, e As EventArgs) Handles BtnExitSystem.Click
        ' Hands the exit to the main window's BTNEXITSYSTEM, so this screen must be hosted in a
        ' MainMDI; any other parent, or none, makes the cast or the call fail.
        CType(Me.MdiParent, MainMDI).BTNEXITSYSTEM()
    End Sub

    Public Sub CloseAllForms()
        For Each f As Form In Me.MdiChildren
            f.Close()
        Next
    End Sub

    Private Sub BtnExitUser_Click(sender As Object, e As EventArgs) Handles BtnExitUser.Click
        ' GetSaveExit(1) runs only after this screen has been closed.
        Me.Close()
        clsmain.GetSaveExit(1)
    End Sub

    Private Sub BtnReportReturnOrder_Click(sender As Object, e As EventArgs) Handles BtnReportReturnOrder.Click
        Dim c As New PointOfSales.FrmReportReturnLocalOrder
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnReportSalesStat_Click(sender As Object, e As EventArgs) Handles BtnReportSalesStat.Click
        Dim c As New PointOfSales.FrmReportStatisticsPOS
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnPlanSite_Click(sender As Object, e As EventArgs) Handles BtnPlanSite.Click
        Dim c As New PointOfSales.FrmRoomsMap
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnReportNetwork_Click(sender As Object, e As EventArgs) Handles BtnReportNetwork.Click
        Dim c As New PointOfSales.FrmReportOfSalesInvoicesDetailsPayment
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnReportCashierTotalBtnPurchaseReturn_Click(sender As Object, e As EventArgs) Handles BtnReportCashierTotal.Click
        Dim c As New PointOfSales.FrmReportOfSalesInvoicesTotalPayment
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub FrmMainIcons_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Reads the permission text for the logged-in user in the current branch into
        ' PermissionString before SetThisFormPermissions uses it. Swapping the two calls would
        ' apply whatever PermissionString held before. Focus then goes to the keypad box so typed
        ' digits land there.
        PermissionString = clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        TxtTableNo.Focus()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape closes the screen, but the key still goes on to the base handler, whose result is
        ' returned, so Escape is not marked as handled here.
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub BtnOrderGroup_Click(sender As Object, e As EventArgs) Handles BtnOrderGroup.Click
        Dim c As New BasicData.FrmGroupOrder
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnEmployee_Click(sender As Object, e As EventArgs) Handles BtnEmployee.Click
        Dim c As New BasicData.FrmEmployee
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub FrmBookingCustomer_Click(sender As Object, e As EventArgs) Handles FrmBookingCustomer.Click
        Dim c As New PointOfSales.FrmInvoiceJobOrder
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub FrmTransferSites_Click(sender As Object, e As EventArgs) Handles FrmTransferSites.Click
        Dim c As New PointOfSales.FrmTransferSiteLocalPos
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnScreenOrder_Click(sender As Object, e As EventArgs) Handles BtnScreenOrder.Click
        Dim c As New PointOfSales.FrmRequstedScreen
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnReportSalesInvoice_Click(sender As Object, e As EventArgs) Handles BtnReportSalesInvoice.Click
        Dim c As New PointOfSales.FrmReportOfSalesInvoices
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnReturnSalesInvoice_Click(sender As Object, e As EventArgs) Handles BtnReturnSalesInvoice.Click
        Dim c As New PointOfSales.FrmReportOfReturnSalesInvoices
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmMainIcons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim NowDateTime As DateTime
        NowDateTime = Now
        ' Both dates come from the one NowDateTime value, so the Gregorian and Hijri texts always
        ' describe the same moment.
        LblDateTime.Text = clsmain.ConvertDateCalendarG(NowDateTime) & "  \|/  " & clsmain.ConvertDateCalendarH(NowDateTime)
        LblNameUser.Text = BranchName & "  \|/  " & UserName
        LblTritle.Text = clsmain.GetMsg("SiteNo")
    End Sub

    Private Sub C9_Click(sender As Object, e As EventArgs) Handles C9.Click
        ' A digit is appended only while the text has at most 5 characters, so the table number
        ' holds up to 6 digits: "12345" becomes "123456", and later presses change nothing. The
        ' beep sounds on every press, even a refused one. The other nine digit handlers do the
        ' same with their own button text.
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C9.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub C8_Click(sender As Object, e As EventArgs) Handles C8.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C8.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub C7_Click(sender As Object, e As EventArgs) Handles C7.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C7.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub C6_Click(sender As Object, e As EventArgs) Handles C6.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C6.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub C5_Click(sender As Object, e As EventArgs) Handles C5.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C5.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub C4_Click(sender As Object, e As EventArgs) Handles C4.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C4.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub C3_Click(sender As Object, e As EventArgs) Handles C3.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C3.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub C2_Click(sender As Object, e As EventArgs) Handles C2.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C2.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub C1_Click(sender As Object, e As EventArgs) Handles C1.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C1.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub C0_Click(sender As Object, e As EventArgs) Handles C0.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C0.Text
        Else
        End If
        Beep()
    End Sub

    Private Sub CB_Click(sender As Object, e As EventArgs) Handles CB.Click
        ' CB is the full reset: besides clearing the table number, it puts SiteNo and PerNo back
        ' to "0" and restores the title text. CC only clears the box.
        PerNo = "0"
        SiteNo = "0"
        LblTritle.Text = clsmain.GetMsg("SiteNo")
        TxtTableNo.Text = ""
        TxtTableNo.Focus()
    End Sub

    Private Sub CC_Click(sender As Object, e As EventArgs) Handles CC.Click
        TxtTableNo.Text = ""
        TxtTableNo.Focus()
    End Sub

    ''' <summary>
    ''' Returns the largest BonusPercent among invoices with FrmValue 29 and BookMark 'True' for the
    ''' keypad's table in the current branch and financial year, as a number from Val. It gives 0
    ''' when nothing matches or the query fails. With no As clause, the declared result type is
    ''' Object.
    ''' </summary>
    Public Function GetLastOrderInvoice()
        Try
            ' Set first, so every early exit, including the Catch, returns 0 unless a value was
            ' already read.
            GetLastOrderInvoice = 0
            Dim cn As New SqlConnection
            cn.ConnectionString = Sqlconstring()
            cn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            ' MAX always yields one row, so rd.Read succeeds even with no match. The value is then
            ' NULL, its text is empty, and Val makes it 0. Table 0 never matches because of
            ' TablePosNo<>0.
            cmd.CommandText = "Select Max(BonusPercent) as BonusPercent from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=29 and BookMark='True' and TablePosNo=@TablePosNo and TablePosNo<>0"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinicailID)
            ' The table number goes in as the box's text, unconverted.
            cmd.Parameters.AddWithValue("@TablePosNo", TxtTableNo.Text)
            Dim rd As SqlDataReader = cmd.ExecuteReader
            If rd.Read Then
                GetLastOrderInvoice = Val(rd("BonusPercent").ToString)
            End If
            rd.Close()
            cmd.Dispose()
            cn.Close()
            Return GetLastOrderInvoice
        Catch ex As Exception

            ' After a failure, returns what was last assigned: 0, unless the exception came after
            ' the value was read, for example while closing the reader or connection.
            Return GetLastOrderInvoice
        End Try
    End Function

    Private Sub BtnPaymentSiteNo_Click(sender As Object, e As EventArgs) Handles BtnPaymentSiteNo.Click
        ' Like the return window, the payment editor opens without the table number.
        Dim c As New PointOfSales.FrmEditPaymentSalesInovice
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub
End Class
End Namespace
