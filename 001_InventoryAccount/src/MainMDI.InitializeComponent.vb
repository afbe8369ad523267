Imports System.Collections.Generic
Imports System.Windows.Forms

Namespace Inventory_Account
Partial Class MainMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the main window from the fields declared in the MainMDI designer pieces: the menu
    ''' strip, the icon bar, the status strip, the unused panels and the two timers. The texts are
    ''' Arabic; SetLanguageTexts switches them to English. Reload calls this again after clearing Controls.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip = New ToolTip(Me.components)
        Me.MenuStrip1 = New MenuStrip
        Me.MuFile = New ToolStripMenuItem
        Me.InventoryToolStripMenuItem = New ToolStripMenuItem
        Me.ToolStripSeparator13 = New ToolStripSeparator
        Me.FrmTransferQty = New ToolStripMenuItem
        Me.FrmReceiveQty = New ToolStripMenuItem
        Me.ToolStripSeparator14 = New ToolStripSeparator
        Me.FrmOutQty = New ToolStripMenuItem
        Me.FrmInQty = New ToolStripMenuItem
        Me.TsBalanceCustomer = New ToolStripMenuItem
        Me.FrmSalesInvoice = New ToolStripMenuItem
        Me.FrmReturnSalesInvoice = New ToolStripMenuItem
        Me.ToolStripSeparator28 = New ToolStripSeparator
        Me.PurchasesToolStripMenuItem = New ToolStripMenuItem
        Me.FrmPurchaseInvoice = New ToolStripMenuItem
        Me.FrmReturnPurchaseInvoice = New ToolStripMenuItem
        Me.ToolStripSeparator29 = New ToolStripSeparator
        Me.AccountingToolStripMenuItem = New ToolStripMenuItem
        Me.FrmCardAccount = New ToolStripMenuItem
        Me.ToolStripSeparator18 = New ToolStripSeparator
        Me.FrmGaidEntry = New ToolStripMenuItem
        Me.ToolStripSeparator19 = New ToolStripSeparator
        Me.FrmReceiptVouchersN = New ToolStripMenuItem
        Me.FrmPaymentVouchersN = New ToolStripMenuItem
        Me.ReportToolStripMenuItem = New ToolStripMenuItem
        Me.MuSystem = New ToolStripMenuItem
        Me.FrmActiveSystem = New ToolStripMenuItem
        Me.ToolStripSeparator26 = New ToolStripSeparator
        Me.البياناتالاساسيهToolStripMenuItem = New ToolStripMenuItem
        Me.ToolStripSeparator11 = New ToolStripSeparator
        Me.FrmUserPerm = New ToolStripMenuItem
        Me.ToolStripSeparator12 = New ToolStripSeparator
        Me.ToolStripSeparator53 = New ToolStripSeparator
        Me.FrmBackup = New ToolStripMenuItem
        Me.FrmLogoutUser = New ToolStripMenuItem
        Me.FrmBranch = New ToolStripMenuItem
        Me.FrmWarehouse = New ToolStripMenuItem
        Me.ToolStripSeparator56 = New ToolStripSeparator
        Me.FrmSalesman = New ToolStripMenuItem
        Me.FrmCustomer = New ToolStripMenuItem
        Me.FrmProvider = New ToolStripMenuItem
        Me.ToolStripSeparator57 = New ToolStripSeparator
        Me.FrmItems = New ToolStripMenuItem
        Me.ToolStripSeparator58 = New ToolStripSeparator
        Me.FrmFunds = New ToolStripMenuItem
        Me.FrmGroup = New ToolStripMenuItem
        Me.FrmUnit = New ToolStripMenuItem
        Me.FrmExitSystem = New ToolStripMenuItem
        Me.ToolStripSeparator6 = New ToolStripSeparator
        Me.FrmSystemOp = New ToolStripMenuItem
        Me.ToolStripSeparator2 = New ToolStripSeparator
        Me.FrmAccountingSetting = New ToolStripMenuItem
        Me.FrmCloseFini = New ToolStripMenuItem
        Me.FrmInventoryStock = New ToolStripMenuItem
        Me.ToolStripSeparator1 = New ToolStripSeparator
        Me.FrmEditAddQty = New ToolStripMenuItem
        Me.FrmEditSubQty = New ToolStripMenuItem
        Me.FrmPageStock = New ToolStripMenuItem
        Me.FrmChartOfAccount = New ToolStripMenuItem
        Me.FrmChangePass = New ToolStripMenuItem
        Me.FrmPriceItem = New ToolStripMenuItem
        Me.FrmCloseForm = New ToolStripMenuItem
        Me.ToolStripSeparator35 = New ToolStripSeparator
        Me.FrmBranchWare = New ToolStripMenuItem
        Me.FrmIconsForm = New ToolStripMenuItem
        Me.FrmTask = New ToolStripMenuItem
        Me.FrnCal = New ToolStripMenuItem
        Me.ToolStripSeparator9 = New ToolStripSeparator
        Me.ToolStripSeparator15 = New ToolStripSeparator
        Me.ToolStripSeparator17 = New ToolStripSeparator
        Me.FrmDiscountVouchares = New ToolStripMenuItem
        Me.ToolStripSeparator21 = New ToolStripSeparator
        Me.ToolStripMenuItem2 = New ToolStripMenuItem
        Me.ToolStripSeparator24 = New ToolStripSeparator
        Me.FrmReportInventoryStocks = New ToolStripMenuItem
        Me.FrmReportEditStock = New ToolStripMenuItem
        Me.FrmReportIncomQty = New ToolStripMenuItem
        Me.FrmReportTransferQty = New ToolStripMenuItem
        Me.FrmReportReceiveQty = New ToolStripMenuItem
        Me.FrmRqustedQty = New ToolStripMenuItem
        Me.FrmIndexItem = New ToolStripMenuItem
        Me.ToolStripDropDownButton7 = New ToolStripMenuItem
        Me.ToolStripSeparator23 = New ToolStripSeparator
        Me.FrmOpenBalance = New ToolStripMenuItem
        Me.ToolStripSeparator30 = New ToolStripSeparator
        Me.ToolStripSeparator36 = New ToolStripSeparator
        Me.FrmEngLang = New ToolStripMenuItem
        Me.ToolStripSeparator40 = New ToolStripSeparator
        Me.FrmInfoSystem = New ToolStripMenuItem
        Me.ToolStripSeparator42 = New ToolStripSeparator
        Me.FrmStagnantItems = New ToolStripMenuItem
        Me.FrmCopyItem = New ToolStripMenuItem
        Me.FrmReportSalesInvoicePaynent = New ToolStripMenuItem
        Me.ToolStripMenuItem3 = New ToolStripMenuItem
        Me.FrmExpSales = New ToolStripMenuItem
        Me.FrmExSalesTotal = New ToolStripMenuItem
        Me.ToolStripSeparator20 = New ToolStripSeparator
        Me.FrmExSalesDetails = New ToolStripMenuItem
        Me.FrmSalesInvoiceCashier = New ToolStripMenuItem
        Me.ToolStripSeparator47 = New ToolStripSeparator
        Me.ToolStripSeparator48 = New ToolStripSeparator
        Me.FrmSettingSMS = New ToolStripMenuItem
        Me.FrmSendSMS = New ToolStripMenuItem
        Me.ToolStripSeparator50 = New ToolStripSeparator
        Me.FrmInventoryCashier = New ToolStripMenuItem
        Me.ToolStripSeparator54 = New ToolStripSeparator
        Me.FrmReportProCuItems = New ToolStripMenuItem
        Me.FrmCompany = New ToolStripMenuItem
        Me.FrmPostDoc = New ToolStripMenuItem
        Me.ToolStripSeparator55 = New ToolStripSeparator
        Me.FrmRecordMove = New ToolStripMenuItem
        Me.ToolStripSeparator60 = New ToolStripSeparator
        Me.FrmCostCenter = New ToolStripMenuItem
        Me.FrmOpenQty = New ToolStripMenuItem
        Me.FrmReportSalesmanQty = New ToolStripMenuItem
        Me.FrmQuotation = New ToolStripMenuItem
        Me.ToolStripSeparator43 = New ToolStripSeparator
        Me.FrmOrderPurchase = New ToolStripMenuItem
        Me.ToolStripSeparator64 = New ToolStripSeparator
        Me.ToolStripSeparator65 = New ToolStripSeparator
        Me.FrmReportSalesInvoiceDue = New ToolStripMenuItem
        Me.FrmBarcodeStock = New ToolStripMenuItem
        Me.FrmStockPeriod = New ToolStripMenuItem
        Me.ToolStripSeparator62 = New ToolStripSeparator
        Me.FrmSettingSyn = New ToolStripMenuItem
        Me.FrmSysRecord = New ToolStripMenuItem
        Me.FrmImportData = New ToolStripMenuItem
        Me.FrmLimitDebit = New ToolStripMenuItem
        Me.ToolStripSeparator16 = New ToolStripSeparator
        Me.FrmReturnSalesInvoiceCashier = New ToolStripMenuItem
        Me.ToolStripSeparator67 = New ToolStripSeparator
        Me.FrmCurrency = New ToolStripMenuItem
        Me.FrmReciveSalesInvoice = New ToolStripMenuItem
        Me.ToolStripSeparator68 = New ToolStripSeparator
        Me.FrmCustomerG = New ToolStripMenuItem
        Me.FrmArchive = New ToolStripMenuItem
        Me.FrmBachground = New ToolStripMenuItem
        Me.FrmRotatAccount = New ToolStripMenuItem
        Me.ToolStripSeparator31 = New ToolStripSeparator
        Me.FrmGroupsAssets = New ToolStripMenuItem
        Me.FrmCardsAssets = New ToolStripMenuItem
        Me.Timer2 = New Timer(Me.components)
        Me.FrmSpecialOffer = New ToolStripMenuItem
        Me.FrmCustomerCash = New ToolStripMenuItem
        Me.FrmBalanceCustomerCash = New ToolStripMenuItem
        Me.ToolStripSeparator34 = New ToolStripSeparator
        Me.FrmExpiredItems = New ToolStripMenuItem
        Me.FrmEmail = New ToolStripMenuItem
        Me.FrmIndexTotal = New ToolStripMenuItem
        Me.ToolStripSeparator63 = New ToolStripSeparator
        Me.FrmIndexDetalis = New ToolStripMenuItem
        Me.FrmMovementItemsTotal = New ToolStripMenuItem
        Me.ToolStripSeparator66 = New ToolStripSeparator
        Me.FrmMovementItemsDetails = New ToolStripMenuItem
        Me.ToolStripMenuItem1 = New ToolStripMenuItem
        Me.FrmComponentsItems = New ToolStripMenuItem
        Me.ToolStripSeparator69 = New ToolStripSeparator
        Me.FrmTypeStatsProduction = New ToolStripMenuItem
        Me.ToolStripSeparator70 = New ToolStripSeparator
        Me.FrmProductionOrder = New ToolStripMenuItem
        Me.ToolStripSeparator71 = New ToolStripSeparator
        Me.FrmRecipetProdctionOrder = New ToolStripMenuItem
        Me.FrmTypeCostProduction = New ToolStripMenuItem
        Me.FrmSupportTv = New ToolStripMenuItem
        Me.FrmStatRecord = New ToolStripMenuItem
        Me.FrmCurrentSystem = New ToolStripMenuItem
        Me.FrmEditCostSalesInvoice = New ToolStripMenuItem
        Me.FrmMantCostItem = New ToolStripMenuItem
        Me.FrmMoveFundCash = New ToolStripMenuItem
        Me.ToolStripSeparator75 = New ToolStripSeparator
        Me.FrmSytemArams = New ToolStripMenuItem
        Me.ToolStripSeparator41 = New ToolStripSeparator
        Me.FrmCars = New ToolStripMenuItem
        Me.FrmMainQty = New ToolStripMenuItem
        Me.FrmMantanChart = New ToolStripMenuItem
        Me.ToolStripSeparator79 = New ToolStripSeparator
        Me.FrmPlanProduction = New ToolStripMenuItem
        Me.FrmSortedOrder = New ToolStripMenuItem
        Me.ToolStripSeparator88 = New ToolStripSeparator
        Me.FrmExpenessDistribution = New ToolStripMenuItem
        Me.ToolStripSeparator91 = New ToolStripSeparator
        Me.ToolStripSeparator92 = New ToolStripSeparator
        Me.FrmMovementItemsAnlysis = New ToolStripMenuItem
        Me.ToolStripSeparator93 = New ToolStripSeparator
        Me.FrmExportItems = New ToolStripMenuItem
        Me.FrmJobOrder = New ToolStripMenuItem
        Me.FrmReportInventoryCashier = New ToolStripMenuItem
        Me.FrmReceiptVouchersC = New ToolStripMenuItem
        Me.FrmPaymentVouchersC = New ToolStripMenuItem
        Me.ToolStripSeparator83 = New ToolStripSeparator
        Me.ToolStripSeparator82 = New ToolStripSeparator
        Me.FrmVirualBalance = New ToolStripMenuItem
        Me.FrmColorForm = New ToolStripMenuItem
        Me.FrmDesignCheck = New ToolStripMenuItem
        Me.ToolStripSeparator95 = New ToolStripSeparator
        Me.ToolStripSeparator96 = New ToolStripSeparator
        Me.FrmMantFile = New ToolStripMenuItem
        Me.ToolStripSeparator99 = New ToolStripSeparator
        Me.FrmDesgnReport = New ToolStripMenuItem
        Me.ToolStripSeparator103 = New ToolStripSeparator
        Me.FrmMovementVAT = New ToolStripMenuItem
        Me.FrmFormVAT = New ToolStripMenuItem
        Me.ToolStripSeparator97 = New ToolStripSeparator
        Me.ToolStripSeparator105 = New ToolStripSeparator
        Me.FrmReturnJobOrder = New ToolStripMenuItem
        Me.FrmReportStockTotal = New ToolStripMenuItem
        Me.ToolStripSeparator107 = New ToolStripSeparator
        Me.FrmReportStockDetails = New ToolStripMenuItem
        Me.Panel2 = New Panel
        Me.PList = New Panel
        Me.ToolStripMenuItem4 = New ToolStripMenuItem
        Me.FrmTransferFinger = New ToolStripMenuItem
        Me.ToolStripMenuItem20 = New ToolStripMenuItem
        Me.ToolStripMenuItem12 = New ToolStripMenuItem
        Me.P7 = New Panel
        Me.P6 = New Panel
        Me.P0 = New Panel
        Me.P5 = New Panel
        Me.P4 = New Panel
        Me.P3 = New Panel
        Me.P1 = New Panel
        Me.StatusStrip = New StatusStrip
        Me.TsBranchName = New ToolStripSplitButton
        Me.TsBranchNameR = New ToolStripStatusLabel
        Me.TsUserName = New ToolStripStatusLabel
        Me.TsUserNameR = New ToolStripStatusLabel
        Me.TsDateM = New ToolStripStatusLabel
        Me.TsDateH = New ToolStripStatusLabel
        Me.TSTime = New ToolStripStatusLabel
        Me.TsMsg = New ToolStripStatusLabel
        Me.BtnSyn = New ToolStripStatusLabel
        Me.BtnInformation = New ToolStripStatusLabel
        Me.ToolStripSeparator127 = New ToolStripSeparator
        Me.FrmImportItems = New ToolStripMenuItem
        Me.FrmImportCustPoint = New ToolStripMenuItem
        Me.FrmImportCustomer = New ToolStripMenuItem
        Me.FrmImportProvider = New ToolStripMenuItem
        Me.FrmImportEmpl = New ToolStripMenuItem
        Me.FrmCalnderEvenvt = New ToolStripMenuItem
        Me.FrmHelp = New ToolStripMenuItem
        Me.FrmAboutSystem = New ToolStripMenuItem
        Me.ToolStripSeparator128 = New ToolStripSeparator
        Me.FrmProviderG = New ToolStripMenuItem
        Me.FrmClasses = New ToolStripMenuItem
        Me.FrmDetails = New ToolStripMenuItem
        Me.FrmSizes = New ToolStripMenuItem
        Me.FrmColor = New ToolStripMenuItem
        Me.FrmModels = New ToolStripMenuItem
        Me.ToolStripSeparator110 = New ToolStripSeparator
        Me.FrmEmployee = New ToolStripMenuItem
        Me.FrmDeparments = New ToolStripMenuItem
        Me.FrmJobsEmployee = New ToolStripMenuItem
        Me.FrmQulfcationEmployee = New ToolStripMenuItem
        Me.FrmStatsEmployee = New ToolStripMenuItem
        Me.ToolStripSeparator134 = New ToolStripSeparator
        Me.FrmReportEmployess = New ToolStripMenuItem
        Me.ToolStripSeparator133 = New ToolStripSeparator
        Me.FrmAttandanceWezird = New ToolStripMenuItem
        Me.FrmAttendanceEmployee = New ToolStripMenuItem
        Me.FrmAttandanceTotal = New ToolStripMenuItem
        Me.ToolStripSeparator111 = New ToolStripSeparator
        Me.FrmAttandanceDetails = New ToolStripMenuItem
        Me.ToolStripSeparator132 = New ToolStripSeparator
        Me.FrmComiiEmpolyee = New ToolStripMenuItem
        Me.FrmDiscountEmployee = New ToolStripMenuItem
        Me.ToolStripSeparator129 = New ToolStripSeparator
        Me.FrmPostSalary = New ToolStripMenuItem
        Me.FrmSalaryEm = New ToolStripMenuItem
        Me.FrmSaleryEmployees = New ToolStripMenuItem
        Me.FrmSalaryTotal = New ToolStripMenuItem
        Me.ToolStripSeparator112 = New ToolStripSeparator
        Me.FrmSalaryDetails = New ToolStripMenuItem
        Me.ToolStripSeparator131 = New ToolStripSeparator
        Me.FrmEmployeeBalance = New ToolStripMenuItem
        Me.ToolStripSeparator130 = New ToolStripSeparator
        Me.FrmPlanEmployees = New ToolStripMenuItem
        Me.FrmMovementEmployess = New ToolStripMenuItem
        Me.ToolStripSeparator114 = New ToolStripSeparator
        Me.FrmFormExit = New ToolStripMenuItem
        Me.FrmLoansOrder = New ToolStripMenuItem
        Me.FrmLeaveOrder = New ToolStripMenuItem
        Me.ToolStripSeparator113 = New ToolStripSeparator
        Me.FrmFormsLetter = New ToolStripMenuItem
        Me.FrmCompliexOrder = New ToolStripMenuItem
        Me.FrmReturnCompliexOrder = New ToolStripMenuItem
        Me.FrmReportCompanantItems = New ToolStripMenuItem
        Me.ToolStripSeparator87 = New ToolStripSeparator
        Me.FrmReportComplexItems = New ToolStripMenuItem
        Me.FrmReporatSortedProduction = New ToolStripMenuItem
        Me.FrmReportSortedProductionT = New ToolStripMenuItem
        Me.ToolStripSeparator90 = New ToolStripSeparator
        Me.FrmReportSortedProductionD = New ToolStripMenuItem
        Me.ToolStripSeparator121 = New ToolStripSeparator
        Me.FrmReportPlanProduction = New ToolStripMenuItem
        Me.FrmReportProductionOrder = New ToolStripMenuItem
        Me.FrmReportReceiptProductionOrder = New ToolStripMenuItem
        Me.ToolStripSeparator89 = New ToolStripSeparator
        Me.FrmReportExpenssDis = New ToolStripMenuItem
        Me.ToolStripSeparator73 = New ToolStripSeparator
        Me.FrmReportMovementProduction = New ToolStripMenuItem
        Me.FrmReportMovementProductionSummary = New ToolStripMenuItem
        Me.ToolStripSeparator108 = New ToolStripSeparator
        Me.FrmReportMovementProductionDetails = New ToolStripMenuItem
        Me.FrmReportStatProduction = New ToolStripMenuItem
        Me.FrmReportLossProduction = New ToolStripMenuItem
        Me.ToolStripSeparator38 = New ToolStripSeparator
        Me.FrmReportQtyProduction = New ToolStripMenuItem
        Me.ToolStripSeparator122 = New ToolStripSeparator
        Me.FrmReportCostProduction = New ToolStripMenuItem
        Me.ToolStripSeparator104 = New ToolStripSeparator
        Me.FrmDeviationProduction = New ToolStripMenuItem
        Me.FrmDeviationProductionT = New ToolStripMenuItem
        Me.ToolStripSeparator86 = New ToolStripSeparator
        Me.FrmDeviationProductionD = New ToolStripMenuItem
        Me.FrmSalesInvoiceCashierD = New ToolStripMenuItem
        Me.ToolStripSeparator123 = New ToolStripSeparator
        Me.FrmEditPaymentInvoice = New ToolStripMenuItem
        Me.ToolStripSeparator124 = New ToolStripSeparator
        Me.FrmLackQtyOrder = New ToolStripMenuItem
        Me.FrmSearchBarcodeNo = New ToolStripMenuItem
        Me.FrmItemBatchNo = New ToolStripMenuItem
        Me.FrmReportChart = New ToolStripMenuItem
        Me.FrmReportQuotation = New ToolStripMenuItem
        Me.FrmReportSptiaclOffer = New ToolStripMenuItem
        Me.ToolStripSeparator10 = New ToolStripSeparator
        Me.FrmReportJobOrder = New ToolStripMenuItem
        Me.FrmReportReturnJobOrder = New ToolStripMenuItem
        Me.ToolStripSeparator25 = New ToolStripSeparator
        Me.FrmReportSalesInvoice = New ToolStripMenuItem
        Me.FrmReportReturnSalesInvoice = New ToolStripMenuItem
        Me.FrmReportSalesInvoiceReceipt = New ToolStripMenuItem
        Me.ToolStripSeparator33 = New ToolStripSeparator
        Me.FrmReportCashier = New ToolStripMenuItem
        Me.FrmCashierSalesTotal = New ToolStripMenuItem
        Me.ToolStripSeparator22 = New ToolStripSeparator
        Me.FrmCashierSalesDetails = New ToolStripMenuItem
        Me.ToolStripSeparator100 = New ToolStripSeparator
        Me.FrmCashierSalesAnlysis = New ToolStripMenuItem
        Me.ToolStripSeparator46 = New ToolStripSeparator
        Me.FrmSalesPriceItem = New ToolStripMenuItem
        Me.FrmMovementSales = New ToolStripMenuItem
        Me.FrmCustomersBalance = New ToolStripMenuItem
        Me.ToolStripSeparator45 = New ToolStripSeparator
        Me.FrmOrderLackInventory = New ToolStripMenuItem
        Me.FrmReportOrderPur = New ToolStripMenuItem
        Me.ToolStripSeparator117 = New ToolStripSeparator
        Me.FrmReportPurchasesInvoice = New ToolStripMenuItem
        Me.FrmReportReturnPurchases = New ToolStripMenuItem
        Me.ToolStripSeparator116 = New ToolStripSeparator
        Me.FrmPricePurchase = New ToolStripMenuItem
        Me.FrmMovementPurchase = New ToolStripMenuItem
        Me.ToolStripSeparator72 = New ToolStripSeparator
        Me.FrmReportPurchaseInvoicePaynent = New ToolStripMenuItem
        Me.FrmReportPurchaseDue = New ToolStripMenuItem
        Me.ToolStripSeparator98 = New ToolStripSeparator
        Me.FrmProviderBalance = New ToolStripMenuItem
        Me.ToolStripSeparator115 = New ToolStripSeparator
        Me.FrmExpPuarchase = New ToolStripMenuItem
        Me.FrmReportPurchaseExpTotal = New ToolStripMenuItem
        Me.ToolStripSeparator4 = New ToolStripSeparator
        Me.FrmReportPurchaseExpDetails = New ToolStripMenuItem
        Me.FrmStatmentAcc = New ToolStripMenuItem
        Me.FrmStatAccDetails = New ToolStripMenuItem
        Me.ToolStripSeparator76 = New ToolStripSeparator
        Me.FrmStatAccTotal = New ToolStripMenuItem
        Me.ToolStripSeparator94 = New ToolStripSeparator
        Me.FrmMultiAcc = New ToolStripMenuItem
        Me.FrmReportRece = New ToolStripMenuItem
        Me.FrmReportRecVochTotal = New ToolStripMenuItem
        Me.ToolStripSeparator85 = New ToolStripSeparator
        Me.FrmReportRecVochDetails = New ToolStripMenuItem
        Me.FrmReportPay = New ToolStripMenuItem
        Me.FrmReportPayVochTotal = New ToolStripMenuItem
        Me.ToolStripSeparator84 = New ToolStripSeparator
        Me.FrmReportPayVochDetails = New ToolStripMenuItem
        Me.FrmReportDisVochTotal = New ToolStripMenuItem
        Me.ToolStripDropDownButton19 = New ToolStripMenuItem
        Me.FrmReportCheck = New ToolStripMenuItem
        Me.FrmMoveCostCenter = New ToolStripMenuItem
        Me.ToolStripSeparator51 = New ToolStripSeparator
        Me.FrmFundBalance = New ToolStripMenuItem
        Me.FrmReportPormVoch = New ToolStripMenuItem
        Me.FrmCostCenterBalance = New ToolStripMenuItem
        Me.ToolStripSeparator61 = New ToolStripSeparator
        Me.FrmReportFiexidData = New ToolStripMenuItem
        Me.FrmReportDeprtion = New ToolStripMenuItem
        Me.FrmRemoveFiexid = New ToolStripMenuItem
        Me.ToolStripDropDownButton18 = New ToolStripMenuItem
        Me.FrmReportDebit = New ToolStripMenuItem
        Me.ToolStripSeparator77 = New ToolStripSeparator
        Me.FrmReportCredit = New ToolStripMenuItem
        Me.ToolStripSeparator78 = New ToolStripSeparator
        Me.FrmReportDebitCredit = New ToolStripMenuItem
        Me.ToolStripSeparator44 = New ToolStripSeparator
        Me.FrmLedgerGAccount = New ToolStripMenuItem
        Me.FrmLedgerDAccount = New ToolStripMenuItem
        Me.ToolStripSeparator74 = New ToolStripSeparator
        Me.FrmTradingAccount = New ToolStripMenuItem
        Me.FrmLoessAccount = New ToolStripMenuItem
        Me.FrmGenralBedget = New ToolStripMenuItem
        Me.ToolStripSeparator81 = New ToolStripSeparator
        Me.FrmReviewAccount = New ToolStripMenuItem
        Me.FrmReviewMoveAccount = New ToolStripMenuItem
        Me.ToolStripSeparator32 = New ToolStripSeparator
        Me.FrmReviewBalanceAccount = New ToolStripMenuItem
        Me.FrmListFinicial = New ToolStripMenuItem
        Me.FrmListIncomingAccount = New ToolStripMenuItem
        Me.ToolStripSeparator80 = New ToolStripSeparator
        Me.TheGeneralBudgetV = New ToolStripMenuItem
        Me.FrmBedgetVirualBalance = New ToolStripMenuItem
        Me.ToolStripSeparator37 = New ToolStripSeparator
        Me.FrmNetworkBank = New ToolStripMenuItem
        Me.FrmReportTranasferQty = New ToolStripMenuItem
        Me.FrmCustomerItems = New ToolStripMenuItem
        Me.ToolStripSeparator8 = New ToolStripSeparator
        Me.FrmProfitItems = New ToolStripMenuItem
        Me.FrmProfitItemTotal = New ToolStripMenuItem
        Me.ToolStripSeparator39 = New ToolStripSeparator
        Me.FrmProfitItemDetails = New ToolStripMenuItem
        Me.ToolStripSeparator49 = New ToolStripSeparator
        Me.FrmProfitItemAnlysis = New ToolStripMenuItem
        Me.ToolStripSeparator52 = New ToolStripSeparator
        Me.FrmProfitItemsMontly = New ToolStripMenuItem
        Me.ToolStripSeparator101 = New ToolStripSeparator
        Me.FrmReportSalesQtyReceipt = New ToolStripMenuItem
        Me.FrmSalesmnComission = New ToolStripMenuItem
        Me.FrmReportJobOrderQty = New ToolStripMenuItem
        Me.FrmIncomingSalesQty = New ToolStripMenuItem
        Me.SalesmnComissionTotal = New ToolStripMenuItem
        Me.ToolStripSeparator102 = New ToolStripSeparator
        Me.SalesmnComissionDetials = New ToolStripMenuItem
        Me.FrmMovementSalesman = New ToolStripMenuItem
        Me.FrmRqustedQtyPoint = New ToolStripMenuItem
        Me.ToolStripSeparator3 = New ToolStripSeparator
        Me.FrmRqustedQtySales = New ToolStripMenuItem
        Me.FrmStatementItems = New ToolStripMenuItem
        Me.FrmItemsProvider = New ToolStripMenuItem
        Me.ToolStripSeparator5 = New ToolStripSeparator
        Me.FrmStockBalance = New ToolStripMenuItem
        Me.FrmReportBankDispot = New ToolStripMenuItem
        Me.FrmChartBalance = New ToolStripMenuItem
        Me.ToolStripSeparator7 = New ToolStripSeparator
        Me.FrmSearchDoc = New ToolStripMenuItem
        Me.FrmMantanChartF = New ToolStripMenuItem
        Me.FrmMantanChartS = New ToolStripMenuItem
        Me.ToolStripSeparator59 = New ToolStripSeparator
        Me.FrmPromissoryVouchers = New ToolStripMenuItem
        Me.ToolStripSeparator106 = New ToolStripSeparator
        Me.FrmDopistBank = New ToolStripMenuItem
        Me.ToolStripSeparator118 = New ToolStripSeparator
        Me.FrmYearAcc = New ToolStripMenuItem
        Me.FrmStatemenFlowCash = New ToolStripMenuItem
        Me.ToolStripSeparator125 = New ToolStripSeparator
        Me.ToolStripSeparator119 = New ToolStripSeparator
        Me.ToolStripSeparator126 = New ToolStripSeparator
        Me.ToolStripSeparator120 = New ToolStripSeparator
        Me.ToolStripSeparator135 = New ToolStripSeparator
        Me.FrmReportGaidTotal = New ToolStripMenuItem
        Me.ToolStripSeparator136 = New ToolStripSeparator
        Me.FrmReportGaidDetials = New ToolStripMenuItem
        Me.FrmReportPormVochTotal = New ToolStripMenuItem
        Me.ToolStripSeparator137 = New ToolStripSeparator
        Me.FrmReportPormVochDetials = New ToolStripMenuItem
        Me.ToolStripSeparator138 = New ToolStripSeparator
        Me.ToolStripSeparator141 = New ToolStripSeparator
        Me.ToolStripSeparator142 = New ToolStripSeparator
        Me.ToolStripSeparator27 = New ToolStripSeparator
        Me.ToolStripSeparator139 = New ToolStripSeparator
        Me.ToolStripSeparator140 = New ToolStripSeparator
        Me.P2 = New Panel
        Me.P8 = New Panel
        Me.FrmReportOfSalesInvoiceProfit = New ToolStripMenuItem
        Me.MinCurrentFile = New ToolStripMenuItem
        Me.ToolStripSeparator109 = New ToolStripSeparator
        Me.MinUpdateFile = New ToolStripMenuItem
        Me.ToolStripSeparator143 = New ToolStripSeparator
        Me.DeleteAllDoc = New ToolStripMenuItem
        Me.ToolStripSeparator144 = New ToolStripSeparator
        Me.ToolStripSeparator145 = New ToolStripSeparator
        Me.ToolStripSeparator146 = New ToolStripSeparator
        Me.ToolIcons = New ToolStrip
        Me.TInventoryDiff = New ToolStripButton
        Me.TCusomerD = New ToolStripButton
        Me.TExit = New ToolStripButton
        Me.ToolStripSeparator149 = New ToolStripSeparator
        Me.TRPurch = New ToolStripButton
        Me.TSupport = New ToolStripButton
        Me.TSupplierD = New ToolStripButton
        Me.TProdction = New ToolStripButton
        Me.ToolStripSeparator150 = New ToolStripSeparator
        Me.TArams = New ToolStripButton
        Me.TUsers = New ToolStripButton
        Me.TRecPro = New ToolStripButton
        Me.TQutotaion = New ToolStripButton
        Me.ToolStripSeparator151 = New ToolStripSeparator
        Me.TComProd = New ToolStripButton
        Me.THelp = New ToolStripButton
        Me.TOutCom = New ToolStripButton
        Me.ToolStripSeparator152 = New ToolStripSeparator
        Me.TIncome = New ToolStripButton
        Me.TComissionOrder = New ToolStripButton
        Me.TItemsD = New ToolStripButton
        Me.TPlanPro = New ToolStripButton
        Me.ToolStripSeparator153 = New ToolStripSeparator
        Me.TPurch = New ToolStripButton
        Me.TDeviceFP = New ToolStripButton
        Me.TPayVo = New ToolStripButton
        Me.TSalesIn = New ToolStripButton
        Me.ToolStripSeparator154 = New ToolStripSeparator
        Me.TJourEn = New ToolStripButton
        Me.TRecordSy = New ToolStripButton
        Me.TSettingSy = New ToolStripButton
        Me.TPurchOrder = New ToolStripButton
        Me.TColuc = New ToolStripButton
        Me.TSalarySet = New ToolStripButton
        Me.TEmployeeD = New ToolStripButton
        Me.TAccounts = New ToolStripButton
        Me.TRSalesIn = New ToolStripButton
        Me.TRecVo = New ToolStripButton
        Me.ToolStripSeparator148 = New ToolStripSeparator
        Me.ToolStripSeparator156 = New ToolStripSeparator
        Me.ToolStripSeparator155 = New ToolStripSeparator
        Me.PIcons = New Panel
        Me.FrmPrintSett = New ToolStripMenuItem
        Me.FrmDocSystem = New ToolStripMenuItem
        Me.ToolStripSeparator147 = New ToolStripSeparator
        Me.FrmElectronicscales = New ToolStripMenuItem
        Me.FrmBarcodeItems = New ToolStripMenuItem
        Me.ToolStripSeparator157 = New ToolStripSeparator
        Me.FrmDisCustomer = New ToolStripMenuItem
        Me.FrmDisplayCashier = New ToolStripMenuItem
        Me.ToolStripSeparator158 = New ToolStripSeparator
        Me.ToolStripSeparator159 = New ToolStripSeparator
        Me.FrmDiscountCards = New ToolStripMenuItem
        Me.FrmItemJoins = New ToolStripMenuItem
        Me.FrmItemAlternative = New ToolStripMenuItem
        Me.FrmReportItemsJoin = New ToolStripMenuItem
        Me.TSSalesTypePeriod = New ToolStripMenuItem
        Me.ToolStripSeparator160 = New ToolStripSeparator
        Me.TSSalesTypeClass = New ToolStripMenuItem
        Me.ToolStripSeparator161 = New ToolStripSeparator
        Me.TSSalesTypeGroups = New ToolStripMenuItem
        Me.ToolStripSeparator162 = New ToolStripSeparator
        Me.TSSalesTypeCompanis = New ToolStripMenuItem
        Me.ToolStripSeparator163 = New ToolStripSeparator
        Me.TSSalesTypeItems = New ToolStripMenuItem
        Me.ToolStripSeparator164 = New ToolStripSeparator
        Me.TSSalesTypeWarehous = New ToolStripMenuItem
        Me.TSPurchaseTypePeriod = New ToolStripMenuItem
        Me.ToolStripSeparator165 = New ToolStripSeparator
        Me.TSPurchaseClassPeriod = New ToolStripMenuItem
        Me.ToolStripSeparator166 = New ToolStripSeparator
        Me.TSPurchaseGroupPeriod = New ToolStripMenuItem
        Me.ToolStripSeparator167 = New ToolStripSeparator
        Me.TSPurchaseCompanisPeriod = New ToolStripMenuItem
        Me.ToolStripSeparator168 = New ToolStripSeparator
        Me.TSPurchaseItemsPeriod = New ToolStripMenuItem
        Me.ToolStripSeparator169 = New ToolStripSeparator
        Me.TSPurchaseWarehousePeriod = New ToolStripMenuItem
        Me.TSLoans = New ToolStripMenuItem
        Me.TsReportOfLoans = New ToolStripMenuItem
        Me.ToolStripSeparator170 = New ToolStripSeparator
        Me.ToolStripMenuItem5 = New ToolStripMenuItem
        Me.ToolStripSeparator171 = New ToolStripSeparator
        Me.TSSalesTypeCustomers = New ToolStripMenuItem
        Me.ToolStripSeparator172 = New ToolStripSeparator
        Me.TSPurchaseSupplierPeriod = New ToolStripMenuItem
        Me.FrmPreparationOrder = New ToolStripMenuItem
        Me.FrmReportPreparationOrder = New ToolStripMenuItem
        Me.ToolStripSeparator173 = New ToolStripSeparator
        Me.FrmSettingEmailInvoice = New ToolStripMenuItem
        Me.Sup_Tm = New ToolStripMenuItem
        Me.ToolStripSeparator174 = New ToolStripSeparator
        Me.Sup_Ad = New ToolStripMenuItem
        Me.FrmUserGroups = New ToolStripMenuItem
        Me.Timer1 = New Timer(Me.components)
        Me.ToolStripSeparator175 = New ToolStripSeparator
        Me.TSettingBank = New ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.PIcons.SuspendLayout()
        Me.ToolIcons.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.MuFile, Me.البياناتالاساسيهToolStripMenuItem, Me.InventoryToolStripMenuItem, Me.TsBalanceCustomer, Me.PurchasesToolStripMenuItem, Me.ToolStripMenuItem1, Me.AccountingToolStripMenuItem, Me.ToolStripMenuItem4, Me.ReportToolStripMenuItem, Me.MuSystem, Me.ToolStripMenuItem12})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.TabIndex = 0
        '
        'MuFile (File menu)
        '
        Me.MuFile.DropDownItems.AddRange(New ToolStripItem() {Me.FrmChangePass, Me.FrmLogoutUser, Me.ToolStripSeparator1, Me.FrmCloseForm, Me.FrmIconsForm, Me.ToolStripSeparator2, Me.FrmBachground, Me.FrmColorForm, Me.ToolStripSeparator3, Me.FrmEngLang, Me.ToolStripSeparator4, Me.FrnCal, Me.ToolStripSeparator5, Me.FrmTask, Me.FrmCalnderEvenvt, Me.ToolStripSeparator6, Me.FrmEmail, Me.FrmSendSMS, Me.ToolStripSeparator7, Me.FrmExitSystem})
        Me.MuFile.Name = "MuFile"
        Me.MuFile.Text = "ملف"
        Me.FrmChangePass.Name = "FrmChangePass"
        Me.FrmChangePass.Text = "تغيير كلمة المرور"
        Me.FrmLogoutUser.Name = "FrmLogoutUser"
        Me.FrmLogoutUser.ShortcutKeyDisplayString = "Shift+Esc"
        Me.FrmLogoutUser.Text = "تسجيل خروج المستخدم"
        Me.FrmCloseForm.Name = "FrmCloseForm"
        Me.FrmCloseForm.Text = "إغلاق جميع النوافذ"
        Me.FrmIconsForm.Name = "FrmIconsForm"
        Me.FrmIconsForm.Text = "شاشة الأيقونات"
        Me.FrmBachground.Name = "FrmBachground"
        Me.FrmBachground.Text = "تغيير الخلفية"
        Me.FrmColorForm.Name = "FrmColorForm"
        Me.FrmColorForm.Text = "ألوان الواجهة"
        Me.FrmEngLang.Name = "FrmEngLang"
        Me.FrmEngLang.ShortcutKeyDisplayString = "Ctrl+E"
        Me.FrmEngLang.Text = "English"
        Me.FrnCal.Name = "FrnCal"
        Me.FrnCal.Text = "الآلة الحاسبة"
        Me.FrmTask.Name = "FrmTask"
        Me.FrmTask.Text = "المهام والرسائل"
        Me.FrmCalnderEvenvt.Name = "FrmCalnderEvenvt"
        Me.FrmCalnderEvenvt.Text = "تقويم المواعيد"
        Me.FrmEmail.Name = "FrmEmail"
        Me.FrmEmail.Text = "إرسال بريد إلكتروني"
        Me.FrmSendSMS.Name = "FrmSendSMS"
        Me.FrmSendSMS.Text = "إرسال رسائل نصية"
        Me.FrmExitSystem.Name = "FrmExitSystem"
        Me.FrmExitSystem.Text = "خروج من النظام"
        '
        'البياناتالاساسيهToolStripMenuItem (Basic Data menu)
        '
        Me.البياناتالاساسيهToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.FrmCompany, Me.ToolStripSeparator8, Me.FrmBranch, Me.FrmWarehouse, Me.FrmBranchWare, Me.ToolStripSeparator9, Me.FrmCurrency, Me.FrmCostCenter, Me.FrmFunds, Me.ToolStripSeparator10, Me.FrmSalesman, Me.ToolStripSeparator11, Me.FrmCustomerG, Me.FrmCustomer, Me.FrmCustomerCash, Me.ToolStripSeparator12, Me.FrmProviderG, Me.FrmProvider, Me.ToolStripSeparator13, Me.FrmGroup, Me.FrmUnit, Me.FrmDetails, Me.ToolStripSeparator17, Me.FrmItems, Me.FrmCopyItem, Me.ToolStripSeparator18, Me.FrmItemJoins, Me.FrmItemAlternative, Me.ToolStripSeparator19, Me.FrmPriceItem, Me.FrmBarcodeItems, Me.ToolStripSeparator20, Me.FrmCars, Me.ToolStripSeparator21, Me.FrmImportData})
        Me.البياناتالاساسيهToolStripMenuItem.Name = "البياناتالاساسيهToolStripMenuItem"
        Me.البياناتالاساسيهToolStripMenuItem.Text = "البيانات الأساسية"
        Me.FrmCompany.Name = "FrmCompany"
        Me.FrmCompany.Text = "بيانات الشركة"
        Me.FrmBranch.Name = "FrmBranch"
        Me.FrmBranch.Text = "الفروع"
        Me.FrmWarehouse.Name = "FrmWarehouse"
        Me.FrmWarehouse.Text = "المستودعات"
        Me.FrmBranchWare.Name = "FrmBranchWare"
        Me.FrmBranchWare.Text = "ربط الفروع بالمستودعات"
        Me.FrmCurrency.Name = "FrmCurrency"
        Me.FrmCurrency.Text = "العملات"
        Me.FrmCostCenter.Name = "FrmCostCenter"
        Me.FrmCostCenter.Text = "مراكز التكلفة"
        Me.FrmFunds.Name = "FrmFunds"
        Me.FrmFunds.Text = "الصناديق والبنوك"
        Me.FrmSalesman.Name = "FrmSalesman"
        Me.FrmSalesman.Text = "مندوبو المبيعات"
        Me.FrmCustomerG.Name = "FrmCustomerG"
        Me.FrmCustomerG.Text = "مجموعات العملاء"
        Me.FrmCustomer.Name = "FrmCustomer"
        Me.FrmCustomer.Text = "العملاء"
        Me.FrmCustomerCash.Name = "FrmCustomerCash"
        Me.FrmCustomerCash.Text = "عملاء برنامج النقاط"
        Me.FrmProviderG.Name = "FrmProviderG"
        Me.FrmProviderG.Text = "مجموعات الموردين"
        Me.FrmProvider.Name = "FrmProvider"
        Me.FrmProvider.Text = "الموردون"
        Me.FrmGroup.Name = "FrmGroup"
        Me.FrmGroup.Text = "مجموعات الأصناف"
        Me.FrmUnit.Name = "FrmUnit"
        Me.FrmUnit.Text = "الوحدات"
        Me.FrmDetails.DropDownItems.AddRange(New ToolStripItem() {Me.FrmClasses, Me.ToolStripSeparator14, Me.FrmSizes, Me.ToolStripSeparator15, Me.FrmColor, Me.ToolStripSeparator16, Me.FrmModels})
        Me.FrmDetails.Name = "FrmDetails"
        Me.FrmDetails.Text = "تفاصيل الأصناف"
        Me.FrmClasses.Name = "FrmClasses"
        Me.FrmClasses.Text = "الفئات"
        Me.FrmSizes.Name = "FrmSizes"
        Me.FrmSizes.Text = "المقاسات"
        Me.FrmColor.Name = "FrmColor"
        Me.FrmColor.Text = "الألوان"
        Me.FrmModels.Name = "FrmModels"
        Me.FrmModels.Text = "الموديلات"
        Me.FrmItems.Name = "FrmItems"
        Me.FrmItems.ShortcutKeyDisplayString = "F3"
        Me.FrmItems.Text = "الأصناف"
        Me.FrmCopyItem.Name = "FrmCopyItem"
        Me.FrmCopyItem.Text = "نسخ الأصناف"
        Me.FrmItemJoins.Name = "FrmItemJoins"
        Me.FrmItemJoins.Text = "الأصناف المرتبطة"
        Me.FrmItemAlternative.Name = "FrmItemAlternative"
        Me.FrmItemAlternative.Text = "الأصناف البديلة"
        Me.FrmPriceItem.Name = "FrmPriceItem"
        Me.FrmPriceItem.Text = "تعديل أسعار الأصناف"
        Me.FrmBarcodeItems.Name = "FrmBarcodeItems"
        Me.FrmBarcodeItems.Text = "ملصقات الباركود"
        Me.FrmCars.Name = "FrmCars"
        Me.FrmCars.Text = "بيانات السيارات"
        Me.FrmImportData.DropDownItems.AddRange(New ToolStripItem() {Me.FrmImportItems, Me.ToolStripSeparator22, Me.FrmImportCustomer, Me.FrmImportCustPoint, Me.ToolStripSeparator23, Me.FrmImportProvider, Me.ToolStripSeparator24, Me.FrmImportEmpl})
        Me.FrmImportData.Name = "FrmImportData"
        Me.FrmImportData.Text = "استيراد البيانات"
        Me.FrmImportItems.Name = "FrmImportItems"
        Me.FrmImportItems.Text = "استيراد الأصناف"
        Me.FrmImportCustomer.Name = "FrmImportCustomer"
        Me.FrmImportCustomer.Text = "استيراد العملاء"
        Me.FrmImportCustPoint.Name = "FrmImportCustPoint"
        Me.FrmImportCustPoint.Text = "استيراد عملاء النقاط"
        Me.FrmImportProvider.Name = "FrmImportProvider"
        Me.FrmImportProvider.Text = "استيراد الموردين"
        Me.FrmImportEmpl.Name = "FrmImportEmpl"
        Me.FrmImportEmpl.Text = "استيراد الموظفين"
        '
        'InventoryToolStripMenuItem (Inventory menu)
        '
        Me.InventoryToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.FrmOpenQty, Me.ToolStripSeparator25, Me.FrmEditAddQty, Me.FrmEditSubQty, Me.ToolStripSeparator26, Me.FrmTransferQty, Me.FrmReceiveQty, Me.ToolStripSeparator27, Me.FrmOutQty, Me.FrmInQty, Me.ToolStripSeparator28, Me.FrmInventoryStock, Me.FrmBarcodeStock, Me.ToolStripSeparator29, Me.FrmPageStock, Me.FrmStockPeriod, Me.ToolStripSeparator30, Me.FrmMainQty, Me.FrmMantCostItem, Me.FrmEditCostSalesInvoice, Me.ToolStripSeparator31, Me.FrmSearchBarcodeNo, Me.FrmItemBatchNo})
        Me.InventoryToolStripMenuItem.Name = "InventoryToolStripMenuItem"
        Me.InventoryToolStripMenuItem.Text = "المخزون"
        Me.FrmOpenQty.Name = "FrmOpenQty"
        Me.FrmOpenQty.Text = "بضاعة أول المدة"
        Me.FrmEditAddQty.Name = "FrmEditAddQty"
        Me.FrmEditAddQty.Text = "تسوية مخزنية بالإضافة"
        Me.FrmEditSubQty.Name = "FrmEditSubQty"
        Me.FrmEditSubQty.Text = "تسوية مخزنية بالخصم"
        Me.FrmTransferQty.Name = "FrmTransferQty"
        Me.FrmTransferQty.Text = "تحويل بين الفروع"
        Me.FrmReceiveQty.Name = "FrmReceiveQty"
        Me.FrmReceiveQty.Text = "استلام التحويلات"
        Me.FrmOutQty.Name = "FrmOutQty"
        Me.FrmOutQty.Text = "صرف بضاعة"
        Me.FrmInQty.Name = "FrmInQty"
        Me.FrmInQty.Text = "توريد بضاعة"
        Me.FrmInventoryStock.Name = "FrmInventoryStock"
        Me.FrmInventoryStock.ShortcutKeyDisplayString = "F2"
        Me.FrmInventoryStock.Text = "جرد المخزون"
        Me.FrmBarcodeStock.Name = "FrmBarcodeStock"
        Me.FrmBarcodeStock.Text = "الجرد بالباركود"
        Me.FrmPageStock.Name = "FrmPageStock"
        Me.FrmPageStock.Text = "صفحات الجرد"
        Me.FrmStockPeriod.Name = "FrmStockPeriod"
        Me.FrmStockPeriod.Text = "الجرد الدوري"
        Me.FrmMainQty.Name = "FrmMainQty"
        Me.FrmMainQty.Text = "صيانة حركة الأصناف"
        Me.FrmMantCostItem.Name = "FrmMantCostItem"
        Me.FrmMantCostItem.Text = "صيانة تكلفة الأصناف"
        Me.FrmEditCostSalesInvoice.Name = "FrmEditCostSalesInvoice"
        Me.FrmEditCostSalesInvoice.Text = "صيانة تكلفة فواتير المبيعات"
        Me.FrmSearchBarcodeNo.Name = "FrmSearchBarcodeNo"
        Me.FrmSearchBarcodeNo.ShortcutKeyDisplayString = "F7"
        Me.FrmSearchBarcodeNo.Text = "البحث بالباركود"
        Me.FrmItemBatchNo.Name = "FrmItemBatchNo"
        Me.FrmItemBatchNo.Text = "البحث برقم التشغيلة"
        '
        'TsBalanceCustomer (Sales menu)
        '
        Me.TsBalanceCustomer.DropDownItems.AddRange(New ToolStripItem() {Me.FrmQuotation, Me.FrmSpecialOffer, Me.ToolStripSeparator32, Me.FrmJobOrder, Me.FrmReturnJobOrder, Me.ToolStripSeparator33, Me.FrmPreparationOrder, Me.ToolStripSeparator34, Me.FrmSalesInvoice, Me.FrmReturnSalesInvoice, Me.ToolStripSeparator35, Me.FrmSalesInvoiceCashier, Me.FrmReturnSalesInvoiceCashier, Me.FrmSalesInvoiceCashierD, Me.ToolStripSeparator36, Me.FrmInventoryCashier, Me.ToolStripSeparator37, Me.FrmReciveSalesInvoice, Me.FrmEditPaymentInvoice, Me.ToolStripSeparator38, Me.FrmLimitDebit, Me.ToolStripSeparator39, Me.FrmDiscountCards})
        Me.TsBalanceCustomer.Name = "TsBalanceCustomer"
        Me.TsBalanceCustomer.Text = "المبيعات"
        Me.FrmQuotation.Name = "FrmQuotation"
        Me.FrmQuotation.Text = "عروض الأسعار"
        Me.FrmSpecialOffer.Name = "FrmSpecialOffer"
        Me.FrmSpecialOffer.Text = "العروض الخاصة"
        Me.FrmJobOrder.Name = "FrmJobOrder"
        Me.FrmJobOrder.Text = "أوامر الحجز"
        Me.FrmReturnJobOrder.Name = "FrmReturnJobOrder"
        Me.FrmReturnJobOrder.Text = "مرتجع أوامر الحجز"
        Me.FrmPreparationOrder.Name = "FrmPreparationOrder"
        Me.FrmPreparationOrder.Text = "أوامر التجهيز"
        Me.FrmSalesInvoice.Name = "FrmSalesInvoice"
        Me.FrmSalesInvoice.ShortcutKeyDisplayString = "F12"
        Me.FrmSalesInvoice.Text = "فاتورة مبيعات"
        Me.FrmReturnSalesInvoice.Name = "FrmReturnSalesInvoice"
        Me.FrmReturnSalesInvoice.Text = "مرتجع مبيعات"
        Me.FrmSalesInvoiceCashier.Name = "FrmSalesInvoiceCashier"
        Me.FrmSalesInvoiceCashier.ShortcutKeyDisplayString = "F1"
        Me.FrmSalesInvoiceCashier.Text = "فاتورة الكاشير"
        Me.FrmReturnSalesInvoiceCashier.Name = "FrmReturnSalesInvoiceCashier"
        Me.FrmReturnSalesInvoiceCashier.Text = "مرتجع الكاشير"
        Me.FrmSalesInvoiceCashierD.Name = "FrmSalesInvoiceCashierD"
        Me.FrmSalesInvoiceCashierD.Text = "فاتورة الكاشير - شاشة العرض"
        Me.FrmInventoryCashier.Name = "FrmInventoryCashier"
        Me.FrmInventoryCashier.Text = "جرد صندوق الكاشير"
        Me.FrmReciveSalesInvoice.Name = "FrmReciveSalesInvoice"
        Me.FrmReciveSalesInvoice.Text = "تسليم فواتير المبيعات"
        Me.FrmEditPaymentInvoice.Name = "FrmEditPaymentInvoice"
        Me.FrmEditPaymentInvoice.Text = "تعديل طريقة الدفع"
        Me.FrmLimitDebit.Name = "FrmLimitDebit"
        Me.FrmLimitDebit.Text = "الحد الائتماني للعملاء"
        Me.FrmDiscountCards.Name = "FrmDiscountCards"
        Me.FrmDiscountCards.Text = "بطاقات الخصم"
        '
        'PurchasesToolStripMenuItem (Purchases menu)
        '
        Me.PurchasesToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.FrmOrderPurchase, Me.ToolStripSeparator40, Me.FrmPurchaseInvoice, Me.FrmReturnPurchaseInvoice, Me.ToolStripSeparator41, Me.FrmLackQtyOrder, Me.ToolStripSeparator42, Me.FrmRqustedQty})
        Me.PurchasesToolStripMenuItem.Name = "PurchasesToolStripMenuItem"
        Me.PurchasesToolStripMenuItem.Text = "المشتريات"
        Me.FrmOrderPurchase.Name = "FrmOrderPurchase"
        Me.FrmOrderPurchase.Text = "أمر شراء"
        Me.FrmPurchaseInvoice.Name = "FrmPurchaseInvoice"
        Me.FrmPurchaseInvoice.ShortcutKeyDisplayString = "F11"
        Me.FrmPurchaseInvoice.Text = "فاتورة مشتريات"
        Me.FrmReturnPurchaseInvoice.Name = "FrmReturnPurchaseInvoice"
        Me.FrmReturnPurchaseInvoice.Text = "مرتجع مشتريات"
        Me.FrmLackQtyOrder.Name = "FrmLackQtyOrder"
        Me.FrmLackQtyOrder.Text = "طلب نواقص الفروع"
        Me.FrmRqustedQty.DropDownItems.AddRange(New ToolStripItem() {Me.FrmRqustedQtyPoint, Me.ToolStripSeparator43, Me.FrmRqustedQtySales})
        Me.FrmRqustedQty.Name = "FrmRqustedQty"
        Me.FrmRqustedQty.Text = "الكميات المطلوبة"
        Me.FrmRqustedQtyPoint.Name = "FrmRqustedQtyPoint"
        Me.FrmRqustedQtyPoint.Text = "حسب حد الطلب"
        Me.FrmRqustedQtySales.Name = "FrmRqustedQtySales"
        Me.FrmRqustedQtySales.Text = "حسب المبيعات"
        '
        'ToolStripMenuItem1 (Production menu)
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New ToolStripItem() {Me.FrmComponentsItems, Me.ToolStripSeparator44, Me.FrmTypeStatsProduction, Me.FrmTypeCostProduction, Me.ToolStripSeparator45, Me.FrmPlanProduction, Me.FrmProductionOrder, Me.FrmRecipetProdctionOrder, Me.ToolStripSeparator46, Me.FrmSortedOrder, Me.FrmExpenessDistribution, Me.ToolStripSeparator47, Me.FrmCompliexOrder, Me.FrmReturnCompliexOrder, Me.ToolStripSeparator48, Me.FrmReportCompanantItems, Me.FrmReportComplexItems, Me.ToolStripSeparator49, Me.FrmReportPlanProduction, Me.FrmReportProductionOrder, Me.FrmReportReceiptProductionOrder, Me.FrmReportExpenssDis, Me.ToolStripSeparator50, Me.FrmReporatSortedProduction, Me.FrmReportMovementProduction, Me.FrmDeviationProduction, Me.ToolStripSeparator54, Me.FrmReportStatProduction, Me.FrmReportLossProduction, Me.ToolStripSeparator55, Me.FrmReportQtyProduction, Me.FrmReportCostProduction})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "الإنتاج"
        Me.FrmComponentsItems.Name = "FrmComponentsItems"
        Me.FrmComponentsItems.Text = "مكونات الأصناف"
        Me.FrmTypeStatsProduction.Name = "FrmTypeStatsProduction"
        Me.FrmTypeStatsProduction.Text = "أنواع الإنتاج"
        Me.FrmTypeCostProduction.Name = "FrmTypeCostProduction"
        Me.FrmTypeCostProduction.Text = "أنواع تكاليف الإنتاج"
        Me.FrmPlanProduction.Name = "FrmPlanProduction"
        Me.FrmPlanProduction.Text = "خطة الإنتاج"
        Me.FrmProductionOrder.Name = "FrmProductionOrder"
        Me.FrmProductionOrder.ShortcutKeyDisplayString = "F8"
        Me.FrmProductionOrder.Text = "أمر إنتاج"
        Me.FrmRecipetProdctionOrder.Name = "FrmRecipetProdctionOrder"
        Me.FrmRecipetProdctionOrder.Text = "استلام الإنتاج"
        Me.FrmSortedOrder.Name = "FrmSortedOrder"
        Me.FrmSortedOrder.Text = "فرز الإنتاج"
        Me.FrmExpenessDistribution.Name = "FrmExpenessDistribution"
        Me.FrmExpenessDistribution.Text = "توزيع مصروفات الإنتاج"
        Me.FrmCompliexOrder.Name = "FrmCompliexOrder"
        Me.FrmCompliexOrder.Text = "أمر تجميع"
        Me.FrmReturnCompliexOrder.Name = "FrmReturnCompliexOrder"
        Me.FrmReturnCompliexOrder.Text = "مرتجع أمر تجميع"
        Me.FrmReportCompanantItems.Name = "FrmReportCompanantItems"
        Me.FrmReportCompanantItems.Text = "تقرير مكونات الأصناف"
        Me.FrmReportComplexItems.Name = "FrmReportComplexItems"
        Me.FrmReportComplexItems.Text = "تقرير أوامر التجميع"
        Me.FrmReportPlanProduction.Name = "FrmReportPlanProduction"
        Me.FrmReportPlanProduction.Text = "تقرير خطط الإنتاج"
        Me.FrmReportProductionOrder.Name = "FrmReportProductionOrder"
        Me.FrmReportProductionOrder.Text = "تقرير أوامر الإنتاج"
        Me.FrmReportReceiptProductionOrder.Name = "FrmReportReceiptProductionOrder"
        Me.FrmReportReceiptProductionOrder.Text = "تقرير استلام الإنتاج"
        Me.FrmReportExpenssDis.Name = "FrmReportExpenssDis"
        Me.FrmReportExpenssDis.Text = "تقرير توزيع المصروفات"
        Me.FrmReporatSortedProduction.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportSortedProductionT, Me.ToolStripSeparator51, Me.FrmReportSortedProductionD})
        Me.FrmReporatSortedProduction.Name = "FrmReporatSortedProduction"
        Me.FrmReporatSortedProduction.Text = "تقارير فرز الإنتاج"
        Me.FrmReportSortedProductionT.Name = "FrmReportSortedProductionT"
        Me.FrmReportSortedProductionT.Text = "إجمالي"
        Me.FrmReportSortedProductionD.Name = "FrmReportSortedProductionD"
        Me.FrmReportSortedProductionD.Text = "تحليلي"
        Me.FrmReportMovementProduction.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportMovementProductionSummary, Me.ToolStripSeparator52, Me.FrmReportMovementProductionDetails})
        Me.FrmReportMovementProduction.Name = "FrmReportMovementProduction"
        Me.FrmReportMovementProduction.Text = "حركة كميات الإنتاج"
        Me.FrmReportMovementProductionSummary.Name = "FrmReportMovementProductionSummary"
        Me.FrmReportMovementProductionSummary.Text = "إجمالي"
        Me.FrmReportMovementProductionDetails.Name = "FrmReportMovementProductionDetails"
        Me.FrmReportMovementProductionDetails.Text = "تفصيلي"
        Me.FrmDeviationProduction.DropDownItems.AddRange(New ToolStripItem() {Me.FrmDeviationProductionT, Me.ToolStripSeparator53, Me.FrmDeviationProductionD})
        Me.FrmDeviationProduction.Name = "FrmDeviationProduction"
        Me.FrmDeviationProduction.Text = "انحرافات الإنتاج"
        Me.FrmDeviationProductionT.Name = "FrmDeviationProductionT"
        Me.FrmDeviationProductionT.Text = "إجمالي"
        Me.FrmDeviationProductionD.Name = "FrmDeviationProductionD"
        Me.FrmDeviationProductionD.Text = "تفصيلي"
        Me.FrmReportStatProduction.Name = "FrmReportStatProduction"
        Me.FrmReportStatProduction.Text = "تفاصيل الإنتاج"
        Me.FrmReportLossProduction.Name = "FrmReportLossProduction"
        Me.FrmReportLossProduction.Text = "فاقد الإنتاج"
        Me.FrmReportQtyProduction.Name = "FrmReportQtyProduction"
        Me.FrmReportQtyProduction.Text = "الإنتاج النظري"
        Me.FrmReportCostProduction.Name = "FrmReportCostProduction"
        Me.FrmReportCostProduction.Text = "تكاليف الإنتاج"
        '
        'AccountingToolStripMenuItem (Accounting menu)
        '
        Me.AccountingToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.FrmAccountingSetting, Me.ToolStripSeparator56, Me.FrmChartOfAccount, Me.FrmCardAccount, Me.FrmOpenBalance, Me.ToolStripSeparator57, Me.FrmGaidEntry, Me.ToolStripSeparator58, Me.FrmReceiptVouchersN, Me.FrmReceiptVouchersC, Me.ToolStripSeparator59, Me.FrmPaymentVouchersN, Me.FrmPaymentVouchersC, Me.ToolStripSeparator60, Me.FrmDiscountVouchares, Me.FrmPromissoryVouchers, Me.ToolStripSeparator61, Me.FrmDopistBank, Me.ToolStripSeparator62, Me.FrmPostDoc, Me.FrmSearchDoc, Me.ToolStripSeparator63, Me.FrmGroupsAssets, Me.FrmCardsAssets, Me.ToolStripSeparator64, Me.FrmVirualBalance, Me.ToolStripSeparator65, Me.FrmMantanChart, Me.ToolStripSeparator67, Me.FrmRotatAccount, Me.FrmCloseFini})
        Me.AccountingToolStripMenuItem.Name = "AccountingToolStripMenuItem"
        Me.AccountingToolStripMenuItem.Text = "الحسابات"
        Me.FrmAccountingSetting.Name = "FrmAccountingSetting"
        Me.FrmAccountingSetting.Text = "الحسابات الرئيسية للشركة"
        Me.FrmChartOfAccount.Name = "FrmChartOfAccount"
        Me.FrmChartOfAccount.Text = "الدليل المحاسبي"
        Me.FrmCardAccount.Name = "FrmCardAccount"
        Me.FrmCardAccount.ShortcutKeyDisplayString = "F9"
        Me.FrmCardAccount.Text = "بطاقات الحسابات"
        Me.FrmOpenBalance.Name = "FrmOpenBalance"
        Me.FrmOpenBalance.Text = "الأرصدة الافتتاحية"
        Me.FrmGaidEntry.Name = "FrmGaidEntry"
        Me.FrmGaidEntry.ShortcutKeyDisplayString = "F10"
        Me.FrmGaidEntry.Text = "قيد يومية"
        Me.FrmReceiptVouchersN.Name = "FrmReceiptVouchersN"
        Me.FrmReceiptVouchersN.ShortcutKeyDisplayString = "F4"
        Me.FrmReceiptVouchersN.Text = "سند قبض"
        Me.FrmReceiptVouchersC.Name = "FrmReceiptVouchersC"
        Me.FrmReceiptVouchersC.Text = "سند قبض متعدد"
        Me.FrmPaymentVouchersN.Name = "FrmPaymentVouchersN"
        Me.FrmPaymentVouchersN.ShortcutKeyDisplayString = "F5"
        Me.FrmPaymentVouchersN.Text = "سند صرف"
        Me.FrmPaymentVouchersC.Name = "FrmPaymentVouchersC"
        Me.FrmPaymentVouchersC.Text = "سند صرف متعدد"
        Me.FrmDiscountVouchares.Name = "FrmDiscountVouchares"
        Me.FrmDiscountVouchares.ShortcutKeyDisplayString = "F6"
        Me.FrmDiscountVouchares.Text = "سند خصم"
        Me.FrmPromissoryVouchers.Name = "FrmPromissoryVouchers"
        Me.FrmPromissoryVouchers.Text = "الكمبيالات"
        Me.FrmDopistBank.Name = "FrmDopistBank"
        Me.FrmDopistBank.Text = "الإيداعات البنكية"
        Me.FrmPostDoc.Name = "FrmPostDoc"
        Me.FrmPostDoc.Text = "ترحيل المستندات"
        Me.FrmSearchDoc.Name = "FrmSearchDoc"
        Me.FrmSearchDoc.ShortcutKeyDisplayString = "Ctrl+S"
        Me.FrmSearchDoc.Text = "البحث عن المستندات"
        Me.FrmGroupsAssets.Name = "FrmGroupsAssets"
        Me.FrmGroupsAssets.Text = "مجموعات الأصول الثابتة"
        Me.FrmCardsAssets.Name = "FrmCardsAssets"
        Me.FrmCardsAssets.Text = "بطاقات الأصول الثابتة"
        Me.FrmVirualBalance.Name = "FrmVirualBalance"
        Me.FrmVirualBalance.Text = "الأرصدة التقديرية"
        Me.FrmMantanChart.DropDownItems.AddRange(New ToolStripItem() {Me.FrmMantanChartF, Me.ToolStripSeparator66, Me.FrmMantanChartS})
        Me.FrmMantanChart.Name = "FrmMantanChart"
        Me.FrmMantanChart.Text = "طباعة الدليل المحاسبي"
        Me.FrmMantanChartF.Name = "FrmMantanChartF"
        Me.FrmMantanChartF.Text = "النموذج الأول"
        Me.FrmMantanChartS.Name = "FrmMantanChartS"
        Me.FrmMantanChartS.Text = "النموذج الثاني"
        Me.FrmRotatAccount.Name = "FrmRotatAccount"
        Me.FrmRotatAccount.Text = "تدوير الأرصدة"
        Me.FrmCloseFini.Name = "FrmCloseFini"
        Me.FrmCloseFini.Text = "إقفال السنة المالية"
        '
        'ToolStripMenuItem4 (Human Resources menu)
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New ToolStripItem() {Me.FrmEmployee, Me.ToolStripSeparator68, Me.FrmDeparments, Me.FrmJobsEmployee, Me.FrmQulfcationEmployee, Me.FrmStatsEmployee, Me.FrmPlanEmployees, Me.ToolStripSeparator69, Me.FrmAttendanceEmployee, Me.FrmMovementEmployess, Me.ToolStripSeparator73, Me.ToolStripMenuItem20, Me.ToolStripMenuItem5, Me.ToolStripSeparator79, Me.FrmLeaveOrder, Me.FrmLoansOrder, Me.ToolStripSeparator80, Me.FrmFormExit, Me.FrmFormsLetter, Me.ToolStripSeparator81, Me.FrmReportEmployess, Me.FrmEmployeeBalance})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "شؤون الموظفين"
        Me.FrmEmployee.Name = "FrmEmployee"
        Me.FrmEmployee.Text = "بيانات الموظفين"
        Me.FrmDeparments.Name = "FrmDeparments"
        Me.FrmDeparments.Text = "الأقسام"
        Me.FrmJobsEmployee.Name = "FrmJobsEmployee"
        Me.FrmJobsEmployee.Text = "الوظائف"
        Me.FrmQulfcationEmployee.Name = "FrmQulfcationEmployee"
        Me.FrmQulfcationEmployee.Text = "المؤهلات"
        Me.FrmStatsEmployee.Name = "FrmStatsEmployee"
        Me.FrmStatsEmployee.Text = "حالات الموظفين"
        Me.FrmPlanEmployees.Name = "FrmPlanEmployees"
        Me.FrmPlanEmployees.Text = "الهيكل التنظيمي"
        Me.FrmAttendanceEmployee.DropDownItems.AddRange(New ToolStripItem() {Me.FrmAttandanceWezird, Me.ToolStripSeparator70, Me.FrmTransferFinger, Me.ToolStripSeparator71, Me.FrmAttandanceTotal, Me.ToolStripSeparator72, Me.FrmAttandanceDetails})
        Me.FrmAttendanceEmployee.Name = "FrmAttendanceEmployee"
        Me.FrmAttendanceEmployee.Text = "الحضور والانصراف"
        Me.FrmAttandanceWezird.Name = "FrmAttandanceWezird"
        Me.FrmAttandanceWezird.Text = "تسجيل الحضور الآلي"
        Me.FrmTransferFinger.Name = "FrmTransferFinger"
        Me.FrmTransferFinger.Text = "نقل بيانات البصمة"
        Me.FrmAttandanceTotal.Name = "FrmAttandanceTotal"
        Me.FrmAttandanceTotal.Text = "تقرير الحضور الإجمالي"
        Me.FrmAttandanceDetails.Name = "FrmAttandanceDetails"
        Me.FrmAttandanceDetails.Text = "تقرير الحضور التفصيلي"
        Me.FrmMovementEmployess.Name = "FrmMovementEmployess"
        Me.FrmMovementEmployess.Text = "حالة الإجازات الشهرية"
        Me.ToolStripMenuItem20.DropDownItems.AddRange(New ToolStripItem() {Me.FrmSalaryEm, Me.ToolStripSeparator74, Me.FrmPostSalary, Me.ToolStripSeparator75, Me.FrmComiiEmpolyee, Me.FrmDiscountEmployee, Me.ToolStripSeparator76, Me.FrmSaleryEmployees})
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Text = "الرواتب"
        Me.FrmSalaryEm.Name = "FrmSalaryEm"
        Me.FrmSalaryEm.Text = "رواتب الموظفين"
        Me.FrmPostSalary.Name = "FrmPostSalary"
        Me.FrmPostSalary.Text = "إعداد الرواتب الشهرية"
        Me.FrmComiiEmpolyee.Name = "FrmComiiEmpolyee"
        Me.FrmComiiEmpolyee.Text = "المكافآت"
        Me.FrmDiscountEmployee.Name = "FrmDiscountEmployee"
        Me.FrmDiscountEmployee.Text = "الخصومات"
        Me.FrmSaleryEmployees.DropDownItems.AddRange(New ToolStripItem() {Me.FrmSalaryTotal, Me.ToolStripSeparator77, Me.FrmSalaryDetails})
        Me.FrmSaleryEmployees.Name = "FrmSaleryEmployees"
        Me.FrmSaleryEmployees.Text = "كشوف الرواتب"
        Me.FrmSalaryTotal.Name = "FrmSalaryTotal"
        Me.FrmSalaryTotal.Text = "إجمالي"
        Me.FrmSalaryDetails.Name = "FrmSalaryDetails"
        Me.FrmSalaryDetails.Text = "تفصيلي"
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New ToolStripItem() {Me.TSLoans, Me.ToolStripSeparator78, Me.TsReportOfLoans})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "القروض"
        Me.TSLoans.Name = "TSLoans"
        Me.TSLoans.Text = "بيانات القروض"
        Me.TsReportOfLoans.Name = "TsReportOfLoans"
        Me.TsReportOfLoans.Text = "تقرير القروض"
        Me.FrmLeaveOrder.Name = "FrmLeaveOrder"
        Me.FrmLeaveOrder.Text = "طلب إجازة"
        Me.FrmLoansOrder.Name = "FrmLoansOrder"
        Me.FrmLoansOrder.Text = "طلب سلفة"
        Me.FrmFormExit.Name = "FrmFormExit"
        Me.FrmFormExit.Text = "إذن خروج"
        Me.FrmFormsLetter.Name = "FrmFormsLetter"
        Me.FrmFormsLetter.Text = "الخطابات"
        Me.FrmReportEmployess.Name = "FrmReportEmployess"
        Me.FrmReportEmployess.Text = "تقرير الموظفين"
        Me.FrmEmployeeBalance.Name = "FrmEmployeeBalance"
        Me.FrmEmployeeBalance.Text = "أرصدة الموظفين"
        '
        'ReportToolStripMenuItem (Reports menu)
        '
        Me.ReportToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripDropDownButton7, Me.ToolStripDropDownButton19, Me.ToolStripDropDownButton18})
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Text = "التقارير"
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportInventoryStocks, Me.ToolStripSeparator83, Me.FrmStockBalance, Me.ToolStripSeparator84, Me.FrmReportEditStock, Me.FrmReportIncomQty, Me.ToolStripSeparator85, Me.FrmReportTransferQty, Me.FrmReportTranasferQty, Me.FrmReportReceiveQty, Me.ToolStripSeparator86, Me.FrmIndexItem, Me.FrmStatementItems, Me.FrmMovementItemsTotal, Me.ToolStripSeparator88, Me.FrmMovementItemsDetails, Me.FrmMovementItemsAnlysis, Me.ToolStripSeparator89, Me.FrmReportProCuItems, Me.ToolStripSeparator90, Me.FrmExpiredItems, Me.FrmStagnantItems, Me.ToolStripSeparator91, Me.FrmReportItemsJoin, Me.FrmExportItems})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "تقارير المخزون"
        Me.FrmReportInventoryStocks.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportStockTotal, Me.ToolStripSeparator82, Me.FrmReportStockDetails})
        Me.FrmReportInventoryStocks.Name = "FrmReportInventoryStocks"
        Me.FrmReportInventoryStocks.Text = "تقارير الجرد"
        Me.FrmReportStockTotal.Name = "FrmReportStockTotal"
        Me.FrmReportStockTotal.Text = "إجمالي"
        Me.FrmReportStockDetails.Name = "FrmReportStockDetails"
        Me.FrmReportStockDetails.Text = "تفصيلي"
        Me.FrmStockBalance.Name = "FrmStockBalance"
        Me.FrmStockBalance.Text = "أرصدة المخزون بالفروع"
        Me.FrmReportEditStock.Name = "FrmReportEditStock"
        Me.FrmReportEditStock.Text = "التسويات المخزنية"
        Me.FrmReportIncomQty.Name = "FrmReportIncomQty"
        Me.FrmReportIncomQty.Text = "الصرف والتوريد"
        Me.FrmReportTransferQty.Name = "FrmReportTransferQty"
        Me.FrmReportTransferQty.Text = "التحويلات بين الفروع"
        Me.FrmReportTranasferQty.Name = "FrmReportTranasferQty"
        Me.FrmReportTranasferQty.Text = "كميات التحويلات"
        Me.FrmReportReceiveQty.Name = "FrmReportReceiveQty"
        Me.FrmReportReceiveQty.Text = "استلام التحويلات"
        Me.FrmIndexItem.DropDownItems.AddRange(New ToolStripItem() {Me.FrmIndexTotal, Me.ToolStripSeparator87, Me.FrmIndexDetalis})
        Me.FrmIndexItem.Name = "FrmIndexItem"
        Me.FrmIndexItem.Text = "فهرس الأصناف"
        Me.FrmIndexTotal.Name = "FrmIndexTotal"
        Me.FrmIndexTotal.Text = "إجمالي"
        Me.FrmIndexDetalis.Name = "FrmIndexDetalis"
        Me.FrmIndexDetalis.Text = "تفصيلي"
        Me.FrmStatementItems.Name = "FrmStatementItems"
        Me.FrmStatementItems.Text = "كشف حركة صنف"
        Me.FrmMovementItemsTotal.Name = "FrmMovementItemsTotal"
        Me.FrmMovementItemsTotal.Text = "حركة الأصناف الإجمالية"
        Me.FrmMovementItemsDetails.Name = "FrmMovementItemsDetails"
        Me.FrmMovementItemsDetails.Text = "حركة الأصناف التفصيلية"
        Me.FrmMovementItemsAnlysis.Name = "FrmMovementItemsAnlysis"
        Me.FrmMovementItemsAnlysis.Text = "حركة الأصناف بالفروع"
        Me.FrmReportProCuItems.Name = "FrmReportProCuItems"
        Me.FrmReportProCuItems.Text = "حركة الأصناف للعملاء والموردين"
        Me.FrmExpiredItems.Name = "FrmExpiredItems"
        Me.FrmExpiredItems.Text = "صلاحية الأصناف"
        Me.FrmStagnantItems.Name = "FrmStagnantItems"
        Me.FrmStagnantItems.Text = "الأصناف الراكدة"
        Me.FrmReportItemsJoin.Name = "FrmReportItemsJoin"
        Me.FrmReportItemsJoin.Text = "الأصناف المرتبطة"
        Me.FrmExportItems.Name = "FrmExportItems"
        Me.FrmExportItems.Text = "تصدير الأصناف"
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportQuotation, Me.FrmReportSptiaclOffer, Me.ToolStripSeparator92, Me.FrmReportJobOrder, Me.FrmReportReturnJobOrder, Me.FrmReportJobOrderQty, Me.ToolStripSeparator93, Me.FrmReportChart, Me.ToolStripSeparator94, Me.FrmReportSalesInvoice, Me.FrmReportReturnSalesInvoice, Me.ToolStripSeparator95, Me.FrmReportSalesInvoicePaynent, Me.FrmReportSalesInvoiceDue, Me.ToolStripSeparator96, Me.FrmReportSalesInvoiceReceipt, Me.FrmReportSalesQtyReceipt, Me.FrmReportPreparationOrder, Me.ToolStripSeparator97, Me.FrmReportCashier, Me.FrmReportInventoryCashier, Me.FrmNetworkBank, Me.ToolStripSeparator100, Me.FrmMovementSales, Me.FrmProfitItems, Me.FrmReportOfSalesInvoiceProfit, Me.ToolStripSeparator110, Me.FrmExpSales, Me.ToolStripSeparator112, Me.FrmCustomerItems, Me.FrmCustomersBalance, Me.FrmBalanceCustomerCash, Me.ToolStripSeparator113, Me.FrmReportSalesmanQty, Me.FrmMovementSalesman, Me.FrmIncomingSalesQty, Me.FrmSalesmnComission, Me.ToolStripSeparator115, Me.FrmSalesPriceItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "تقارير المبيعات"
        Me.FrmReportQuotation.Name = "FrmReportQuotation"
        Me.FrmReportQuotation.Text = "عروض الأسعار"
        Me.FrmReportSptiaclOffer.Name = "FrmReportSptiaclOffer"
        Me.FrmReportSptiaclOffer.Text = "العروض الخاصة"
        Me.FrmReportJobOrder.Name = "FrmReportJobOrder"
        Me.FrmReportJobOrder.Text = "أوامر الحجز"
        Me.FrmReportReturnJobOrder.Name = "FrmReportReturnJobOrder"
        Me.FrmReportReturnJobOrder.Text = "مرتجع أوامر الحجز"
        Me.FrmReportJobOrderQty.Name = "FrmReportJobOrderQty"
        Me.FrmReportJobOrderQty.Text = "كميات أوامر الحجز"
        Me.FrmReportChart.Name = "FrmReportChart"
        Me.FrmReportChart.Text = "الحجوزات"
        Me.FrmReportSalesInvoice.Name = "FrmReportSalesInvoice"
        Me.FrmReportSalesInvoice.Text = "فواتير المبيعات"
        Me.FrmReportReturnSalesInvoice.Name = "FrmReportReturnSalesInvoice"
        Me.FrmReportReturnSalesInvoice.Text = "مرتجع المبيعات"
        Me.FrmReportSalesInvoicePaynent.Name = "FrmReportSalesInvoicePaynent"
        Me.FrmReportSalesInvoicePaynent.Text = "مدفوعات فواتير المبيعات"
        Me.FrmReportSalesInvoiceDue.Name = "FrmReportSalesInvoiceDue"
        Me.FrmReportSalesInvoiceDue.Text = "استحقاقات العملاء"
        Me.FrmReportSalesInvoiceReceipt.Name = "FrmReportSalesInvoiceReceipt"
        Me.FrmReportSalesInvoiceReceipt.Text = "تسليم فواتير المبيعات"
        Me.FrmReportSalesQtyReceipt.Name = "FrmReportSalesQtyReceipt"
        Me.FrmReportSalesQtyReceipt.Text = "الكميات المسلمة"
        Me.FrmReportPreparationOrder.Name = "FrmReportPreparationOrder"
        Me.FrmReportPreparationOrder.Text = "أوامر التجهيز"
        Me.FrmReportCashier.DropDownItems.AddRange(New ToolStripItem() {Me.FrmCashierSalesTotal, Me.ToolStripSeparator98, Me.FrmCashierSalesDetails, Me.ToolStripSeparator99, Me.FrmCashierSalesAnlysis})
        Me.FrmReportCashier.Name = "FrmReportCashier"
        Me.FrmReportCashier.Text = "تقارير الكاشير"
        Me.FrmCashierSalesTotal.Name = "FrmCashierSalesTotal"
        Me.FrmCashierSalesTotal.Text = "إجمالي"
        Me.FrmCashierSalesDetails.Name = "FrmCashierSalesDetails"
        Me.FrmCashierSalesDetails.Text = "تفصيلي"
        Me.FrmCashierSalesAnlysis.Name = "FrmCashierSalesAnlysis"
        Me.FrmCashierSalesAnlysis.Text = "تحليل حسب الفروع"
        Me.FrmReportInventoryCashier.Name = "FrmReportInventoryCashier"
        Me.FrmReportInventoryCashier.Text = "جرد الكاشير التفصيلي"
        Me.FrmNetworkBank.Name = "FrmNetworkBank"
        Me.FrmNetworkBank.Text = "مدفوعات الشبكة"
        Me.FrmMovementSales.DropDownItems.AddRange(New ToolStripItem() {Me.TSSalesTypePeriod, Me.ToolStripSeparator101, Me.TSSalesTypeClass, Me.ToolStripSeparator102, Me.TSSalesTypeGroups, Me.ToolStripSeparator103, Me.TSSalesTypeCompanis, Me.ToolStripSeparator104, Me.TSSalesTypeItems, Me.ToolStripSeparator105, Me.TSSalesTypeWarehous, Me.ToolStripSeparator106, Me.TSSalesTypeCustomers})
        Me.FrmMovementSales.Name = "FrmMovementSales"
        Me.FrmMovementSales.Text = "حركة المبيعات"
        Me.TSSalesTypePeriod.Name = "TSSalesTypePeriod"
        Me.TSSalesTypePeriod.Text = "حسب الفترة"
        Me.TSSalesTypeClass.Name = "TSSalesTypeClass"
        Me.TSSalesTypeClass.Text = "حسب الفئات"
        Me.TSSalesTypeGroups.Name = "TSSalesTypeGroups"
        Me.TSSalesTypeGroups.Text = "حسب المجموعات"
        Me.TSSalesTypeCompanis.Name = "TSSalesTypeCompanis"
        Me.TSSalesTypeCompanis.Text = "حسب الشركات"
        Me.TSSalesTypeItems.Name = "TSSalesTypeItems"
        Me.TSSalesTypeItems.Text = "حسب الأصناف"
        Me.TSSalesTypeWarehous.Name = "TSSalesTypeWarehous"
        Me.TSSalesTypeWarehous.Text = "حسب المستودعات"
        Me.TSSalesTypeCustomers.Name = "TSSalesTypeCustomers"
        Me.TSSalesTypeCustomers.Text = "حسب العملاء"
        Me.FrmProfitItems.DropDownItems.AddRange(New ToolStripItem() {Me.FrmProfitItemTotal, Me.ToolStripSeparator107, Me.FrmProfitItemDetails, Me.ToolStripSeparator108, Me.FrmProfitItemAnlysis, Me.ToolStripSeparator109, Me.FrmProfitItemsMontly})
        Me.FrmProfitItems.Name = "FrmProfitItems"
        Me.FrmProfitItems.Text = "أرباح الأصناف"
        Me.FrmProfitItemTotal.Name = "FrmProfitItemTotal"
        Me.FrmProfitItemTotal.Text = "إجمالي"
        Me.FrmProfitItemDetails.Name = "FrmProfitItemDetails"
        Me.FrmProfitItemDetails.Text = "تفصيلي"
        Me.FrmProfitItemAnlysis.Name = "FrmProfitItemAnlysis"
        Me.FrmProfitItemAnlysis.Text = "تحليل حسب الفروع"
        Me.FrmProfitItemsMontly.Name = "FrmProfitItemsMontly"
        Me.FrmProfitItemsMontly.Text = "شهري حسب الفروع"
        Me.FrmReportOfSalesInvoiceProfit.Name = "FrmReportOfSalesInvoiceProfit"
        Me.FrmReportOfSalesInvoiceProfit.Text = "أرباح فواتير المبيعات"
        Me.FrmExpSales.DropDownItems.AddRange(New ToolStripItem() {Me.FrmExSalesTotal, Me.ToolStripSeparator111, Me.FrmExSalesDetails})
        Me.FrmExpSales.Name = "FrmExpSales"
        Me.FrmExpSales.Text = "مصاريف فواتير المبيعات"
        Me.FrmExSalesTotal.Name = "FrmExSalesTotal"
        Me.FrmExSalesTotal.Text = "إجمالي"
        Me.FrmExSalesDetails.Name = "FrmExSalesDetails"
        Me.FrmExSalesDetails.Text = "تفصيلي"
        Me.FrmCustomerItems.Name = "FrmCustomerItems"
        Me.FrmCustomerItems.Text = "أصناف العملاء"
        Me.FrmCustomersBalance.Name = "FrmCustomersBalance"
        Me.FrmCustomersBalance.Text = "أرصدة العملاء"
        Me.FrmBalanceCustomerCash.Name = "FrmBalanceCustomerCash"
        Me.FrmBalanceCustomerCash.Text = "أرصدة نقاط العملاء"
        Me.FrmReportSalesmanQty.Name = "FrmReportSalesmanQty"
        Me.FrmReportSalesmanQty.Text = "حركة المندوبين"
        Me.FrmMovementSalesman.Name = "FrmMovementSalesman"
        Me.FrmMovementSalesman.Text = "تفاصيل المندوبين"
        Me.FrmIncomingSalesQty.Name = "FrmIncomingSalesQty"
        Me.FrmIncomingSalesQty.Text = "أرصدة المندوبين"
        Me.FrmSalesmnComission.DropDownItems.AddRange(New ToolStripItem() {Me.SalesmnComissionTotal, Me.ToolStripSeparator114, Me.SalesmnComissionDetials})
        Me.FrmSalesmnComission.Name = "FrmSalesmnComission"
        Me.FrmSalesmnComission.Text = "عمولات المندوبين"
        Me.SalesmnComissionTotal.Name = "SalesmnComissionTotal"
        Me.SalesmnComissionTotal.Text = "إجمالي"
        Me.SalesmnComissionDetials.Name = "SalesmnComissionDetials"
        Me.SalesmnComissionDetials.Text = "تفصيلي"
        Me.FrmSalesPriceItem.Name = "FrmSalesPriceItem"
        Me.FrmSalesPriceItem.Text = "أسعار البيع"
        Me.ToolStripDropDownButton7.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportOrderPur, Me.ToolStripSeparator116, Me.FrmReportPurchasesInvoice, Me.FrmReportReturnPurchases, Me.ToolStripSeparator117, Me.FrmReportPurchaseInvoicePaynent, Me.FrmReportPurchaseDue, Me.ToolStripSeparator118, Me.FrmOrderLackInventory, Me.ToolStripSeparator119, Me.FrmPricePurchase, Me.ToolStripSeparator120, Me.FrmMovementPurchase, Me.FrmExpPuarchase, Me.ToolStripSeparator128, Me.FrmItemsProvider, Me.FrmProviderBalance})
        Me.ToolStripDropDownButton7.Name = "ToolStripDropDownButton7"
        Me.ToolStripDropDownButton7.Text = "تقارير المشتريات"
        Me.FrmReportOrderPur.Name = "FrmReportOrderPur"
        Me.FrmReportOrderPur.Text = "أوامر الشراء"
        Me.FrmReportPurchasesInvoice.Name = "FrmReportPurchasesInvoice"
        Me.FrmReportPurchasesInvoice.Text = "فواتير المشتريات"
        Me.FrmReportReturnPurchases.Name = "FrmReportReturnPurchases"
        Me.FrmReportReturnPurchases.Text = "مرتجع المشتريات"
        Me.FrmReportPurchaseInvoicePaynent.Name = "FrmReportPurchaseInvoicePaynent"
        Me.FrmReportPurchaseInvoicePaynent.Text = "مدفوعات فواتير المشتريات"
        Me.FrmReportPurchaseDue.Name = "FrmReportPurchaseDue"
        Me.FrmReportPurchaseDue.Text = "استحقاقات الموردين"
        Me.FrmOrderLackInventory.Name = "FrmOrderLackInventory"
        Me.FrmOrderLackInventory.Text = "نواقص الفروع"
        Me.FrmPricePurchase.Name = "FrmPricePurchase"
        Me.FrmPricePurchase.Text = "أسعار الشراء"
        Me.FrmMovementPurchase.DropDownItems.AddRange(New ToolStripItem() {Me.TSPurchaseTypePeriod, Me.ToolStripSeparator121, Me.TSPurchaseClassPeriod, Me.ToolStripSeparator122, Me.TSPurchaseGroupPeriod, Me.ToolStripSeparator123, Me.TSPurchaseCompanisPeriod, Me.ToolStripSeparator124, Me.TSPurchaseItemsPeriod, Me.ToolStripSeparator125, Me.TSPurchaseWarehousePeriod, Me.ToolStripSeparator126, Me.TSPurchaseSupplierPeriod})
        Me.FrmMovementPurchase.Name = "FrmMovementPurchase"
        Me.FrmMovementPurchase.Text = "حركة المشتريات"
        Me.TSPurchaseTypePeriod.Name = "TSPurchaseTypePeriod"
        Me.TSPurchaseTypePeriod.Text = "حسب الفترة"
        Me.TSPurchaseClassPeriod.Name = "TSPurchaseClassPeriod"
        Me.TSPurchaseClassPeriod.Text = "حسب الفئات"
        Me.TSPurchaseGroupPeriod.Name = "TSPurchaseGroupPeriod"
        Me.TSPurchaseGroupPeriod.Text = "حسب المجموعات"
        Me.TSPurchaseCompanisPeriod.Name = "TSPurchaseCompanisPeriod"
        Me.TSPurchaseCompanisPeriod.Text = "حسب الشركات"
        Me.TSPurchaseItemsPeriod.Name = "TSPurchaseItemsPeriod"
        Me.TSPurchaseItemsPeriod.Text = "حسب الأصناف"
        Me.TSPurchaseWarehousePeriod.Name = "TSPurchaseWarehousePeriod"
        Me.TSPurchaseWarehousePeriod.Text = "حسب المستودعات"
        Me.TSPurchaseSupplierPeriod.Name = "TSPurchaseSupplierPeriod"
        Me.TSPurchaseSupplierPeriod.Text = "حسب الموردين"
        Me.FrmExpPuarchase.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportPurchaseExpTotal, Me.ToolStripSeparator127, Me.FrmReportPurchaseExpDetails})
        Me.FrmExpPuarchase.Name = "FrmExpPuarchase"
        Me.FrmExpPuarchase.Text = "مصاريف فواتير المشتريات"
        Me.FrmReportPurchaseExpTotal.Name = "FrmReportPurchaseExpTotal"
        Me.FrmReportPurchaseExpTotal.Text = "إجمالي"
        Me.FrmReportPurchaseExpDetails.Name = "FrmReportPurchaseExpDetails"
        Me.FrmReportPurchaseExpDetails.Text = "تفصيلي"
        Me.FrmItemsProvider.Name = "FrmItemsProvider"
        Me.FrmItemsProvider.Text = "أصناف الموردين"
        Me.FrmProviderBalance.Name = "FrmProviderBalance"
        Me.FrmProviderBalance.Text = "أرصدة الموردين"
        Me.ToolStripDropDownButton19.DropDownItems.AddRange(New ToolStripItem() {Me.FrmStatmentAcc, Me.ToolStripSeparator132, Me.FrmReportGaidTotal, Me.FrmReportGaidDetials, Me.ToolStripSeparator133, Me.FrmReportRece, Me.FrmReportPay, Me.FrmReportDisVochTotal, Me.ToolStripSeparator136, Me.FrmReportPormVoch, Me.ToolStripSeparator138, Me.FrmReportCheck, Me.FrmReportBankDispot, Me.ToolStripSeparator139, Me.FrmFundBalance, Me.FrmMoveFundCash, Me.ToolStripSeparator140, Me.FrmMoveCostCenter, Me.FrmCostCenterBalance, Me.ToolStripSeparator141, Me.FrmReportFiexidData, Me.FrmReportDeprtion, Me.FrmRemoveFiexid, Me.ToolStripSeparator142, Me.FrmMovementVAT, Me.FrmFormVAT})
        Me.ToolStripDropDownButton19.Name = "ToolStripDropDownButton19"
        Me.ToolStripDropDownButton19.Text = "تقارير الحسابات"
        Me.FrmStatmentAcc.DropDownItems.AddRange(New ToolStripItem() {Me.FrmStatAccDetails, Me.ToolStripSeparator129, Me.FrmStatAccTotal, Me.ToolStripSeparator130, Me.FrmMultiAcc, Me.ToolStripSeparator131, Me.FrmYearAcc})
        Me.FrmStatmentAcc.Name = "FrmStatmentAcc"
        Me.FrmStatmentAcc.Text = "كشف حساب"
        Me.FrmStatAccDetails.Name = "FrmStatAccDetails"
        Me.FrmStatAccDetails.Text = "تفصيلي"
        Me.FrmStatAccTotal.Name = "FrmStatAccTotal"
        Me.FrmStatAccTotal.Text = "إجمالي"
        Me.FrmMultiAcc.Name = "FrmMultiAcc"
        Me.FrmMultiAcc.Text = "حسابات متعددة"
        Me.FrmYearAcc.Name = "FrmYearAcc"
        Me.FrmYearAcc.Text = "عدة سنوات"
        Me.FrmReportGaidTotal.Name = "FrmReportGaidTotal"
        Me.FrmReportGaidTotal.Text = "قيود اليومية"
        Me.FrmReportGaidDetials.Name = "FrmReportGaidDetials"
        Me.FrmReportGaidDetials.Text = "دفتر اليومية"
        Me.FrmReportRece.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportRecVochTotal, Me.ToolStripSeparator134, Me.FrmReportRecVochDetails})
        Me.FrmReportRece.Name = "FrmReportRece"
        Me.FrmReportRece.Text = "سندات القبض"
        Me.FrmReportRecVochTotal.Name = "FrmReportRecVochTotal"
        Me.FrmReportRecVochTotal.Text = "السندات العادية"
        Me.FrmReportRecVochDetails.Name = "FrmReportRecVochDetails"
        Me.FrmReportRecVochDetails.Text = "السندات المتعددة"
        Me.FrmReportPay.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportPayVochTotal, Me.ToolStripSeparator135, Me.FrmReportPayVochDetails})
        Me.FrmReportPay.Name = "FrmReportPay"
        Me.FrmReportPay.Text = "سندات الصرف"
        Me.FrmReportPayVochTotal.Name = "FrmReportPayVochTotal"
        Me.FrmReportPayVochTotal.Text = "السندات العادية"
        Me.FrmReportPayVochDetails.Name = "FrmReportPayVochDetails"
        Me.FrmReportPayVochDetails.Text = "السندات المتعددة"
        Me.FrmReportDisVochTotal.Name = "FrmReportDisVochTotal"
        Me.FrmReportDisVochTotal.Text = "سندات الخصم"
        Me.FrmReportPormVoch.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportPormVochTotal, Me.ToolStripSeparator137, Me.FrmReportPormVochDetials})
        Me.FrmReportPormVoch.Name = "FrmReportPormVoch"
        Me.FrmReportPormVoch.Text = "الكمبيالات"
        Me.FrmReportPormVochTotal.Name = "FrmReportPormVochTotal"
        Me.FrmReportPormVochTotal.Text = "كشف الكمبيالات"
        Me.FrmReportPormVochDetials.Name = "FrmReportPormVochDetials"
        Me.FrmReportPormVochDetials.Text = "أقساط الكمبيالات"
        Me.FrmReportCheck.Name = "FrmReportCheck"
        Me.FrmReportCheck.Text = "الشيكات"
        Me.FrmReportBankDispot.Name = "FrmReportBankDispot"
        Me.FrmReportBankDispot.Text = "الإيداعات البنكية"
        Me.FrmFundBalance.Name = "FrmFundBalance"
        Me.FrmFundBalance.Text = "أرصدة الصناديق"
        Me.FrmMoveFundCash.Name = "FrmMoveFundCash"
        Me.FrmMoveFundCash.Text = "دفتر الصندوق"
        Me.FrmMoveCostCenter.Name = "FrmMoveCostCenter"
        Me.FrmMoveCostCenter.Text = "حركة مراكز التكلفة"
        Me.FrmCostCenterBalance.Name = "FrmCostCenterBalance"
        Me.FrmCostCenterBalance.Text = "أرصدة مراكز التكلفة"
        Me.FrmReportFiexidData.Name = "FrmReportFiexidData"
        Me.FrmReportFiexidData.Text = "الأصول الثابتة"
        Me.FrmReportDeprtion.Name = "FrmReportDeprtion"
        Me.FrmReportDeprtion.Text = "إهلاك الأصول الثابتة"
        Me.FrmRemoveFiexid.Name = "FrmRemoveFiexid"
        Me.FrmRemoveFiexid.Text = "الأصول المستبعدة"
        Me.FrmMovementVAT.Name = "FrmMovementVAT"
        Me.FrmMovementVAT.Text = "حركة ضريبة القيمة المضافة"
        Me.FrmFormVAT.Name = "FrmFormVAT"
        Me.FrmFormVAT.Text = "إقرار ضريبة القيمة المضافة"
        Me.ToolStripDropDownButton18.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReportDebit, Me.ToolStripSeparator143, Me.FrmReportCredit, Me.ToolStripSeparator144, Me.FrmReportDebitCredit, Me.ToolStripSeparator145, Me.FrmLedgerGAccount, Me.FrmLedgerDAccount, Me.ToolStripSeparator146, Me.FrmReviewAccount, Me.FrmChartBalance, Me.ToolStripSeparator157, Me.FrmListFinicial})
        Me.ToolStripDropDownButton18.Name = "ToolStripDropDownButton18"
        Me.ToolStripDropDownButton18.Text = "التقارير المالية"
        Me.FrmReportDebit.Name = "FrmReportDebit"
        Me.FrmReportDebit.Text = "الأرصدة المدينة"
        Me.FrmReportCredit.Name = "FrmReportCredit"
        Me.FrmReportCredit.Text = "الأرصدة الدائنة"
        Me.FrmReportDebitCredit.Name = "FrmReportDebitCredit"
        Me.FrmReportDebitCredit.Text = "الأرصدة المدينة والدائنة"
        Me.FrmLedgerGAccount.Name = "FrmLedgerGAccount"
        Me.FrmLedgerGAccount.Text = "دفتر الأستاذ العام"
        Me.FrmLedgerDAccount.Name = "FrmLedgerDAccount"
        Me.FrmLedgerDAccount.Text = "دفتر الأستاذ التفصيلي"
        Me.FrmReviewAccount.DropDownItems.AddRange(New ToolStripItem() {Me.FrmReviewMoveAccount, Me.ToolStripSeparator147, Me.FrmReviewBalanceAccount})
        Me.FrmReviewAccount.Name = "FrmReviewAccount"
        Me.FrmReviewAccount.Text = "ميزان المراجعة"
        Me.FrmReviewMoveAccount.Name = "FrmReviewMoveAccount"
        Me.FrmReviewMoveAccount.Text = "بالمجاميع"
        Me.FrmReviewBalanceAccount.Name = "FrmReviewBalanceAccount"
        Me.FrmReviewBalanceAccount.Text = "بالأرصدة"
        Me.FrmChartBalance.Name = "FrmChartBalance"
        Me.FrmChartBalance.Text = "أرصدة الدليل المحاسبي"
        Me.FrmListFinicial.DropDownItems.AddRange(New ToolStripItem() {Me.FrmTradingAccount, Me.FrmLoessAccount, Me.FrmListIncomingAccount, Me.ToolStripSeparator158, Me.FrmGenralBedget, Me.TheGeneralBudgetV, Me.FrmBedgetVirualBalance, Me.ToolStripSeparator159, Me.FrmStatemenFlowCash})
        Me.FrmListFinicial.Name = "FrmListFinicial"
        Me.FrmListFinicial.Text = "القوائم المالية"
        Me.FrmTradingAccount.Name = "FrmTradingAccount"
        Me.FrmTradingAccount.Text = "حساب المتاجرة"
        Me.FrmLoessAccount.Name = "FrmLoessAccount"
        Me.FrmLoessAccount.Text = "حساب الأرباح والخسائر"
        Me.FrmListIncomingAccount.Name = "FrmListIncomingAccount"
        Me.FrmListIncomingAccount.Text = "قائمة الدخل"
        Me.FrmGenralBedget.Name = "FrmGenralBedget"
        Me.FrmGenralBedget.Text = "الميزانية العمومية"
        Me.TheGeneralBudgetV.Name = "TheGeneralBudgetV"
        Me.TheGeneralBudgetV.Text = "الميزانية العمومية (رأسية)"
        Me.FrmBedgetVirualBalance.Name = "FrmBedgetVirualBalance"
        Me.FrmBedgetVirualBalance.Text = "الميزانية التقديرية"
        Me.FrmStatemenFlowCash.Name = "FrmStatemenFlowCash"
        Me.FrmStatemenFlowCash.Text = "قائمة التدفقات النقدية"
        '
        'MuSystem (System menu)
        '
        Me.MuSystem.DropDownItems.AddRange(New ToolStripItem() {Me.FrmActiveSystem, Me.ToolStripSeparator160, Me.FrmInfoSystem, Me.FrmCurrentSystem, Me.ToolStripSeparator161, Me.FrmUserGroups, Me.FrmUserPerm, Me.ToolStripSeparator162, Me.FrmSystemOp, Me.FrmDocSystem, Me.FrmPrintSett, Me.ToolStripSeparator163, Me.FrmSytemArams, Me.ToolStripSeparator164, Me.FrmSettingEmailInvoice, Me.FrmSettingSMS, Me.FrmSettingSyn, Me.TSettingBank, Me.ToolStripSeparator165, Me.FrmElectronicscales, Me.ToolStripSeparator166, Me.FrmDisCustomer, Me.FrmDisplayCashier, Me.ToolStripSeparator167, Me.FrmRecordMove, Me.FrmSysRecord, Me.FrmStatRecord, Me.ToolStripSeparator168, Me.FrmDesgnReport, Me.FrmDesignCheck, Me.ToolStripSeparator169, Me.FrmBackup, Me.ToolStripSeparator170, Me.FrmArchive, Me.FrmMantFile})
        Me.MuSystem.Name = "MuSystem"
        Me.MuSystem.Text = "النظام"
        Me.FrmActiveSystem.Name = "FrmActiveSystem"
        Me.FrmActiveSystem.Text = "تفعيل النظام"
        Me.FrmInfoSystem.Name = "FrmInfoSystem"
        Me.FrmInfoSystem.Text = "معلومات النظام"
        Me.FrmCurrentSystem.Name = "FrmCurrentSystem"
        Me.FrmCurrentSystem.Text = "المستخدمون الحاليون"
        Me.FrmUserGroups.Name = "FrmUserGroups"
        Me.FrmUserGroups.Text = "مجموعات المستخدمين"
        Me.FrmUserPerm.Name = "FrmUserPerm"
        Me.FrmUserPerm.Text = "صلاحيات المستخدمين"
        Me.FrmSystemOp.Name = "FrmSystemOp"
        Me.FrmSystemOp.Text = "خيارات النظام"
        Me.FrmDocSystem.Name = "FrmDocSystem"
        Me.FrmDocSystem.Text = "إعدادات المستندات"
        Me.FrmPrintSett.Name = "FrmPrintSett"
        Me.FrmPrintSett.Text = "إعدادات الطابعات"
        Me.FrmSytemArams.Name = "FrmSytemArams"
        Me.FrmSytemArams.Text = "التنبيهات"
        Me.FrmSettingEmailInvoice.Name = "FrmSettingEmailInvoice"
        Me.FrmSettingEmailInvoice.Text = "إعدادات البريد الإلكتروني"
        Me.FrmSettingSMS.Name = "FrmSettingSMS"
        Me.FrmSettingSMS.Text = "إعدادات الرسائل النصية"
        Me.FrmSettingSyn.Name = "FrmSettingSyn"
        Me.FrmSettingSyn.Text = "إعدادات المزامنة"
        Me.TSettingBank.Name = "TSettingBank"
        Me.TSettingBank.Text = "إعدادات الشبكات البنكية"
        Me.FrmElectronicscales.Name = "FrmElectronicscales"
        Me.FrmElectronicscales.Text = "الموازين الإلكترونية"
        Me.FrmDisCustomer.Name = "FrmDisCustomer"
        Me.FrmDisCustomer.Text = "شاشة عرض العميل"
        Me.FrmDisplayCashier.Name = "FrmDisplayCashier"
        Me.FrmDisplayCashier.Text = "شاشة عرض الكاشير"
        Me.FrmRecordMove.Name = "FrmRecordMove"
        Me.FrmRecordMove.Text = "سجل حركات المستخدمين"
        Me.FrmSysRecord.Name = "FrmSysRecord"
        Me.FrmSysRecord.Text = "سجل النظام"
        Me.FrmStatRecord.Name = "FrmStatRecord"
        Me.FrmStatRecord.Text = "إحصائيات السجل"
        Me.FrmDesgnReport.Name = "FrmDesgnReport"
        Me.FrmDesgnReport.Text = "تصميم التقارير"
        Me.FrmDesignCheck.Name = "FrmDesignCheck"
        Me.FrmDesignCheck.Text = "تصميم الشيكات"
        Me.FrmBackup.Name = "FrmBackup"
        Me.FrmBackup.Text = "النسخ الاحتياطي"
        Me.FrmArchive.Name = "FrmArchive"
        Me.FrmArchive.Text = "أرشيف السنوات المالية"
        Me.FrmMantFile.DropDownItems.AddRange(New ToolStripItem() {Me.MinCurrentFile, Me.ToolStripSeparator171, Me.MinUpdateFile, Me.ToolStripSeparator172, Me.DeleteAllDoc})
        Me.FrmMantFile.Name = "FrmMantFile"
        Me.FrmMantFile.Text = "صيانة الملفات"
        Me.MinCurrentFile.Name = "MinCurrentFile"
        Me.MinCurrentFile.ShortcutKeyDisplayString = "Ctrl+M"
        Me.MinCurrentFile.Text = "صيانة قاعدة البيانات"
        Me.MinUpdateFile.Name = "MinUpdateFile"
        Me.MinUpdateFile.Text = "إعادة ضبط الملف الحالي"
        Me.DeleteAllDoc.Name = "DeleteAllDoc"
        Me.DeleteAllDoc.Text = "حذف متعدد للمستندات"
        '
        'ToolStripMenuItem12 (Help menu)
        '
        Me.ToolStripMenuItem12.DropDownItems.AddRange(New ToolStripItem() {Me.FrmHelp, Me.ToolStripSeparator173, Me.FrmSupportTv, Me.ToolStripSeparator175, Me.FrmAboutSystem})
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Text = "مساعدة"
        Me.FrmHelp.Name = "FrmHelp"
        Me.FrmHelp.Text = "دليل الاستخدام"
        Me.FrmSupportTv.DropDownItems.AddRange(New ToolStripItem() {Me.Sup_Tm, Me.ToolStripSeparator174, Me.Sup_Ad})
        Me.FrmSupportTv.Name = "FrmSupportTv"
        Me.FrmSupportTv.Text = "الدعم الفني عن بعد"
        Me.Sup_Tm.Name = "Sup_Tm"
        Me.Sup_Tm.Text = "الدعم عبر TeamViewer"
        Me.Sup_Ad.Name = "Sup_Ad"
        Me.Sup_Ad.Text = "الدعم عبر AnyDesk"
        Me.FrmAboutSystem.Name = "FrmAboutSystem"
        Me.FrmAboutSystem.Text = "حول البرنامج"
        '
        'PIcons: the icon bar, hidden until HideIcos shows it (GetSetting, ShowIcons)
        '
        Me.PIcons.Controls.Add(Me.ToolIcons)
        Me.PIcons.Dock = DockStyle.Left
        Me.PIcons.Name = "PIcons"
        Me.PIcons.Size = New System.Drawing.Size(130, 600)
        Me.PIcons.TabIndex = 1
        Me.PIcons.Visible = False
        '
        'ToolIcons
        '
        Me.ToolIcons.Items.AddRange(New ToolStripItem() {Me.TQutotaion, Me.TSalesIn, Me.TRSalesIn, Me.TCusomerD, Me.ToolStripSeparator148, Me.TPurchOrder, Me.TPurch, Me.TRPurch, Me.TSupplierD, Me.ToolStripSeparator149, Me.TItemsD, Me.TIncome, Me.TOutCom, Me.TInventoryDiff, Me.ToolStripSeparator150, Me.TComProd, Me.TPlanPro, Me.TProdction, Me.TRecPro, Me.ToolStripSeparator151, Me.TAccounts, Me.TJourEn, Me.TRecVo, Me.TPayVo, Me.ToolStripSeparator152, Me.TEmployeeD, Me.TSalarySet, Me.TComissionOrder, Me.TDeviceFP, Me.ToolStripSeparator153, Me.TUsers, Me.TSettingSy, Me.TRecordSy, Me.TArams, Me.ToolStripSeparator154, Me.TColuc, Me.THelp, Me.ToolStripSeparator155, Me.TSupport, Me.ToolStripSeparator156, Me.TExit})
        Me.ToolIcons.Dock = DockStyle.Fill
        Me.ToolIcons.GripStyle = ToolStripGripStyle.Hidden
        Me.ToolIcons.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolIcons.Name = "ToolIcons"
        Me.ToolIcons.TabIndex = 0
        Me.TQutotaion.Name = "TQutotaion"
        Me.TQutotaion.Text = "عرض سعر"
        Me.TSalesIn.Name = "TSalesIn"
        Me.TSalesIn.Text = "فاتورة مبيعات"
        Me.TRSalesIn.Name = "TRSalesIn"
        Me.TRSalesIn.Text = "مرتجع مبيعات"
        Me.TCusomerD.Name = "TCusomerD"
        Me.TCusomerD.Text = "العملاء"
        Me.TPurchOrder.Name = "TPurchOrder"
        Me.TPurchOrder.Text = "أمر شراء"
        Me.TPurch.Name = "TPurch"
        Me.TPurch.Text = "فاتورة مشتريات"
        Me.TRPurch.Name = "TRPurch"
        Me.TRPurch.Text = "مرتجع مشتريات"
        Me.TSupplierD.Name = "TSupplierD"
        Me.TSupplierD.Text = "الموردون"
        Me.TItemsD.Name = "TItemsD"
        Me.TItemsD.Text = "الأصناف"
        Me.TIncome.Name = "TIncome"
        Me.TIncome.Text = "توريد بضاعة"
        Me.TOutCom.Name = "TOutCom"
        Me.TOutCom.Text = "صرف بضاعة"
        Me.TInventoryDiff.Name = "TInventoryDiff"
        Me.TInventoryDiff.Text = "جرد المخزون"
        Me.TComProd.Name = "TComProd"
        Me.TComProd.Text = "مكونات الأصناف"
        Me.TPlanPro.Name = "TPlanPro"
        Me.TPlanPro.Text = "خطة الإنتاج"
        Me.TProdction.Name = "TProdction"
        Me.TProdction.Text = "أمر إنتاج"
        Me.TRecPro.Name = "TRecPro"
        Me.TRecPro.Text = "استلام الإنتاج"
        Me.TAccounts.Name = "TAccounts"
        Me.TAccounts.Text = "بطاقات الحسابات"
        Me.TJourEn.Name = "TJourEn"
        Me.TJourEn.Text = "قيد يومية"
        Me.TRecVo.Name = "TRecVo"
        Me.TRecVo.Text = "سند قبض"
        Me.TPayVo.Name = "TPayVo"
        Me.TPayVo.Text = "سند صرف"
        Me.TEmployeeD.Name = "TEmployeeD"
        Me.TEmployeeD.Text = "الموظفون"
        Me.TSalarySet.Name = "TSalarySet"
        Me.TSalarySet.Text = "الرواتب الشهرية"
        Me.TComissionOrder.Name = "TComissionOrder"
        Me.TComissionOrder.Text = "المكافآت"
        Me.TDeviceFP.Name = "TDeviceFP"
        Me.TDeviceFP.Text = "جهاز البصمة"
        Me.TUsers.Name = "TUsers"
        Me.TUsers.Text = "المستخدمون"
        Me.TSettingSy.Name = "TSettingSy"
        Me.TSettingSy.Text = "خيارات النظام"
        Me.TRecordSy.Name = "TRecordSy"
        Me.TRecordSy.Text = "سجل النظام"
        Me.TArams.Name = "TArams"
        Me.TArams.Text = "التنبيهات"
        Me.TColuc.Name = "TColuc"
        Me.TColuc.Text = "الآلة الحاسبة"
        Me.THelp.Name = "THelp"
        Me.THelp.Text = "المساعدة"
        Me.TSupport.Name = "TSupport"
        Me.TSupport.Text = "الدعم الفني"
        Me.TExit.Name = "TExit"
        Me.TExit.Text = "خروج"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New ToolStripItem() {Me.TsBranchName, Me.TsBranchNameR, Me.TsUserName, Me.TsUserNameR, Me.TsDateM, Me.TsDateH, Me.TSTime, Me.TsMsg, Me.BtnSyn, Me.BtnInformation})
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.TabIndex = 2
        Me.TsBranchName.Name = "TsBranchName"
        Me.TsBranchName.Text = "الفرع:"
        Me.TsBranchNameR.Name = "TsBranchNameR"
        Me.TsUserName.Name = "TsUserName"
        Me.TsUserName.Text = "المستخدم:"
        Me.TsUserName.BorderSides = ToolStripStatusLabelBorderSides.Left
        Me.TsUserNameR.Name = "TsUserNameR"
        Me.TsDateM.Name = "TsDateM"
        Me.TsDateM.BorderSides = ToolStripStatusLabelBorderSides.Left
        Me.TsDateH.Name = "TsDateH"
        Me.TsDateH.BorderSides = ToolStripStatusLabelBorderSides.Left
        Me.TSTime.Name = "TSTime"
        Me.TSTime.BorderSides = ToolStripStatusLabelBorderSides.Left
        Me.TsMsg.Name = "TsMsg"
        Me.BtnSyn.Name = "BtnSyn"
        Me.BtnSyn.Text = "مزامنة"
        Me.BtnSyn.BorderSides = ToolStripStatusLabelBorderSides.Left
        Me.BtnInformation.Name = "BtnInformation"
        Me.BtnInformation.Text = "معلومات النظام"
        Me.BtnInformation.BorderSides = ToolStripStatusLabelBorderSides.Left
        Me.TsMsg.Spring = True
        Me.BtnSyn.IsLink = True
        Me.BtnInformation.IsLink = True
        '
        'Panels that no code uses, kept hidden
        '
        Me.PList.Name = "PList"
        Me.PList.Visible = False
        Me.P0.Name = "P0"
        Me.P0.Visible = False
        Me.P1.Name = "P1"
        Me.P1.Visible = False
        Me.P2.Name = "P2"
        Me.P2.Visible = False
        Me.P3.Name = "P3"
        Me.P3.Visible = False
        Me.P4.Name = "P4"
        Me.P4.Visible = False
        Me.P5.Name = "P5"
        Me.P5.Visible = False
        Me.P6.Name = "P6"
        Me.P6.Visible = False
        Me.P7.Name = "P7"
        Me.P7.Visible = False
        Me.P8.Name = "P8"
        Me.P8.Visible = False
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Visible = False
        '
        'Timer1 refreshes the clock and, at midnight, the dates (Timer1_Tick); Timer2 the unread
        'messages count of the status bar each minute (Timer2_Tick)
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 60000
        '
        'MainMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Controls.Add(Me.PList)
        Me.Controls.Add(Me.P0)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.P2)
        Me.Controls.Add(Me.P3)
        Me.Controls.Add(Me.P4)
        Me.Controls.Add(Me.P5)
        Me.Controls.Add(Me.P6)
        Me.Controls.Add(Me.P7)
        Me.Controls.Add(Me.P8)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PIcons)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainMDI"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "نظام تخطيط موارد المؤسسات"
        Me.WindowState = FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolIcons.ResumeLayout(False)
        Me.ToolIcons.PerformLayout()
        Me.PIcons.ResumeLayout(False)
        Me.PIcons.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' When currentLanguage is "en-Us", turns the window left to right and gives every menu item,
    ''' icon and status caption its English text, looked up by Name. Any other language keeps the
    ''' Arabic texts of InitializeComponent. Items without a Name (the branch list) are left alone.
    ''' </summary>
    Sub SetLanguageTexts()
        ' This method only writes English texts over the Arabic ones, so it has to run after
        ' InitializeComponent has created and named the items. Run before it, MenuStrip1 and the
        ' other strips do not exist yet and the loop fails. Nothing here restores Arabic, so a
        ' window already switched stays English until InitializeComponent runs again.
        If currentLanguage <> "en-Us" Then Exit Sub
        ' Keys must equal, character for character, the Name values InitializeComponent assigns,
        ' including the Arabic-named Basic Data menu. Each key may appear only once: the
        ' initializer adds entries one by one, and a repeated key throws ArgumentException while
        ' the dictionary is built. Values may repeat, as "Summary", "Detailed" and "Items" do. A
        ' menu item or icon added later needs its own entry here, or it keeps its Arabic caption
        ' in English mode.
        Dim En As New Dictionary(Of String, String) From {
            {"MuFile", "File"}, {"FrmChangePass", "Change Password"}, {"FrmLogoutUser", "Log Out"},
            {"FrmCloseForm", "Close All Windows"}, {"FrmIconsForm", "Icons Screen"},
            {"FrmBachground", "Change Background"}, {"FrmColorForm", "Interface Colors"},
            {"FrmEngLang", "العربية"}, {"FrnCal", "Calculator"}, {"FrmTask", "Tasks and Messages"},
            {"FrmCalnderEvenvt", "Events Calendar"}, {"FrmEmail", "Send E-mail"}, {"FrmSendSMS", "Send SMS"},
            {"FrmExitSystem", "Exit"}, {"البياناتالاساسيهToolStripMenuItem", "Basic Data"},
            {"FrmCompany", "Company Data"}, {"FrmBranch", "Branches"}, {"FrmWarehouse", "Warehouses"},
            {"FrmBranchWare", "Branch Warehouses"}, {"FrmCurrency", "Currencies"},
            {"FrmCostCenter", "Cost Centers"}, {"FrmFunds", "Cash Boxes and Banks"},
            {"FrmSalesman", "Salesmen"}, {"FrmCustomerG", "Customer Groups"}, {"FrmCustomer", "Customers"},
            {"FrmCustomerCash", "Loyalty Points Customers"}, {"FrmProviderG", "Supplier Groups"},
            {"FrmProvider", "Suppliers"}, {"FrmGroup", "Item Groups"}, {"FrmUnit", "Units"},
            {"FrmDetails", "Item Details"}, {"FrmClasses", "Classes"}, {"FrmSizes", "Sizes"},
            {"FrmColor", "Colors"}, {"FrmModels", "Models"}, {"FrmItems", "Items"},
            {"FrmCopyItem", "Copy Items"}, {"FrmItemJoins", "Linked Items"},
            {"FrmItemAlternative", "Alternative Items"}, {"FrmPriceItem", "Edit Item Prices"},
            {"FrmBarcodeItems", "Barcode Labels"}, {"FrmCars", "Vehicles"}, {"FrmImportData", "Import Data"},
            {"FrmImportItems", "Import Items"}, {"FrmImportCustomer", "Import Customers"},
            {"FrmImportCustPoint", "Import Points Customers"}, {"FrmImportProvider", "Import Suppliers"},
            {"FrmImportEmpl", "Import Employees"}, {"InventoryToolStripMenuItem", "Inventory"},
            {"FrmOpenQty", "Opening Stock"}, {"FrmEditAddQty", "Stock Adjustment - Addition"},
            {"FrmEditSubQty", "Stock Adjustment - Deduction"}, {"FrmTransferQty", "Transfer Between Branches"},
            {"FrmReceiveQty", "Receive Transfers"}, {"FrmOutQty", "Goods Issue"}, {"FrmInQty", "Goods Receipt"},
            {"FrmInventoryStock", "Stock Count"}, {"FrmBarcodeStock", "Barcode Stock Count"},
            {"FrmPageStock", "Stock Count Sheets"}, {"FrmStockPeriod", "Periodic Stock Count"},
            {"FrmMainQty", "Item Movement Maintenance"}, {"FrmMantCostItem", "Item Cost Maintenance"},
            {"FrmEditCostSalesInvoice", "Sales Invoice Cost Maintenance"},
            {"FrmSearchBarcodeNo", "Barcode Search"}, {"FrmItemBatchNo", "Batch Number Search"},
            {"TsBalanceCustomer", "Sales"}, {"FrmQuotation", "Quotations"},
            {"FrmSpecialOffer", "Special Offers"}, {"FrmJobOrder", "Booking Orders"},
            {"FrmReturnJobOrder", "Booking Order Returns"}, {"FrmPreparationOrder", "Preparation Orders"},
            {"FrmSalesInvoice", "Sales Invoice"}, {"FrmReturnSalesInvoice", "Sales Return"},
            {"FrmSalesInvoiceCashier", "Cashier Invoice"}, {"FrmReturnSalesInvoiceCashier", "Cashier Return"},
            {"FrmSalesInvoiceCashierD", "Cashier Invoice - Display"},
            {"FrmInventoryCashier", "Cashier Cash Count"}, {"FrmReciveSalesInvoice", "Sales Invoice Delivery"},
            {"FrmEditPaymentInvoice", "Edit Payment Method"}, {"FrmLimitDebit", "Customer Credit Limits"},
            {"FrmDiscountCards", "Discount Cards"}, {"PurchasesToolStripMenuItem", "Purchases"},
            {"FrmOrderPurchase", "Purchase Order"}, {"FrmPurchaseInvoice", "Purchase Invoice"},
            {"FrmReturnPurchaseInvoice", "Purchase Return"}, {"FrmLackQtyOrder", "Branch Shortage Order"},
            {"FrmRqustedQty", "Required Quantities"}, {"FrmRqustedQtyPoint", "By Reorder Point"},
            {"FrmRqustedQtySales", "By Sales"}, {"ToolStripMenuItem1", "Production"},
            {"FrmComponentsItems", "Item Components"}, {"FrmTypeStatsProduction", "Production Types"},
            {"FrmTypeCostProduction", "Production Cost Types"}, {"FrmPlanProduction", "Production Plan"},
            {"FrmProductionOrder", "Production Order"}, {"FrmRecipetProdctionOrder", "Production Receipt"},
            {"FrmSortedOrder", "Production Sorting"},
            {"FrmExpenessDistribution", "Production Expense Distribution"},
            {"FrmCompliexOrder", "Assembly Order"}, {"FrmReturnCompliexOrder", "Assembly Order Return"},
            {"FrmReportCompanantItems", "Item Components Report"},
            {"FrmReportComplexItems", "Assembly Orders Report"},
            {"FrmReportPlanProduction", "Production Plans Report"},
            {"FrmReportProductionOrder", "Production Orders Report"},
            {"FrmReportReceiptProductionOrder", "Production Receipts Report"},
            {"FrmReportExpenssDis", "Expense Distribution Report"},
            {"FrmReporatSortedProduction", "Production Sorting Reports"},
            {"FrmReportSortedProductionT", "Summary"}, {"FrmReportSortedProductionD", "Analysis"},
            {"FrmReportMovementProduction", "Production Quantities"},
            {"FrmReportMovementProductionSummary", "Summary"},
            {"FrmReportMovementProductionDetails", "Detailed"},
            {"FrmDeviationProduction", "Production Variances"}, {"FrmDeviationProductionT", "Summary"},
            {"FrmDeviationProductionD", "Detailed"}, {"FrmReportStatProduction", "Production Details"},
            {"FrmReportLossProduction", "Production Loss"},
            {"FrmReportQtyProduction", "Theoretical Production"},
            {"FrmReportCostProduction", "Production Costs"}, {"AccountingToolStripMenuItem", "Accounting"},
            {"FrmAccountingSetting", "Company Main Accounts"}, {"FrmChartOfAccount", "Chart of Accounts"},
            {"FrmCardAccount", "Account Cards"}, {"FrmOpenBalance", "Opening Balances"},
            {"FrmGaidEntry", "Journal Entry"}, {"FrmReceiptVouchersN", "Receipt Voucher"},
            {"FrmReceiptVouchersC", "Composite Receipt Voucher"}, {"FrmPaymentVouchersN", "Payment Voucher"},
            {"FrmPaymentVouchersC", "Composite Payment Voucher"}, {"FrmDiscountVouchares", "Discount Voucher"},
            {"FrmPromissoryVouchers", "Promissory Notes"}, {"FrmDopistBank", "Bank Deposits"},
            {"FrmPostDoc", "Post Documents"}, {"FrmSearchDoc", "Document Search"},
            {"FrmGroupsAssets", "Fixed Asset Groups"}, {"FrmCardsAssets", "Fixed Asset Cards"},
            {"FrmVirualBalance", "Estimated Balances"}, {"FrmMantanChart", "Print Chart of Accounts"},
            {"FrmMantanChartF", "Layout 1"}, {"FrmMantanChartS", "Layout 2"},
            {"FrmRotatAccount", "Carry Forward Balances"}, {"FrmCloseFini", "Close Financial Year"},
            {"ToolStripMenuItem4", "Human Resources"}, {"FrmEmployee", "Employees"},
            {"FrmDeparments", "Departments"}, {"FrmJobsEmployee", "Jobs"},
            {"FrmQulfcationEmployee", "Qualifications"}, {"FrmStatsEmployee", "Employee Statuses"},
            {"FrmPlanEmployees", "Organization Chart"}, {"FrmAttendanceEmployee", "Attendance"},
            {"FrmAttandanceWezird", "Automated Attendance"}, {"FrmTransferFinger", "Transfer Fingerprint Data"},
            {"FrmAttandanceTotal", "Attendance Summary"}, {"FrmAttandanceDetails", "Attendance Details"},
            {"FrmMovementEmployess", "Monthly Leave Status"}, {"ToolStripMenuItem20", "Payroll"},
            {"FrmSalaryEm", "Employee Salaries"}, {"FrmPostSalary", "Monthly Payroll"},
            {"FrmComiiEmpolyee", "Bonuses"}, {"FrmDiscountEmployee", "Deductions"},
            {"FrmSaleryEmployees", "Payroll Statements"}, {"FrmSalaryTotal", "Summary"},
            {"FrmSalaryDetails", "Detailed"}, {"ToolStripMenuItem5", "Loans"}, {"TSLoans", "Loans Data"},
            {"TsReportOfLoans", "Loans Report"}, {"FrmLeaveOrder", "Leave Request"},
            {"FrmLoansOrder", "Advance Request"}, {"FrmFormExit", "Exit Permit"}, {"FrmFormsLetter", "Letters"},
            {"FrmReportEmployess", "Employees Report"}, {"FrmEmployeeBalance", "Employee Balances"},
            {"ReportToolStripMenuItem", "Reports"}, {"ToolStripMenuItem2", "Inventory Reports"},
            {"FrmReportInventoryStocks", "Stock Count Reports"}, {"FrmReportStockTotal", "Summary"},
            {"FrmReportStockDetails", "Detailed"}, {"FrmStockBalance", "Stock Balances by Branch"},
            {"FrmReportEditStock", "Stock Adjustments"}, {"FrmReportIncomQty", "Goods Issues and Receipts"},
            {"FrmReportTransferQty", "Branch Transfers"}, {"FrmReportTranasferQty", "Transferred Quantities"},
            {"FrmReportReceiveQty", "Transfer Receipts"}, {"FrmIndexItem", "Item Index"},
            {"FrmIndexTotal", "Summary"}, {"FrmIndexDetalis", "Detailed"},
            {"FrmStatementItems", "Item Statement"}, {"FrmMovementItemsTotal", "Item Movement Summary"},
            {"FrmMovementItemsDetails", "Item Movement Details"},
            {"FrmMovementItemsAnlysis", "Item Movement by Branch"},
            {"FrmReportProCuItems", "Items by Customer and Supplier"}, {"FrmExpiredItems", "Item Expiry"},
            {"FrmStagnantItems", "Stagnant Items"}, {"FrmReportItemsJoin", "Linked Items"},
            {"FrmExportItems", "Export Items"}, {"ToolStripMenuItem3", "Sales Reports"},
            {"FrmReportQuotation", "Quotations"}, {"FrmReportSptiaclOffer", "Special Offers"},
            {"FrmReportJobOrder", "Booking Orders"}, {"FrmReportReturnJobOrder", "Booking Order Returns"},
            {"FrmReportJobOrderQty", "Booking Quantities"}, {"FrmReportChart", "Reservations"},
            {"FrmReportSalesInvoice", "Sales Invoices"}, {"FrmReportReturnSalesInvoice", "Sales Returns"},
            {"FrmReportSalesInvoicePaynent", "Sales Invoice Payments"},
            {"FrmReportSalesInvoiceDue", "Customer Due Dates"},
            {"FrmReportSalesInvoiceReceipt", "Sales Invoice Deliveries"},
            {"FrmReportSalesQtyReceipt", "Delivered Quantities"},
            {"FrmReportPreparationOrder", "Preparation Orders"}, {"FrmReportCashier", "Cashier Reports"},
            {"FrmCashierSalesTotal", "Summary"}, {"FrmCashierSalesDetails", "Detailed"},
            {"FrmCashierSalesAnlysis", "Analysis by Branch"},
            {"FrmReportInventoryCashier", "Cashier Cash Count Details"}, {"FrmNetworkBank", "Card Payments"},
            {"FrmMovementSales", "Sales Movement"}, {"TSSalesTypePeriod", "By Period"},
            {"TSSalesTypeClass", "By Classes"}, {"TSSalesTypeGroups", "By Groups"},
            {"TSSalesTypeCompanis", "By Companies"}, {"TSSalesTypeItems", "By Items"},
            {"TSSalesTypeWarehous", "By Warehouses"}, {"TSSalesTypeCustomers", "By Customers"},
            {"FrmProfitItems", "Item Profits"}, {"FrmProfitItemTotal", "Summary"},
            {"FrmProfitItemDetails", "Detailed"}, {"FrmProfitItemAnlysis", "Analysis by Branch"},
            {"FrmProfitItemsMontly", "Monthly by Branch"},
            {"FrmReportOfSalesInvoiceProfit", "Sales Invoice Profits"},
            {"FrmExpSales", "Sales Invoice Expenses"}, {"FrmExSalesTotal", "Summary"},
            {"FrmExSalesDetails", "Detailed"}, {"FrmCustomerItems", "Customer Items"},
            {"FrmCustomersBalance", "Customer Balances"},
            {"FrmBalanceCustomerCash", "Customer Points Balances"},
            {"FrmReportSalesmanQty", "Salesman Movement"}, {"FrmMovementSalesman", "Salesman Details"},
            {"FrmIncomingSalesQty", "Salesman Balances"}, {"FrmSalesmnComission", "Salesman Commissions"},
            {"SalesmnComissionTotal", "Summary"}, {"SalesmnComissionDetials", "Detailed"},
            {"FrmSalesPriceItem", "Sales Prices"}, {"ToolStripDropDownButton7", "Purchases Reports"},
            {"FrmReportOrderPur", "Purchase Orders"}, {"FrmReportPurchasesInvoice", "Purchase Invoices"},
            {"FrmReportReturnPurchases", "Purchase Returns"},
            {"FrmReportPurchaseInvoicePaynent", "Purchase Invoice Payments"},
            {"FrmReportPurchaseDue", "Supplier Due Dates"}, {"FrmOrderLackInventory", "Branch Shortages"},
            {"FrmPricePurchase", "Purchase Prices"}, {"FrmMovementPurchase", "Purchases Movement"},
            {"TSPurchaseTypePeriod", "By Period"}, {"TSPurchaseClassPeriod", "By Classes"},
            {"TSPurchaseGroupPeriod", "By Groups"}, {"TSPurchaseCompanisPeriod", "By Companies"},
            {"TSPurchaseItemsPeriod", "By Items"}, {"TSPurchaseWarehousePeriod", "By Warehouses"},
            {"TSPurchaseSupplierPeriod", "By Suppliers"}, {"FrmExpPuarchase", "Purchase Invoice Expenses"},
            {"FrmReportPurchaseExpTotal", "Summary"}, {"FrmReportPurchaseExpDetails", "Detailed"},
            {"FrmItemsProvider", "Supplier Items"}, {"FrmProviderBalance", "Supplier Balances"},
            {"ToolStripDropDownButton19", "Accounting Reports"}, {"FrmStatmentAcc", "Account Statement"},
            {"FrmStatAccDetails", "Detailed"}, {"FrmStatAccTotal", "Summary"},
            {"FrmMultiAcc", "Multiple Accounts"}, {"FrmYearAcc", "Multiple Years"},
            {"FrmReportGaidTotal", "Journal Entries"}, {"FrmReportGaidDetials", "Day Book"},
            {"FrmReportRece", "Receipt Vouchers"}, {"FrmReportRecVochTotal", "Regular Vouchers"},
            {"FrmReportRecVochDetails", "Composite Vouchers"}, {"FrmReportPay", "Payment Vouchers"},
            {"FrmReportPayVochTotal", "Regular Vouchers"}, {"FrmReportPayVochDetails", "Composite Vouchers"},
            {"FrmReportDisVochTotal", "Discount Vouchers"}, {"FrmReportPormVoch", "Promissory Notes"},
            {"FrmReportPormVochTotal", "Promissory Notes List"},
            {"FrmReportPormVochDetials", "Promissory Note Installments"}, {"FrmReportCheck", "Cheques"},
            {"FrmReportBankDispot", "Bank Deposits"}, {"FrmFundBalance", "Cash Box Balances"},
            {"FrmMoveFundCash", "Cash Book"}, {"FrmMoveCostCenter", "Cost Center Movements"},
            {"FrmCostCenterBalance", "Cost Center Balances"}, {"FrmReportFiexidData", "Fixed Assets"},
            {"FrmReportDeprtion", "Fixed Asset Depreciation"}, {"FrmRemoveFiexid", "Disposed Fixed Assets"},
            {"FrmMovementVAT", "VAT Movements"}, {"FrmFormVAT", "VAT Return"},
            {"ToolStripDropDownButton18", "Financial Reports"}, {"FrmReportDebit", "Debit Balances"},
            {"FrmReportCredit", "Credit Balances"}, {"FrmReportDebitCredit", "Debit and Credit Balances"},
            {"FrmLedgerGAccount", "General Ledger"}, {"FrmLedgerDAccount", "Detailed Ledger"},
            {"FrmReviewAccount", "Trial Balance"}, {"FrmReviewMoveAccount", "By Totals"},
            {"FrmReviewBalanceAccount", "By Balances"}, {"FrmChartBalance", "Chart of Accounts Balances"},
            {"FrmListFinicial", "Financial Statements"}, {"FrmTradingAccount", "Trading Account"},
            {"FrmLoessAccount", "Profit and Loss Account"}, {"FrmListIncomingAccount", "Income Statement"},
            {"FrmGenralBedget", "Balance Sheet"}, {"TheGeneralBudgetV", "Balance Sheet (Vertical)"},
            {"FrmBedgetVirualBalance", "Estimated Budget"}, {"FrmStatemenFlowCash", "Cash Flow Statement"},
            {"MuSystem", "System"}, {"FrmActiveSystem", "Activate System"},
            {"FrmInfoSystem", "System Information"}, {"FrmCurrentSystem", "Current Users"},
            {"FrmUserGroups", "User Groups"}, {"FrmUserPerm", "User Permissions"},
            {"FrmSystemOp", "System Options"}, {"FrmDocSystem", "Document Settings"},
            {"FrmPrintSett", "Printer Settings"}, {"FrmSytemArams", "Alerts"},
            {"FrmSettingEmailInvoice", "E-mail Settings"}, {"FrmSettingSMS", "SMS Settings"},
            {"FrmSettingSyn", "Synchronization Settings"}, {"TSettingBank", "Bank Network Settings"},
            {"FrmElectronicscales", "Electronic Scales"}, {"FrmDisCustomer", "Customer Display"},
            {"FrmDisplayCashier", "Cashier Display"}, {"FrmRecordMove", "User Activity Log"},
            {"FrmSysRecord", "System Log"}, {"FrmStatRecord", "Log Statistics"},
            {"FrmDesgnReport", "Report Designer"}, {"FrmDesignCheck", "Cheque Designer"},
            {"FrmBackup", "Backup"}, {"FrmArchive", "Financial Years Archive"},
            {"FrmMantFile", "File Maintenance"}, {"MinCurrentFile", "Database Maintenance"},
            {"MinUpdateFile", "Reset Current File"}, {"DeleteAllDoc", "Bulk Delete Documents"},
            {"ToolStripMenuItem12", "Help"}, {"FrmHelp", "User Guide"}, {"FrmSupportTv", "Remote Support"},
            {"Sup_Tm", "Support via TeamViewer"}, {"Sup_Ad", "Support via AnyDesk"},
            {"FrmAboutSystem", "About"}, {"TQutotaion", "Quotation"}, {"TSalesIn", "Sales Invoice"},
            {"TRSalesIn", "Sales Return"}, {"TCusomerD", "Customers"}, {"TPurchOrder", "Purchase Order"},
            {"TPurch", "Purchase Invoice"}, {"TRPurch", "Purchase Return"}, {"TSupplierD", "Suppliers"},
            {"TItemsD", "Items"}, {"TIncome", "Goods Receipt"}, {"TOutCom", "Goods Issue"},
            {"TInventoryDiff", "Stock Count"}, {"TComProd", "Item Components"}, {"TPlanPro", "Production Plan"},
            {"TProdction", "Production Order"}, {"TRecPro", "Production Receipt"},
            {"TAccounts", "Account Cards"}, {"TJourEn", "Journal Entry"}, {"TRecVo", "Receipt Voucher"},
            {"TPayVo", "Payment Voucher"}, {"TEmployeeD", "Employees"}, {"TSalarySet", "Monthly Payroll"},
            {"TComissionOrder", "Bonuses"}, {"TDeviceFP", "Fingerprint Device"}, {"TUsers", "Users"},
            {"TSettingSy", "System Options"}, {"TRecordSy", "System Log"}, {"TArams", "Alerts"},
            {"TColuc", "Calculator"}, {"THelp", "Help"}, {"TSupport", "Support"}, {"TExit", "Exit"},
            {"TsBranchName", "Branch:"}, {"TsUserName", "User:"}, {"BtnSyn", "Sync"},
            {"BtnInformation", "System Info"}
        }
        ' RightToLeftLayout mirrors the form only while RightToLeft is Yes, so both are turned off
        ' together to give a plain left-to-right window. MenuStrip1, ToolIcons and StatusStrip set
        ' no RightToLeft of their own, so they inherit the form's value and lay out left to right
        ' as well.
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RightToLeftLayout = False
        ' The main window's own caption; the strips' captions come from the dictionary below.
        Me.Text = "ERP System"
        ' The dictionary captions FrmEngLang as "العربية". This line changes only the shortcut
        ' text the item displays, from Ctrl+E to Ctrl+A, and binds no key.
        FrmEngLang.ShortcutKeyDisplayString = "Ctrl+A"
        ' Only these three strips are walked, each from its top-level Items. ToolIcons gets its
        ' English captions even while PIcons is hidden, so they are already right whenever the
        ' icon bar is shown. The hidden panels hold no strip items and are not visited.
        For Each Strip As ToolStrip In New ToolStrip() {MenuStrip1, ToolIcons, StatusStrip}
            SetEnglishTexts(Strip.Items, En)
        Next
    End Sub

    ''' <summary>
    ''' Walks a collection depth first: each item's own text is set before its drop-down children,
    ''' to any depth. For example, ReportToolStripMenuItem, ToolStripMenuItem3, FrmMovementSales and
    ''' TSSalesTypePeriod lie four levels deep and are reached through three nested calls below the
    ''' one for MenuStrip1.Items.
    ''' </summary>
    Private Sub SetEnglishTexts(ByVal Items As ToolStripItemCollection, ByVal En As Dictionary(Of String, String))
        For Each Item As ToolStripItem In Items
            ' Items with no entry keep their current text: every separator, and the status labels
            ' TsBranchNameR, TsUserNameR, TsDateM, TsDateH, TSTime and TsMsg, whose texts this
            ' method never touches.
            If En.ContainsKey(Item.Name) Then Item.Text = En(Item.Name)
            ' ToolStripMenuItem and ToolStripSplitButton are both drop-down items, so submenus and
            ' the TsBranchName split button's list are searched too. Separators, status labels and
            ' plain icon buttons are not drop-down items and end the descent, as does a menu item
            ' with an empty DropDownItems.
            If TypeOf Item Is ToolStripDropDownItem Then SetEnglishTexts(CType(Item, ToolStripDropDownItem).DropDownItems, En)
        Next
    End Sub
End Class
End Namespace
