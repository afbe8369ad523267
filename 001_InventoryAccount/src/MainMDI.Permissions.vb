Imports Classes
Imports P = Classes.ClsPermissions.Permissions

Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enables each menu item and icon that a permission code governs only when the user's
    ''' permission string for this branch grants that code; the F-key shortcuts of ProcessCmdKey
    ''' follow the same items. An icon takes the code of the menu item that opens the same window.
    ''' Items not listed (language, calculator, help, containers without a code) stay enabled.
    ''' Called after PermissionString and PermissionStringHr are loaded.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        ' Each key may appear only once, because the collection initializer calls Add and a
        ' repeated item throws when this method runs; a code may sit on many keys.
        ' FrmReceiptVouchersN, FrmReceiptVouchersC and the toolbar's TRecVo all take P.Receipts,
        ' so granting that one code enables all three and withholding it disables all three.
        ' Parent items such as MuFile or AccountingToolStripMenuItem carry their own code: a
        ' disabled parent does not open its drop-down, so its children cannot be reached from the
        ' menu even when their own codes are granted.
        Dim Main As New Dictionary(Of ToolStripItem, P) From {
            {MuFile, P.FilesManger}, {FrmChangePass, P.ChangePassUser}, {FrmCalnderEvenvt, P.CalendarEvent},
            {FrmSendSMS, P.SendSMS},
            {البياناتالاساسيهToolStripMenuItem, P.BaiscData}, {FrmCompany, P.CompanyData},
            {FrmBranch, P.BranchData}, {FrmWarehouse, P.Warehouses}, {FrmBranchWare, P.BranchesWarehouse},
            {FrmCurrency, P.FrmCurrency}, {FrmCostCenter, P.MenCostCenter}, {FrmFunds, P.BanksCash},
            {FrmSalesman, P.Salesman}, {FrmCustomerG, P.CustomerGroup}, {FrmCustomer, P.Customers},
            {FrmCustomerCash, P.CustomerPoint}, {FrmProviderG, P.ProviderGroup}, {FrmProvider, P.Provider},
            {FrmGroup, P.GroupItems}, {FrmUnit, P.Unit}, {FrmClasses, P.ClassItems}, {FrmSizes, P.SizeItems},
            {FrmColor, P.ColorItems}, {FrmModels, P.ModelsItems}, {FrmItems, P.Items}, {FrmCopyItem, P.CopayItem},
            {FrmItemJoins, P.JoinItems}, {FrmItemAlternative, P.ItemsAlternative},
            {FrmBarcodeItems, P.BarcodeLabel}, {FrmCars, P.FrmCarsDeriver}, {FrmImportItems, P.ImportItem},
            {InventoryToolStripMenuItem, P.Inventory}, {FrmEditAddQty, P.EditAdd}, {FrmEditSubQty, P.EditSub},
            {FrmTransferQty, P.TransferBranch}, {FrmReceiveQty, P.ReceiveBranch}, {FrmOutQty, P.OutGoing},
            {FrmInQty, P.Incoming}, {FrmInventoryStock, P.InventroyStocks}, {FrmBarcodeStock, P.DiveiceInventory},
            {FrmPageStock, P.PagesInventory}, {FrmMainQty, P.MainEditQuanity}, {FrmMantCostItem, P.MantCostItem},
            {FrmEditCostSalesInvoice, P.MantenPrice}, {FrmSearchBarcodeNo, P.FrmSearchByBarcode},
            {TsBalanceCustomer, P.Sales}, {FrmQuotation, P.Quotations}, {FrmSpecialOffer, P.SpcialOffers},
            {FrmJobOrder, P.BookingInvoice}, {FrmReturnJobOrder, P.ReturnBookingInvoice},
            {FrmPreparationOrder, P.PreparationOrder}, {FrmSalesInvoice, P.SalesInvocei},
            {FrmReturnSalesInvoice, P.ReturnSalesInvocie}, {FrmSalesInvoiceCashier, P.InvoiceChshier},
            {FrmReturnSalesInvoiceCashier, P.InvoiceReturnChshier}, {FrmSalesInvoiceCashierD, P.InvoiceChshier},
            {FrmInventoryCashier, P.InventroCash}, {FrmReciveSalesInvoice, P.DeliveySaleInvocie},
            {FrmEditPaymentInvoice, P.EditPaymentSalesInvoice}, {FrmLimitDebit, P.DebitLimieCustomer},
            {FrmDiscountCards, P.DiscountCards},
            {PurchasesToolStripMenuItem, P.Purchases}, {FrmOrderPurchase, P.OrderPurchases},
            {FrmPurchaseInvoice, P.PurchaseInvoice}, {FrmReturnPurchaseInvoice, P.ReturnPurchaseInvoice},
            {FrmLackQtyOrder, P.OrderShortagesBranches}, {FrmRqustedQty, P.ReportItemsRequst},
            {ToolStripMenuItem1, P.Production}, {FrmComponentsItems, P.ProductionItem},
            {FrmTypeStatsProduction, P.ProductionStat}, {FrmTypeCostProduction, P.ProductionType},
            {FrmPlanProduction, P.SynthesisOrderPlan}, {FrmProductionOrder, P.ProductionOrder},
            {FrmRecipetProdctionOrder, P.ProductionReceive}, {FrmSortedOrder, P.ProductionOrderSort},
            {FrmExpenessDistribution, P.ExpensesProduction}, {FrmCompliexOrder, P.SynthesisOrder},
            {FrmReturnCompliexOrder, P.UnSynthesisOrder}, {FrmReportCompanantItems, P.ProductionItemReport},
            {FrmReportComplexItems, P.ReportSynthesisOrder}, {FrmReportPlanProduction, P.ProductionPlanReport},
            {FrmReportProductionOrder, P.ProductionOrderReport},
            {FrmReportReceiptProductionOrder, P.ProductionReceiveReport},
            {FrmReportExpenssDis, P.ReportExpensesProduction}, {FrmReporatSortedProduction, P.ReportProductionOrderSort},
            {FrmReportMovementProduction, P.ProductionMoverReport}, {FrmDeviationProduction, P.ReportProdctionVariances},
            {FrmReportLossProduction, P.ReportProdctionLost},
            {AccountingToolStripMenuItem, P.Accounting}, {FrmAccountingSetting, P.MainAccountCompany},
            {FrmChartOfAccount, P.ChartAccount}, {FrmCardAccount, P.CardsAccount},
            {FrmOpenBalance, P.EditOpeningBalance}, {FrmGaidEntry, P.GaidEntry},
            {FrmReceiptVouchersN, P.Receipts}, {FrmReceiptVouchersC, P.Receipts},
            {FrmPaymentVouchersN, P.Payments}, {FrmPaymentVouchersC, P.Payments},
            {FrmDiscountVouchares, P.Discount}, {FrmPromissoryVouchers, P.VouchersPromissory},
            {FrmDopistBank, P.BankDeposits}, {FrmPostDoc, P.PostDocument}, {FrmSearchDoc, P.FrmSearchByDocument},
            {FrmGroupsAssets, P.AssetGroup}, {FrmCardsAssets, P.AssetCards}, {FrmVirualBalance, P.VirualBalanceOpen},
            {FrmMantanChart, P.MantenAcc}, {FrmRotatAccount, P.RotatOfAccount}, {FrmCloseFini, P.CloseYear},
            {ReportToolStripMenuItem, P.Report}, {ToolStripMenuItem2, P.ReportInventory},
            {FrmReportInventoryStocks, P.ReportInventoryStocks}, {FrmStockBalance, P.ReportQtyInStocks},
            {FrmReportEditStock, P.RportAddOrSubEdit}, {FrmReportIncomQty, P.ReportIncomingOrOut},
            {FrmReportTransferQty, P.ReportTransferBranch}, {FrmReportTranasferQty, P.FrmReportTrnasferQty},
            {FrmReportReceiveQty, P.ReportReceiveBranch}, {FrmStatementItems, P.ReportMovementItems},
            {FrmMovementItemsTotal, P.ReportMovementsItemsSum}, {FrmMovementItemsDetails, P.ReportMovementsItemsDet},
            {FrmExpiredItems, P.ExpiredDateitems}, {FrmStagnantItems, P.ReportStagant},
            {FrmReportItemsJoin, P.ReportJoinItems},
            {ToolStripMenuItem3, P.ReportSales}, {FrmReportQuotation, P.ReportQuotation},
            {FrmReportSptiaclOffer, P.ReportSpcialOffers}, {FrmReportJobOrder, P.ReportBookingInvoice},
            {FrmReportReturnJobOrder, P.ReportReturnBookingInvoice}, {FrmReportJobOrderQty, P.QuantitiesSalesBookings},
            {FrmReportChart, P.ReportOfBookingSit}, {FrmReportSalesInvoice, P.ReportSalesInvoice},
            {FrmReportReturnSalesInvoice, P.ReportReturnSalesInvoice}, {FrmReportSalesInvoicePaynent, P.SalesPayment},
            {FrmReportSalesInvoiceDue, P.DeDateSalesPrice}, {FrmReportSalesInvoiceReceipt, P.FrmReportDelivey},
            {FrmReportSalesQtyReceipt, P.FrmReportDeliveyQty}, {FrmReportPreparationOrder, P.ReportPreparationOrder},
            {FrmReportCashier, P.SumAllInvoiceCashier}, {FrmReportInventoryCashier, P.ReportInventorCash},
            {FrmNetworkBank, P.ReportNetworkbank}, {FrmMovementSales, P.ReportSalesMovement},
            {FrmProfitItems, P.ReportProfitSales}, {FrmProfitItemsMontly, P.SalesMonthProfit},
            {FrmReportOfSalesInvoiceProfit, P.ReportOfProfitSales}, {FrmExpSales, P.ReportExp},
            {FrmCustomerItems, P.MovementItemCustomer}, {FrmCustomersBalance, P.BalanceCustomer},
            {FrmBalanceCustomerCash, P.ReportCustomerPoint}, {FrmReportSalesmanQty, P.ReportMovementSalesman},
            {FrmMovementSalesman, P.ReportMovementSalesmanDetail}, {FrmSalesmnComission, P.FrmSalesComissSalesman},
            {FrmSalesPriceItem, P.SalesPriceItesm},
            {ToolStripDropDownButton7, P.ReportPurchase}, {FrmReportOrderPur, P.ReportOrderPurchase},
            {FrmReportPurchasesInvoice, P.ReportPurchasesInvoice}, {FrmReportReturnPurchases, P.ReportReturnPurchases},
            {FrmReportPurchaseInvoicePaynent, P.PurchasePayment}, {FrmReportPurchaseDue, P.DueDatePurchaseInvoice},
            {FrmOrderLackInventory, P.ReportOrderShortagesBranches}, {FrmPricePurchase, P.PurchasesPriceItems},
            {FrmMovementPurchase, P.ReportPurchasesMovement}, {FrmExpPuarchase, P.ReportExp},
            {FrmItemsProvider, P.MovementItemProvider}, {FrmProviderBalance, P.BalanceProvider},
            {ToolStripDropDownButton19, P.ReportAccount}, {FrmStatmentAcc, P.ReportStatment},
            {FrmReportGaidTotal, P.ReportGaidEntry}, {FrmReportGaidDetials, P.ReportGaidEntry},
            {FrmReportRece, P.ReportReceipt}, {FrmReportPay, P.ReportPayments}, {FrmReportDisVochTotal, P.ReportDiscount},
            {FrmReportPormVoch, P.ReportVouchersPromissory}, {FrmReportCheck, P.ReportDebitOrCheck},
            {FrmReportBankDispot, P.ReportBankDeposits}, {FrmFundBalance, P.ReportBalanceCash},
            {FrmMoveFundCash, P.FundsMovement}, {FrmMoveCostCenter, P.ReportMovementCostCenter},
            {FrmCostCenterBalance, P.ReportBalanceCostCenter}, {FrmReportFiexidData, P.ReportFexidAssets},
            {FrmReportDeprtion, P.ReportFexidAssetsDepration}, {FrmRemoveFiexid, P.ReportFexidAssetsRemove},
            {FrmMovementVAT, P.ReportMovementTax},
            {ToolStripDropDownButton18, P.ReportAccount}, {FrmReportDebit, P.ReportDebitOrCrdit},
            {FrmReportCredit, P.ReportCrditOrDebit}, {FrmLedgerGAccount, P.ReportLedger},
            {FrmLedgerDAccount, P.ReportLedgerDetails}, {FrmReviewAccount, P.ReportReveiwTrail},
            {FrmChartBalance, P.ChartAccountBalance}, {FrmTradingAccount, P.ReportTrading},
            {FrmLoessAccount, P.ReportLossProfit}, {FrmGenralBedget, P.ReportOfFinancialPosition},
            {TheGeneralBudgetV, P.ReportGeneralLadger}, {FrmBedgetVirualBalance, P.ReportVirualBalance},
            {FrmStatemenFlowCash, P.ReportStatemnetFlowCash},
            {MuSystem, P.SystemSetting}, {FrmCurrentSystem, P.CurrentUsers}, {FrmUserGroups, P.GroupUserPermission},
            {FrmUserPerm, P.UserPermission}, {FrmSystemOp, P.SystemSetting}, {FrmDocSystem, P.DocumentSettings},
            {FrmPrintSett, P.SettingPrinter}, {FrmSytemArams, P.ReportTordevia},
            {FrmSettingEmailInvoice, P.EmailSetting}, {FrmSettingSMS, P.SettingSMS}, {FrmSettingSyn, P.ReplicationData},
            {FrmElectronicscales, P.ElectronicScale}, {FrmDisCustomer, P.CustomerDisplay},
            {FrmDisplayCashier, P.CashierDisplay}, {FrmSysRecord, P.StatemntRecordSystem},
            {FrmDesignCheck, P.DesginCheck}, {FrmBackup, P.BackupData}, {FrmArchive, P.ArchiveFile},
            {FrmMantFile, P.MaintainsCurrentFile},
            {TQutotaion, P.Quotations}, {TSalesIn, P.SalesInvocei}, {TRSalesIn, P.ReturnSalesInvocie},
            {TCusomerD, P.Customers}, {TPurchOrder, P.OrderPurchases}, {TPurch, P.PurchaseInvoice},
            {TRPurch, P.ReturnPurchaseInvoice}, {TSupplierD, P.Provider}, {TItemsD, P.Items}, {TIncome, P.Incoming},
            {TOutCom, P.OutGoing}, {TInventoryDiff, P.InventroyStocks}, {TComProd, P.ProductionItem},
            {TPlanPro, P.SynthesisOrderPlan}, {TProdction, P.ProductionOrder}, {TRecPro, P.ProductionReceive},
            {TAccounts, P.CardsAccount}, {TJourEn, P.GaidEntry}, {TRecVo, P.Receipts}, {TPayVo, P.Payments},
            {TUsers, P.UserPermission}, {TSettingSy, P.SystemSetting}, {TRecordSy, P.StatemntRecordSystem},
            {TArams, P.ReportTordevia}
        }
        ' Human resources codes are positions in the separate HR permission string.
        Dim Hr As New Dictionary(Of ToolStripItem, P) From {
            {FrmEmployee, P.EmpData}, {FrmDeparments, P.FrmDepartment}, {FrmJobsEmployee, P.FrmJobsNo},
            {FrmQulfcationEmployee, P.FrmQualfaction}, {FrmStatsEmployee, P.FrmStatus},
            {FrmPlanEmployees, P.PlanEmployess}, {FrmAttandanceWezird, P.WizerdTransferAttendance},
            {FrmTransferFinger, P.TransferAttendance}, {FrmAttandanceTotal, P.ReportAttendaMonthly},
            {FrmAttandanceDetails, P.ReportTransferAttendance}, {FrmMovementEmployess, P.ReportMapLeave},
            {FrmSalaryEm, P.FrmalaryData}, {FrmPostSalary, P.FrmSettSalaryData}, {FrmComiiEmpolyee, P.FrmBounsData},
            {FrmDiscountEmployee, P.FrmDiscountData}, {FrmSaleryEmployees, P.ReportSalaryMonthly},
            {TSLoans, P.FrmLoansData}, {TsReportOfLoans, P.ReportLoans}, {FrmLeaveOrder, P.FormLeaveRequest},
            {FrmLoansOrder, P.FormLonsRequest}, {FrmFormExit, P.FormExitPermit}, {FrmFormsLetter, P.Forms_Letters},
            {FrmReportEmployess, P.ReportAllEmp}, {FrmEmployeeBalance, P.EmpBalance},
            {TEmployeeD, P.EmpData}, {TSalarySet, P.FrmSettSalaryData}, {TComissionOrder, P.FrmBounsData},
            {TDeviceFP, P.TransferAttendance}
        }
        ' Each entry is a KeyValuePair whose Key is the menu or toolbar item and whose Value is
        ' its code. The order of the entries does not matter, since each item's state is worked
        ' out on its own. The HR loop below runs second, so an item placed in both collections
        ' would end up with the HR answer.
        For Each Item In Main
            ' Enabled is assigned both ways rather than only cleared, so calling the method again
            ' after the permission strings change turns items back on as well as off. The
            ' collection a pair sits in decides which string its code is read from: an HR code
            ' moved into Main would be looked up in PermissionString instead of
            ' PermissionStringHr. Example: a user granted P.Sales but not P.Quotations gets
            ' TsBalanceCustomer enabled, while FrmQuotation and the toolbar's TQutotaion are both
            ' disabled.
            Item.Key.Enabled = ClsPer.HasPermission(PermissionString, Item.Value)
        Next
        ' TEmployeeD and FrmEmployee both take P.EmpData, and TDeviceFP shares
        ' P.TransferAttendance with FrmTransferFinger, so each HR grant switches a menu item and
        ' its toolbar icon together.
        For Each Item In Hr
            ' The result comes from whatever PermissionStringHr holds at this moment; if it
            ' changes later, the HR items keep their old state until this method is called again.
            Item.Key.Enabled = ClsPer.HasPermission(PermissionStringHr, Item.Value)
        Next
    End Sub
End Class
End Namespace
