Imports Classes
Imports BasicData
Imports Purchases
Imports Accounting
Imports PointOfSales
Imports Inventory_Stocks
Imports SettingSystem

Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits System.Windows.Forms.Form

#Region "Points Production Sales"

    ''' <summary>
    ''' Opens FrmReportProdctionTheory as a child of the main window. The menu item and the form
    ''' class have different names, so find the form by the class named here, not by the handler
    ''' name.
    ''' </summary>
    Private Sub FrmReportQtyProduction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportQtyProduction.Click

        ' Every exception from constructing or showing the child is shown to the user in a
        ' message box, as in every handler below that uses Try.
        Try
            ' There is no open-check, so each click adds another instance of this report. The same
            ' applies to every handler below that calls Show directly.
            Dim MyChildForm As New Inventory_Stocks.FrmReportProdctionTheory
            ' MdiParent is set before Show, so the report first appears inside the main window's
            ' client area instead of as a separate top-level window.
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The total entry opens FrmReportOfVouchersPromissory, and FrmReportPormVochDetials_Click
    ''' opens FrmReportOfVouchersPromissoryInstall. The two handlers share no state.
    ''' </summary>
    Private Sub FrmReportPormVochTotal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportPormVochTotal.Click

        Try
            Dim MyChildForm As New FrmReportOfVouchersPromissory
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub FrmReportPormVochDetials_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportPormVochDetials.Click

        Try
            Dim MyChildForm As New FrmReportOfVouchersPromissoryInstall
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The menu item FrmCashierSalesAnlysis opens FrmReportOfSalesInvoicesTotalPaymentBranches,
    ''' with no open-check before it.
    ''' </summary>
    Private Sub FrmCashierSalesAnlysis_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCashierSalesAnlysis.Click

        Try
            Dim MyChildForm As New FrmReportOfSalesInvoicesTotalPaymentBranches
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Most handlers below repeat this guarded pattern. It builds an instance, passes its Name to
    ''' NOtOpen, and then either shows the new instance or hands the literal form name to
    ''' ISMDIChiled.
    ''' </summary>
    Private Sub FrmRqustedQtyPoint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmRqustedQtyPoint.Click

        Try
            Dim MyChildForm As New FrmItemRequierdQuantity
            ' The check uses the Name of a freshly built instance, while the Else branch passes a
            ' literal. That literal must stay equal to this form's Name, or the two branches refer
            ' to different windows. The instance is constructed even when it ends up not shown.
            If NOtOpen(MyChildForm.Name) = False Then
                ' Only this branch attaches the instance to the main window. On the Else path the
                ' new object never gets an MDI parent.
                MyChildForm.MdiParent = Me
                ' This maximizes the main window, not the child. It happens each time a new child
                ' is shown through this branch.
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmItemRequierdQuantity")
            End If
            ' This runs on both branches and acts on the new instance, not on whatever ISMDIChiled
            ' received by name. On the Else path that instance was never shown.
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The guarded pattern of FrmRqustedQtyPoint_Click, applied to FrmItemRequierdQuantitySales.
    ''' The literal in the Else branch must match that class's Name.
    ''' </summary>
    Private Sub FrmRqustedQtySales_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmRqustedQtySales.Click

        Try
            Dim MyChildForm As New FrmItemRequierdQuantitySales
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmItemRequierdQuantitySales")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region


#Region "Basic_Data"

    ''' <summary>
    ''' The handler's own name differs from the menu item it serves. The binding comes only from the
    ''' Handles FrmClasses.Click clause, so renaming the item means updating that clause. It opens
    ''' FrmGroupsSub.
    ''' </summary>
    Private Sub Classes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmClasses.Click

        Try
            Dim MyChildForm As New FrmGroupsSub
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmGroupsSub")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The click only delegates, so the menu and outside callers share one path to
    ''' FrmSearchDocumnets.
    ''' </summary>
    Private Sub FrmSearchDoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmSearchDoc.Click
        SearchDoc()
    End Sub
    ''' <summary>
    ''' Public so that callers holding the main window can open document search without a menu
    ''' click.
    ''' </summary>
    Public Sub SearchDoc()
        ' Unlike the menu handlers, this Catch is empty. A failure to build or show the search
        ' window is discarded, and the user sees no message.
        Try
            Dim MyChildForm As New FrmSearchDocumnets
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
        End Try
    End Sub
#End Region


#Region "Purchases"

    ''' <summary>
    ''' Guarded by NOtOpen as in FrmRqustedQtyPoint_Click. The literal passed to ISMDIChiled equals
    ''' the class name FrmReportOfPurchasesInvoicesPayment.
    ''' </summary>
    Private Sub FrmReportPurchaseInvoicePaynent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportPurchaseInvoicePaynent.Click

        Try
            Dim MyChildForm As New FrmReportOfPurchasesInvoicesPayment
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmReportOfPurchasesInvoicesPayment")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region


#Region "Sales"

    ''' <summary>
    ''' The menu item FrmProfitItemAnlysis opens FrmProfitItemsSumBranches. The monthly profit entry
    ''' further down opens a different class, FrmMovementsSalesInvoiceProfit.
    ''' </summary>
    Private Sub FrmProfitItemAnlysis_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmProfitItemAnlysis.Click
        Try
            Dim MyChildForm As New FrmProfitItemsSumBranches
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                ' The main window is maximized before the child is shown, so the child appears
                ' after the parent has already resized.
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmProfitItemsSumBranches")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

#Region "Forms"
    ''' <summary>
    ''' The four handlers in this region use the same guarded pattern. Each pairs one menu item with
    ''' one class: FrmExitForms, FrmLeaveForms, FrmLoansForms and FrmFormsLetters.
    ''' </summary>
    Private Sub FrmFormExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmFormExit.Click
        Try
            Dim MyChildForm As New FrmExitForms
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmExitForms")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmLeaveOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmLeaveOrder.Click
        Try
            Dim MyChildForm As New FrmLeaveForms
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmLeaveForms")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens FrmLoansForms. If the class is renamed, the New expression and the literal in the Else
    ''' branch must change together.
    ''' </summary>
    Private Sub FrmLoansOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmLoansOrder.Click
        Try
            Dim MyChildForm As New FrmLoansForms
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmLoansForms")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmFormsLetter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmFormsLetter.Click
        Try
            Dim MyChildForm As New FrmFormsLetters
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmFormsLetters")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Accounting"

    ''' <summary>
    ''' Of the handlers here, only this one sizes its child from a stored setting before showing it.
    ''' </summary>
    Private Sub FrmDopistBank_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmDopistBank.Click

        Try
            Dim MyChildForm As New FrmBankDeposits
            ' GetSizeWForm returns text, and "0" keeps the designer width. A value CInt cannot
            ' convert throws, and the deposit window stays unopened; the Catch shows the error.
            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                MyChildForm.Width = CInt(Clsmain.GetSizeWForm("Vou"))
            End If
            ' Width is set before MdiParent and Show, so the deposit window opens already at the
            ' stored width.
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmReportOfDopsitBankComposite with no open-check, so repeated clicks stack several
    ''' deposit reports.
    ''' </summary>
    Private Sub FrmReportBankDispot_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportBankDispot.Click
        Try
            Dim MyChildForm As New FrmReportOfDopsitBankComposite
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' FrmAccountFlowChartBalance is opened the same unguarded way, and each click gives a new,
    ''' independent instance.
    ''' </summary>
    Private Sub FrmChartBalance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmChartBalance.Click
        Try
            Dim MyChildForm As New FrmAccountFlowChartBalance
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The two budget entries open different classes, FrmBedgetGeneralAccountNew here and
    ''' FrmBedgetGeneralAccount in TheGeneralBudgetV_Click. Each is checked under its own Name.
    ''' </summary>
    Private Sub FrmGenralBedget_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmGenralBedget.Click
        Try
            Dim MyChildForm As New FrmBedgetGeneralAccountNew
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmBedgetGeneralAccountNew")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Guarded pattern for FrmIncomingAccounting. The literal name in the Else branch must track
    ''' that class.
    ''' </summary>
    Private Sub FrmListIncomingAccount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmListIncomingAccount.Click
        Try
            Dim MyChildForm As New FrmIncomingAccounting
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmIncomingAccounting")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TheGeneralBudgetV_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TheGeneralBudgetV.Click
        Try
            Dim MyChildForm As New FrmBedgetGeneralAccount
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmBedgetGeneralAccount")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "FrmStatementFlowCash"

    ''' <summary>
    ''' The menu item FrmStatemenFlowCash and the class it opens, FrmStatementFlowCash, are spelled
    ''' differently. The literal in the Else branch uses the class spelling.
    ''' </summary>
    Private Sub FrmStatemenFlowCash_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmStatemenFlowCash.Click
        Try
            Dim MyChildForm As New FrmStatementFlowCash
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmStatementFlowCash")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Help"

    ''' <summary>
    ''' Help is an external file opened through the shell, not a form. It does not become an MDI
    ''' child, and the main window's state is left as it is.
    ''' </summary>
    Private Sub FrmHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmHelp.Click
        Try
            ' The path is built from the executable's folder, not the current directory. If
            ' Help.chm is absent, Process.Start throws and the Catch shows the message.
            System.Diagnostics.Process.Start(Application.StartupPath & "\Help.chm")
        Catch ex As Exception
            ' The text shown is the exception's own message, so a missing or unopenable help file
            ' is reported in the system's wording.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Item Batch No"
    ''' <summary>
    ''' The menu item FrmItemBatchNo opens FrmShowItemModeNo under the guarded pattern.
    ''' </summary>
    Private Sub FrmItemBatchNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmItemBatchNo.Click

        Try
            Dim MyChildForm As New FrmShowItemModeNo
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmShowItemModeNo")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "Edit Payment Invoice"
    ''' <summary>
    ''' Opens FrmEditPaymentSalesInovice with no guard, so several payment-edit windows can be open
    ''' at once.
    ''' </summary>
    Private Sub FrmEditPaymentInvoice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmEditPaymentInvoice.Click
        Try
            Dim MyChildForm As New FrmEditPaymentSalesInovice
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "About System"
    ''' <summary>
    ''' The about box is shown as a non-modal MDI child, not a dialog. With no open-check, each
    ''' click adds another copy.
    ''' </summary>
    Private Sub FrmAboutSystem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmAboutSystem.Click
        Try
            Dim MyChildForm As New FrmAboutBox
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region


#Region "Synchroniz"
    ''' <summary>
    ''' The button always passes "1" as the type code. Any other value has to come from a direct
    ''' call to SynchronizAuto.
    ''' </summary>
    Private Sub BtnSyn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSyn.Click
        SynchronizAuto("1")
    End Sub
    ''' <summary>
    ''' Public so that code other than the button can start synchronization with its own type code;
    ''' the button passes "1". When ConnectToInternet is False nothing is opened or reported. There
    ''' is no Try here, so failures, including an unassigned Clsmain, propagate to the caller.
    ''' </summary>
    Public Sub SynchronizAuto(ByVal T As String)
        ' The flag is read from Clsmain on every call, so its current value decides each time
        ' whether synchronization opens.
        If Clsmain.ConnectToInternet = True Then
            ' The class is qualified with Data_Synchronization because that namespace is not among
            ' the file's Imports.
            Dim MyChildForm As New Data_Synchronization.Synchroniz
            ' Checked with NOtOpen1 rather than NOtOpen, and there is no Else branch. When the
            ' check fails, the existing window is not brought forward and the new instance is
            ' discarded unshown.
            If NOtOpen1(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                ' Set before Show, so the value is already in place when the form's Load event
                ' runs during Show.
                MyChildForm.TypeSyn = T
                MyChildForm.Show()
                ' Minimized only after Show, so the form is first created as an MDI child and then
                ' shrunk out of the way.
                MyChildForm.WindowState = FormWindowState.Minimized
            End If
        End If
    End Sub
#End Region

#Region "Information System"
    ''' <summary>
    ''' One handler serves two sources, the BtnInformation button and the FrmInfoSystem menu item,
    ''' so both open FrmInformationSystem the same way.
    ''' </summary>
    Private Sub BtnInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInformation.Click, FrmInfoSystem.Click
        Try
            Dim MyChildForm As New FrmInformationSystem
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region



#Region "Employess"
    ''' <summary>
    ''' Opens FrmReportEmpleese with no guard. The class spelling differs from the menu item
    ''' FrmReportEmployess.
    ''' </summary>
    Private Sub FrmReportEmployess_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportEmployess.Click

        Try
            Dim MyChildForm As New FrmReportEmpleese
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "Attandance"
    ''' <summary>
    ''' The total attendance entry opens FrmReportSumAttendance. The detail and wizard entries below
    ''' open two separate classes, FrmReportAttendanceAutomated and FrmAttendanceAutomated.
    ''' </summary>
    Private Sub FrmAttandanceTotal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmAttandanceTotal.Click

        Try
            Dim MyChildForm As New FrmReportSumAttendance
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub FrmAttandanceDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmAttandanceDetails.Click

        Try
            Dim MyChildForm As New FrmReportAttendanceAutomated
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub FrmAttandanceWezird_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmAttandanceWezird.Click

        Try
            Dim MyChildForm As New FrmAttendanceAutomated
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "Payroll Statments"
    ''' <summary>
    ''' Payroll reports come as a total form, FrmPayrollStatmentsTotal, and a detail form,
    ''' FrmPayrollStatments, opened by the next handler. Neither checks for an open copy.
    ''' </summary>
    Private Sub FrmSalaryTotal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmSalaryTotal.Click

        Try
            Dim MyChildForm As New FrmPayrollStatmentsTotal
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub FrmSalaryDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmSalaryDetails.Click

        Try
            Dim MyChildForm As New FrmPayrollStatments
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Delegates to PostSalary, so the menu and outside callers open the same window.
    ''' </summary>
    Private Sub FrmPostSalary_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmPostSalary.Click
        PostSalary()
    End Sub
    ''' <summary>
    ''' Public, like SearchDoc, so monthly payroll posting can be opened from outside the menu.
    ''' </summary>
    Public Sub PostSalary()
        ' The Catch is empty, as in SearchDoc, so an error building or showing
        ' FrmPayrollSettingMontly produces no message.
        Try
            Dim MyChildForm As New FrmPayrollSettingMontly
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "MovementEmployess"
    ''' <summary>
    ''' The menu item FrmMovementEmployess opens FrmStatusLeaveMonths, not a class carrying the menu
    ''' item's name.
    ''' </summary>
    Private Sub FrmMovementEmployess_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmMovementEmployess.Click

        Try
            Dim MyChildForm As New FrmStatusLeaveMonths
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "Deparments"
    ''' <summary>
    ''' This handler and those for jobs, qualifications, status and the employee plan all use the
    ''' unguarded pattern: new instance, MDI parent, Show. Each click opens another copy.
    ''' </summary>
    Private Sub FrmDeparments_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmDeparments.Click

        Try
            Dim MyChildForm As New FrmDepartment
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "Jobs Employee"
    Private Sub FrmJobsEmployee_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmJobsEmployee.Click

        Try
            Dim MyChildForm As New FrmJobsNoEmp
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "Qulfcation Employee"
    ''' <summary>
    ''' The menu item FrmQulfcationEmployee opens the class FrmQualification.
    ''' </summary>
    Private Sub FrmQulfcationEmployee_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmQulfcationEmployee.Click

        Try
            Dim MyChildForm As New FrmQualification
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "Stats Employee"
    ''' <summary>
    ''' FrmStatsEmployee opens FrmEmpStatus, and FrmPlanEmployees below opens FrmEmployessMap.
    ''' </summary>
    Private Sub FrmStatsEmployee_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmStatsEmployee.Click
        Try
            Dim MyChildForm As New FrmEmpStatus
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Plan Employee"
    Private Sub FrmPlanEmployees_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmPlanEmployees.Click
        Try
            Dim MyChildForm As New FrmEmployessMap
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Commission Employee"
    ''' <summary>
    ''' Delegates, so callers outside the menu also reach FrmBounsOrder through ComissionEmployee.
    ''' </summary>
    Private Sub FrmComiiEmpolyee_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmComiiEmpolyee.Click
        ComissionEmployee()
    End Sub
    ''' <summary>
    ''' Public, like SearchDoc, so the commission order window can be opened from outside the menu.
    ''' </summary>
    Public Sub ComissionEmployee()
        ' The Catch is empty, as in SearchDoc and PostSalary, so a failure here shows the user no
        ' message.
        Try
            Dim MyChildForm As New FrmBounsOrder
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Discount Employee"
    ''' <summary>
    ''' Opens FrmDiscounOrder. Unlike the commission window it has no public entry point, and it
    ''' shows errors in a message box.
    ''' </summary>
    Private Sub FrmDiscountEmployee_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmDiscountEmployee.Click
        Try
            Dim MyChildForm As New FrmDiscounOrder
            MyChildForm.MdiParent = Me
            MyChildForm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Profit Items Montly in Branches"
    ''' <summary>
    ''' Guarded pattern for FrmMovementsSalesInvoiceProfit, a class distinct from
    ''' FrmProfitItemsSumBranches opened under Sales.
    ''' </summary>
    Private Sub FrmProfitItemsMontly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmProfitItemsMontly.Click
        Try
            Dim MyChildForm As New FrmMovementsSalesInvoiceProfit
            If NOtOpen(MyChildForm.Name) = False Then
                MyChildForm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                MyChildForm.Show()
            Else
                ISMDIChiled("FrmMovementsSalesInvoiceProfit")
            End If
            MyChildForm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Print Chart Account"
    Private Sub FrmMantanChartF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmMantanChartF.Click
        Try
            Dim FormChild As New FrmReportMentenChartAccount
            ' ShowDialog opens this as a modal window outside the MDI area and blocks the main
            ' window until it closes. The two menu entries differ only in the TyM value, "0" here
            ' and "1" in FrmMantanChartS_Click.
            FormChild.TyM = "0"
            ' TyM is assigned first, so the value is already set when the dialog's Load event runs
            ' inside ShowDialog.
            FormChild.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' This handler matches FrmMantanChartF_Click except for the TyM text. A change to the opening
    ''' sequence must be made in both handlers to keep them alike.
    ''' </summary>
    Private Sub FrmMantanChartS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmMantanChartS.Click
        Try
            Dim FormChild As New FrmReportMentenChartAccount
            FormChild.TyM = "1"
            FormChild.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub FrmImportItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmImportItems.Click
        ' Global is needed because BasicData here means the field, and FrmImportItems is also the
        ' menu item's name. This handler has no Try, so any exception from constructing or showing
        ' the window leaves the Click handler instead of being shown in a message.
        Dim MyChildForm As New Global.BasicData.FrmImportItems
        ' Attached and shown like the other unguarded children, so each click opens a new
        ' instance.
        MyChildForm.MdiParent = Me
        MyChildForm.Show()
    End Sub
End Class
End Namespace
