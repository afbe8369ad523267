' Menu click handlers of the main MDI window, each building one inventory, purchase, sales or
' accounting form and hosting it as a child of this window. Handlers follow one of three flows.
' Some check NOtOpen first, maximize this window, show the child or fall back to ISMDIChiled, then
' call BringToFront. Others create and show a new child on every click. Invoice entry forms first
' apply a width read from Clsmain.GetSizeWForm under a text key. Public wrappers sit behind
' several clicks so other code can open the same forms; those wrappers swallow errors silently,
' while the menu handlers show ex.Message.
Imports FilesManager
Imports SystemInfo
Imports PointOfSales
Imports Purchases
Imports SettingSystem
Imports Classes
Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This follows the pattern used by the other report handlers. When NOtOpen returns False, the
    ''' new form is attached to this window and shown, and the main window is maximized first.
    ''' Otherwise the new instance is never shown and ISMDIChiled is called instead. BringToFront
    ''' runs in both branches. Any exception ends the click with no window, and its Catch shows the
    ''' error.
    ''' </summary>
    Private Sub FrmReportEditStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportEditStock.Click
        Try
            ' The constructor runs on every click, even when only an existing window ends up
            ' activated, so frm.Name is read from a throwaway instance.
            Dim frm As New Inventory_Stocks.FrmReportEditAdjustment
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                ' This maximizes the parent window, not the child, and it happens before Show, so
                ' the child first appears inside the enlarged client area.
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ' The literal is the same text as the form's class name, so renaming the class
                ' means updating this string too.
                ISMDIChiled("FrmReportEditAdjustment")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmReportStockTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportStockTotal.Click
        Try
            ' Same check-then-show flow as the adjustment report. The literal below keeps the
            ' class name's own spelling, Inventroy, and must match it exactly.
            Dim frm As New Inventory_Stocks.FrmReportOfInventroyStocks
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmReportOfInventroyStocks")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmReportStockDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportStockDetails.Click
        Try
            ' The details report uses the identical single-instance flow. Only the form type and
            ' the literal passed on reuse differ from the total report above.
            Dim frm As New Inventory_Stocks.FrmReportOfInventoryStocksDetails

            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmReportOfInventoryStocksDetails")
            End If
            frm.BringToFront()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmStatementItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmStatementItems.Click
        Try
            ' There is no NOtOpen check here. Each click builds and shows another independent
            ' copy, and the main window's state is left as it is.
            Dim frm As New Inventory_Stocks.FrmMovementItemsOnly
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmMovementItemsTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmMovementItemsTotal.Click
        Try
            ' This is the single-instance flow, so repeated clicks reuse an open movement-totals
            ' window rather than stacking copies.
            Dim frm As New Inventory_Stocks.FrmAllMovementItems
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmAllMovementItems")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmMovementItemsDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmMovementItemsDetails.Click
        Try
            ' This is the single-instance flow for the detailed movement form, with the literal
            ' FrmMovementItems passed on reuse.
            Dim frm As New Inventory_Stocks.FrmMovementItems
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmMovementItems")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmMovementItemsAnlysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmMovementItemsAnlysis.Click
        Try
            ' There is no open-window check, so the branch movement analysis opens a new copy on
            ' every click, even while one is already showing.
            Dim frm As New Inventory_Stocks.FrmAllMovementItemsBranches
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmLackQtyOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmLackQtyOrder.Click
        Try
            ' This form type is written without a namespace prefix, so it resolves through the
            ' enclosing namespace or the Imports at the top.
            Dim frm As New FrmOrderShortagesBranches
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmOrderPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmOrderPurchase.Click
        ' The click only delegates, so the menu item and any caller of the public PurchaseOrder
        ' open the form the same way.
        PurchaseOrder()
    End Sub

    ''' <summary>
    ''' This method is public so code outside the menu can open a purchase order. The empty Catch
    ''' means a failing constructor or Show ends with no window and no message.
    ''' </summary>
    Public Sub PurchaseOrder()
        Try
            Dim frm As New Global.Purchases.FrmOrderPurchase
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmPurchaseInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmPurchaseInvoice.Click
        PurchasesInvoice()

    End Sub
    Public Sub PurchasesInvoice()
        Try
            Dim frm As New Global.Purchases.FrmPurchaseInvoices
            ' The stored width is looked up under the key Purch and compared with the text 0. A
            ' result of 0 keeps the designer width. Any other result is fetched again and assigned
            ' to Width, so a stored 1100 opens the form 1100 pixels wide. The width is set before
            ' MdiParent and Show, so the form never appears at its old size.
            If Clsmain.GetSizeWForm("Purch") <> "0" Then
                frm.Width = Clsmain.GetSizeWForm("Purch")
            End If
            frm.MdiParent = Me
            frm.Show()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmReturnPurchaseInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReturnPurchaseInvoice.Click

        ' The click only delegates to the public method, which keeps menu and programmatic opening
        ' identical.
        ReturnPurchaseInvoice()

    End Sub
    Public Sub ReturnPurchaseInvoice()
        Try
            Dim frm As New Global.Purchases.FrmReturnPurchasesInvoices
            ' The key RPurch keeps the return-purchase width separate from the purchase invoice
            ' width stored under Purch. GetSizeWForm is called twice when the value is not 0.
            If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                frm.Width = Clsmain.GetSizeWForm("RPurch")
            End If
            frm.MdiParent = Me
            frm.Show()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmMantCostItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmMantCostItem.Click
        Try
            ' Cost maintenance opens a new child each time and shows construction errors to the
            ' user.
            Dim frm As New Inventory_Stocks.FrmManCostPriceItems
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmPricePurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmPricePurchase.Click
        Try
            ' Purchase price items use the single-instance flow, so only one such window is
            ' brought forward on repeat clicks.
            Dim frm As New Global.Purchases.FrmPricePurchaseItems
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmPricePurchaseItems")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmItemsProvider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmItemsProvider.Click
        Try
            ' The provider movement report has no reuse check, so each click adds another child
            ' window.
            Dim frm As New Inventory_Stocks.FrmMovementItemsProvider
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmMovementPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmMovementPurchase.Click

    End Sub

    Private Sub FrmProviderBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmProviderBalance.Click
        Try
            ' The provider balance comes from the Accounting namespace and uses the
            ' single-instance flow with the literal FrmAccountProviderBalance.
            Dim frm As New Accounting.FrmAccountProviderBalance
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmAccountProviderBalance")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportReturnPurchases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportReturnPurchases.Click
        Try
            ' The return-purchases report reuses an open window through the NOtOpen and
            ' ISMDIChiled pair, like the other reports.
            Dim frm As New Global.Purchases.FrmReportOfReturnPurchasesInvoices
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmReportOfReturnPurchasesInvoices")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportPurchasesInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportPurchasesInvoice.Click
        Try
            ' The purchase invoice report follows the same single-instance flow. Its literal must
            ' track the class name FrmReportOfPurchasesInvoices.
            Dim frm As New Global.Purchases.FrmReportOfPurchasesInvoices
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmReportOfPurchasesInvoices")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportOrderPur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportOrderPur.Click
        Try
            ' The purchase order report opens a fresh child on every click, with no open-window
            ' check.
            Dim frm As New Global.Purchases.FrmReportOfPurchaseOrder
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmOrderLackInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmOrderLackInventory.Click
        Try
            ' The shortages report comes from the Purchases project and also opens a new child per
            ' click.
            Dim frm As New Global.Purchases.FrmReportOfShortagesBranches
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportPurchaseExpTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportPurchaseExpTotal.Click
        Try
            Dim frm As New Global.Purchases.FrmReportOfPurchase_SalesInvoices
            ' adjuR is assigned before Show, so the value is already in place when the form's Load
            ' handler runs on first display.
            frm.adjuR = "0"
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmReportPurchaseExpDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportPurchaseExpDetails.Click
        Try
            Dim frm As New Global.Purchases.FrmReportOfPurchase_SalesInvoices_Details
            ' The details variant receives the same adjuR value of 0 as the totals report above,
            ' again before it is shown.
            frm.adjuR = "0"
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmQuotation.Click
        ' The click delegates to the public QutoationOrder, which keeps its own spelling and must
        ' be called by that name.
        QutoationOrder()
    End Sub

    ''' <summary>
    ''' Errors are swallowed by the empty Catch, so a quotation form that fails to build leaves no
    ''' trace for the user.
    ''' </summary>
    Public Sub QutoationOrder()
        Try
            Dim frm As New FrmQuotations
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmJobOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmJobOrder.Click
        Try
            Dim frm As New FrmInvoiceJobOrder
            ' The key Book supplies the job order width. Unlike the public invoice wrappers, this
            ' handler reports failures with a message box.
            If Clsmain.GetSizeWForm("Book") <> "0" Then
                frm.Width = Clsmain.GetSizeWForm("Book")
            End If
            frm.MdiParent = Me
            frm.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmReturnJobOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReturnJobOrder.Click
        Try
            Dim frm As New FrmReturnInvoiceJobOrder
            ' The key RBook is separate from Book, so return job orders can be stored with their
            ' own width.
            If Clsmain.GetSizeWForm("RBook") <> "0" Then
                frm.Width = Clsmain.GetSizeWForm("RBook")
            End If
            frm.MdiParent = Me
            frm.Show()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmSpecialOffer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmSpecialOffer.Click
        Try
            ' Special offers open a new child per click, with no reuse check.
            Dim frm As New FrmSpecialOffers
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmSalesInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmSalesInvoice.Click
        ' The click forwards to the public SalesInvoice so other code can open the same form with
        ' the same width handling.
        SalesInvoice()
    End Sub
    Public Sub SalesInvoice()
        Try
            Dim frm As New FrmSalesInvoices
            ' The stored Sales width is applied only when it is not 0. Otherwise the form keeps
            ' the size set in its designer.
            If Clsmain.GetSizeWForm("Sales") <> "0" Then
                frm.Width = Clsmain.GetSizeWForm("Sales")
            End If
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmReturnSalesInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReturnSalesInvoice.Click
        ' The click forwards to the public return wrapper, whose lowercase i in the name must
        ' match at every call site.
        ReturnSalesinvoice()
    End Sub
    Public Sub ReturnSalesinvoice()
        Try
            Dim frm As New FrmReturnSalesInvoices
            ' This reads the Sales key, the same key SalesInvoice uses, so the return form opens
            ' at whatever width is stored for sales invoices.
            If Clsmain.GetSizeWForm("Sales") <> "0" Then
                frm.Width = Clsmain.GetSizeWForm("Sales")
            End If
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmSalesInvoiceCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmSalesInvoiceCashier.Click
        ' The click forwards to the public cashier wrapper, which shows no message if the form
        ' fails to open.
        CashierInvoice()
    End Sub

    Public Sub CashierInvoice()
        Try
            ' The cashier form gets no stored width and no reuse check, so each call opens another
            ' copy.
            Dim frm As New FrmSalesInvoicesCashier
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FrmSalesInvoiceCashierD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmSalesInvoiceCashierD.Click
        Try
            ' No MdiParent is set, so this display opens as a separate top-level window that can
            ' sit outside the main window's bounds.
            Dim frm As New FrmSalesInvoicesCashierDisplay
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReturnSalesInvoiceCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReturnSalesInvoiceCashier.Click
        Try
            Dim frm As New FrmReturnSalesInvoicesCashier
            ' The cashier return form uses the single-instance flow, unlike the cashier sales form
            ' above it.
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmReturnSalesInvoicesCashier")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmInventoryCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmInventoryCashier.Click
        Try
            ' The inventory cash report opens a new child per click, with errors shown.
            Dim frm As New FrmReportOfInventoryCash
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmEditCostSalesInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmEditCostSalesInvoice.Click
        Try
            ' This handler opens the item price maintenance form from the Inventory_Stocks
            ' namespace, with no reuse check.
            Dim frm As New Inventory_Stocks.FrmMantenPriceItems
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReciveSalesInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReciveSalesInvoice.Click
        Try
            ' The sales invoice receipt form opens a new child on every click.
            Dim frm As New FrmReceiptSalesInvoices
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmSalesPriceItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmSalesPriceItem.Click
        Try
            ' Sales price items use the single-instance flow, with the literal FrmPriceSalesItems
            ' passed on reuse.
            Dim frm As New FrmPriceSalesItems
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmPriceSalesItems")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmCustomerItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmCustomerItems.Click
        Try
            ' The customer item movement report has no reuse check, so copies accumulate with
            ' repeated clicks.
            Dim frm As New Inventory_Stocks.FrmMovementItemsCustomer
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmMovementSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmMovementSales.Click

    End Sub

    Private Sub FrmCustomersBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmCustomersBalance.Click
        Try
            ' The customer balance uses the single-instance flow, with the literal
            ' FrmAccountCustomerBalance passed on reuse.
            Dim frm As New Accounting.FrmAccountCustomerBalance
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmAccountCustomerBalance")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmReportInventoryCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportInventoryCashier.Click
        Try
            ' The detailed cash report opens a new child per click, the same as its summary
            ' counterpart.
            Dim frm As New FrmReportOfInventoryCashDetails
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportSalesmanQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportSalesmanQty.Click
        Try
            ' FrmMovementSalesman is fully qualified through Global.PointOfSales and reuses an
            ' open window through ISMDIChiled.
            Dim frm As New Global.PointOfSales.FrmMovementSalesman
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmMovementSalesman")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmReportProCuItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportProCuItems.Click
        Try
            ' The customer-or-provider movement report opens a fresh child on every click.
            Dim frm As New Inventory_Stocks.FrmMovementItemsCustomerOrProvider
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FrmReportSalesQtyReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmReportSalesQtyReceipt.Click
        Try
            ' The delivery quantities report opens a new child per click, with construction errors
            ' shown in a message box.
            Dim frm As New FrmReportOfDeliveryQuntirys
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub FrmIncomingSalesQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmIncomingSalesQty.Click
        Try
            ' The incoming sales quantity menu opens FrmAccountSalesmanBalance through the
            ' single-instance flow. The literal passed on reuse must keep matching that class
            ' name.
            Dim frm As New FrmAccountSalesmanBalance
            If NOtOpen(frm.Name) = False Then
                frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                frm.Show()
            Else
                ISMDIChiled("FrmAccountSalesmanBalance")
            End If
            frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
