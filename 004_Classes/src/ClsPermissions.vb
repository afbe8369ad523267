''' <summary>
''' Maps each feature the program checks to a 1-based character position in a permission string, and
''' tests that position. The Permissions enum gives every feature a numeric code. HasPermission
''' reads the single character at that code's position in a string the caller supplies, and treats
''' the digit 1 as granted. Any other digit, a position past the end of the string, a position below
''' 1, or a character CInt cannot convert all come back as False, so a short string simply denies
''' the higher codes. PermissionStringLength keeps 820, the highest code in the enum, as text.
''' PermissionStringLengthHR keeps 400 as a number.
''' </summary>
Public Class ClsPermissions
    ''' <summary>
    ''' Each value is a 1-based character position inside the permission string, not a bit flag.
    ''' HasPermission reads the character at that position, and only "1" grants it. Members are
    ''' grouped by feature, not sorted by number, so a member's place in the list tells nothing;
    ''' only its assigned number matters. Several members share a number. Such members read the same
    ''' character, so they are always granted or denied together. The largest value is 820, the same
    ''' figure PermissionStringLength holds.
    ''' </summary>
    Public Enum Permissions As Integer
        ''' <summary>
        ''' These first members sit outside the groups that follow. ExpiredDateitems reads character
        ''' 371. The currency screen and its New, Edit and Delete codes take 349 to 352, even though
        ''' Edit is listed after Delete.
        ''' </summary>
        ExpiredDateitems = 371
        FrmCurrency = 349
        SettingPrinter = 309
        FrmCurrencyNew = 350
        FrmCurrencyDelete = 352
        FrmCurrencyEdit = 351
        ''' <summary>
        ''' Every value here is written out explicitly, and new members need the same. A member
        ''' added without "= n" takes the previous value plus one. For example, one inserted after
        ''' ChangePassUser (79) would get 80 and read the same character as ReportLedger.
        ''' </summary>
        ChangePassUser = 79
        'Files
        FilesManger = 1
        ''' <summary>
        ''' BaiscData through BanksCash take the consecutive positions 2 to 23, right after
        ''' FilesManger at position 1. A permission string shorter than 23 characters therefore
        ''' denies the tail of this block, because those positions lie past its end.
        ''' </summary>
        BaiscData = 2
        Inventory = 3
        Sales = 4
        Purchases = 5
        Accounting = 6
        Report = 7
        SystemSetting = 8
        CompanyInformation = 9
        MainAccountCompany = 10
        OpenYear = 11
        CloseYear = 12
        BackupData = 13
        UserPermission = 14
        BranchData = 15
        Warehouses = 16
        Salesman = 17
        Customers = 18
        Provider = 19
        Unit = 20
        GroupItems = 21
        Items = 22
        BanksCash = 23

        'Inventory
        PagesInventory = 24
        ''' <summary>
        ''' Listing order and value differ here. OutGoing is 29 and Incoming is 30, although
        ''' Incoming is written first. PreparationOrder jumps to 804 in the middle of the 25 to 42
        ''' run.
        ''' </summary>
        InventroyStocks = 25
        DiveiceInventory = 26
        EditAdd = 27
        EditSub = 28
        Incoming = 30
        OutGoing = 29
        TransferBranch = 31
        ReceiveBranch = 32
        Quotations = 33
        SalesInvocei = 34
        PreparationOrder = 804
        ReturnSalesInvocie = 35
        SalesPriceItesm = 36
        DeDateSalesPrice = 37
        OrderPurchases = 38
        PurchaseInvoice = 39
        ReturnPurchaseInvoice = 40
        PurchasesPriceItems = 41
        DebitLimieCustomer = 42
        ''' <summary>
        ''' The edit and print codes for the debit limit screen use 197 and 198. They sit next to
        ''' the purchase price codes 195 and 196, not next to DebitLimieCustomer at 42.
        ''' </summary>
        EditDebitLimieCustomer = 197
        PrintDebitLimieCustomer = 198

        'Accounting
        ChartAccountBalance = 63
        ReportNetworkbank = 302
        CardsAccount = 43
        GaidEntry = 44
        Payments = 45
        Receipts = 46
        ChartAccount = 47
        PostDocument = 49

        'Report
        ReportInventory = 50
        ReportSales = 51
        ReportPurchase = 52
        ReportAccount = 53

        ''' <summary>
        ''' ReplicationData is 55, the same number TransferAttendance holds further down. Both names
        ''' therefore read one character and are granted together.
        ''' </summary>
        ReplicationData = 55

        ReportInventoryStocks = 56
        RportAddOrSubEdit = 57
        ReportIncomingOrOut = 58
        ReportTransferBranch = 59
        ReportReceiveBranch = 60
        ReportItemsRequst = 61
        ReportQtyInStocks = 62
        ''' <summary>
        ''' ReportStatge (64) shares its number with ReportCrditOrDebit, so a "1" at position 64
        ''' grants both.
        ''' </summary>
        ReportStatge = 64
        ReportQuotation = 65
        ReportSalesInvoice = 66
        ReportPreparationOrder = 801
        ReportReturnSalesInvoice = 67
        ReportSalesMovement = 68
        ReportOrderPurchase = 69
        ReportPurchasesInvoice = 70
        ReportReturnPurchases = 71
        ReportPurchasesMovement = 72
        ReportStatment = 73
        ReportOpeningBalance = 74
        ReportReceipt = 76
        ReportPayments = 77
        ReportGaidEntry = 78
        ReportLedger = 80
        ReportTrading = 81
        ReportLossProfit = 82
        ReportReveiwTrail = 83
        ReportGeneralLadger = 84

        'Backup Data
        BaBackupData = 95
        ReBackupData = 96

        'New User Permission
        NewUserPermission = 91
        EditUserPermission = 92
        DeleteUserPermission = 93
        PrintUserPermission = 94

        ''' <summary>
        ''' The user group codes take 816 to 820. 820 is the highest value in the enum, so a string
        ''' needs all 820 characters before PrintGroupUserPermission can ever be granted.
        ''' </summary>
        GroupUserPermission = 816
        NewGroupUserPermission = 817
        EditGroupUserPermission = 818
        DeleteGroupUserPermission = 819
        PrintGroupUserPermission = 820

        'Branch Data
        NewBranchData = 97
        EditBranchData = 98
        DeleteBranchData = 99
        PrintBranchData = 100

        'Warehouses
        NewWarehouses = 101
        EditWarehouses = 102
        DeleteWarehouses = 103
        PrintWarehouses = 104

        'Salesman 
        NewSalesman = 105
        EditSalesman = 106
        DeleteSalesman = 107
        PrintSalesman = 108

        'Customers
        NewCustomersID = 109
        EditCustomersID = 110
        DeleteCustomersID = 111
        PrintCustomersID = 112

        'Provider
        NewProvider = 113
        EditProvider = 114
        DeleteProvider = 115
        PrintProvider = 116

        'Unit
        NewUnit = 117
        EditUnit = 118
        DeleteUnit = 119
        PrintUnit = 120

        'Group Items
        NewGroupItems = 121
        EditGroupItems = 122
        DeleteGroupItems = 123
        PrintGroupItems = 124

        'Items
        NewItems = 125
        EditItems = 126
        DeleteItems = 127
        PrintItems = 128

        'Banks Cash
        NewBanksCash = 129
        EditBanksCash = 130
        DeleteBanksCash = 131
        PrintBanksCash = 132

        'Move Between Records
        MoveBetweenRecords = 133
        ShowInvoicesAllUsers = 134

        'Inventory Stocks
        NewInventroyStocks = 135
        EditInventroyStocks = 136
        DeleteInventroyStocks = 137
        PrintInventroyStocks = 138
        ''' <summary>
        ''' The EditDocNo and EditDocDate pairs for each document type sit in the 700s, far from the
        ''' group's own 135 to 138 run. With a 500-character string, for example, New to Print can
        ''' be granted while 723 and 724 read past the end and come back False.
        ''' </summary>
        EditDocNoInventroyStocks = 723
        EditDocDateInventroyStocks = 724

        'Edit And ADD
        NewEditAdd = 143
        EditEditAdd = 144
        DeleteEditAdd = 145
        PrintEditAdd = 146
        EditDocNoEditAdd = 719
        EditDocDateEditAdd = 720

        'Edit And Sub
        NewEditSub = 147
        EditEditSub = 148
        DeleteEditSub = 149
        PrintEditSub = 150
        EditDocNoEditSub = 721
        EditDocDateEditSub = 722

        'Incoming
        NewIncoming = 151
        EditIncoming = 152
        DeleteIncoming = 153
        PrintIncoming = 154
        EditDocNoIncoming = 729
        EditDocDateIncoming = 730

        ''' <summary>
        ''' MinPriceIncoming (632) and MinPriceTransfer (631) break the group's numbering, like the
        ''' other minimum-price codes.
        ''' </summary>
        MinPriceIncoming = 632

        'OutGoing
        NewOutGoing = 155
        EditOutGoing = 156
        DeleteOutGoing = 157
        PrintOutGoing = 158
        EditDocNoOutGoing = 731
        EditDocDateOutGoing = 732

        'Transfer Branch
        NewTransferBranch = 159
        EditTransferBranch = 160
        DeleteTransferBranch = 161
        PrintTransferBranch = 162
        EditDocNoTransferBranch = 725
        EditDocDateTransferBranch = 726

        MinPriceTransfer = 631

        'Receive Branch
        NewReceiveBranch = 163
        EditReceiveBranch = 164
        DeleteReceiveBranch = 165
        PrintReceiveBranch = 166
        EditDocNoReceiveBranch = 727
        EditDocDateReceiveBranch = 728

        ''' <summary>
        ''' ChangeItemsReceiveBranch is 813, far above the 163 to 166 block of the same screen.
        ''' </summary>
        ChangeItemsReceiveBranch = 813

        'Qutations
        NewQuotations = 167
        EditQuotations = 168
        DeleteQuotations = 169
        PrintQuotations = 170
        EditNoQuotations = 688
        EditDateQuotations = 689

        MinPriceQuotations = 566

        'Preparationorder
        NewPreparationOrder = 805
        EditPreparationOrder = 806
        DeletePreparationOrder = 807
        PrintPreparationOrder = 808
        EditNoPreparationOrder = 810
        EditDatePreparationOrder = 811

        MinPricePreparationOrder = 809

        'SalesInvocei
        NewSalesInvocei = 171
        EditSalesInvocei = 172
        DeleteSalesInvocei = 173
        PrintSalesInvocei = 174
        ArchiveSalesInvocei = 762
        EditDocNoSalesInvocei = 763
        EditDocDateSalesInvocei = 764

        ''' <summary>
        ''' The minimum-price codes are scattered across the range: 383 here, 566 for quotations,
        ''' 809 for preparation orders, 631 and 632 for transfer and incoming, 577 for booking
        ''' invoices, 343 for the cashier. Each still reads exactly one character, independent of
        ''' the others.
        ''' </summary>
        MinPriceSalesInVoice = 383

        'Return SalesInvocei
        NewReturnSalesInvocie = 175
        EditReturnSalesInvocie = 176
        DeleteReturnSalesInvocie = 177
        PrintReturnSalesInvocie = 178
        EditDocNoReturnSalesInvocie = 765
        EditDocDateReturnSalesInvocie = 766

        'Sales Price Item
        ShowSalesPriceItesm = 179
        PrintSalesPriceItesm = 180

        ShowDeDateSalesPrice = 181
        PrintDeDateSalesPrice = 182

        'Order Purchases 
        NewOrderPurchases = 183
        EditOrderPurchases = 184
        DeleteOrderPurchases = 185
        PrintOrderPurchases = 186
        EditDocNoOrderPurchases = 710
        EditDocDateOrderPurchases = 711

        'Purchase Invoice 
        NewPurchaseInvoice = 187
        EditPurchaseInvoice = 188
        DeletePurchaseInvoice = 189
        PrintPurchaseInvoice = 190
        ArchivePurchaseInvoice = 714
        EditDocNoPurchaseInvoice = 715
        EditDocDatePurchaseInvoice = 716

        'Return Purchase Invoice 
        NewReturnPurchaseInvoice = 191
        EditReturnPurchaseInvoice = 192
        DeleteReturnPurchaseInvoice = 193
        PrintReturnPurchaseInvoice = 194
        EditDocNoReturnPurchaseInvoice = 717
        EditDocDateReturnPurchaseInvoice = 718

        ShowPurchasesPriceItems = 195
        PrintPurchasesPriceItems = 196

        'Cards Account 
        NewCardsAccount = 199
        EditCardsAccount = 200
        DeleteCardsAccount = 201
        PrintCardsAccount = 202

        'Gaid Entry
        NewGaidEntry = 203
        EditGaidEntry = 204
        DeleteGaidEntry = 205
        PrintGaidEntry = 206
        ArchiveGaidEntry = 707
        EditDocNoGaidEntry = 708
        EditDocDateGaidEntry = 709

        'Payments
        NewPayments = 207
        EditPayments = 208
        DeletePayments = 209
        PrintPayments = 210
        ArchivePayments = 698
        EditDocNoPayments = 699
        EditDocDatePayments = 700

        'Receipts
        NewReceipts = 212
        EditReceipts = 213
        DeleteReceipts = 214
        PrintReceipts = 215
        ArchiveReceipts = 701
        EditDocNoReceipts = 702
        EditDocDateReceipts = 703

        ShowChartAccount = 216
        PrintChartAccount = 217
        ''' <summary>
        ''' SaveDispostBank reads character 218. EmailSetting and PrintReportAttendaMonthly read the
        ''' same character, so the three are granted or denied as one.
        ''' </summary>
        SaveDispostBank = 218

        ShowPostDocument = 219
        PostPostDocument = 220

        'Save Options
        SaveOptions = 221
        ''' <summary>
        ''' SaveReplicationData (222) and SycReplicationData (223) are repeated later as
        ''' SaveSynchronization and RunSynchronization. The two pairs of names check the same two
        ''' positions.
        ''' </summary>
        SaveReplicationData = 222
        SycReplicationData = 223

        'Report Inventory Stocks
        ShowReportInventoryStocks = 224
        PrintReportInventoryStocks = 225

        'Report Sup or Add Edit 
        ShowRportAddOrSubEdit = 226
        PrintRportAddOrSubEdit = 227

        'Report Incoming Or Out
        ShowReportIncomingOrOut = 228
        PrintReportIncomingOrOut = 229

        'Report Transfer Branch
        ShowReportTransferBranch = 230
        PrintReportTransferBranch = 231

        'Report Receive Branch
        ShowReportReceiveBranch = 232
        PrintReportReceiveBranch = 233

        'Report Items Require
        ShowReportItemsRequst = 234
        PrintReportItemsRequst = 235

        'Report Qty In Stocks
        ShowReportQtyInStocks = 236
        PrintReportQtyInStocks = 237

        ''' <summary>
        ''' ShowReportProfit (238) and PrintReportProfit (239) share their positions with
        ''' EditBounsData and PrintBounsData in the staff section.
        ''' </summary>
        ShowReportProfit = 238
        PrintReportProfit = 239

        'Report Quotation
        ShowReportQuotation = 242
        PrintReportQuotation = 243

        'Report Sales Invoice
        ShowReportSalesInvoice = 244
        PrintReportSalesInvoice = 245
        ShowReportPreparationOrder = 802
        PrintReportPreparationOrder = 803

        ' Report Return Sales Invoice 
        ShowReportReturnSalesInvoice = 246
        PrintReportReturnSalesInvoice = 247

        ' Report Sales Movement 
        ShowReportSalesMovement = 248
        PrintReportSalesMovement = 249

        ' Report Order Purchase 
        ShowReportOrderPurchase = 250
        PrintReportOrderPurchase = 251

        ' Report Purchases Invoice 
        ShowReportPurchasesInvoice = 252
        PrintReportPurchasesInvoice = 253

        ' Report Return Purchases 
        ShowReportReturnPurchases = 254
        PrintReportReturnPurchases = 255

        ' Report Purchases Movement 
        ShowReportPurchasesMovement = 256
        PrintReportPurchasesMovement = 257

        ' Report Statment
        ShowReportStatment = 258
        PrintReportStatment = 259

        ' ShowReportOpeningBalance 
        ShowReportOpeningBalance = 260
        PrintReportOpeningBalance = 261

        ' ShowReportDebitOrCrditAccount 
        ShowReportDebitOrCrditAccount = 262
        PrintReportDebitOrCrditAccount = 263

        ' Report Receipt
        ShowReportReceipt = 264
        PrintReportReceipt = 265

        ' Report Payments
        ShowReportPayments = 266
        PrintReportPayments = 267

        ' Report Gaid Entry
        ShowReportGaidEntry = 268
        PrintReportGaidEntry = 269

        ' Report Ledger
        ShowReportLedger = 272
        PrintReportLedger = 273

        ' Report Trading
        ShowReportTrading = 274
        PrintReportTrading = 275

        ' Report Loss Profit
        ShowReportLossProfit = 276
        PrintReportLossProfit = 277

        ' Report Reveiw Trail 
        ShowReportReveiwTrail = 278
        PrintReportReveiwTrail = 279

        'Report General Ladger
        ShowReportGeneralLadger = 280
        PrintReportGeneralLadger = 281

        ImportItem = 86
        ''' <summary>
        ''' EmailSetting reuses 218, the position of SaveDispostBank.
        ''' </summary>
        EmailSetting = 218
        'Permissions
        PerOthers = 282
        SalesMinse = 283
        SalesPrice = 284
        ReturnWithoutNo = 285
        EditCostItems = 286
        SalesMinCostPrice = 287
        UndoSaveCashier = 633
        ''' <summary>
        ''' MinSalesQty, ReturnWithoutInvoice and SalesMinCostPriceInvoice repeat 283, 285 and 287,
        ''' the values of SalesMinse, ReturnWithoutNo and SalesMinCostPrice above. Checking either
        ''' name of a pair always gives the same answer.
        ''' </summary>
        MinSalesQty = 283
        ReturnWithoutInvoice = 285
        SalesMinCostPriceInvoice = 287

        ReturnMaxCostPrice = 288
        EditOpeningBalance = 289
        ''' <summary>
        ''' SaveSynchronization and RunSynchronization reuse 222 and 223, the positions of
        ''' SaveReplicationData and SycReplicationData.
        ''' </summary>
        SaveSynchronization = 222
        RunSynchronization = 223
        ''' <summary>
        ''' Positions 291 to 294 are also held by NewClassItems, EditClassItems, DeleteClassItems
        ''' and PrintClassItems. Granting one of these four reports grants the matching class-items
        ''' right too.
        ''' </summary>
        ReportEditItems = 291
        ReportEditItemsEdit = 292
        BranchesWarehouse = 293
        BalanceCustomer = 294

        MenCostCenter = 295
        NewCostCenter = 296
        EditCostCenter = 297
        DeleteCostCenter = 298
        PrintCostCenter = 299

        BalanceProvider = 300

        SalesmanSalesInvoice = 310
        ShowSalesmanSalesInvoice = 311
        PrintSalesmanSalesInvoice = 312

        Discount = 313
        'New Discount
        NewDiscount = 314
        EditDiscount = 315
        DeleteDiscount = 316
        PrintDiscount = 317

        ReportDiscount = 318
        ArchiveDiscount = 695
        EditDocNoDiscount = 696
        EditDocDateDiscount = 697

        ShowReportDiscount = 319
        PrintReportDiscount = 320

        OpenNewFile = 321
        FrmSalesComissSalesman = 324
        FrmSearchByBarcode = 370
        FrmSearchByDocument = 780
        ReportEditItemsMove = 325
        ReportStagant = 326
        ReportProfitSales = 327
        ReportDebitOrCrdit = 328

        ''' <summary>
        ''' ReportCrditOrDebit reuses 64, ReportStatge's position. Its show and print codes are
        ''' separate at 87 and 88.
        ''' </summary>
        ReportCrditOrDebit = 64
        ReportCrditOrDebitShow = 87
        ReportCrditOrDebitPrint = 88
        ReportDebitOrCheck = 329

        ''' <summary>
        ''' ChangeDataBase (330), ReportExp (331), InventroCash (332) and ReportDebitOrCheck (329)
        ''' share their positions with DeleteEmpData, PrintEmpData, NewEmpData and EditEmpData.
        ''' </summary>
        ChangeDataBase = 330
        ReportExp = 331
        ''' <summary>
        ''' FundsMovement is 11, the same position as OpenYear.
        ''' </summary>
        FundsMovement = 11
        SalesPayment = 301
        PurchasePayment = 322

        SendSMS = 139
        ''' <summary>
        ''' SettingSMS reuses 321, the position of OpenNewFile.
        ''' </summary>
        SettingSMS = 321
        CopayItem = 140
        MantenPrice = 141
        MantenAcc = 142

        InventroCash = 332
        ReportMovementItems = 333
        ShowReportMovementItems = 334
        PrintReportMovementItems = 335
        ReportBalanceCostCenter = 336
        ReportMovementCostCenter = 341
        ShowProfit = 337

        ReportFirstStock = 338
        ReportMovementSalesman = 339
        ReportMovementSalesmanDetail = 340

        ReportMovementsItemsDet = 211
        ReportMovementsItemsSum = 290
        EditDocAfterPost = 342
        DeleteInventorCashier = 75
        EditPriceCost = 345
        HidePriceCost = 344
        DeleteItemsCashier = 346
        ActivePaymentsInvoicecash = 347
        SumAllInvoiceCashier = 348

        FrmReportTrnasferQty = 353

        DeliveySaleInvocie = 354
        NewDeliveySaleInvocie = 355
        EditDeliveySaleInvocie = 356
        DeleteDeliveySaleInvocie = 357
        PrintDeliveySaleInvocie = 358
        EditDocNoDeliveySaleInvocie = 767
        EditDocDateDeliveySaleInvocie = 768

        FrmReportDelivey = 359
        FrmReportDeliveyQty = 360

        CustomerGroup = 361
        NewCustomerGroup = 362
        EditCustomerGroup = 363
        DeleteCustomerGroup = 364
        PrintCustomerGroup = 365

        'Edit Item No
        EditItemNo = 366

        IncominList = 367
        ShowIncominList = 368
        PrintIncominList = 369

        ''' <summary>
        ''' SalesMonthProfit reuses 370, the position of FrmSearchByBarcode.
        ''' </summary>
        SalesMonthProfit = 370

        StockItemBalance = 270
        EnterOrderNo = 271

        'assets
        AssetGroup = 384
        NewAssetGroup = 385
        EditAssetGroup = 386
        DeleteAssetGroup = 387
        PrintAssetGroup = 388

        AssetCards = 389
        NewAssetCards = 390
        EditAssetCards = 391
        DeleteAssetCards = 392
        PrintAssetCards = 393
        RemoveAssetCards = 394

        ReportFexidAssets = 395
        ReportFexidAssetsDepration = 396
        ReportFexidAssetsRemove = 397

        EditAccNo = 398

        ReportBalanceCash = 399
        ReportBalanceCashShow = 400
        ReportBalanceCashPrint = 401

        ReportAccBalanceShow = 403
        ReportAccBalancePrint = 404

        SpcialOffers = 405
        NewSpcialOfferss = 406
        EditSpcialOffers = 407
        DeleteSpcialOffers = 408
        PrintSpcialOffers = 409
        EditDocNoSpcialOffers = 733
        EditDocDateSpcialOffers = 734

        ReportSpcialOffers = 410
        ShowReportspcialOffers = 411
        PrintReportSpcialOffers = 412
        NotDiscount = 413

        CustomerPoint = 414
        NewCustomerPoint = 415
        EditCustomerPoint = 416
        DeleteCustomerPoint = 417
        ReportCustomerPoint = 418

        'Production
        Production = 423
        ProductionItem = 424
        ProductionType = 425
        ProductionStat = 426
        ProductionOrder = 427
        ProductionReceive = 428
        ProductionOrderReport = 429
        ProductionReceiveReport = 430
        ProductionItemReport = 431
        ProductionMoverReport = 432
        ProductionPlanReport = 433
        ProductionItemEdit = 434
        ProductionItemDelete = 435
        ProductionItemPrint = 436

        NewProductionType = 437
        EditProductionType = 438
        DeleteProductionType = 439
        PrintProductionType = 440

        NewProductionStat = 441
        EditProductionStat = 442
        DeleteProductionStat = 443
        PrintProductionStat = 444

        NewProductionOrder = 445
        EditProductionOrder = 446
        DeleteProductionOrder = 447
        PrintProductionOrder = 448
        EditDocNoProductionOrder = 742
        EditDocDateProductionOrder = 743

        NewProductionReceive = 449
        EditProductionReceive = 450
        DeleteProductionReceive = 451
        PrintProductionReceive = 452
        EditDocNoProductionReceive = 744
        EditDocDateProductionReceive = 745

        'Report
        ShowProductionOrderReport = 453
        PrintProductionOrderReport = 454
        ShowProductionReceiveReport = 455
        PrintProductionReceiveReport = 456
        ShowProductionItemReport = 457
        PrintProductionItemReport = 458
        ShowProductionMoverReport = 459
        PrintProductionMoverReport = 460
        ShowProductionPlanReport = 461
        PrintProductionPlanReport = 462

        RecordAllTran = 477
        'MantoCostItem
        MantCostItem = 478

        'Movement Customer
        MovementItemCustomer = 479
        ShowMovementItemCustomer = 481
        PrintMovementItemCustomer = 482

        'Movement Provider
        MovementItemProvider = 480
        ShowMovementItemProvider = 483
        PrintMovementItemProvider = 484

        'CarsDerivers
        FrmCarsDeriver = 489
        NewCarsDeriver = 490
        EditCarsDeriver = 491
        DeleteCarsDeriver = 492
        PrintCarsDeriver = 493
        'Screen Cash
        FrmOrderScreen = 494

        'Debit Others
        DebitOthers = 495
        ShowDebitOthers = 89
        PrintDebitOthers = 90

        'CreditSalesInvocie accept the debit
        CreditSalesInvoice = 497

        MainEditQuanity = 498

        'Salesman No Sales
        SalesmanNoSales = 499

        ReportProdctionLost = 500
        ReportProdctionVariances = 501
        ShowReportProdctionLost = 502
        PrintReportProdctionLost = 503
        ShowReportProdctionVariances = 504
        PrintReportProdctionVariances = 505

        EditVirualBalanceOpen = 48

        SynthesisOrder = 506
        NewSynthesisOrder = 510
        EditSynthesisOrder = 511
        DeletSynthesisOrder = 512
        PrintSynthesisOrder = 513
        EditDocNoSynthesisOrder = 735
        EditDocDateSynthesisOrder = 736

        UnSynthesisOrder = 507
        NewUnSynthesisOrder = 514
        EditUnSynthesisOrder = 515
        DeletUnSynthesisOrder = 516
        PrintUNSynthesisOrder = 517
        EditDocNoUnSynthesisOrder = 737
        EditDocDateUnSynthesisOrder = 738

        ''' <summary>
        ''' The sort codes 518 to 521 are the same numbers as NewProductionOrderSort through
        ''' PrintProductionOrderSort below. Both groups read the same four characters.
        ''' </summary>
        NewSortSynthesisOrder = 518
        EditSortSynthesisOrder = 519
        DeletSortSynthesisOrder = 520
        PrintSortSynthesisOrder = 521

        'Report Virual Balance
        ShowReportVirualBalance = 85
        'Report Synthesis Order
        ReportSynthesisOrder = 509

        SynthesisOrderPlan = 522
        NewSynthesisOrderPlan = 523
        EditSynthesisOrderPlan = 524
        DeletSynthesisOrderPlan = 525
        PrintSynthesisOrderPaln = 526
        EditDocNoSynthesisOrderPlan = 741

        'Report Synthesis Order Plan
        ReportSynthesisOrderPlan = 527

        ProductionOrderSort = 508
        NewProductionOrderSort = 518
        EditProductionOrderSort = 519
        DeletProductionOrderSort = 520
        PrintProductionOrderSort = 521
        EditDocNoProductionOrderSort = 739
        EditDocDateProductionOrderSort = 740

        'Report Production Order Sort
        ReportProductionOrderSort = 533

        ExpensesProduction = 534
        NewExpensesProduction = 535
        EditExpensesProduction = 536
        DeleteExpensesProduction = 537
        PrintExpensesProduction = 538
        EditDocNoExpensesProduction = 756
        EditDocDateExpensesProduction = 757

        ReportExpensesProduction = 539

        VirualBalanceOpen = 540
        PrintVirualBalanceOpen = 542
        'Report Virual Balance
        ReportVirualBalance = 541
        'Report Print Virual Balance
        PrintReportVirualBalance = 543

        ChangeReplaceReturn = 544

        PurchasePriceZero = 545

        MoveDocment = 546

        'Booking Invoice
        BookingInvoice = 555
        NewBookingInvoice = 556
        EditBookingInvoice = 557
        DeleteBookingInvoice = 558
        PrintBookingInvoice = 559
        EditDocNoBookingInvoice = 758
        EditDocDateBookingInvoice = 759

        MinPriceBookingInvoice = 577

        'Report Booking Invoice
        ReportBookingInvoice = 560
        ShowReportBookingInvoice = 561
        PrintReportBookingInvoice = 562

        LocalInvoicePos = 563
        NewLocalInvoicePos = 564

        ReportTordevia = 565

        'Check Design
        DesginCheck = 567
        NewDesginCheck = 568
        EditDesginCheck = 569
        DeleteDesginCheck = 570
        PrintDesginCheck = 571

        RotatOfAccount = 572
        ArchiveFile = 573
        StatemntRecordSystem = 574
        CurrentUsers = 575
        SyncRecord = 576

        ''' <summary>
        ''' StatmentStock reuses 577, the position of MinPriceBookingInvoice.
        ''' </summary>
        StatmentStock = 577

        ExporWeigh = 578

        ApprovaVat = 580

        OperationPIN = 581
        CompanyData = 582
        NewCompanyData = 583
        EditCompanyData = 584
        DeleteCompanyData = 585
        PrintCompanyData = 586

        AnalyticalChart = 587

        InvoiceChshier = 588
        SaveInvoiceChshier = 589
        PrintInvoiceChshier = 590

        MinPriceInVoiceCashier = 343

        InvoiceReturnChshier = 591
        SaveInvoiceReturnChshier = 592
        PrintInvoiceReturnChshier = 593

        MaintainsCurrentFile = 594

        EditTaxInSales = 595
        EditTaxInPurchase = 596
        ProductionCostAdd = 597
        ReportMovementTax = 598
        ReportProdctionInsTock = 599

        ReturnBookingInvoice = 600
        NewReturnBookingInvoice = 601
        EditReturnBookingInvoice = 602
        DeleteReturnBookingInvoice = 603
        PrintReturnBookingInvoice = 604
        EditDocNoReturnBookingInvoice = 760
        EditDocDateReturnBookingInvoice = 761

        ReportReturnBookingInvoice = 605
        ShowReportReturnBookingInvoice = 606
        PrintReportReturnBookingInvoice = 607

        EditTotalItemsInvoice = 608

        ReportLedgerDetails = 485
        ShowReportLedgerDetails = 486
        PrintReportLedgerDetails = 487

        SizeItems = 640

        NewSizeItems = 643
        EditSizeItems = 644
        DeleteSizeItems = 645
        PrintSizeItems = 646

        ColorItems = 641

        NewColorItems = 647
        EditColorItems = 648
        DeleteColorItems = 649
        PrintColorItems = 650

        ModelsItems = 642
        NewModelsItems = 651
        EditModelsItems = 652
        DeleteModelsItems = 653
        PrintModelsItems = 654

        CalendarEvent = 655
        NewCalendarEvent = 656
        EditCalendarEvent = 657
        DeleteCalendarEvent = 658

        ActivateBonusInSales = 659
        ActivateBonusInPurchase = 660

        ProviderGroup = 661
        NewProviderGroup = 662
        EditProviderGroup = 663
        DeleteProviderGroup = 664
        PrintProviderGroup = 665

        DueDatePurchaseInvoice = 666

        UpdateSalesmanQty = 667

        QuantitiesSalesBookings = 668
        ShowQuantitiesSalesBookings = 669
        PrintQuantitiesSalesBookings = 670

        OrderShortagesBranches = 671
        NewOrderShortagesBranches = 672
        EditOrderShortagesBranches = 673
        DeleteOrderShortagesBranches = 674
        PrintOrderShortagesBranches = 675

        EditDocNorShortagesBranches = 712
        EditDocDaterShortagesBranches = 713

        ReportOrderShortagesBranches = 676
        ShowReportOrderShortagesBranches = 677
        PrintReportOrderShortagesBranches = 678

        VouchersPromissory = 679
        NewVouchersPromissory = 680
        EditVouchersPromissory = 681
        DeleteVouchersPromissory = 682
        PrintVouchersPromissory = 683
        ArchiveVouchersPromissory = 704
        EditDocNoVouchersPromissory = 705
        EditDocDateVouchersPromissory = 706

        ReportVouchersPromissory = 684
        ShowReportVouchersPromissory = 685
        PrintReportVouchersPromissory = 686

        PostGaidEntry = 687

        ReportInventorCash = 616

        ClassItems = 382
        ''' <summary>
        ''' The class-items screen itself reads 382, but its New, Edit, Delete and Print codes take
        ''' 291 to 294. Those positions are also held by ReportEditItems, ReportEditItemsEdit,
        ''' BranchesWarehouse and BalanceCustomer.
        ''' </summary>
        NewClassItems = 291
        EditClassItems = 292
        DeleteClassItems = 293
        PrintClassItems = 294

        'Bank Deposits
        BankDeposits = 769
        NewBankDeposits = 770
        EditBankDeposits = 771
        DeleteBankDeposits = 772
        PrintBankDeposits = 773

        ArchiveBankDeposits = 774
        EditDocNoBankDeposits = 775
        EditDocDateBankDeposits = 776

        ReportBankDeposits = 777
        ShowReportBankDeposits = 778
        PrintReportBankDeposits = 779

        ' ReportStatemnetFlowCash 
        ReportStatemnetFlowCash = 323
        ShowReportStatemnetFlowCash = 531
        PrintReportStatemnetFlowCash = 532

        EditPaymentSalesInvoice = 634

        ''' <summary>
        ''' From here the staff-related members reuse low numbers that other members already hold.
        ''' For example, TransferAttendance is 55 like ReplicationData, EmpData is 39 like
        ''' PurchaseInvoice, and FrmDepartment is 26 like DiveiceInventory. HasPermission sees only
        ''' the number, so such a member differs from its namesake only through the string the
        ''' caller passes in.
        ''' </summary>
        TransferAttendance = 55
        ReportTransferAttendance = 69
        DeleteTransferAttendance = 70
        PrintTransferAttendance = 71
        WizerdTransferAttendance = 72
        'Emp Data
        EmpData = 39
        NewEmpData = 332
        DeleteEmpData = 330
        EditEmpData = 329
        PrintEmpData = 331

        'FormDepartments
        FrmDepartment = 26
        NewDepartment = 136
        DeleteDepartment = 137
        EditDepartment = 138

        'FormJobs
        FrmJobsNo = 29
        NewJobsNo = 145
        DeleteJobsNo = 146
        EditJobsNo = 327

        'FormQualfactions
        FrmQualfaction = 34
        NewQualfaction = 159
        DeleteQualfaction = 160
        EditQualfaction = 161

        'FormStatus
        FrmStatus = 28
        NewStatus = 142
        DeleteStatus = 143
        EditStatus = 144

        'ReportAllEmps
        ReportAllEmp = 95
        SearchReportAllEmp = 306
        PrintReportAllEmp = 305

        PlanEmployess = 77

        ReportAttendaMonthly = 98
        DeleteReportAttendaMonthly = 213
        PrintReportAttendaMonthly = 218
        EditReportAttendaMonthly = 211

        'FormBounsData
        FrmBounsData = 60
        NewBounsData = 236
        DeleteBounsData = 237
        EditBounsData = 238
        PrintBounsData = 239

        'FormDiscountData
        FrmDiscountData = 61
        NewDiscountData = 240
        DeleteDiscountData = 241
        EditDiscountData = 242
        PrintDiscountData = 243

        'FormSettSalaryData
        FrmSettSalaryData = 66
        'ReportSalaryMonthly
        ReportSalaryMonthly = 99
        ''' <summary>
        ''' ShowReportSalaryMonthly (23) and PrintReportSalaryMonthly (24) read the same characters
        ''' as BanksCash and PagesInventory.
        ''' </summary>
        ShowReportSalaryMonthly = 23
        PrintReportSalaryMonthly = 24
        'ReportMaplaves
        ReportMapLeave = 97

        Forms_Letters = 355
        NewForms_Letters = 356
        EditForms_Letters = 357
        DeleteForms_Letters = 358

        FormLeaveRequest = 92
        FormLonsRequest = 93
        FormExitPermit = 94

        'Reports
        EmpBalance = 212
        ShowReportEmpBalance = 214
        PrintReportEmpBalance = 215

        SalesmanNoReceipt = 528

        ExpensesSalesInvoice = 303
        SaveExpensesSalesInvoice = 304
        DeleteExpensesSalesInvoice = 305

        ExpensesPurchasesInvoice = 306
        SaveExpensesPurchasesInvoice = 307
        DeleteExpensesPurchasesInvoice = 308

        'FormsalaryData
        FrmalaryData = 67
        DeletealaryData = 259
        EditalaryData = 260
        PrintalaryData = 261

        ''' <summary>
        ''' The single-print codes for twelve document types take the consecutive positions 781 to
        ''' 792, in the order listed.
        ''' </summary>
        PrintDocOnesTransfer = 781
        PrintDocOnesRecipit = 782
        PrintDocOnesSales = 783
        PrintDocOnesReturnSales = 784
        PrintDocOnesPurchaes = 785
        PrintDocOnesReturnPurchases = 786
        PrintDocOnesJobOrder = 787
        PrintDocOnesReturnJobOrder = 788
        PrintDocOnesPaymentVou = 789
        PrintDocOnesReciveVou = 790
        PrintDocOnesDiscVou = 791
        PrintDocOnesProssVou = 792

        ReturnAmountCashuer = 793

        ReportOfProfitSales = 794
        ShowReportOfProfitSales = 795
        PrintReportOfProfitSales = 796

        ''' <summary>
        ''' The all-branch codes are not contiguous. Most sit at 463 to 476, and others sit at 372
        ''' to 381, 402 to 404, 529, 579 and 814. AllBranchQtyStock (403) and AllBranchCostCenter
        ''' (404) share their positions with ReportAccBalanceShow and ReportAccBalancePrint.
        ''' </summary>
        AllBranchCust = 464
        AllBranchProv = 465
        AllBranchFund = 466
        AllBranchStock = 467
        AllBranchTra = 468
        AllBranchLoes = 469
        AllBranchInco = 470
        AllBranchReviw = 471
        AllBranchGanr = 472
        AllBranchStat = 473
        AllBranchRecord = 474
        AllBranchChart = 475
        AllBranchLedg = 476
        AllBranchLedgDe = 375
        AllBranchQtyStock = 403
        AllBranchItemsOnly = 402
        AllBranchCostCenter = 404
        AllBranchMoveTax = 372
        AllBranchFormTax = 373
        AllBranchFlowCash = 374
        AllBranchVirualBalance = 579
        AllBranchOpenBalance = 376
        AllBranchOpenEstimated = 377
        AllBranchDebtLimit = 378
        AllBranchDebitBalance = 379
        AllBranchCreditBalance = 380
        AllBranchDebitCreditBalance = 381
        AllBranchProfitItems = 463
        AllBranchFinancialPosition = 529
        AllBranchCashier = 814

        ReportOfFinancialPosition = 797
        ShowReportOfFinancialPosition = 798
        PrintReportOfFinancialPosition = 799

        JoinItems = 635
        EditJoinItems = 636
        DeleteJoinItems = 637
        ReportJoinItems = 638

        ItemsAlternative = 746
        EditItemsAlternative = 747
        DeleteItemsAlternative = 748

        DocumentSettings = 749

        ElectronicScale = 750

        BarcodeLabel = 751

        CustomerDisplay = 752

        CashierDisplay = 753

        DiscountCards = 754

        'Edit Price
        EditPriceInventorStock = 284
        EditPriceTransferBranch = 221
        EditPriceReceiveBranch = 240
        EditPriceOutcomeGoods = 690
        EditPriceIncomeGoods = 755
        EditPriceCashier = 553
        EditPriceReturnCashier = 241
        EditPriceSales = 800
        EditPriceRetunSales = 639

        FrmLoansData = 59
        NewLoansData = 232
        DeleteLoansData = 233
        EditLoansData = 234
        PrintLoansData = 235

        ReportLoans = 101
        ShowReportLoans = 314
        PrintReportLoans = 315

        FrmProfession = 33
        NewProfession = 156
        DeleteProfession = 157
        EditProfession = 158

        ReturnReplacementInvagain = 812

        DepartmentPos = 547
        NewDepartmentPos = 548
        EditDepartmentPos = 549
        DeleteDepartmentPos = 550
        PrintDepartmentPos = 551

        NotesItems = 609
        NewNotesItems = 610
        EditNotesItems = 611
        DeleteNotesItems = 612

        Sites = 419
        NewSites = 420
        EditSites = 421
        DeleteSites = 422

        CashierPrinter = 613
        SaveCashierPrinter = 614

        PrintNewLocalInvoicePos = 617

        TransferOrderSites = 618
        NewTransferOrderSites = 619
        SearchTransferOrderSites = 620
        PrintTransferOrderSites = 621

        ReturnLocalOrder = 622
        ReportReturnOrder = 623
        ShowReportReturnOrder = 624
        PrintReportReturnOrder = 625

        FreeItemLocalOrder = 626
        GuestLocalOrder = 627
        ShowBusySitOrder = 628
        ExitUserLocalOrder = 629
        PrintMoreOnceLocalOrder = 630

        PalnSites = 530

        QtyPOS = 496

        ReportStatisticsSales = 552
        ReportOfBookingSit = 554

        CloseOutOrder = 488

        ''' <summary>
        ''' AdjestSendingElectronicInvoices is 815, one below the user group block that ends the
        ''' range at 820.
        ''' </summary>
        AdjestSendingElectronicInvoices = 815
    End Enum
    ''' <summary>
    ''' Declared as String, so the Integer literal is converted on assignment and the field holds
    ''' the text "820". That number is the highest enum value, so a permission string of this length
    ''' gives every member its own character. Using the field as a number needs a conversion back
    ''' from text.
    ''' </summary>
    Public PermissionStringLength As String = 820
    ''' <summary>
    ''' Holds 400 as an Integer, unlike PermissionStringLength. HasPermission consults neither
    ''' length; positions past the end of a string fall through to the conversion failure handled
    ''' inside it.
    ''' </summary>
    Public PermissionStringLengthHR As Integer = 400

    ''' <summary>
    ''' Returns True only when the character at 1-based position Per of PerStr is the digit 1. With
    ''' PerStr "0110", Per 2 yields "1" and True, while Per 4 yields "0" and False. Per 5 lies past
    ''' the end, so Mid returns an empty string, CInt throws, and the result is False. Per 0 or
    ''' below makes Mid throw, which also ends in False. A Permissions member can be passed
    ''' directly, because an enum widens to its Integer base type.
    ''' </summary>
    Public Function HasPermission(ByVal PerStr As String, ByVal Per As Integer) As Boolean
        ' Starts False so that every path not reaching the comparison, including every exception,
        ' ends as denied.
        Dim RetVal As Boolean = False
        ' Any exception from Mid or CInt lands in the empty Catch. The method then returns the
        ' default False, so a bad position or a malformed string reads as denied instead of
        ' propagating.
        Try
            ' Declared as String but initialised from an Integer, which only compiles because
            ' implicit conversions are allowed here. The value is replaced on the next line before
            ' it is used.
            Dim Perm As String = 0
            ' Mid takes exactly one character at position Per. CInt turns it into a number, which
            ' is stored back in its string form, so "1" stays "1". An empty result or any
            ' character CInt cannot convert throws into the Catch.
            Perm = CInt(Mid(PerStr, Per, 1))
            ' With implicit conversions allowed, the String is compared numerically with 1, so
            ' only the digit 1 sets RetVal. "0" and every other digit leave it False.
            If Perm = 1 Then RetVal = True
        Catch ex As Exception

        End Try
        ' Single exit point, returning either the default False or the True set by the comparison.
        Return RetVal
    End Function

End Class
