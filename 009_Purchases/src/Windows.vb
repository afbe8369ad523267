' Windows that the program opens and whose own code is not in the first commit: each is
' an empty window named after its class, titled in Arabic and English, with the few members
' that its callers set.
Public Class FrmItemRequierdQuantity
    Inherits Form
    ''' <summary>
    ''' Each constructor here sets Name to the class name and Text to an Arabic then English title.
    ''' The three windows with an OnLoad override use this title as their fallback.
    ''' </summary>
    Public Sub New()
        Name = "FrmItemRequierdQuantity" : Text = "الكميات المطلوبة (حسب حد الطلب) - Required Quantities (By Reorder Point)"
    End Sub
End Class
''' <summary>
''' This window gives required quantities by sales, against the reorder-point version above.
''' </summary>
Public Class FrmItemRequierdQuantitySales
    Inherits Form
    Public Sub New()
        Name = "FrmItemRequierdQuantitySales" : Text = "الكميات المطلوبة (حسب المبيعات) - Required Quantities (By Sales)"
    End Sub
End Class
Public Class FrmMovementsPurchaseInvoice
    Inherits Form
    Public Sub New()
        Name = "FrmMovementsPurchaseInvoice" : Text = "حركة المشتريات (حسب الفترة) - Purchases Movement (By Period)"
    End Sub
End Class
Public Class FrmMovementsPurchaseInvoiceClass
    Inherits Form
    Public Sub New()
        Name = "FrmMovementsPurchaseInvoiceClass" : Text = "حركة المشتريات - Purchases Movement"
    End Sub
    ''' <summary>What the movement is grouped by: 0 classes, 1 groups, 2 companies, 3 items, 4 warehouses, 5 suppliers; set before Show, read when the window loads.</summary>
    Public TR As Integer
    ''' <summary>
    ''' This runs on first display, so TR must be set before Show. TR indexes both arrays, which
    ''' share their order: TR = 3 picks "حسب الأصناف" and "by Items", so the English title ends
    ''' "Purchases Movement by Items".
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Dim Ar() As String = {"حسب الفئات", "حسب المجموعات", "حسب الشركات", "حسب الأصناف", "حسب المستودعات", "حسب الموردين"}
        Dim En() As String = {"by Classes", "by Groups", "by Companies", "by Items", "by Warehouses", "by Suppliers"}
        ' The range check keeps the index inside the arrays, so TR = 6 or -1 keeps the constructor
        ' title instead of failing. A new grouping needs an entry at the same position in both Ar
        ' and En, since only the length of Ar is checked.
        If TR >= 0 AndAlso TR < Ar.Length Then Text = "حركة المشتريات " & Ar(TR) & " - Purchases Movement " & En(TR)
        ' The base call comes last so the Load event sees the finished title.
        MyBase.OnLoad(e)
    End Sub
End Class
Public Class FrmOrderPurchase
    Inherits Form
    Public Sub New()
        Name = "FrmOrderPurchase" : Text = "أمر شراء - Purchase Order"
    End Sub
End Class
Public Class FrmOrderShortagesBranches
    Inherits Form
    Public Sub New()
        ' This window holds the shortage order; FrmReportOfShortagesBranches lists branch
        ' shortages.
        Name = "FrmOrderShortagesBranches" : Text = "طلب نواقص الفروع - Branch Shortage Order"
    End Sub
End Class
Public Class FrmPricePurchaseItems
    Inherits Form
    Public Sub New()
        Name = "FrmPricePurchaseItems" : Text = "أسعار الشراء - Purchase Prices"
    End Sub
End Class
Public Class FrmPurchaseInvoices
    Inherits Form
    Public Sub New()
        Name = "FrmPurchaseInvoices" : Text = "فاتورة مشتريات - Purchase Invoice"
    End Sub
End Class
Public Class FrmReportOfDueDateProvider
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfDueDateProvider" : Text = "استحقاقات الموردين - Supplier Due Dates"
    End Sub
End Class
Public Class FrmReportOfPurchase_SalesInvoices
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfPurchase_SalesInvoices" : Text = "مصاريف الفواتير (إجمالي) - Invoice Expenses (Summary)"
    End Sub
    ''' <summary>Whose invoice expenses: "0" purchase invoices, "1" sales invoices; set before Show, read when the window loads.</summary>
    Public adjuR As String
    ''' <summary>
    ''' adjuR starts as Nothing, so unless a caller sets "0" or "1" the general summary title stays.
    ''' FrmReportOfPurchase_SalesInvoices_Details below reads the same purchase/sales switch.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Select Case adjuR
            Case "0" : Text = "مصاريف فواتير المشتريات (إجمالي) - Purchase Invoice Expenses (Summary)"
            Case "1" : Text = "مصاريف فواتير المبيعات (إجمالي) - Sales Invoice Expenses (Summary)"
        End Select
        MyBase.OnLoad(e)
    End Sub
End Class
Public Class FrmReportOfPurchase_SalesInvoices_Details
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfPurchase_SalesInvoices_Details" : Text = "مصاريف الفواتير (تفصيلي) - Invoice Expenses (Detailed)"
    End Sub
    ''' <summary>Whose invoice expenses: "0" purchase invoices, "1" sales invoices; set before Show, read when the window loads.</summary>
    Public adjuR As String
    ''' <summary>
    ''' This uses the same text comparison as the summary window: "1" gives the sales invoice
    ''' expenses title, and anything other than "0" or "1" leaves the plain one.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Select Case adjuR
            Case "0" : Text = "مصاريف فواتير المشتريات (تفصيلي) - Purchase Invoice Expenses (Detailed)"
            Case "1" : Text = "مصاريف فواتير المبيعات (تفصيلي) - Sales Invoice Expenses (Detailed)"
        End Select
        MyBase.OnLoad(e)
    End Sub
End Class
Public Class FrmReportOfPurchaseOrder
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfPurchaseOrder" : Text = "أوامر الشراء - Purchase Orders"
    End Sub
End Class
Public Class FrmReportOfPurchasesInvoices
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfPurchasesInvoices" : Text = "فواتير المشتريات - Purchase Invoices"
    End Sub
End Class
Public Class FrmReportOfPurchasesInvoicesPayment
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfPurchasesInvoicesPayment" : Text = "مدفوعات فواتير المشتريات - Purchase Invoice Payments"
    End Sub
End Class
Public Class FrmReportOfReturnPurchasesInvoices
    Inherits Form
    Public Sub New()
        ' The plural title marks the list, while FrmReturnPurchasesInvoices carries the singular
        ' Purchase Return.
        Name = "FrmReportOfReturnPurchasesInvoices" : Text = "مرتجع المشتريات - Purchase Returns"
    End Sub
End Class
Public Class FrmReportOfShortagesBranches
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfShortagesBranches" : Text = "نواقص الفروع - Branch Shortages"
    End Sub
End Class
Public Class FrmReturnPurchasesInvoices
    Inherits Form
    Public Sub New()
        ' This is the last window here. It has no selector, so its title never changes after
        ' construction.
        Name = "FrmReturnPurchasesInvoices" : Text = "مرتجع مشتريات - Purchase Return"
    End Sub
End Class
