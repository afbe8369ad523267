' Windows that the program opens and whose own code is not in the first commit: each is
' an empty window named after its class, titled in Arabic and English, with the few members
' that its callers set.
Public Class FrmAccountSalesmanBalance
    Inherits Form
    ''' <summary>
    ''' Every window in this file sets Name and Text in its constructor, so both are in place as
    ''' soon as New returns, and anything a caller assigns afterwards, before Show or later,
    ''' replaces them.
    ''' </summary>
    Public Sub New()
        ' Text is the title-bar caption, laid out as the Arabic half, a spaced hyphen, then the
        ' English half; Name is separate from it, so editing a caption leaves lookups by Name
        ' unaffected, and the windows below that rewrite their caption keep the same two-half
        ' layout.
        Name = "FrmAccountSalesmanBalance" : Text = "أرصدة المندوبين - Salesman Balances"
    End Sub
End Class
Public Class FrmCommissarySalesmanSales
    Inherits Form
    Public Sub New()
        ' This Detailed window and FrmReportOfSalesInvoicesComission, the Summary one, share the
        ' main words of their caption, so the bracketed part is what tells them apart in the title
        ' bar; keep it when editing either.
        Name = "FrmCommissarySalesmanSales" : Text = "عمولات المندوبين (تفصيلي) - Salesman Commissions (Detailed)"
    End Sub
End Class
Public Class FrmComplexOrder
    Inherits Form
    Public Sub New()
        Name = "FrmComplexOrder" : Text = "أمر تجميع - Assembly Order"
    End Sub
End Class
Public Class FrmEditPaymentSalesInovice
    Inherits Form
    Public Sub New()
        Name = "FrmEditPaymentSalesInovice" : Text = "تعديل طريقة الدفع - Edit Payment Method"
    End Sub
End Class
Public Class FrmInvoiceJobOrder
    Inherits Form
    Public Sub New()
        ' FrmReportOfBookingCustomer carries exactly this caption in both languages, so only Name
        ' separates the two windows, and anything that picks a window by its caption would match
        ' either.
        Name = "FrmInvoiceJobOrder" : Text = "أوامر الحجز - Booking Orders"
    End Sub
End Class
Public Class FrmMovementSalesman
    Inherits Form
    Public Sub New()
        Name = "FrmMovementSalesman" : Text = "حركة المندوبين - Salesman Movement"
    End Sub
End Class
Public Class FrmMovementsSalesInvoice
    Inherits Form
    Public Sub New()
        ' The main words match the starting caption of FrmMovementsSalesInvoiceClasses; the
        ' bracket is what marks this one as the by-period movement.
        Name = "FrmMovementsSalesInvoice" : Text = "حركة المبيعات (حسب الفترة) - Sales Movement (By Period)"
    End Sub
End Class
Public Class FrmMovementsSalesInvoiceClasses
    Inherits Form
    Public Sub New()
        ' This caption is only the fallback: OnLoad replaces it when TR names a grouping, and
        ' leaves it when TR is out of range.
        Name = "FrmMovementsSalesInvoiceClasses" : Text = "حركة المبيعات - Sales Movement"
    End Sub
    ''' <summary>What the movement is grouped by: 0 classes, 1 groups, 2 companies, 3 items, 4 warehouses, 5 customers; set before Show, read when the window loads.</summary>
    Public TR As Integer
    ''' <summary>
    ''' The grouping is applied here rather than in New so a caller can assign TR after
    ''' construction; it is read once, when the window loads, so changing TR on a window already
    ''' shown does not retitle it.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' Ar and En are parallel, with index i of each naming the same grouping, so both must keep
        ' the same length and order: only Ar's length is checked before En(TR) is read.
        Dim Ar() As String = {"حسب الفئات", "حسب المجموعات", "حسب الشركات", "حسب الأصناف", "حسب المستودعات", "حسب العملاء"}
        Dim En() As String = {"by Classes", "by Groups", "by Companies", "by Items", "by Warehouses", "by Customers"}
        ' Example: TR = 3 gives "حركة المبيعات حسب الأصناف - Sales Movement by Items". TR left at
        ' its default 0 gives the "by Classes" caption. TR = 6 or -1 fails the range check, and
        ' the constructor's caption stays.
        If TR >= 0 AndAlso TR < Ar.Length Then Text = "حركة المبيعات " & Ar(TR) & " - Sales Movement " & En(TR)
        ' The caption is set before the base OnLoad raises Load, so Load handlers already see the
        ' final title.
        MyBase.OnLoad(e)
    End Sub
End Class
Public Class FrmMovementsSalesInvoiceProfit
    Inherits Form
    Public Sub New()
        Name = "FrmMovementsSalesInvoiceProfit" : Text = "أرباح الأصناف (شهري حسب الفروع) - Item Profits (Monthly by Branch)"
    End Sub
End Class
Public Class FrmOrderProductionPlan
    Inherits Form
    Public Sub New()
        Name = "FrmOrderProductionPlan" : Text = "خطة الإنتاج - Production Plan"
    End Sub
End Class
Public Class FrmPreparationOrder
    Inherits Form
    Public Sub New()
        Name = "FrmPreparationOrder" : Text = "أوامر التجهيز - Preparation Orders"
    End Sub
End Class
Public Class FrmPriceSalesItems
    Inherits Form
    Public Sub New()
        Name = "FrmPriceSalesItems" : Text = "أسعار البيع - Sales Prices"
    End Sub
End Class
Public Class FrmProfitItems
    Inherits Form
    Public Sub New()
        ' The Detailed, Summary and Analysis by Branch item-profit windows, with
        ' FrmMovementsSalesInvoiceProfit's monthly one, share "أرباح الأصناف - Item Profits" and
        ' differ only in the bracket.
        Name = "FrmProfitItems" : Text = "أرباح الأصناف (تفصيلي) - Item Profits (Detailed)"
    End Sub
End Class
Public Class FrmProfitItemsSum
    Inherits Form
    Public Sub New()
        Name = "FrmProfitItemsSum" : Text = "أرباح الأصناف (إجمالي) - Item Profits (Summary)"
    End Sub
End Class
Public Class FrmProfitItemsSumBranches
    Inherits Form
    Public Sub New()
        Name = "FrmProfitItemsSumBranches" : Text = "أرباح الأصناف (تحليل حسب الفروع) - Item Profits (Analysis by Branch)"
    End Sub
End Class
Public Class FrmQuotations
    Inherits Form
    Public Sub New()
        ' FrmReportOfQuotation uses this same caption in both languages; Name is what
        ' distinguishes the two.
        Name = "FrmQuotations" : Text = "عروض الأسعار - Quotations"
    End Sub
End Class
Public Class FrmReceiptProduction
    Inherits Form
    Public Sub New()
        Name = "FrmReceiptProduction" : Text = "استلام الإنتاج - Production Receipt"
    End Sub
    ''' <summary>Opens on production receipt DocNo (TypeAddj 0 from the windows that link to it); called before Show.</summary>
    Public Sub GetTypeAddj(ByVal TypeAddj As String, ByVal DocNo As String)
        ' Only DocNo shapes the result; TypeAddj is not read. An empty DocNo, or Nothing, which
        ' VB's <> treats as equal to "", keeps the constructor's caption. Example: DocNo "15"
        ' gives "استلام الإنتاج رقم 15 - Production Receipt No. 15". Because Text is assigned
        ' directly, a call after Show retitles the open window as well.
        If DocNo <> "" Then Text = "استلام الإنتاج رقم " & DocNo & " - Production Receipt No. " & DocNo
    End Sub
End Class
Public Class FrmReceiptSalesInvoices
    Inherits Form
    Public Sub New()
        ' FrmReportOfDeliverySalesInvoices has the same Arabic caption; only the English differs,
        ' with Delivery here and Deliveries there.
        Name = "FrmReceiptSalesInvoices" : Text = "تسليم فواتير المبيعات - Sales Invoice Delivery"
    End Sub
End Class
Public Class FrmReportComplexItem
    Inherits Form
    Public Sub New()
        Name = "FrmReportComplexItem" : Text = "تقرير أوامر التجميع - Assembly Orders Report"
    End Sub
End Class
Public Class FrmReportCreditCard
    Inherits Form
    Public Sub New()
        Name = "FrmReportCreditCard" : Text = "مدفوعات الشبكة - Card Payments"
    End Sub
End Class
Public Class FrmReportOfAnalysisSorted
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfAnalysisSorted" : Text = "تقارير فرز الإنتاج (تحليلي) - Production Sorting Reports (Analysis)"
    End Sub
End Class
Public Class FrmReportOfBookingCustomer
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfBookingCustomer" : Text = "أوامر الحجز - Booking Orders"
    End Sub
End Class
Public Class FrmReportOfBookingQuntitys
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfBookingQuntitys" : Text = "كميات أوامر الحجز - Booking Quantities"
    End Sub
End Class
Public Class FrmReportOfBookingReturnCustomer
    Inherits Form
    Public Sub New()
        ' FrmReturnInvoiceJobOrder carries this identical caption in both languages.
        Name = "FrmReportOfBookingReturnCustomer" : Text = "مرتجع أوامر الحجز - Booking Order Returns"
    End Sub
End Class
Public Class FrmReportOfClosePOS
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfClosePOS" : Text = "تقرير الطلبات الخارجية - Outside Orders Report"
    End Sub
End Class
Public Class FrmReportOfCustomerPoint
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfCustomerPoint" : Text = "أرصدة نقاط العملاء - Customer Points Balances"
    End Sub
End Class
Public Class FrmReportOfDeliveryQuntirys
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfDeliveryQuntirys" : Text = "الكميات المسلمة - Delivered Quantities"
    End Sub
End Class
Public Class FrmReportOfDeliverySalesInvoices
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfDeliverySalesInvoices" : Text = "تسليم فواتير المبيعات - Sales Invoice Deliveries"
    End Sub
End Class
Public Class FrmReportOfDueDateCustomer
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfDueDateCustomer" : Text = "استحقاقات العملاء - Customer Due Dates"
    End Sub
End Class
Public Class FrmReportOfExpensesCost
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfExpensesCost" : Text = "تكاليف الإنتاج - Production Costs"
    End Sub
End Class
Public Class FrmReportOfInventoryCash
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfInventoryCash" : Text = "جرد صندوق الكاشير - Cashier Cash Count"
    End Sub
End Class
Public Class FrmReportOfInventoryCashDetails
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfInventoryCashDetails" : Text = "جرد الكاشير التفصيلي - Cashier Cash Count Details"
    End Sub
End Class
Public Class FrmReportOfOrderProduction
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfOrderProduction" : Text = "تقرير أوامر الإنتاج - Production Orders Report"
    End Sub
End Class
Public Class FrmReportOfOrderProductionSorted
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfOrderProductionSorted" : Text = "تقارير فرز الإنتاج (إجمالي) - Production Sorting Reports (Summary)"
    End Sub
End Class
Public Class FrmReportOfPrearationOrder
    Inherits Form
    Public Sub New()
        ' Same caption as FrmPreparationOrder in both languages; only Name tells them apart.
        Name = "FrmReportOfPrearationOrder" : Text = "أوامر التجهيز - Preparation Orders"
    End Sub
End Class
Public Class FrmReportOfProductionDetails
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfProductionDetails" : Text = "تفاصيل الإنتاج - Production Details"
    End Sub
End Class
Public Class FrmReportOfProductionExpenses
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfProductionExpenses" : Text = "تقرير توزيع المصروفات - Expense Distribution Report"
    End Sub
End Class
Public Class FrmReportOfProductionPlan
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfProductionPlan" : Text = "تقرير خطط الإنتاج - Production Plans Report"
    End Sub
End Class
Public Class FrmReportOfProductionQuntirys
    Inherits Form
    Public Sub New()
        ' This window is the Detailed one and FrmReportOfProductionQuntirysDetails the Summary
        ' one, so the class that has Details in its name holds the total; go by the caption, not
        ' the class name, when choosing between them.
        Name = "FrmReportOfProductionQuntirys" : Text = "حركة كميات الإنتاج (تفصيلي) - Production Quantities (Detailed)"
    End Sub
End Class
Public Class FrmReportOfProductionQuntirysDetails
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfProductionQuntirysDetails" : Text = "حركة كميات الإنتاج (إجمالي) - Production Quantities (Summary)"
    End Sub
End Class
Public Class FrmReportOfProductionVariances
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfProductionVariances" : Text = "انحرافات الإنتاج (تفصيلي) - Production Variances (Detailed)"
    End Sub
End Class
Public Class FrmReportOfProductionVariancesTotal
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfProductionVariancesTotal" : Text = "انحرافات الإنتاج (إجمالي) - Production Variances (Summary)"
    End Sub
End Class
Public Class FrmReportOfQuotation
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfQuotation" : Text = "عروض الأسعار - Quotations"
    End Sub
End Class
Public Class FrmReportOfReciveProduction
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfReciveProduction" : Text = "تقرير استلام الإنتاج - Production Receipts Report"
    End Sub
    ''' <summary>The first production number of the report, filled in by the production order window.</summary>
    Friend TxtFromPNo As New TextBox With {.Name = "TxtFromPNo", .Location = New Point(12, 12)}
    ''' <summary>
    ''' TxtFromPNo is built by its field initializer, so a caller can fill its Text right after New.
    ''' It is put on the form only here, at 12,12 from the client area's top-left. Adding it to
    ''' Controls keeps whatever Text it was given before.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Controls.Add(TxtFromPNo)
        MyBase.OnLoad(e)
    End Sub
End Class
Public Class FrmReportOfReciveProductionLoss
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfReciveProductionLoss" : Text = "فاقد الإنتاج - Production Loss"
    End Sub
End Class
Public Class FrmReportOfReturnSalesInvoices
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfReturnSalesInvoices" : Text = "مرتجع المبيعات - Sales Returns"
    End Sub
End Class
Public Class FrmReportOfSalesInvoices
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfSalesInvoices" : Text = "فواتير المبيعات - Sales Invoices"
    End Sub
    ''' <summary>The kind of invoice the finder of the cashier windows opens on (1); this window lists none.</summary>
    Public Sub GetTypeAddjR(ByVal R As Integer)
    End Sub
End Class
Public Class FrmReportOfSalesInvoicesComission
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfSalesInvoicesComission" : Text = "عمولات المندوبين (إجمالي) - Salesman Commissions (Summary)"
    End Sub
End Class
Public Class FrmReportOfSalesInvoicesDetailsPayment
    Inherits Form
    Public Sub New()
        ' With FrmReportOfSalesInvoicesTotalPayment (Summary) and
        ' FrmReportOfSalesInvoicesTotalPaymentBranches (Analysis by Branch), this forms a set of
        ' three cashier reports told apart only by the bracket.
        Name = "FrmReportOfSalesInvoicesDetailsPayment" : Text = "تقارير الكاشير (تفصيلي) - Cashier Reports (Detailed)"
    End Sub
End Class
Public Class FrmReportOfSalesInvoicesPayment
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfSalesInvoicesPayment" : Text = "مدفوعات فواتير المبيعات - Sales Invoice Payments"
    End Sub
End Class
Public Class FrmReportOfSalesInvoicesProfit
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfSalesInvoicesProfit" : Text = "أرباح فواتير المبيعات - Sales Invoice Profits"
    End Sub
End Class
Public Class FrmReportOfSalesInvoicesTotalPayment
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfSalesInvoicesTotalPayment" : Text = "تقارير الكاشير (إجمالي) - Cashier Reports (Summary)"
    End Sub
End Class
Public Class FrmReportOfSalesInvoicesTotalPaymentBranches
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfSalesInvoicesTotalPaymentBranches" : Text = "تقارير الكاشير (تحليل حسب الفروع) - Cashier Reports (Analysis by Branch)"
    End Sub
End Class
Public Class FrmReportOfSalesmanDetails
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfSalesmanDetails" : Text = "تفاصيل المندوبين - Salesman Details"
    End Sub
End Class
Public Class FrmReportOfSpecailOffer
    Inherits Form
    Public Sub New()
        ' FrmSpecialOffers uses this exact caption too.
        Name = "FrmReportOfSpecailOffer" : Text = "العروض الخاصة - Special Offers"
    End Sub
End Class
Public Class FrmReportOfTransferSites
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfTransferSites" : Text = "تقرير نقل الطاولات - Table Transfers Report"
    End Sub
End Class
Public Class FrmReportReservations
    Inherits Form
    Public Sub New()
        Name = "FrmReportReservations" : Text = "الحجوزات - Reservations"
    End Sub
End Class
Public Class FrmReportReturnLocalOrder
    Inherits Form
    Public Sub New()
        Name = "FrmReportReturnLocalOrder" : Text = "تقرير مرتجع الطلبات المحلية - Local Order Returns Report"
    End Sub
End Class
Public Class FrmRequstedScreen
    Inherits Form
    Public Sub New()
        Name = "FrmRequstedScreen" : Text = "شاشة الطلبات - Order Screen"
    End Sub
End Class
Public Class FrmReturnInvoiceJobOrder
    Inherits Form
    Public Sub New()
        Name = "FrmReturnInvoiceJobOrder" : Text = "مرتجع أوامر الحجز - Booking Order Returns"
    End Sub
End Class
Public Class FrmReturnOrderComplex
    Inherits Form
    Public Sub New()
        Name = "FrmReturnOrderComplex" : Text = "مرتجع أمر تجميع - Assembly Order Return"
    End Sub
End Class
Public Class FrmReturnSalesInvoices
    Inherits Form
    Public Sub New()
        Name = "FrmReturnSalesInvoices" : Text = "مرتجع مبيعات - Sales Return"
    End Sub
End Class
Public Class FrmReturnSalesInvoicesCashier
    Inherits Form
    Public Sub New()
        Name = "FrmReturnSalesInvoicesCashier" : Text = "مرتجع الكاشير - Cashier Return"
    End Sub
End Class
Public Class FrmRoomsMap
    Inherits Form
    Public Sub New()
        Name = "FrmRoomsMap" : Text = "مخطط الطاولات - Tables Map"
    End Sub
End Class
Public Class FrmSalesInvoices
    Inherits Form
    Public Sub New()
        Name = "FrmSalesInvoices" : Text = "فاتورة مبيعات - Sales Invoice"
    End Sub
    ''' <summary>Opens on sales invoice DocNo (TypeAddj 0 from the windows that link to it); called before Show.</summary>
    Public Sub GetTypeAddj(ByVal TypeAddj As String, ByVal DocNo As String)
        ' Works as FrmReceiptProduction.GetTypeAddj does: TypeAddj is ignored, and an empty or
        ' Nothing DocNo keeps "Sales Invoice". DocNo "A-7" gives "فاتورة مبيعات رقم A-7 - Sales
        ' Invoice No. A-7", because DocNo is inserted as given, with no trimming or check that it
        ' is a number.
        If DocNo <> "" Then Text = "فاتورة مبيعات رقم " & DocNo & " - Sales Invoice No. " & DocNo
    End Sub
End Class
Public Class FrmSalesInvoicesCashier
    Inherits Form
    Public Sub New()
        Name = "FrmSalesInvoicesCashier" : Text = "فاتورة الكاشير - Cashier Invoice"
    End Sub
End Class
Public Class FrmSalesInvoicesCashierDisplay
    Inherits Form
    Public Sub New()
        ' Here " - " appears inside each half as well as between them, so splitting this caption
        ' on " - " does not give the two language halves.
        Name = "FrmSalesInvoicesCashierDisplay" : Text = "فاتورة الكاشير - شاشة العرض - Cashier Invoice - Display"
    End Sub
End Class
Public Class FrmSalesInvoicesLocalPos
    Inherits Form
    Public Sub New()
        Name = "FrmSalesInvoicesLocalPos" : Text = "الطلبات المحلية - Local Orders"
    End Sub
    ''' <summary>The table number and the open order's number on it; set before Show.</summary>
    Public SitNo As String = "0"
    ''' <summary>
    ''' Both default to "0" and stay strings, so a window shown without them set carries "0" for the
    ''' table and the order, and any number is passed in its text form.
    ''' </summary>
    Public PerNo As String = "0"
End Class
Public Class FrmShowItemBarCode
    Inherits Form
    Public Sub New()
        Name = "FrmShowItemBarCode" : Text = "البحث بالباركود - Barcode Search"
    End Sub
End Class
Public Class FrmShowItemModeNo
    Inherits Form
    Public Sub New()
        Name = "FrmShowItemModeNo" : Text = "البحث برقم التشغيلة - Batch Number Search"
    End Sub
End Class
Public Class FrmSpecialOffers
    Inherits Form
    Public Sub New()
        Name = "FrmSpecialOffers" : Text = "العروض الخاصة - Special Offers"
    End Sub
End Class
Public Class FrmTransferSiteLocalPos
    Inherits Form
    Public Sub New()
        Name = "FrmTransferSiteLocalPos" : Text = "نقل الطاولات - Table Transfer"
    End Sub
End Class
