' Windows that the program opens and whose own code is not in the first commit: each is
' an empty window named after its class, titled in Arabic and English, with the few members
' that its callers set.
Public Class FrmAttendanceAutomated
    Inherits Form
    ''' <summary>
    ''' The caption puts the Arabic title first and the English after it, whatever currentLanguage
    ''' holds, and no RightToLeft layout is set. Name repeats the class name exactly as it is
    ''' spelled.
    ''' </summary>
    Public Sub New()
        Name = "FrmAttendanceAutomated" : Text = "تسجيل الحضور الآلي - Automated Attendance"
    End Sub
End Class
Public Class FrmBanksCash
    Inherits Form
    Public Sub New()
        Name = "FrmBanksCash" : Text = "الصناديق والبنوك - Cash Boxes and Banks"
    End Sub
End Class
Public Class FrmBarcodeSetting
    Inherits Form
    Public Sub New()
        Name = "FrmBarcodeSetting" : Text = "ملصقات الباركود - Barcode Labels"
    End Sub
End Class
Public Class FrmBounsOrder
    Inherits Form
    Public Sub New()
        Name = "FrmBounsOrder" : Text = "المكافآت - Bonuses"
    End Sub
End Class
''' <summary>
''' This shares the caption "الفروع - Branches" with the branch list of FrmSearchData; only Name
''' tells the two windows apart.
''' </summary>
Public Class FrmBranch
    Inherits Form
    Public Sub New()
        Name = "FrmBranch" : Text = "الفروع - Branches"
    End Sub
End Class
''' <summary>
''' This is not the branch list itself: its caption is about linking branches to warehouses, beside
''' FrmBranch and FrmWarehouse.
''' </summary>
Public Class FrmBranchWare
    Inherits Form
    Public Sub New()
        Name = "FrmBranchWare" : Text = "ربط الفروع بالمستودعات - Branch Warehouses"
    End Sub
End Class
''' <summary>
''' Vehicles. FrmSearchData with code "8" picks one, showing it as type and plate joined by " | ".
''' </summary>
Public Class FrmCarsData
    Inherits Form
    Public Sub New()
        Name = "FrmCarsData" : Text = "بيانات السيارات - Vehicles"
    End Sub
End Class
Public Class FrmColors
    Inherits Form
    Public Sub New()
        Name = "FrmColors" : Text = "الألوان - Colors"
    End Sub
End Class
Public Class FrmCompanys
    Inherits Form
    Public Sub New()
        Name = "FrmCompanys" : Text = "بيانات الشركة - Company Data"
    End Sub
End Class
Public Class FrmCopyItem
    Inherits Form
    Public Sub New()
        Name = "FrmCopyItem" : Text = "نسخ الأصناف - Copy Items"
    End Sub
End Class
''' <summary>
''' Cost centres. FrmSearchData with code "1" picks one from the MainData rows whose MFrmValue is
''' 15.
''' </summary>
Public Class FrmCostCenters
    Inherits Form
    Public Sub New()
        Name = "FrmCostCenters" : Text = "مراكز التكلفة - Cost Centers"
    End Sub
End Class
Public Class FrmCurrency
    Inherits Form
    Public Sub New()
        Name = "FrmCurrency" : Text = "العملات - Currencies"
    End Sub
End Class
''' <summary>
''' Customers. FrmSearchData with code "20" picks one from the ProviderCustomers rows whose
''' FrmValueCust is 0.
''' </summary>
Public Class FrmCustomers
    Inherits Form
    Public Sub New()
        Name = "FrmCustomers" : Text = "العملاء - Customers"
    End Sub
End Class
''' <summary>
''' The loyalty-points customers, kept apart from FrmCustomers; FrmImportCustomerPoint is the
''' matching import window.
''' </summary>
Public Class FrmCustomersPoint
    Inherits Form
    Public Sub New()
        Name = "FrmCustomersPoint" : Text = "عملاء برنامج النقاط - Loyalty Points Customers"
    End Sub
End Class
''' <summary>
''' Point-of-sale departments; the general departments are FrmDepartment.
''' </summary>
Public Class FrmDepartements
    Inherits Form
    Public Sub New()
        Name = "FrmDepartements" : Text = "أقسام نقطة البيع - Point of Sale Departments"
    End Sub
End Class
Public Class FrmDepartment
    Inherits Form
    Public Sub New()
        Name = "FrmDepartment" : Text = "الأقسام - Departments"
    End Sub
End Class
''' <summary>
''' Titled Deductions; the bonuses window beside it is FrmBounsOrder.
''' </summary>
Public Class FrmDiscounOrder
    Inherits Form
    Public Sub New()
        Name = "FrmDiscounOrder" : Text = "الخصومات - Deductions"
    End Sub
End Class
''' <summary>
''' Organization chart; jobs are in FrmJobsNoEmp and qualifications in FrmQualification.
''' </summary>
Public Class FrmEmployessMap
    Inherits Form
    Public Sub New()
        Name = "FrmEmployessMap" : Text = "الهيكل التنظيمي - Organization Chart"
    End Sub
End Class
Public Class FrmEmpStatus
    Inherits Form
    Public Sub New()
        Name = "FrmEmpStatus" : Text = "حالات الموظفين - Employee Statuses"
    End Sub
End Class
Public Class FrmExitForms
    Inherits Form
    Public Sub New()
        Name = "FrmExitForms" : Text = "إذن خروج - Exit Permit"
    End Sub
End Class
Public Class FrmFormsLetters
    Inherits Form
    Public Sub New()
        Name = "FrmFormsLetters" : Text = "الخطابات - Letters"
    End Sub
End Class
Public Class FrmGroupOrder
    Inherits Form
    Public Sub New()
        Name = "FrmGroupOrder" : Text = "ترتيب المجموعات - Group Order"
    End Sub
End Class
''' <summary>
''' Item groups. The customer and supplier groups have their own windows, FrmGroupsCustomer and
''' FrmGroupsProvider, and FrmGroupsSub is titled Classes.
''' </summary>
Public Class FrmGroups
    Inherits Form
    Public Sub New()
        Name = "FrmGroups" : Text = "مجموعات الأصناف - Item Groups"
    End Sub
End Class
Public Class FrmGroupsCustomer
    Inherits Form
    Public Sub New()
        Name = "FrmGroupsCustomer" : Text = "مجموعات العملاء - Customer Groups"
    End Sub
End Class
Public Class FrmGroupsProvider
    Inherits Form
    Public Sub New()
        Name = "FrmGroupsProvider" : Text = "مجموعات الموردين - Supplier Groups"
    End Sub
End Class
Public Class FrmGroupsSub
    Inherits Form
    Public Sub New()
        Name = "FrmGroupsSub" : Text = "الفئات - Classes"
    End Sub
End Class
Public Class FrmImportCustomer
    Inherits Form
    Public Sub New()
        Name = "FrmImportCustomer" : Text = "استيراد العملاء - Import Customers"
    End Sub
End Class
Public Class FrmImportCustomerPoint
    Inherits Form
    Public Sub New()
        Name = "FrmImportCustomerPoint" : Text = "استيراد عملاء النقاط - Import Points Customers"
    End Sub
End Class
Public Class FrmImportEmployees
    Inherits Form
    Public Sub New()
        Name = "FrmImportEmployees" : Text = "استيراد الموظفين - Import Employees"
    End Sub
End Class
''' <summary>
''' Each of the five import windows (customers, points customers, employees, items, suppliers) has
''' its own class and caption.
''' </summary>
Public Class FrmImportItems
    Inherits Form
    Public Sub New()
        Name = "FrmImportItems" : Text = "استيراد الأصناف - Import Items"
    End Sub
End Class
Public Class FrmImportSupplier
    Inherits Form
    Public Sub New()
        Name = "FrmImportSupplier" : Text = "استيراد الموردين - Import Suppliers"
    End Sub
End Class
Public Class FrmItemAlternative
    Inherits Form
    Public Sub New()
        Name = "FrmItemAlternative" : Text = "الأصناف البديلة - Alternative Items"
    End Sub
End Class
''' <summary>
''' Linked items. FrmJoinItems, with the words of its name reversed, is titled Item Notes, and
''' FrmItemAlternative holds alternative items.
''' </summary>
Public Class FrmItemJoins
    Inherits Form
    Public Sub New()
        Name = "FrmItemJoins" : Text = "الأصناف المرتبطة - Linked Items"
    End Sub
End Class
''' <summary>
''' Its caption speaks of item components, separate from FrmTypeProduction, which lists production
''' types.
''' </summary>
Public Class FrmItemProduction
    Inherits Form
    Public Sub New()
        Name = "FrmItemProduction" : Text = "مكونات الأصناف - Item Components"
    End Sub
End Class
''' <summary>
''' The only window in this file with a member beyond its constructor.
''' </summary>
Public Class FrmItems
    Inherits Form
    Public Sub New()
        Name = "FrmItems" : Text = "الأصناف - Items"
    End Sub
    ''' <summary>Opens on the card of item ItemNo (from the production windows); called before Show.</summary>
    Public Sub GetItemNo(ByVal ItemNo As String)
        ' An empty number leaves the constructor's caption, while "1002" makes it "الصنف 1002 -
        ' Item 1002". Nothing else on the window changes.
        If ItemNo <> "" Then Text = "الصنف " & ItemNo & " - Item " & ItemNo
    End Sub
End Class
Public Class FrmJobsNoEmp
    Inherits Form
    Public Sub New()
        Name = "FrmJobsNoEmp" : Text = "الوظائف - Jobs"
    End Sub
End Class
Public Class FrmJoinItems
    Inherits Form
    Public Sub New()
        Name = "FrmJoinItems" : Text = "ملاحظات الأصناف - Item Notes"
    End Sub
End Class
''' <summary>
''' A leave request; FrmStatusLeaveMonths shows the monthly leave state.
''' </summary>
Public Class FrmLeaveForms
    Inherits Form
    Public Sub New()
        Name = "FrmLeaveForms" : Text = "طلب إجازة - Leave Request"
    End Sub
End Class
Public Class FrmLoans
    Inherits Form
    Public Sub New()
        Name = "FrmLoans" : Text = "بيانات القروض - Loans Data"
    End Sub
End Class
''' <summary>
''' An advance request; the loans themselves are FrmLoans, and their report is FrmReportLoans.
''' </summary>
Public Class FrmLoansForms
    Inherits Form
    Public Sub New()
        Name = "FrmLoansForms" : Text = "طلب سلفة - Advance Request"
    End Sub
End Class
Public Class FrmModelstems
    Inherits Form
    Public Sub New()
        Name = "FrmModelstems" : Text = "الموديلات - Models"
    End Sub
End Class
Public Class FrmPayrollEmp
    Inherits Form
    Public Sub New()
        Name = "FrmPayrollEmp" : Text = "رواتب الموظفين - Employee Salaries"
    End Sub
End Class
''' <summary>
''' Monthly payroll setup, apart from FrmPayrollEmp, which holds the salaries themselves.
''' </summary>
Public Class FrmPayrollSettingMontly
    Inherits Form
    Public Sub New()
        Name = "FrmPayrollSettingMontly" : Text = "إعداد الرواتب الشهرية - Monthly Payroll"
    End Sub
End Class
Public Class FrmPayrollStatments
    Inherits Form
    Public Sub New()
        Name = "FrmPayrollStatments" : Text = "كشوف الرواتب (تفصيلي) - Payroll Statements (Detailed)"
    End Sub
End Class
''' <summary>
''' The summary payroll statement, beside the detailed FrmPayrollStatments.
''' </summary>
Public Class FrmPayrollStatmentsTotal
    Inherits Form
    Public Sub New()
        Name = "FrmPayrollStatmentsTotal" : Text = "كشوف الرواتب (إجمالي) - Payroll Statements (Summary)"
    End Sub
End Class
''' <summary>
''' Suppliers, whose groups are FrmGroupsProvider and whose import window is FrmImportSupplier.
''' </summary>
Public Class FrmProviders
    Inherits Form
    Public Sub New()
        Name = "FrmProviders" : Text = "الموردون - Suppliers"
    End Sub
End Class
Public Class FrmQualification
    Inherits Form
    Public Sub New()
        Name = "FrmQualification" : Text = "المؤهلات - Qualifications"
    End Sub
End Class
Public Class FrmReportAttendanceAutomated
    Inherits Form
    Public Sub New()
        Name = "FrmReportAttendanceAutomated" : Text = "تقرير الحضور التفصيلي - Attendance Details"
    End Sub
End Class
Public Class FrmReportEmpleese
    Inherits Form
    Public Sub New()
        Name = "FrmReportEmpleese" : Text = "تقرير الموظفين - Employees Report"
    End Sub
End Class
Public Class FrmReportLoans
    Inherits Form
    Public Sub New()
        Name = "FrmReportLoans" : Text = "تقرير القروض - Loans Report"
    End Sub
End Class
''' <summary>
''' Attendance totals. The detailed attendance report is FrmReportAttendanceAutomated, and
''' FrmAttendanceAutomated is where attendance is recorded.
''' </summary>
Public Class FrmReportSumAttendance
    Inherits Form
    Public Sub New()
        Name = "FrmReportSumAttendance" : Text = "تقرير الحضور الإجمالي - Attendance Summary"
    End Sub
End Class
''' <summary>
''' Salesmen. FrmSearchData with code "26" picks a salesman of the current branch from SalesManInfo.
''' </summary>
Public Class FrmSalesman
    Inherits Form
    Public Sub New()
        Name = "FrmSalesman" : Text = "مندوبو المبيعات - Salesmen"
    End Sub
End Class
Public Class FrmSizeItems
    Inherits Form
    Public Sub New()
        Name = "FrmSizeItems" : Text = "المقاسات - Sizes"
    End Sub
End Class
Public Class FrmStatusLeaveMonths
    Inherits Form
    Public Sub New()
        Name = "FrmStatusLeaveMonths" : Text = "حالة الإجازات الشهرية - Monthly Leave Status"
    End Sub
End Class
Public Class FrmTables
    Inherits Form
    Public Sub New()
        Name = "FrmTables" : Text = "الطاولات - Tables"
    End Sub
End Class
Public Class FrmTransferFinger
    Inherits Form
    Public Sub New()
        Name = "FrmTransferFinger" : Text = "نقل بيانات البصمة - Transfer Fingerprint Data"
    End Sub
End Class
Public Class FrmTypeProduction
    Inherits Form
    Public Sub New()
        Name = "FrmTypeProduction" : Text = "أنواع الإنتاج - Production Types"
    End Sub
End Class
Public Class FrmUnits
    Inherits Form
    Public Sub New()
        Name = "FrmUnits" : Text = "الوحدات - Units"
    End Sub
End Class
''' <summary>
''' Warehouses. FrmBranchWare ties them to branches, and FrmSearchItemsAll shows their names from
''' BranchsAndWarehouse beside an item's stock.
''' </summary>
Public Class FrmWarehouse
    Inherits Form
    Public Sub New()
        Name = "FrmWarehouse" : Text = "المستودعات - Warehouses"
    End Sub
End Class
