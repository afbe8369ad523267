' Menu click handlers of the main MDI window that build report and accounting forms and show them
' as its children. Each handler creates a new form instance. Some handlers ask NOtOpen about that
' instance's Name: they either attach and show it, or pass a hard-coded class name to ISMDIChiled.
' The others attach and show a fresh instance on every click. The main window is the shared state:
' it becomes MdiParent of every child, and several handlers also switch it to Maximized. In every
' Try, MdiParent is assigned before Show so the form opens inside the main window, and any width
' from Clsmain.GetSizeWForm is applied before that.
Imports System.Windows.Forms
Imports Classes.ClsClasses
Imports System.Data.SqlClient
Imports PointOfSales
Imports Inventory_Stocks
Imports Purchases
Imports Accounting
Imports SystemInfo.ClsInfo
Imports DPUruNet
Imports BasicData
Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits System.Windows.Forms.Form


#Region "Reports"
    ''' <summary>
    ''' Opens the salesman movement report with the open check used across this file. A new
    ''' FrmReportOfSalesmanDetails is always constructed and NOtOpen is asked about its Name. Only a
    ''' False answer leads to attaching and showing that instance; on True, ISMDIChiled is called
    ''' with the class name as a string literal instead.
    ''' </summary>
    Private Sub FrmMovementSalesman_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmMovementSalesman.Click
        ' Any exception while building or showing the form is shown in a message.
        Try
            Dim f As New FrmReportOfSalesmanDetails

            ' The test uses f.Name from the constructed instance, while the Else branch uses a
            ' literal. If the form class or its Name changes, both must be kept in step for the
            ' two paths to refer to the same form.
            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                ' The main window is maximized only on the path that shows a new child, not on the
                ' ISMDIChiled path.
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReportOfSalesmanDetails")
            End If
            ' This sits outside the If, so it runs on f whichever branch was taken.
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same open-check sequence for the sales invoice report; the literal passed to ISMDIChiled
    ''' must match FrmReportOfSalesInvoices.
    ''' </summary>
    Private Sub FrmReportSalesInvoice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportSalesInvoice.Click
        Try
            Dim f As New FrmReportOfSalesInvoices

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReportOfSalesInvoices")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Open-check sequence for the returned sales invoice report.
    ''' </summary>
    Private Sub FrmReportReturnSalesInvoice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportReturnSalesInvoice.Click
        Try
            Dim f As New FrmReportOfReturnSalesInvoices

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReportOfReturnSalesInvoices")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Open-check sequence for the quotation report.
    ''' </summary>
    Private Sub FrmReportQuotation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportQuotation.Click
        Try
            Dim f As New FrmReportOfQuotation

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReportOfQuotation")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The form class is FrmReportOfSpecailOffer, and that exact spelling is the literal for
    ''' ISMDIChiled. The menu item has a different spelling, and the Handles clause ties the two
    ''' together.
    ''' </summary>
    Private Sub FrmReportSptiaclOffer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportSptiaclOffer.Click
        Try
            Dim f As New FrmReportOfSpecailOffer

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReportOfSpecailOffer")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The FrmReportJobOrder menu item opens FrmReportOfBookingCustomer, so trace this menu entry
    ''' by the form class rather than by the handler name.
    ''' </summary>
    Private Sub FrmReportJobOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportJobOrder.Click
        Try
            Dim f As New FrmReportOfBookingCustomer

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReportOfBookingCustomer")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Counterpart of the booking report for returns, with the same open check and literal.
    ''' </summary>
    Private Sub FrmReportReturnJobOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportReturnJobOrder.Click
        Try
            Dim f As New FrmReportOfBookingReturnCustomer

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReportOfBookingReturnCustomer")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' There is no open check here. Every click constructs and shows another
    ''' FrmReportOfDeliverySalesInvoices, so several copies can be open together, and the main
    ''' window's WindowState is left unchanged.
    ''' </summary>
    Private Sub FrmReportSalesInvoiceReceipt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportSalesInvoiceReceipt.Click
        Try
            Dim f As New FrmReportOfDeliverySalesInvoices
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new booking quantity report on each click, with no open check.
    ''' </summary>
    Private Sub FrmReportJobOrderQty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportJobOrderQty.Click
        Try
            Dim f As New FrmReportOfBookingQuntitys
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The FrmBalanceCustomerCash menu item opens FrmReportOfCustomerPoint, a new instance per
    ''' click.
    ''' </summary>
    Private Sub FrmBalanceCustomerCash_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmBalanceCustomerCash.Click
        Try
            Dim f As New FrmReportOfCustomerPoint
            f.MdiParent = Me

            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Open-check sequence for the sales invoice payment report.
    ''' </summary>
    Private Sub FrmReportSalesInvoicePaynent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportSalesInvoicePaynent.Click
        Try
            Dim f As New FrmReportOfSalesInvoicesPayment

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReportOfSalesInvoicesPayment")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Customer due-date report; each click adds another instance.
    ''' </summary>
    Private Sub FrmReportSalesInvoiceDue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportSalesInvoiceDue.Click
        Try
            Dim f As New FrmReportOfDueDateCustomer
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Provider-side twin of the customer due-date report, opened the same way.
    ''' </summary>
    Private Sub FrmReportPurchaseDue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReportPurchaseDue.Click
        Try
            Dim f As New FrmReportOfDueDateProvider
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The FrmNetworkBank menu item opens FrmReportCreditCard as a new child each time.
    ''' </summary>
    Private Sub FrmNetworkBank_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmNetworkBank.Click
        Try
            Dim f As New FrmReportCreditCard
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Totals view of cashier sales payments; FrmCashierSalesDetails below opens the detailed view.
    ''' </summary>
    Private Sub FrmCashierSalesTotal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCashierSalesTotal.Click
        Try
            Dim f As New FrmReportOfSalesInvoicesTotalPayment
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmCashierSalesDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCashierSalesDetails.Click
        Try
            Dim f As New FrmReportOfSalesInvoicesDetailsPayment
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmExSalesTotal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmExSalesTotal.Click
        Try
            Dim f As New FrmReportOfPurchase_SalesInvoices
            ' adjuR is set to the string "1" before MdiParent and Show. Anything the form reads
            ' while loading on its first Show therefore already sees it.
            f.adjuR = "1"
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmExSalesDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmExSalesDetails.Click
        Try
            Dim f As New FrmReportOfPurchase_SalesInvoices_Details
            ' The details form gets the same adjuR value as the totals form above, so the two menu
            ' items open matching views.
            f.adjuR = "1"
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Summed item-profit report; FrmProfitItemDetails below opens the per-item version.
    ''' </summary>
    Private Sub FrmProfitItemTotal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmProfitItemTotal.Click
        Try
            Dim f As New FrmProfitItemsSum
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmProfitItemDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmProfitItemDetails.Click
        Try
            Dim f As New FrmProfitItems
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Accounting"
    ''' <summary>
    ''' This delegates to CardAccounts so the same opening can be run without a click event.
    ''' </summary>
    Private Sub FrmCardAccount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCardAccount.Click
        CardAccounts()
    End Sub
    ''' <summary>
    ''' Declared with no access modifier, so it is Public and callable on the MainMDI instance from
    ''' other code. Its Catch is empty: any exception from constructing or showing FrmChartAccount
    ''' ends the call without a message, unlike handlers that show ex.Message.
    ''' </summary>
    Sub CardAccounts()
        Try
            Dim f As New FrmChartAccount

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmChartAccount")
            End If
            f.BringToFront()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FrmGroupsAssets_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmGroupsAssets.Click
        Try
            Dim f As New FrmGroupsAsset
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmCardsAssets_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmCardsAssets.Click
        Try
            Dim f As New FrmFxiedAsset
            ' GetSizeWForm is called twice with key "Ass", once for the test and once for the
            ' value. When it gives "0", the designer width of FrmFxiedAsset stays; otherwise the
            ' value becomes Width, e.g. 900 gives a 900-pixel-wide form. A value that cannot be
            ' taken as an Integer throws, and the Catch shows the message and skips Show.
            If Clsmain.GetSizeWForm("Ass") <> "0" Then
                f.Width = Clsmain.GetSizeWForm("Ass")
            End If
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This delegates to JournalEntry, which can also be called directly.
    ''' </summary>
    Private Sub FrmGaidEntry_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmGaidEntry.Click
        JournalEntry()
    End Sub
    ''' <summary>
    ''' Public, with an open check like the report handlers, but its empty Catch discards any
    ''' exception silently.
    ''' </summary>
    Sub JournalEntry()
        Try
            Dim f As New FrmMovementsEntry

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmMovementsEntry")
            End If
            f.BringToFront()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub FrmReceiptVouchersN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReceiptVouchersN.Click
        ReceiptVouchars()
    End Sub
    ''' <summary>
    ''' Opens a new receipt voucher on each call with no open check. A failure, including a width
    ''' value that cannot convert, leaves no form shown and no message.
    ''' </summary>
    Sub ReceiptVouchars()
        Try
            Dim f As New FrmReceiptVouchers
            ' Every voucher form in this region reads the "Vou" key. One stored width therefore
            ' applies to receipt, payment, discount and promissory vouchers, simple and composite
            ' alike.
            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                f.Width = Clsmain.GetSizeWForm("Vou")
            End If
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Composite receipt voucher: same "Vou" width rule as ReceiptVouchars, but errors are shown to
    ''' the user.
    ''' </summary>
    Private Sub FrmReceiptVouchersC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReceiptVouchersC.Click
        Try
            Dim f As New FrmReceiptVouchersComposite
            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                f.Width = Clsmain.GetSizeWForm("Vou")
            End If
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This delegates to PaymentVouchers so the opening is reusable outside the menu.
    ''' </summary>
    Private Sub FrmPaymentVouchersN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmPaymentVouchersN.Click
        PaymentVouchers()
    End Sub
    ''' <summary>
    ''' Public and silent on failure, like ReceiptVouchars; a new payment voucher per call.
    ''' </summary>
    Sub PaymentVouchers()
        Try
            Dim f As New FrmPaymentVouchers
            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                f.Width = Clsmain.GetSizeWForm("Vou")
            End If
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Composite payment voucher with the shared "Vou" width; errors are shown.
    ''' </summary>
    Private Sub FrmPaymentVouchersC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmPaymentVouchersC.Click
        Try
            Dim f As New FrmPaymentVouchersComposite
            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                f.Width = Clsmain.GetSizeWForm("Vou")
            End If
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub FrmDiscountVouchares_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmDiscountVouchares.Click
        DiscountOrder()
    End Sub
    ''' <summary>
    ''' This is the only voucher opener here that maximizes the main window. It still has no open
    ''' check, so each call adds another FrmDiscountVouchers child.
    ''' </summary>
    Sub DiscountOrder()
        Try
            Dim f As New FrmDiscountVouchers
            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                f.Width = Clsmain.GetSizeWForm("Vou")
            End If
            f.MdiParent = Me
            ' Maximizing happens after the width is set, and the child keeps that width inside the
            ' maximized main window.
            Me.WindowState = FormWindowState.Maximized
            f.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Promissory voucher with the shared "Vou" width; each click opens a new instance.
    ''' </summary>
    Private Sub FrmPromissoryVouchers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmPromissoryVouchers.Click
        Try
            Dim f As New FrmPromissoryVouchers
            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                f.Width = Clsmain.GetSizeWForm("Vou")
            End If
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This opens FrmMainChartAccount, a different class from the FrmChartAccount opened by
    ''' CardAccounts, and each has its own open check.
    ''' </summary>
    Private Sub FrmChartOfAccount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmChartOfAccount.Click
        Try
            Dim f As New FrmMainChartAccount

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmMainChartAccount")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmOpenBalance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmOpenBalance.Click
        Try
            ' Opening balance uses the open check, so a second click goes to ISMDIChiled rather
            ' than showing the new instance.
            Dim f As New FrmOpeningBalance
            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else
                ISMDIChiled("FrmOpeningBalance")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new FrmVirualBalance per click, without checking for an open one.
    ''' </summary>
    Private Sub FrmVirualBalance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmVirualBalance.Click
        Try
            Dim f As New FrmVirualBalance
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Debit limit form, opened fresh on every click.
    ''' </summary>
    Private Sub FrmLimitDebit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmLimitDebit.Click
        Try
            Dim f As New FrmDebitLimit
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tax movement report; FrmFormVAT below opens the tax book form instead.
    ''' </summary>
    Private Sub FrmMovementVAT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmMovementVAT.Click
        Try
            Dim f As New FrmReportOfMovementTax
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Tax book report, a new instance per click.
    ''' </summary>
    Private Sub FrmFormVAT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmFormVAT.Click
        Try
            Dim f As New FrmReportTaxBook
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Document posting uses the open check; the literal "FrmPostDocumnets" must keep the class's
    ''' spelling.
    ''' </summary>
    Private Sub FrmPostDoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmPostDoc.Click
        Try
            Dim f As New FrmPostDocumnets
            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmPostDocumnets")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The method name has an extra "Frm", but the Handles clause binds it to
    ''' FrmBedgetVirualBalance.Click. Renaming the method does not change the wiring.
    ''' </summary>
    Private Sub FrmFrmBedgetVirualBalance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmBedgetVirualBalance.Click
        Try
            Dim f As New FrmAccountVirualBalanceBedget
            f.MdiParent = Me
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Account movement review, opened through the open check.
    ''' </summary>
    Private Sub FrmReviewMoveAccount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReviewMoveAccount.Click
        Try
            Dim f As New FrmReviewsBalanceAccount

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReviewsBalanceAccount")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The balance view of the account review has its own class and literal, so it is checked
    ''' separately from FrmReviewsBalanceAccount above.
    ''' </summary>
    Private Sub FrmReviewBalanceAccount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FrmReviewBalanceAccount.Click
        Try
            Dim f As New FrmReviewsBalanceAccountBalance

            If Not (NOtOpen(f.Name)) Then

                f.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                f.Show()
            Else

                ISMDIChiled("FrmReviewsBalanceAccountBalance")
            End If
            f.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

End Class
End Namespace
