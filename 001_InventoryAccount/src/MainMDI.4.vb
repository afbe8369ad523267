' Menu click handlers on the main MDI window each create a form from the BasicData,
' Inventory_Stocks or PointOfSales namespaces and open it inside this window. Many follow one
' pattern: build a new instance, pass its Name to NOtOpen, and when that returns False set
' MdiParent to this form, maximize this form and Show the child; otherwise call ISMDIChiled with
' the form's class name as a literal string. Other handlers skip the NOtOpen check and open a
' fresh window on every click. Several apply a width read from Clsmain.GetSizeWForm before
' showing. Some public methods hold the opening logic apart from the menu click that calls them.
Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits System.Windows.Forms.Form

#Region "Designr"

#Region "BasicData"
    ''' <summary>
    ''' Opens FrmSalesman. The new instance is built before the check so its Name can be handed to
    ''' NOtOpen. On the Else branch this instance is never shown, and ISMDIChiled gets the literal
    ''' "FrmSalesman" instead.
    ''' </summary>
    Private Sub FrmSalesman_Click(sender As Object, e As EventArgs) Handles FrmSalesman.Click
        ' Any exception while creating or showing the form is shown in a message.
        Try
            Dim Frm As New BasicData.FrmSalesman
            ' The literal passed to ISMDIChiled in each of these handlers matches the form's class
            ' name, so renaming a form class means updating that string as well as the New
            ' expression.
            If NOtOpen(Frm.Name) = False Then
                ' MdiParent is set before Show so the window opens inside this form and not as a
                ' separate top-level window. Setting it throws ArgumentException if this form is
                ' not an MDI container, and the Catch shows that.
                Frm.MdiParent = Me
                ' This maximizes the main window, not the child, and it runs each time a form is
                ' opened through this branch.
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmSalesman")
            End If
            ' Runs on both branches. On the Else branch it acts on the instance that was created
            ' but not shown.
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' There is no NOtOpen check, so each click adds another FrmGroupsCustomer window: two clicks
    ''' leave two copies open. There is also no Try, so an exception here is not caught in this
    ''' method.
    ''' </summary>
    Private Sub FrmCustomerG_Click(sender As Object, e As EventArgs) Handles FrmCustomerG.Click
        Dim Frm As New BasicData.FrmGroupsCustomer
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
    ''' <summary>
    ''' Delegates to the public Customer method so the menu click and any direct call take the same
    ''' opening path.
    ''' </summary>
    Private Sub FrmCustomer_Click(sender As Object, e As EventArgs) Handles FrmCustomer.Click
        Customer()
    End Sub
    ''' <summary>
    ''' Single-window pattern for FrmCustomers. Its Catch is empty, so a failure ends the method
    ''' with no message, unlike the handlers that call MessageBox.
    ''' </summary>
    Public Sub Customer()
        Try
            Dim Frm As New BasicData.FrmCustomers
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmCustomers")
            End If
            Frm.BringToFront()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' There is no NOtOpen check, so repeated clicks stack FrmCustomersPoint windows. Errors are
    ''' shown in a message.
    ''' </summary>
    Private Sub FrmCustomerCash_Click(sender As Object, e As EventArgs) Handles FrmCustomerCash.Click
        Try
            Dim Frm As New BasicData.FrmCustomersPoint
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' As with customer groups, there is no check and no Try: every click opens a new
    ''' FrmGroupsProvider, and an exception is not caught here.
    ''' </summary>
    Private Sub FrmProviderG_Click(sender As Object, e As EventArgs) Handles FrmProviderG.Click
        Dim Frm As New BasicData.FrmGroupsProvider
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    ''' <summary>
    ''' Public single-window opener for FrmProviders. Exceptions are caught without any message.
    ''' </summary>
    Public Sub Provider()
        Try
            Dim Frm As New BasicData.FrmProviders
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmProviders")
            End If
            Frm.BringToFront()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Routes the menu click through Provider so both entry points behave alike.
    ''' </summary>
    Private Sub FrmProvider_Click(sender As Object, e As EventArgs) Handles FrmProvider.Click
        Provider()
    End Sub

    ''' <summary>
    ''' Single-window pattern for FrmUnits. A failure in NOtOpen, ISMDIChiled or Show reaches the
    ''' Catch and is shown.
    ''' </summary>
    Private Sub FrmUnit_Click(sender As Object, e As EventArgs) Handles FrmUnit.Click
        Try
            Dim Frm As New BasicData.FrmUnits
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmUnits")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Single-window pattern for FrmGroups, with errors shown in a message.
    ''' </summary>
    Private Sub FrmGroup_Click(sender As Object, e As EventArgs) Handles FrmGroup.Click
        Try
            Dim Frm As New BasicData.FrmGroups
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmGroups")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Single-window pattern for FrmCompanys. The literal "FrmCompanys" must keep the class's
    ''' spelling.
    ''' </summary>
    Private Sub FrmCompany_Click(sender As Object, e As EventArgs) Handles FrmCompany.Click
        Try
            Dim Frm As New BasicData.FrmCompanys
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmCompanys")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to ItemsData, which other code can also call because it is public.
    ''' </summary>
    Private Sub FrmItems_Click(sender As Object, e As EventArgs) Handles FrmItems.Click
        ItemsData()
    End Sub
    ''' <summary>
    ''' Single-window opener for FrmItems. An exception ends it silently.
    ''' </summary>
    Public Sub ItemsData()
        Try
            Dim Frm As New BasicData.FrmItems
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmItems")
            End If
            Frm.BringToFront()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' This handler sits in the BasicData region but creates its form from Inventory_Stocks. It
    ''' otherwise follows the single-window pattern.
    ''' </summary>
    Private Sub FrmPriceItem_Click(sender As Object, e As EventArgs) Handles FrmPriceItem.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmEditPriceItems
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmEditPriceItems")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Single-window pattern for FrmBanksCash, with errors shown in a message.
    ''' </summary>
    Private Sub FrmFunds_Click(sender As Object, e As EventArgs) Handles FrmFunds.Click
        Try
            Dim Frm As New BasicData.FrmBanksCash
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmBanksCash")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The local named FrmBarcode holds an FrmEmployee, and the ISMDIChiled literal is
    ''' "FrmEmployee". Exceptions are caught without any message.
    ''' </summary>
    Public Sub Employess()
        Try
            Dim FrmBarcode As New BasicData.FrmEmployee
            If NOtOpen(FrmBarcode.Name) = False Then
                FrmBarcode.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                FrmBarcode.Show()
            Else
                ISMDIChiled("FrmEmployee")
            End If
            FrmBarcode.BringToFront()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Menu entry for the public Employess method.
    ''' </summary>
    Private Sub FrmEmployee_Click(sender As Object, e As EventArgs) Handles FrmEmployee.Click
        Employess()
    End Sub
    ''' <summary>
    ''' There is no NOtOpen check and no Try, so each click opens another FrmCarsData, and an
    ''' exception is not caught in this method.
    ''' </summary>
    Private Sub FrmCars_Click(sender As Object, e As EventArgs) Handles FrmCars.Click
        Dim Frm As New BasicData.FrmCarsData
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

    ''' <summary>
    ''' Single-window pattern for FrmCostCenters, with errors shown in a message.
    ''' </summary>
    Private Sub FrmCostCenter_Click(sender As Object, e As EventArgs) Handles FrmCostCenter.Click
        Try
            Dim Frm As New BasicData.FrmCostCenters
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmCostCenters")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' There is no check and no Try: every click adds an FrmCurrency window.
    ''' </summary>
    Private Sub FrmCurrency_Click(sender As Object, e As EventArgs) Handles FrmCurrency.Click
        Dim Frm As New BasicData.FrmCurrency
        Frm.MdiParent = Me
        Frm.Show()
    End Sub
#End Region

    ''' <summary>
    ''' The size, color and model handlers share one shape: a new child on every click, no maximize,
    ''' and errors shown.
    ''' </summary>
    Private Sub FrmSizes_Click(sender As Object, e As EventArgs) Handles FrmSizes.Click
        Try
            Dim t As New BasicData.FrmSizeItems
            t.MdiParent = Me
            t.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmColor_Click(sender As Object, e As EventArgs) Handles FrmColor.Click
        Try
            Dim t As New BasicData.FrmColors
            t.MdiParent = Me
            t.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmModels_Click(sender As Object, e As EventArgs) Handles FrmModels.Click
        Try
            Dim t As New BasicData.FrmModelstems
            t.MdiParent = Me
            t.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Menu entry for SearchBarcode.
    ''' </summary>
    Private Sub FrmSearchBarcodeNo_Click(sender As Object, e As EventArgs) Handles FrmSearchBarcodeNo.Click
        SearchBarcode()
    End Sub
    ''' <summary>
    ''' Opens a PointOfSales form as a child without a NOtOpen check or maximize. Exceptions are
    ''' caught without any message.
    ''' </summary>
    Public Sub SearchBarcode()
        Try
            Dim t As New PointOfSales.FrmShowItemBarCode
            t.MdiParent = Me
            t.Show()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Single-window pattern for FrmInventoryPages.
    ''' </summary>
    Private Sub FrmPageStock_Click(sender As Object, e As EventArgs) Handles FrmPageStock.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmInventoryPages
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmInventoryPages")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' This maximizes the main window like the single-window handlers, but it has no NOtOpen check,
    ''' so each click opens another FrmInventoryStockBarcode.
    ''' </summary>
    Private Sub FrmBarcodeStock_Click(sender As Object, e As EventArgs) Handles FrmBarcodeStock.Click
        Try
            Dim FrmBarcode As New Inventory_Stocks.FrmInventoryStockBarcode
            FrmBarcode.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmBarcode.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmInventoryStock_Click(sender As Object, e As EventArgs) Handles FrmInventoryStock.Click
        InventoryStock()
    End Sub
    ''' <summary>
    ''' Opens FrmInventoryStocks at a stored width. It does not maximize the main window and does
    ''' not check for an open copy. Exceptions are caught without any message.
    ''' </summary>
    Public Sub InventoryStock()
        Try
            Dim frmInventory As New Inventory_Stocks.FrmInventoryStocks
            ' GetSizeWForm returns text, and "0" means no stored width, so the designer width
            ' stays. Any other value is converted to Integer when it is assigned to Width. Text
            ' that does not convert throws before MdiParent or Show, so the window stays unopened
            ' and the Catch shows the error.
            If Clsmain.GetSizeWForm("Dif") <> "0" Then
                ' GetSizeWForm is called again here instead of reusing the value from the test, so
                ' the stored value is read twice.
                frmInventory.Width = Clsmain.GetSizeWForm("Dif")
            End If
            frmInventory.MdiParent = Me
            frmInventory.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmOpenQty_Click(sender As Object, e As EventArgs) Handles FrmOpenQty.Click
        Try
            Dim FrmBarcode As New Inventory_Stocks.FrmInventoryFirstStocks
            If NOtOpen(FrmBarcode.Name) = False Then
                FrmBarcode.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                FrmBarcode.Show()
            Else
                ISMDIChiled("FrmInventoryFirstStocks")
            End If
            FrmBarcode.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The width is applied before MdiParent and Show, so the child first appears at that size. The
    ''' add and subtract handlers build the same form type and differ only in the first argument to
    ''' GetTypeAddj ("0" here, "1" below). Any difference between the two windows therefore comes
    ''' from that call made before Show.
    ''' </summary>
    Private Sub FrmEditAddQty_Click(sender As Object, e As EventArgs) Handles FrmEditAddQty.Click
        Try
            Dim FrmBarcode As New Inventory_Stocks.FrmEditAdjustment
            If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                FrmBarcode.Width = Clsmain.GetSizeWForm("SoEd")
            End If
            FrmBarcode.MdiParent = Me
            FrmBarcode.GetTypeAddj("0", "")
            FrmBarcode.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the add handler except GetTypeAddj receives "1". It reads the same "SoEd" width key,
    ''' so both windows open at the same stored width.
    ''' </summary>
    Private Sub FrmEditSubQty_Click(sender As Object, e As EventArgs) Handles FrmEditSubQty.Click
        Try
            Dim FrmBarcode As New Inventory_Stocks.FrmEditAdjustment
            If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                FrmBarcode.Width = Clsmain.GetSizeWForm("SoEd")
            End If
            FrmBarcode.MdiParent = Me
            FrmBarcode.GetTypeAddj("1", "")
            FrmBarcode.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Menu entry for OutComingStock.
    ''' </summary>
    Private Sub FrmOutQty_Click(sender As Object, e As EventArgs) Handles FrmOutQty.Click
        OutComingStock()
    End Sub
    ''' <summary>
    ''' Uses the "TrRe" width key, which the incoming, transfer and receive handlers also read. One
    ''' stored value sizes all four windows. The main window is not maximized here. Exceptions are
    ''' caught without any message.
    ''' </summary>
    Public Sub OutComingStock()
        Try
            Dim FrmBarcode As New Inventory_Stocks.FrmSalemanIncomingStocks
            If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                FrmBarcode.Width = Clsmain.GetSizeWForm("TrRe")
            End If
            FrmBarcode.MdiParent = Me
            FrmBarcode.Show()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Menu entry for IncomingStock.
    ''' </summary>
    Private Sub FrmInQty_Click(sender As Object, e As EventArgs) Handles FrmInQty.Click
        IncomingStock()
    End Sub
    ''' <summary>
    ''' Same steps as OutComingStock, with a different form, plus maximizing the main window before
    ''' Show. Errors are caught without any message.
    ''' </summary>
    Public Sub IncomingStock()
        Try
            Dim FrmBarcode As New Inventory_Stocks.FrmSalemanOutStocks
            If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                FrmBarcode.Width = Clsmain.GetSizeWForm("TrRe")
            End If
            FrmBarcode.MdiParent = Me
            Me.WindowState = FormWindowState.Maximized
            FrmBarcode.Show()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens FrmTransferBranches at the shared "TrRe" width. GetTypeAddj("0", "") runs after
    ''' MdiParent and before Show, as in the adjustment handlers.
    ''' </summary>
    Private Sub FrmTransferQty_Click(sender As Object, e As EventArgs) Handles FrmTransferQty.Click
        Try
            Dim FrmBarcode As New Inventory_Stocks.FrmTransferBranches
            If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                FrmBarcode.Width = Clsmain.GetSizeWForm("TrRe")
            End If
            FrmBarcode.MdiParent = Me
            FrmBarcode.GetTypeAddj("0", "")
            FrmBarcode.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the transfer handler with FrmReceivesBranches: same width key, same GetTypeAddj
    ''' arguments, same order of steps.
    ''' </summary>
    Private Sub FrmReceiveQty_Click(sender As Object, e As EventArgs) Handles FrmReceiveQty.Click
        Try
            Dim FrmBarcode As New Inventory_Stocks.FrmReceivesBranches
            If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                FrmBarcode.Width = Clsmain.GetSizeWForm("TrRe")
            End If
            FrmBarcode.MdiParent = Me
            FrmBarcode.GetTypeAddj("0", "")
            FrmBarcode.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' ShowDialog opens the form modally and outside the MDI area, so MdiParent is not set. This
    ''' handler does not return until the dialog closes.
    ''' </summary>
    Private Sub FrmMainQty_Click(sender As Object, e As EventArgs) Handles FrmMainQty.Click
        Try
            Dim FrmBarcode As New Inventory_Stocks.FrmEditMovementItems
            FrmBarcode.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Single-window pattern for FrmReportItemsExport.
    ''' </summary>
    Private Sub FrmExportItems_Click(sender As Object, e As EventArgs) Handles FrmExportItems.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmReportItemsExport
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmReportItemsExport")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each click opens another FrmStockInventory child, with no maximize.
    ''' </summary>
    Private Sub FrmStockPeriod_Click(sender As Object, e As EventArgs) Handles FrmStockPeriod.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmStockInventory
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each click opens another FrmItemExpiredDate child, and errors are shown.
    ''' </summary>
    Private Sub FrmExpiredItems_Click(sender As Object, e As EventArgs) Handles FrmExpiredItems.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmItemExpiredDate
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each click opens another FrmItemStagnant child, and errors are shown.
    ''' </summary>
    Private Sub FrmStagnantItems_Click(sender As Object, e As EventArgs) Handles FrmStagnantItems.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmItemStagnant
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Single-window pattern for the summed item index form. The literal "FrmInderxOfItemsSum"
    ''' keeps the class's spelling.
    ''' </summary>
    Private Sub FrmIndexTotal_Click(sender As Object, e As EventArgs) Handles FrmIndexTotal.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmInderxOfItemsSum
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmInderxOfItemsSum")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Single-window pattern for the detailed item index form, FrmInderxOfItems.
    ''' </summary>
    Private Sub FrmIndexDetalis_Click(sender As Object, e As EventArgs) Handles FrmIndexDetalis.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmInderxOfItems
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmInderxOfItems")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub FrmRqustedQty_Click(sender As Object, e As EventArgs) Handles FrmRqustedQty.Click

    End Sub
    ''' <summary>
    ''' The Handles clause, not the method name, binds this handler to FrmReportTranasferQty. Each
    ''' click opens a new report window.
    ''' </summary>
    Private Sub FrmTranasferQty_Click(sender As Object, e As EventArgs) Handles FrmReportTranasferQty.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmReportOfTransferBranchesQuntirys
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#Region "Report"
    ''' <summary>
    ''' The report handlers in this region use the single-window pattern, so a second click goes to
    ''' ISMDIChiled instead of opening a duplicate.
    ''' </summary>
    Private Sub FrmReportReceiveQty_Click(sender As Object, e As EventArgs) Handles FrmReportReceiveQty.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmReportOfReceiveBranches
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmReportOfReceiveBranches")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Single-window pattern for FrmReportOfTransferBranches. Keep the literal in step with the
    ''' class name.
    ''' </summary>
    Private Sub FrmReportTransferQty_Click(sender As Object, e As EventArgs) Handles FrmReportTransferQty.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmReportOfTransferBranches
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmReportOfTransferBranches")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The menu item FrmReportIncomQty opens FrmReportOutStocks, and the ISMDIChiled literal is
    ''' "FrmReportOutStocks".
    ''' </summary>
    Private Sub FrmReportIncomQty_Click(sender As Object, e As EventArgs) Handles FrmReportIncomQty.Click
        Try
            Dim Frm As New Inventory_Stocks.FrmReportOutStocks
            If NOtOpen(Frm.Name) = False Then
                Frm.MdiParent = Me
                Me.WindowState = FormWindowState.Maximized
                Frm.Show()
            Else
                ISMDIChiled("FrmReportOutStocks")
            End If
            Frm.BringToFront()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#End Region

End Class
End Namespace
