Imports Classes.ClassConnection
Imports BasicData.ClsBasicData
Imports Inventory_Account.MainMDI
Imports SettingSystem.ClsSettingSystem


Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every click builds a new instance, so repeated clicks open further copies. Only the handlers
    ''' that call NOtOpen first branch on a screen that is already open.
    ''' </summary>
    Private Sub FrmImportCustPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmImportCustPoint.Click
        ' IC is only a local, so once this handler returns it keeps no reference to the shown
        ' form. The form stays open as a child of this window.
        Dim IC As New BasicData.FrmImportCustomerPoint
        ' MdiParent is set before Show, so the form appears inside the main window from its first
        ' display.
        IC.MdiParent = Me
        IC.Show()
    End Sub

    ''' <summary>
    ''' This follows the customer-point import pattern. With no Try, an exception from the
    ''' constructor or from Show leaves the handler instead of becoming a message box.
    ''' </summary>
    Private Sub FrmImportCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmImportCustomer.Click
        Dim IC As New BasicData.FrmImportCustomer
        IC.MdiParent = Me
        IC.Show()
    End Sub

    ''' <summary>
    ''' A new BasicData.FrmImportSupplier is opened as an MDI child on each click. As with the other
    ''' import entries, a failure propagates out of the handler.
    ''' </summary>
    Private Sub FrmImportProvider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmImportProvider.Click
        Dim IC As New BasicData.FrmImportSupplier
        IC.MdiParent = Me
        IC.Show()
    End Sub

    Private Sub FrmImportEmpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmImportEmpl.Click
        Dim IC As New BasicData.FrmImportEmployees
        IC.MdiParent = Me
        IC.Show()
    End Sub

    ''' <summary>
    ''' The payroll screen opens the same way as the import screens, with no open-check. Two clicks
    ''' give two independent payroll windows.
    ''' </summary>
    Private Sub FrmSalaryEm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmSalaryEm.Click
        Dim IC As New BasicData.FrmPayrollEmp
        IC.MdiParent = Me
        IC.Show()
    End Sub

    ''' <summary>
    ''' From here down to the sales-profit report, each handler wraps construction and Show in a
    ''' Try. A failure in the report form's constructor or Show becomes a message, and the main
    ''' window keeps running.
    ''' </summary>
    Private Sub SalesmnComissionTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesmnComissionTotal.Click
        ' Any exception from building or showing the report is reported to the user in a message.
        Try
            Dim IC As New PointOfSales.FrmReportOfSalesInvoicesComission
            IC.MdiParent = Me
            IC.Show()
        Catch ex As Exception
            ' Only ex.Message reaches the user. The exception type and stack are not shown or
            ' kept, and the handler then returns normally.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub SalesmnComissionDetials_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesmnComissionDetials.Click
        Try
            ' The total and detail commission entries each build a separate PointOfSales class,
            ' rather than one class switched by a mode value.
            Dim IC As New PointOfSales.FrmCommissarySalesmanSales
            IC.MdiParent = Me
            IC.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmStockBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmStockBalance.Click
        Try
            ' Sb is local to each handler in this group, so reusing the name across handlers
            ' causes no clash.
            Dim Sb As New Inventory_Stocks.FrmStockBranchBalance
            Sb.MdiParent = Me
            Sb.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportCostProduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportCostProduction.Click
        Try
            Dim Sb As New PointOfSales.FrmReportOfExpensesCost
            Sb.MdiParent = Me
            Sb.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmDeviationProductionT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmDeviationProductionT.Click
        Try
            ' This handler and the next open two separate variance report classes, the Total one
            ' here and the plain one below. No setting passed at open time tells them apart.
            Dim Sb As New PointOfSales.FrmReportOfProductionVariancesTotal
            Sb.MdiParent = Me
            Sb.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmDeviationProductionD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmDeviationProductionD.Click
        Try
            Dim Sb As New PointOfSales.FrmReportOfProductionVariances
            Sb.MdiParent = Me
            Sb.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportSortedProductionT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportSortedProductionT.Click
        Try
            Dim Sb As New PointOfSales.FrmReportOfOrderProductionSorted
            Sb.MdiParent = Me
            Sb.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportSortedProductionD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportSortedProductionD.Click
        Try
            Dim Sb As New PointOfSales.FrmReportOfAnalysisSorted
            Sb.MdiParent = Me
            Sb.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportMovementProductionSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportMovementProductionSummary.Click
        Try
            ' Sb is constructed before the main window is maximized. Its constructor therefore
            ' runs with the parent still at whatever size it had before the click.
            Dim Sb As New PointOfSales.FrmReportOfProductionQuntirysDetails
            Sb.MdiParent = Me
            ' The main window is maximized each time this report opens, before the report is
            ' shown.
            Me.WindowState = FormWindowState.Maximized
            Sb.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportMovementProductionDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportMovementProductionDetails.Click
        Try
            Dim Sb As New PointOfSales.FrmReportOfProductionQuntirys
            Sb.MdiParent = Me
            ' Assigning Maximized when the window is already maximized leaves it unchanged, so
            ' repeat clicks only add another report window.
            Me.WindowState = FormWindowState.Maximized
            Sb.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportOfSalesInvoiceProfit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportOfSalesInvoiceProfit.Click
        Try
            Dim Sb As New PointOfSales.FrmReportOfSalesInvoicesProfit
            Sb.MdiParent = Me
            ' Of the report handlers starting at the commission totals, only the last three
            ' maximize the main window. The earlier ones leave its size alone.
            Me.WindowState = FormWindowState.Maximized
            Sb.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub MinCurrentFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinCurrentFile.Click, FrmMantFile.Click
        ' Both MinCurrentFile and FrmMantFile are listed in Handles, so either control runs
        ' ScriptUpdateFile. Any confirmation or error handling has to come from that routine,
        ' since none is here.
        Call ScriptUpdateFile()
    End Sub
    Private Sub MinUpdateFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinUpdateFile.Click
        ' No Try here, so an exception from ScriptUpdateSystem propagates out of the click
        ' handler.
        Call ScriptUpdateSystem()
    End Sub
    Private Sub DeleteAllDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAllDoc.Click
        ' The handler asks for nothing before calling ScriptDeleteSystem, so any check that
        ' precedes the deletion lives in that routine.
        Call ScriptDeleteSystem()
    End Sub

    ''' <summary>
    ''' Flips PIcons on each call, so two calls leave it as it was. No other state changes.
    ''' </summary>
    Sub HideIcos()
        ' Control.Visible reads False while any parent container is hidden. Calling this while
        ' PIcons' container is not shown therefore sets PIcons.Visible to True, whatever its own
        ' setting was.
        If PIcons.Visible = True Then
            PIcons.Visible = False
        Else
            PIcons.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Wired to both TSupport and FrmSupportTv, so the toolbar button and the menu entry start the
    ''' same program.
    ''' </summary>
    Private Sub TSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSupport.Click, FrmSupportTv.Click
        Try
            ' StartupPath has no trailing backslash, so the separator is written into the literal.
            ' The support program must sit in the same folder as the main executable.
            Dim ProName As String = Application.StartupPath + "\LANMEBEX-Support.exe"
            ' If the file is missing, Process.Start throws, and the Catch shows the exception
            ' message to the user.
            System.Diagnostics.Process.Start(ProName)
        Catch ex As Exception
            ' A failed start is reported by its message only, and the click ends with nothing else
            ' changed.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The synchronize-then-ask sequence lives here so every caller gets it in the same order. The
    ''' dialog's result is not read, so this routine does nothing after the dialog closes.
    ''' </summary>
    Sub BTNEXITSYSTEM()
        ' Synchronization runs before the exit dialog is created, so it runs on every exit
        ' request, whether or not the dialog then ends the program.
        Call Synchronization()
        ' A modal dialog cannot be an MDI child, so Exit1 gets no MdiParent, unlike the other
        ' forms opened in this class.
        Dim Exit1 As New FrmExitSystem
        ' ShowDialog is modal, so this call does not return until the exit dialog closes, and the
        ' main window takes no input in the meantime.
        Exit1.ShowDialog()
    End Sub

    Private Sub TExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TExit.Click
        ' The toolbar exit button runs the same Synchronization and exit dialog sequence as any
        ' other caller of BTNEXITSYSTEM.
        BTNEXITSYSTEM()
    End Sub

    ''' <summary>
    ''' Bound to TColuc and FrnCal through Handles. There is no Try, so if Shell cannot find or
    ''' start the program, its exception leaves the handler.
    ''' </summary>
    Private Sub TColuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TColuc.Click, FrnCal.Click
        Dim i As Int32
        ' Shell returns the process ID of the started program. The calculator window opens at
        ' normal size and takes the focus.
        i = Shell("Calc.exe", AppWinStyle.NormalFocus)
    End Sub

    Private Sub THelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THelp.Click
        Try
            ' The help file is opened through its shell file association rather than run directly.
            ' A missing file or missing association is shown by the Catch.
            System.Diagnostics.Process.Start(Application.StartupPath + "\Help.chm")
        Catch ex As Exception
            ' Only the exception message is shown, and the main window carries on.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The toolbar handlers from here on only call named routines, so a toolbar button and any menu
    ''' item that calls the same routine behave alike.
    ''' </summary>
    Private Sub TRecVo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRecVo.Click
        ' No Try wraps these toolbar calls. An exception raised inside ReceiptVouchars or any
        ' routine called below leaves the click handler unhandled here.
        Call ReceiptVouchars()
    End Sub

    Private Sub TPayVo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPayVo.Click
        Call PaymentVouchers()
    End Sub

    Private Sub TJourEn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TJourEn.Click
        Call JournalEntry()
    End Sub

    Private Sub TAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAccounts.Click
        Call CardAccounts()
    End Sub

    Private Sub TRPurch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRPurch.Click
        Call ReturnPurchaseInvoice()
    End Sub

    Private Sub TPurch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPurch.Click
        ' Each purchase toolbar button maps to one routine. To give a menu item the same action,
        ' add it to that button's Handles clause or have it call the same routine.
        Call PurchasesInvoice()
    End Sub

    Private Sub TPurchOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPurchOrder.Click
        Call PurchaseOrder()

    End Sub

    Private Sub TSupplierD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSupplierD.Click
        Call Provider()

    End Sub

    Private Sub TRSalesIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRSalesIn.Click
        Call ReturnSalesinvoice()
    End Sub

    Private Sub TSalesIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSalesIn.Click
        ' The sales buttons follow the same one-button, one-routine rule as the purchase buttons
        ' above.
        Call SalesInvoice()
    End Sub

    Private Sub TQutotaion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TQutotaion.Click
        Call QutoationOrder()
    End Sub

    Private Sub TCusomerD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCusomerD.Click
        Call Customer()
    End Sub

    Private Sub TRecPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRecPro.Click
        Call Receiveproduction()
    End Sub

    Private Sub TProdction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TProdction.Click
        Call ProductionOrder()
    End Sub

    Private Sub TPlanPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPlanPro.Click
        Call PlanProduction()
    End Sub

    Private Sub TComProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TComProd.Click
        Call CompProduction()
    End Sub

    Private Sub TIncome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TIncome.Click
        ' Whether IncomingStock, OutComingStock and InventoryStock look for an already open screen
        ' is decided inside those routines, not in these handlers.
        Call IncomingStock()
    End Sub

    Private Sub TOutCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOutCom.Click
        Call OutComingStock()
    End Sub

    Private Sub TInventoryDiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TInventoryDiff.Click
        Call InventoryStock()
    End Sub

    Private Sub TItemsD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TItemsD.Click
        Call ItemsData()
    End Sub

    Private Sub TSalarySet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSalarySet.Click
        Call PostSalary()
    End Sub

    Private Sub TDeviceFP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TDeviceFP.Click
        Call TransferDivece()

    End Sub

    Private Sub TComissionOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TComissionOrder.Click
        Call ComissionEmployee()
    End Sub

    Private Sub TEmployeeD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEmployeeD.Click
        Call Employess()
    End Sub

    Private Sub TRecordSy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TRecordSy.Click
        ' The buttons from here to TUsers_Click go to RecordUser, SystemOptions, AramsData and
        ' UserLogin. SystemOptions is also reached from FrmDocSystem_Click further down.
        Call RecordUser()
    End Sub

    Private Sub TSettingSy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSettingSy.Click
        Call SystemOptions()
    End Sub

    Private Sub TArams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TArams.Click
        Call AramsData()
    End Sub

    Private Sub TUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TUsers.Click
        Call UserLogin()
    End Sub

    ''' <summary>
    ''' The body is empty, so a click on MuSystem runs no code of this class.
    ''' </summary>
    Private Sub MuSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MuSystem.Click

    End Sub

    Private Sub FrmElectronicscales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmElectronicscales.Click
        ' This handler and the customer-display one below open settings screens with no Try and no
        ' open-check. Repeated clicks stack further copies, and failures propagate out of the
        ' handler.
        Dim Fr As New SettingSystem.FrmElectronicScales
        Fr.MdiParent = Me
        Fr.Show()
    End Sub

    Private Sub FrmDisCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmDisCustomer.Click
        Dim Fr As New SettingSystem.FrmDisplayCustomer
        Fr.MdiParent = Me
        Fr.Show()
    End Sub

    Private Sub FrmDocSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmDocSystem.Click
        ' This calls the same routine as TSettingSy_Click, so the menu entry and the toolbar
        ' button lead to the same place.
        Call SystemOptions()
    End Sub

    Private Sub FrmBarcodeItems_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmBarcodeItems.Click
        ' Object and EventArgs here are the same types as System.Object and System.EventArgs in
        ' the other handlers, so the signature still matches the Click event.
        Dim Fr As New BasicData.FrmBarcodeSetting
        Fr.MdiParent = Me
        Fr.Show()
    End Sub

    Private Sub FrmPrintSett_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmPrintSett.Click
        Try
            Dim Fr As New SettingSystem.FrmPrintes
            ' Fr is constructed before the test so that its Name can be passed to NOtOpen. The
            ' constructor therefore runs on every click, whichever branch follows.
            If (NOtOpen(Fr.Name) = False) Then
                ' MdiParent is assigned only in this branch, so the instance built when the Else
                ' branch runs never joins this window.
                Fr.MdiParent = Me
                ' The main window is maximized before Show, so the child first appears inside the
                ' enlarged parent.
                Me.WindowState = FormWindowState.Maximized
                Fr.Show()
            Else
                ' The test above uses Fr.Name, but this call gets a hand-written literal. If the
                ' form's Name changes, this string does not change with it.
                ISMDIChiled("FrmPrintes")
            End If

            ' BringToFront runs after both branches and always on Fr. In the Else branch Fr was
            ' never shown, so this call acts on that unshown instance; what happens to the screen
            ' already open is left to ISMDIChiled.
            Fr.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmDisplayCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmDisplayCashier.Click
        ' Same plain pattern as FrmDisCustomer_Click: a new instance on each click, with no Try
        ' and no open-check.
        Dim Fr As New SettingSystem.FrmDisplayCashier
        Fr.MdiParent = Me
        Fr.Show()
    End Sub

    Private Sub FrmDiscountCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmDiscountCards.Click
        Dim Fr As New SettingSystem.FrmDiscountCards
        Fr.MdiParent = Me
        Fr.Show()
    End Sub

    Private Sub FrmItemJoins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmItemJoins.Click
        Try
            Dim Fr As New BasicData.FrmItemJoins
            ' Same check as in FrmPrintSett_Click. The literal passed to ISMDIChiled below has to
            ' be kept equal to this form's Name by hand.
            If (NOtOpen(Fr.Name) = False) Then
                Fr.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Fr.Show()
            Else
                ISMDIChiled("FrmItemJoins")
            End If

            Fr.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmItemAlternative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmItemAlternative.Click
        Try
            Dim Fr As New BasicData.FrmItemAlternative
            If (NOtOpen(Fr.Name) = False) Then
                Fr.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Fr.Show()
            Else
                ' The literal equals the class name FrmItemAlternative, so renaming the form means
                ' changing this string as well.
                ISMDIChiled("FrmItemAlternative")
            End If

            Fr.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmReportItemsJoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportItemsJoin.Click
        Try
            ' This report is in Inventory_Stocks, while the two screens above are in BasicData.
            ' All three use the same open-check pattern.
            Dim Fr As New Inventory_Stocks.FrmReportJoinItems
            If (NOtOpen(Fr.Name) = False) Then
                Fr.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Fr.Show()
            Else
                ISMDIChiled("FrmReportJoinItems")
            End If
            ' As in the handlers above, Fr is the instance made by this click, not one that may
            ' already be open.
            Fr.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSSalesTypeClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalesTypeClass.Click
        Try
            ' This screen class serves six sales menu items, and only TR differs between them: 0
            ' here, 1 groups, 2 companies, 3 items, 4 warehouse, 5 customers.
            Dim SalIn As New PointOfSales.FrmMovementsSalesInvoiceClasses
            SalIn.MdiParent = Me
            ' TR is set before Show because the form's Load event fires during its first Show. Set
            ' here, the value is already in place when Load runs.
            SalIn.TR = 0
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSSalesTypePeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalesTypePeriod.Click
        Try
            Dim Fr As New PointOfSales.FrmMovementsSalesInvoice
            ' Unlike the TR-based sales views, the period view is its own class guarded by
            ' NOtOpen. When that test takes the Else branch, the new instance is built but never
            ' shown.
            If (NOtOpen(Fr.Name) = False) Then
                Fr.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Fr.Show()
            Else
                ISMDIChiled("FrmMovementsSalesInvoice")
            End If
            Fr.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSSalesTypeGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalesTypeGroups.Click
        Try
            Dim SalIn As New PointOfSales.FrmMovementsSalesInvoiceClasses
            SalIn.MdiParent = Me
            ' Each click builds a separate instance with its own TR. Several sales class views,
            ' even two with the same TR, can be open together.
            SalIn.TR = 1
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSSalesTypeCompanis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalesTypeCompanis.Click
        Try
            Dim SalIn As New PointOfSales.FrmMovementsSalesInvoiceClasses
            SalIn.MdiParent = Me
            SalIn.TR = 2
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSSalesTypeItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalesTypeItems.Click
        Try
            Dim SalIn As New PointOfSales.FrmMovementsSalesInvoiceClasses
            SalIn.MdiParent = Me
            SalIn.TR = 3
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSSalesTypeWarehous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalesTypeWarehous.Click
        Try
            Dim SalIn As New PointOfSales.FrmMovementsSalesInvoiceClasses
            SalIn.MdiParent = Me
            SalIn.TR = 4
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSPurchaseTypePeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPurchaseTypePeriod.Click
        Try
            Dim Fr As New Purchases.FrmMovementsPurchaseInvoice
            ' Same guarded pattern as the sales period screen, here with the purchase movement
            ' class.
            If (NOtOpen(Fr.Name) = False) Then
                Fr.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Fr.Show()
            Else
                ISMDIChiled("FrmMovementsPurchaseInvoice")
            End If
            Fr.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSPurchaseClassPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPurchaseClassPeriod.Click
        Try
            ' As with sales, one purchase screen class serves six items by TR: 0 class, 1 group, 2
            ' companies, 3 items, 4 warehouse, 5 supplier.
            Dim SalIn As New Purchases.FrmMovementsPurchaseInvoiceClass
            SalIn.MdiParent = Me
            SalIn.TR = 0
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSPurchaseGroupPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPurchaseGroupPeriod.Click
        Try
            Dim SalIn As New Purchases.FrmMovementsPurchaseInvoiceClass
            SalIn.MdiParent = Me
            SalIn.TR = 1
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSPurchaseCompanisPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPurchaseCompanisPeriod.Click
        Try
            Dim SalIn As New Purchases.FrmMovementsPurchaseInvoiceClass
            SalIn.MdiParent = Me
            SalIn.TR = 2
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSPurchaseItemsPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPurchaseItemsPeriod.Click
        Try
            Dim SalIn As New Purchases.FrmMovementsPurchaseInvoiceClass
            SalIn.MdiParent = Me
            SalIn.TR = 3
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSPurchaseWarehousePeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPurchaseWarehousePeriod.Click
        Try
            Dim SalIn As New Purchases.FrmMovementsPurchaseInvoiceClass
            SalIn.MdiParent = Me
            SalIn.TR = 4
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSLoans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSLoans.Click
        Try
            ' The loan screens open without an open-check but inside a Try, so a constructor or
            ' Show failure becomes a message.
            Dim SalIn As New BasicData.FrmLoans
            SalIn.MdiParent = Me
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub TsReportOfLoans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsReportOfLoans.Click
        Try
            Dim SalIn As New BasicData.FrmReportLoans
            SalIn.MdiParent = Me
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub TSSalesTypeCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalesTypeCustomers.Click
        Try
            Dim SalIn As New PointOfSales.FrmMovementsSalesInvoiceClasses
            SalIn.MdiParent = Me
            ' This TR 5 handler sits after the loan handlers rather than beside the other sales
            ' views. Its place in the file has no effect on behaviour.
            SalIn.TR = 5
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TSPurchaseSupplierPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSPurchaseSupplierPeriod.Click
        Try
            Dim SalIn As New Purchases.FrmMovementsPurchaseInvoiceClass
            SalIn.MdiParent = Me
            ' Purchase counterpart of the customers view above: same class as the other purchase
            ' views, with TR 5.
            SalIn.TR = 5
            SalIn.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmPreparationOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmPreparationOrder.Click
        ' The preparation-order screens and the email settings screen below open without Try or
        ' open-check. A constructor or Show failure leaves the handler.
        Dim SO As New PointOfSales.FrmPreparationOrder
        SO.MdiParent = Me
        SO.Show()
    End Sub

    Private Sub FrmReportPreparationOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportPreparationOrder.Click
        Dim SO As New PointOfSales.FrmReportOfPrearationOrder
        SO.MdiParent = Me
        SO.Show()
    End Sub

    Private Sub FrmSettingEmailInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmSettingEmailInvoice.Click
        Dim SO As New SettingSystem.FrmSettingEmail
        SO.MdiParent = Me
        SO.Show()
    End Sub

    Private Sub Sup_Tm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sup_Tm.Click
        Try
            ' The path has no extension and is resolved against StartupPath. A failed start is
            ' shown by the Catch.
            Dim ProName As String = Application.StartupPath + "\TeamViewer-Support"
            System.Diagnostics.Process.Start(ProName)
        Catch ex As Exception
            ' As with the other launchers, only the message is shown.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Sup_Ad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sup_Ad.Click
        Try
            ' As above, a missing file or a failed start is shown by the Catch.
            Dim ProName As String = Application.StartupPath + "\AnyDesk-Support"
            System.Diagnostics.Process.Start(ProName)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmUserGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmUserGroups.Click

        ' FrmUsersGroups comes from FilesManager. It is still constructed on every click, because
        ' the NOtOpen test needs its Name.
        Dim Rf As New FilesManager.FrmUsersGroups
        ' This handler has no Try, so an exception from the constructor, NOtOpen or Show leaves
        ' the handler, unlike the other NOtOpen handlers here.
        If (NOtOpen(Rf.Name) = False) Then
            Rf.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            Rf.Show()
        Else
            ' The literal has to match Rf.Name, or the test and this call refer to different
            ' screens.
            ISMDIChiled("FrmUsersGroups")
        End If
        ' Rf.BringToFront runs in both branches. In the Else branch, Rf is the unshown instance
        ' made for the test.
        Rf.BringToFront()

    End Sub

End Class
End Namespace
