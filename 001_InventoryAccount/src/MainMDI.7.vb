' Menu click handlers that open accounting reports, production-costing screens and
' production-order screens as MDI children of this main window. Each handler builds a new form
' inside a Try. Some handlers pass the new instance's Name to NOtOpen first and show that instance
' only when the result is False. Otherwise they call ISMDIChiled with a hard-coded string. The
' rest show a fresh instance on every click. Some handlers maximize this window before showing the
' child. Three production screens take a stored width from Clsmain.GetSizeWForm. Four helper Subs
' (CompProduction, PlanProduction, ProductionOrder, Receiveproduction) keep their open logic apart
' from the click handlers and drop exceptions without any message.
Imports Classes.ClsMain
Imports Classes
Imports System.Data.OleDb
Imports CPBarChart
Imports SystemInfo
Imports Inventory_Stocks
Imports PointOfSales
Namespace Inventory_Account
Partial Public Class MainMDI
    '=========== Start For Account  ===========
    '=========== End   For Account  ===========

    ''' <summary>
    ''' Single-instance pattern shared by several screens. A new form is always constructed first.
    ''' Only when NOtOpen returns False does it become an MDI child and get shown. Any exception
    ''' from construction or display is shown in a message, and the screen does not appear.
    ''' </summary>
    Private Sub FrmLoessAccount_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles FrmLoessAccount.Click
        Try
            Dim FrmLose As New Accounting.FrmProfitAndLosses
            ' NOtOpen is given the Name of the instance just built, so the instance has to exist
            ' before the check can run. That is why a form is constructed even on clicks that end
            ' up not showing it.
            If NOtOpen(FrmLose.Name) = False Then
                FrmLose.MdiParent = Me
                ' The main window is set to Maximized only in the branch that shows the new child.
                ' When the Else branch runs, the window keeps its current state.
                Me.WindowState = FormWindowState.Maximized
                FrmLose.Show()
            Else
                ' This literal is written separately from the Name passed to NOtOpen. If the
                ' form's Name changes, both places have to be updated together.
                ISMDIChiled("FrmProfitAndLosses")
            End If
            ' BringToFront runs after the If in both branches, so it runs whichever path was
            ' taken.
            FrmLose.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same check-then-show flow as the profit-and-loss handler, with the trading-account
    ''' form and its own literal for ISMDIChiled.
    ''' </summary>
    Private Sub FrmTradingAccount_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmTradingAccount.Click
        Try
            Dim FrmTrad As New Accounting.FrmTradingAccount
            If NOtOpen(FrmTrad.Name) = False Then
                FrmTrad.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                FrmTrad.Show()
            Else
                ISMDIChiled("FrmTradingAccount")
            End If
            FrmTrad.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmLedgerDAccount_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmLedgerDAccount.Click
        ' There is no NOtOpen check here, so every click adds another ledger-details child. The
        ' main window state is left unchanged.
        Try
            Dim FrmLedgerAcc As New Accounting.FrmAccountLedgerDetails
            FrmLedgerAcc.MdiParent = Me
            FrmLedgerAcc.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the check-then-show flow. The literal "FrmAccountLedger" for ISMDIChiled belongs to the
    ''' general-ledger form, not the details form opened by the previous handler.
    ''' </summary>
    Private Sub FrmLedgerGAccount_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmLedgerGAccount.Click
        Try
            Dim FrmLedgerAcc As New Accounting.FrmAccountLedger
            If NOtOpen(FrmLedgerAcc.Name) = False Then
                FrmLedgerAcc.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                FrmLedgerAcc.Show()
            Else
                ISMDIChiled("FrmAccountLedger")
            End If
            FrmLedgerAcc.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportDebit_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportDebit.Click
        ' The customer-debit, provider-credit and combined debit-credit handlers below all open a
        ' new child on each click. They use no duplicate check and do not resize the main window.
        Try
            Dim FrmLedgerReport As New Accounting.FrmAccountCustomerDebit
            FrmLedgerReport.MdiParent = Me
            FrmLedgerReport.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportCredit_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportCredit.Click
        Try
            Dim FrmLedgerReport As New Accounting.FrmAccountProviderCredit
            FrmLedgerReport.MdiParent = Me
            FrmLedgerReport.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportDebitCredit_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles FrmReportDebitCredit.Click
        Try
            Dim FrmLedgerReport As New Accounting.FrmAccountDebitCredit
            FrmLedgerReport.MdiParent = Me
            FrmLedgerReport.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the check-then-show flow for the detailed day-movements report, keyed by the literal
    ''' "FrmReportOfBookDayMovementsGaid".
    ''' </summary>
    Private Sub FrmReportGaidDetials_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles FrmReportGaidDetials.Click
        Try

            Dim FrmStatBook As New Accounting.FrmReportOfBookDayMovementsGaid
            If NOtOpen(FrmStatBook.Name) = False Then
                FrmStatBook.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                FrmStatBook.Show()
            Else
                ISMDIChiled("FrmReportOfBookDayMovementsGaid")
            End If
            FrmStatBook.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub FrmStatAccTotal_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmStatAccTotal.Click
        ' The movements-balance screen opens as a new child on each click. The main window state
        ' is not changed.
        Try
            Dim FrmStatBook As New Accounting.FrmMovementsBalance
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportGaidTotal_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles FrmReportGaidTotal.Click
        ' Uses the check-then-show flow for the movements report, which is paired with the
        ' detailed report two handlers above under its own literal.
        Try

            Dim FrmStatBook As New Accounting.FrmReportOfMovementsGaid
            If NOtOpen(FrmStatBook.Name) = False Then
                FrmStatBook.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                FrmStatBook.Show()
            Else
                ISMDIChiled("FrmReportOfMovementsGaid")
            End If
            FrmStatBook.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub FrmReportCheck_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportCheck.Click
        ' Uses the check-then-show flow for the checks report. The blank line between construction
        ' and the check has no effect on behavior.
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfChecks

            If NOtOpen(FrmStatBook.Name) = False Then
                FrmStatBook.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                FrmStatBook.Show()
            Else
                ISMDIChiled("FrmReportOfChecks")
            End If
            FrmStatBook.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmMoveCostCenter_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmMoveCostCenter.Click
        ' There is no duplicate check here, but the main window is still maximized before the
        ' cost-center movements child is shown. A second click adds a second instance.
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfMovementCostCenter
            FrmStatBook.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmFundBalance_Click(ByVal sender As System.Object, _
  ByVal e As System.EventArgs) Handles FrmFundBalance.Click
        ' The fund-balance screen opens a fresh child each time, and the main window state is not
        ' touched.
        Try
            Dim FrmStatBook As New Accounting.FrmAccountFundBalance
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmEmployeeBalance_Click(ByVal sender As System.Object, _
  ByVal e As System.EventArgs) Handles FrmEmployeeBalance.Click
        ' Uses the check-then-show flow for the employee account report, keyed by
        ' "FrmReportAccountEmployment".
        Try
            Dim FrmStatBook As New Accounting.FrmReportAccountEmployment

            If NOtOpen(FrmStatBook.Name) = False Then
                FrmStatBook.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                FrmStatBook.Show()
            Else
                ISMDIChiled("FrmReportAccountEmployment")
            End If
            FrmStatBook.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmMoveFundCash_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmMoveFundCash.Click
        ' The cash-movement book screen opens a new instance on every click. Any exception from
        ' construction or Show goes to the message box.
        Try
            Dim FrmStatBook As New Accounting.FrmMovementBook

            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportFiexidData_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportFiexidData.Click
        ' The fixed-assets, depreciation and asset-removal report handlers below all share the
        ' plain pattern: construct, set MdiParent, Show.
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfFexidAssets
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportDeprtion_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles FrmReportDeprtion.Click
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfDeprationFexidAssets
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmRemoveFiexid_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmRemoveFiexid.Click
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfDeprationFexidAssetsRemove
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmCostCenterBalance_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles FrmCostCenterBalance.Click
        ' Like the cost-center movements handler, this maximizes the main window with no duplicate
        ' check.
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfBalanceCostCenter
            FrmStatBook.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportDisVochTotal_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportDisVochTotal.Click
        ' Uses the check-then-show flow for the discount-vouchers report. The payment and receipt
        ' voucher reports that follow show a new instance each time instead.
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfVouchersDiscount

            If NOtOpen(FrmStatBook.Name) = False Then
                FrmStatBook.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                FrmStatBook.Show()
            Else
                ISMDIChiled("FrmReportOfVouchersDiscount")
            End If
            FrmStatBook.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportPayVochTotal_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles FrmReportPayVochTotal.Click
        Try
            ' The payment-voucher summary and its composite (detail) variant are opened by
            ' separate handlers, and neither checks for an open copy.
            Dim FrmStatBook As New Accounting.FrmReportOfVouchersPayment
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportPayVochDetails_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportPayVochDetails.Click
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfVouchersPaymentComposite
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportRecVochTotal_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles FrmReportRecVochTotal.Click
        Try
            ' The receipt-voucher summary and composite variants mirror the payment-voucher pair
            ' above.
            Dim FrmStatBook As New Accounting.FrmReportOfVouchersReceipt
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportRecVochDetails_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportRecVochDetails.Click
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfVouchersReceiptComposite
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmStatAccDetails_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmStatAccDetails.Click
        ' The single-account, multi-account and by-years statement screens each get a new instance
        ' per click. The three handlers differ only in the form class they construct.
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfStatmentAccount
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmMultiAcc_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmMultiAcc.Click
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfStatmentAccountMult
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmYearAcc_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmYearAcc.Click
        Try
            Dim FrmStatBook As New Accounting.FrmReportOfStatmentAccountYears
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportChart_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportChart.Click
        ' This handler sits with the accounting reports but builds FrmReportReservations. That
        ' class is referenced without a namespace prefix, so it resolves through the file's
        ' Imports or the enclosing namespace.
        Try
            Dim Frm As New FrmReportReservations
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmComponentsItems_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmComponentsItems.Click
        ' The work is delegated to CompProduction, so other code can open the same screen without
        ' raising a click event.
        CompProduction()
    End Sub

    ''' <summary>
    ''' Declared without an access modifier, so the Sub is Public. The empty Catch means a failure
    ''' to build or show the item-production screen produces no message, unlike the click handlers
    ''' that report errors.
    ''' </summary>
    Sub CompProduction()
        Try
            ' Global.BasicData is rooted at the global namespace, so it cannot be confused with a
            ' BasicData nested under Inventory_Account.
            Dim FrmProd As New Global.BasicData.FrmItemProduction
            FrmProd.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmProd.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmTypeCostProduction_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles FrmTypeCostProduction.Click
        ' The cost-production and type-production setup screens both maximize the main window and
        ' open a new instance each click.
        Try
            Dim FrmStatBook As New Global.BasicData.FrmCostProduction
            FrmStatBook.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmTypeStatsProduction_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles FrmTypeStatsProduction.Click
        Try
            Dim FrmStatBook As New Global.BasicData.FrmTypeProduction
            FrmStatBook.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    '=========== Start For Production CP ===========
    Private Sub FrmCompliexOrder_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles FrmCompliexOrder.Click
        Try
            ' The complex-order form is referenced unqualified and opened without a size lookup or
            ' a duplicate check.
            Dim ComplexOrder As New FrmComplexOrder
            ComplexOrder.MdiParent = Me
            ComplexOrder.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReturnCompliexOrder_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles FrmReturnCompliexOrder.Click
        Try
            ' The return-of-complex-order screen uses the same plain open pattern as the
            ' complex-order screen.
            Dim ComplexOrder As New FrmReturnOrderComplex
            ComplexOrder.MdiParent = Me
            ComplexOrder.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmSortedOrder_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmSortedOrder.Click
        Try
            Dim FrmSort As New FrmOrderProductionSort
            ' The stored width for this screen is read under the key "SoEd". When the result
            ' equals "0", the designer width is kept. Otherwise the result is assigned to Width,
            ' an Integer. A value that cannot convert throws, the Catch shows it, and the form
            ' is never shown. The lookup runs twice, once for the test and once for the
            ' assignment. Clsmain has to be assigned before this runs. If it is Nothing, the call
            ' throws inside the Try and the screen stays closed.
            If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                FrmSort.Width = Clsmain.GetSizeWForm("SoEd")
            End If
            FrmSort.MdiParent = Me
            FrmSort.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmPlanProduction_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmPlanProduction.Click
        ' Delegates to PlanProduction, whose Catch is empty, so errors from this menu item are
        ' never displayed.
        PlanProduction()

    End Sub
    ''' <summary>
    ''' Public Sub with an empty Catch. The production-plan screen is shown without a stored-width
    ''' lookup and without maximizing the main window.
    ''' </summary>
    Sub PlanProduction()
        Try
            Dim FrmPlan As New FrmOrderProductionPlan
            FrmPlan.MdiParent = Me
            FrmPlan.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmProductionOrder_Click(ByVal sender As System.Object, _
  ByVal e As System.EventArgs) Handles FrmProductionOrder.Click
        ' Delegates to ProductionOrder, which applies a stored width and maximizes the main
        ' window.
        ProductionOrder()

    End Sub
    ''' <summary>
    ''' Any exception, including an unconvertible width or a Nothing Clsmain, is swallowed silently
    ''' by the empty Catch, so the screen just fails to appear.
    ''' </summary>
    Sub ProductionOrder()
        Try
            Dim FrmOrder As New FrmOrderProduction
            ' Follows the same stored-width rule as the sorted-order screen, read under the key
            ' "Pro". A result of "0" keeps the designer width.
            If Clsmain.GetSizeWForm("Pro") <> "0" Then
                FrmOrder.Width = Clsmain.GetSizeWForm("Pro")
            End If
            FrmOrder.MdiParent = Me
            ' The main window is maximized after MdiParent is set and before Show, so the child
            ' opens inside an already maximized parent.
            Me.WindowState = FormWindowState.Maximized
            FrmOrder.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmRecipetProdctionOrder_Click(ByVal sender As System.Object, _
   ByVal e As System.EventArgs) Handles FrmRecipetProdctionOrder.Click
        ' Delegates to Receiveproduction, the receipt counterpart of ProductionOrder.
        Receiveproduction()
    End Sub
    ''' <summary>
    ''' Works like ProductionOrder but with the key "RPro" and the receipt form. It also uses an
    ''' empty Catch, so errors are silent.
    ''' </summary>
    Sub Receiveproduction()
        Try
            Dim FrmRece As New FrmReceiptProduction
            ' If GetSizeWForm returns "0", the Width assignment is skipped. Any other value is
            ' assigned as the width, and a non-numeric value throws into the silent Catch.
            If Clsmain.GetSizeWForm("RPro") <> "0" Then
                FrmRece.Width = Clsmain.GetSizeWForm("RPro")
            End If
            FrmRece.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmRece.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FfrmExpenessDistribution_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmExpenessDistribution.Click
        ' The handler name starts with "Ff" while the menu item it handles is
        ' FrmExpenessDistribution. The Handles clause, not the method name, binds it to the menu
        ' item.
        Try
            Dim FrmCost As New FrmProductionExpenses
            FrmCost.MdiParent = Me
            FrmCost.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportCompanantItems_Click(ByVal sender As System.Object, _
 ByVal e As System.EventArgs) Handles FrmReportCompanantItems.Click
        Try
            ' Inventory_Stocks is also imported at the top of the file. The explicit prefix here
            ' pins which FrmReportProdction is meant.
            Dim FrmStatBook As New Inventory_Stocks.FrmReportProdction
            FrmStatBook.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportProductionOrder_Click(ByVal sender As System.Object, _
 ByVal e As System.EventArgs) Handles FrmReportProductionOrder.Click
        ' The order-production, receipt-production and production-details report handlers maximize
        ' the main window. The plan, expenses, complex-item and loss reports do not.
        Try
            Dim FrmStatBook As New FrmReportOfOrderProduction
            FrmStatBook.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportReceiptProductionOrder_Click(ByVal sender As System.Object, _
 ByVal e As System.EventArgs) Handles FrmReportReceiptProductionOrder.Click
        Try
            Dim FrmStatBook As New FrmReportOfReciveProduction
            FrmStatBook.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportPlanProduction_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportPlanProduction.Click
        ' The production-plan report opens a new child on every click, with errors reported in a
        ' message box.
        Try
            Dim FrmStatBook As New FrmReportOfProductionPlan
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportExpenssDis_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportExpenssDis.Click
        Try
            Dim FrmStatBook As New FrmReportOfProductionExpenses
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportComplexItems_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportComplexItems.Click
        Try
            Dim FrmStatBook As New FrmReportComplexItem
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportStatProduction_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportStatProduction.Click
        ' The production-details report maximizes the main window before showing, as the order and
        ' receipt reports above do.
        Try
            Dim FrmStatBook As New FrmReportOfProductionDetails
            FrmStatBook.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportLossProduction_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles FrmReportLossProduction.Click
        ' The loss report built on received production is the last production entry. It uses the
        ' plain open pattern with a message box on failure.
        Try
            Dim FrmStatBook As New FrmReportOfReciveProductionLoss
            FrmStatBook.MdiParent = Me
            FrmStatBook.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    '=========== End For Production CP ===========

End Class
End Namespace
