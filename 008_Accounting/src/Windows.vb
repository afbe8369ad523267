' Windows that the program opens and whose own code is not in the first commit: each is
' an empty window named after its class, titled in Arabic and English, with the few members
' that its callers set.
Public Class FrmAccountCustomerBalance
    Inherits Form
    ''' <summary>
    ''' Each constructor in this file sets Name to the class name and Text to the Arabic title, then
    ''' " - ", then the English title. A window with an OnLoad override below keeps this constructor
    ''' title whenever its selector value matches no case.
    ''' </summary>
    Public Sub New()
        Name = "FrmAccountCustomerBalance" : Text = "أرصدة العملاء - Customer Balances"
    End Sub
End Class
''' <summary>
''' The title names debit balances but not whose they are. Only the class name links the window to
''' customers, just as FrmAccountProviderCredit links credit balances to suppliers.
''' </summary>
Public Class FrmAccountCustomerDebit
    Inherits Form
    Public Sub New()
        Name = "FrmAccountCustomerDebit" : Text = "الأرصدة المدينة - Debit Balances"
    End Sub
End Class
''' <summary>
''' One title covers both sides, debit and credit, where the two windows above carry one side each.
''' </summary>
Public Class FrmAccountDebitCredit
    Inherits Form
    Public Sub New()
        Name = "FrmAccountDebitCredit" : Text = "الأرصدة المدينة والدائنة - Debit and Credit Balances"
    End Sub
End Class
Public Class FrmAccountFlowChartBalance
    Inherits Form
    Public Sub New()
        Name = "FrmAccountFlowChartBalance" : Text = "أرصدة الدليل المحاسبي - Chart of Accounts Balances"
    End Sub
End Class
Public Class FrmAccountFundBalance
    Inherits Form
    Public Sub New()
        Name = "FrmAccountFundBalance" : Text = "أرصدة الصناديق - Cash Box Balances"
    End Sub
End Class
Public Class FrmAccountLedger
    Inherits Form
    Public Sub New()
        Name = "FrmAccountLedger" : Text = "دفتر الأستاذ العام - General Ledger"
    End Sub
End Class
''' <summary>
''' This is the detailed counterpart of FrmAccountLedger; the two differ only in Name and title
''' here.
''' </summary>
Public Class FrmAccountLedgerDetails
    Inherits Form
    Public Sub New()
        Name = "FrmAccountLedgerDetails" : Text = "دفتر الأستاذ التفصيلي - Detailed Ledger"
    End Sub
End Class
Public Class FrmAccountProviderBalance
    Inherits Form
    Public Sub New()
        Name = "FrmAccountProviderBalance" : Text = "أرصدة الموردين - Supplier Balances"
    End Sub
End Class
Public Class FrmAccountProviderCredit
    Inherits Form
    Public Sub New()
        Name = "FrmAccountProviderCredit" : Text = "الأرصدة الدائنة - Credit Balances"
    End Sub
End Class
''' <summary>
''' The class name is used as it stands in Name, and only the title spells out the estimated budget,
''' as with FrmVirualBalance for estimated balances.
''' </summary>
Public Class FrmAccountVirualBalanceBedget
    Inherits Form
    Public Sub New()
        Name = "FrmAccountVirualBalanceBedget" : Text = "الميزانية التقديرية - Estimated Budget"
    End Sub
End Class
Public Class FrmAccountingSetting
    Inherits Form
    Public Sub New()
        Name = "FrmAccountingSetting" : Text = "الحسابات الرئيسية للشركة - Company Main Accounts"
    End Sub
End Class
''' <summary>
''' FrmReportOfDopsitBankComposite has exactly the same title, so two open windows can read alike;
''' their Name values still tell them apart.
''' </summary>
Public Class FrmBankDeposits
    Inherits Form
    Public Sub New()
        Name = "FrmBankDeposits" : Text = "الإيداعات البنكية - Bank Deposits"
    End Sub
End Class
''' <summary>
''' The "(رأسية)" part, Vertical in English, is all that separates this title from the one in
''' FrmBedgetGeneralAccountNew.
''' </summary>
Public Class FrmBedgetGeneralAccount
    Inherits Form
    Public Sub New()
        Name = "FrmBedgetGeneralAccount" : Text = "الميزانية العمومية (رأسية) - Balance Sheet (Vertical)"
    End Sub
End Class
Public Class FrmBedgetGeneralAccountNew
    Inherits Form
    Public Sub New()
        Name = "FrmBedgetGeneralAccountNew" : Text = "الميزانية العمومية - Balance Sheet"
    End Sub
End Class
Public Class FrmChartAccount
    Inherits Form
    Public Sub New()
        Name = "FrmChartAccount" : Text = "بطاقات الحسابات - Account Cards"
    End Sub
End Class
Public Class FrmCloseFini
    Inherits Form
    Public Sub New()
        Name = "FrmCloseFini" : Text = "إقفال السنة المالية - Close Financial Year"
    End Sub
End Class
Public Class FrmDebitLimit
    Inherits Form
    Public Sub New()
        ' With no selector set, this constructor title is the one shown, because TypeAccID starts
        ' at -1 and no case below matches it.
        Name = "FrmDebitLimit" : Text = "الحد الائتماني - Credit Limits"
    End Sub
    ''' <summary>Whose limits: 1 customers, 0 suppliers, -1 (the menu) not chosen; set before Show, read when the window loads.</summary>
    Public TypeAccID As Integer = -1
    ''' <summary>
    ''' This runs when the window is first shown, so TypeAccID must be set before Show; a later
    ''' change has no effect on the title. TypeAccID = 1 gives "Customer Credit Limits" in the
    ''' English half and 0 gives "Supplier Credit Limits". -1 or any other number leaves the
    ''' constructor title.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Select Case TypeAccID
            Case 1 : Text = "الحد الائتماني للعملاء - Customer Credit Limits"
            Case 0 : Text = "الحد الائتماني للموردين - Supplier Credit Limits"
        End Select
        ' The title is set before the base call so that handlers of the Load event, which the base
        ' method raises, already see the final title. Leaving this call out would stop the Load
        ' event.
        MyBase.OnLoad(e)
    End Sub
End Class
Public Class FrmDiscountVouchers
    Inherits Form
    Public Sub New()
        Name = "FrmDiscountVouchers" : Text = "سند خصم - Discount Voucher"
    End Sub
End Class
Public Class FrmFxiedAsset
    Inherits Form
    Public Sub New()
        Name = "FrmFxiedAsset" : Text = "بطاقات الأصول الثابتة - Fixed Asset Cards"
    End Sub
End Class
Public Class FrmGroupsAsset
    Inherits Form
    Public Sub New()
        Name = "FrmGroupsAsset" : Text = "مجموعات الأصول الثابتة - Fixed Asset Groups"
    End Sub
End Class
''' <summary>
''' This window is the income statement; profit and loss and the trading account each have a
''' separate window.
''' </summary>
Public Class FrmIncomingAccounting
    Inherits Form
    Public Sub New()
        Name = "FrmIncomingAccounting" : Text = "قائمة الدخل - Income Statement"
    End Sub
End Class
Public Class FrmMainChartAccount
    Inherits Form
    Public Sub New()
        Name = "FrmMainChartAccount" : Text = "الدليل المحاسبي - Chart of Accounts"
    End Sub
End Class
Public Class FrmMovementBook
    Inherits Form
    Public Sub New()
        Name = "FrmMovementBook" : Text = "دفتر الصندوق - Cash Book"
    End Sub
End Class
Public Class FrmMovementsBalance
    Inherits Form
    Public Sub New()
        Name = "FrmMovementsBalance" : Text = "كشف حساب (إجمالي) - Account Statement (Summary)"
    End Sub
End Class
Public Class FrmMovementsEntry
    Inherits Form
    Public Sub New()
        Name = "FrmMovementsEntry" : Text = "قيد يومية - Journal Entry"
    End Sub
    ''' <summary>Opens on journal entry DocNo (TypeAddj 0 from the windows that link to it); called before Show.</summary>
    Public Sub GetTypeAddj(ByVal TypeAddj As String, ByVal DocNo As String)
        ' Text is set at once rather than on load, so the call takes effect whether it is made
        ' before or after Show. An empty DocNo keeps the plain title. DocNo "57" gives "Journal
        ' Entry No. 57" in the English half, with the same number in the Arabic half.
        If DocNo <> "" Then Text = "قيد يومية رقم " & DocNo & " - Journal Entry No. " & DocNo
    End Sub
End Class
Public Class FrmOpeningBalance
    Inherits Form
    Public Sub New()
        Name = "FrmOpeningBalance" : Text = "الأرصدة الافتتاحية - Opening Balances"
    End Sub
End Class
Public Class FrmPaymentVouchers
    Inherits Form
    Public Sub New()
        Name = "FrmPaymentVouchers" : Text = "سند صرف - Payment Voucher"
    End Sub
End Class
''' <summary>
''' Each composite voucher window, this one and FrmReceiptVouchersComposite, differs from the single
''' one only by "متعدد", Composite, in the title.
''' </summary>
Public Class FrmPaymentVouchersComposite
    Inherits Form
    Public Sub New()
        Name = "FrmPaymentVouchersComposite" : Text = "سند صرف متعدد - Composite Payment Voucher"
    End Sub
End Class
Public Class FrmPostDocumnets
    Inherits Form
    Public Sub New()
        Name = "FrmPostDocumnets" : Text = "ترحيل المستندات - Post Documents"
    End Sub
End Class
Public Class FrmProfitAndLosses
    Inherits Form
    Public Sub New()
        Name = "FrmProfitAndLosses" : Text = "حساب الأرباح والخسائر - Profit and Loss Account"
    End Sub
End Class
Public Class FrmPromissoryVouchers
    Inherits Form
    Public Sub New()
        Name = "FrmPromissoryVouchers" : Text = "الكمبيالات - Promissory Notes"
    End Sub
End Class
Public Class FrmReceiptVouchers
    Inherits Form
    Public Sub New()
        Name = "FrmReceiptVouchers" : Text = "سند قبض - Receipt Voucher"
    End Sub
End Class
Public Class FrmReceiptVouchersComposite
    Inherits Form
    Public Sub New()
        Name = "FrmReceiptVouchersComposite" : Text = "سند قبض متعدد - Composite Receipt Voucher"
    End Sub
End Class
Public Class FrmReportAccountEmployment
    Inherits Form
    Public Sub New()
        Name = "FrmReportAccountEmployment" : Text = "أرصدة الموظفين - Employee Balances"
    End Sub
End Class
Public Class FrmReportMentenChartAccount
    Inherits Form
    Public Sub New()
        ' If TyM is left as Nothing, or holds any value other than "0" or "1", this general title
        ' stays.
        Name = "FrmReportMentenChartAccount" : Text = "طباعة الدليل المحاسبي - Print Chart of Accounts"
    End Sub
    ''' <summary>Print layout: "0" the first, "1" the second; set before Show, read when the window loads.</summary>
    Public TyM As String
    ''' <summary>
    ''' TyM is compared as text, so it must be exactly "0" or "1"; " 1" or "01" match no case. "1"
    ''' selects the title for Layout 2. Set TyM before Show, since this runs on first display.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Select Case TyM
            Case "0" : Text = "طباعة الدليل المحاسبي (النموذج الأول) - Print Chart of Accounts (Layout 1)"
            Case "1" : Text = "طباعة الدليل المحاسبي (النموذج الثاني) - Print Chart of Accounts (Layout 2)"
        End Select
        ' The base call comes last, after the title is settled, so the Load event still fires and
        ' its handlers see the new title.
        MyBase.OnLoad(e)
    End Sub
End Class
Public Class FrmReportOfBalanceCostCenter
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfBalanceCostCenter" : Text = "أرصدة مراكز التكلفة - Cost Center Balances"
    End Sub
End Class
Public Class FrmReportOfBookDayMovementsGaid
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfBookDayMovementsGaid" : Text = "دفتر اليومية - Day Book"
    End Sub
End Class
Public Class FrmReportOfChecks
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfChecks" : Text = "الشيكات - Cheques"
    End Sub
End Class
''' <summary>
''' This is the depreciation report; disposed assets are listed by
''' FrmReportOfDeprationFexidAssetsRemove.
''' </summary>
Public Class FrmReportOfDeprationFexidAssets
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfDeprationFexidAssets" : Text = "إهلاك الأصول الثابتة - Fixed Asset Depreciation"
    End Sub
End Class
Public Class FrmReportOfDeprationFexidAssetsRemove
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfDeprationFexidAssetsRemove" : Text = "الأصول المستبعدة - Disposed Fixed Assets"
    End Sub
End Class
''' <summary>
''' This window has the same title as FrmBankDeposits; see the note there.
''' </summary>
Public Class FrmReportOfDopsitBankComposite
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfDopsitBankComposite" : Text = "الإيداعات البنكية - Bank Deposits"
    End Sub
End Class
Public Class FrmReportOfFexidAssets
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfFexidAssets" : Text = "الأصول الثابتة - Fixed Assets"
    End Sub
End Class
Public Class FrmReportOfMovementCostCenter
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfMovementCostCenter" : Text = "حركة مراكز التكلفة - Cost Center Movements"
    End Sub
End Class
Public Class FrmReportOfMovementsGaid
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfMovementsGaid" : Text = "قيود اليومية - Journal Entries"
    End Sub
End Class
Public Class FrmReportOfMovementTax
    Inherits Form
    Public Sub New()
        ' This window shows VAT movements; FrmReportTaxBook carries the VAT return.
        Name = "FrmReportOfMovementTax" : Text = "حركة ضريبة القيمة المضافة - VAT Movements"
    End Sub
End Class
Public Class FrmReportOfStatmentAccount
    Inherits Form
    Public Sub New()
        ' The account statement comes in four windows, told apart by the bracketed part of their
        ' titles: summary (FrmMovementsBalance), detailed, multiple accounts and multiple years.
        Name = "FrmReportOfStatmentAccount" : Text = "كشف حساب (تفصيلي) - Account Statement (Detailed)"
    End Sub
End Class
Public Class FrmReportOfStatmentAccountMult
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfStatmentAccountMult" : Text = "كشف حساب (حسابات متعددة) - Account Statement (Multiple Accounts)"
    End Sub
End Class
Public Class FrmReportOfStatmentAccountYears
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfStatmentAccountYears" : Text = "كشف حساب (عدة سنوات) - Account Statement (Multiple Years)"
    End Sub
End Class
Public Class FrmReportOfVouchersDiscount
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfVouchersDiscount" : Text = "سندات الخصم - Discount Vouchers"
    End Sub
End Class
Public Class FrmReportOfVouchersPayment
    Inherits Form
    Public Sub New()
        ' Payment and receipt voucher lists each have a regular and a composite window, and the
        ' bracket in the title says which.
        Name = "FrmReportOfVouchersPayment" : Text = "سندات الصرف (السندات العادية) - Payment Vouchers (Regular Vouchers)"
    End Sub
End Class
Public Class FrmReportOfVouchersPaymentComposite
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfVouchersPaymentComposite" : Text = "سندات الصرف (السندات المتعددة) - Payment Vouchers (Composite Vouchers)"
    End Sub
End Class
Public Class FrmReportOfVouchersPromissory
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfVouchersPromissory" : Text = "كشف الكمبيالات - Promissory Notes List"
    End Sub
End Class
Public Class FrmReportOfVouchersPromissoryInstall
    Inherits Form
    Public Sub New()
        ' StatIN is an Integer that starts at 0, so unless a caller sets it this general title
        ' stays.
        Name = "FrmReportOfVouchersPromissoryInstall" : Text = "أقساط الكمبيالات - Promissory Note Installments"
    End Sub
    ''' <summary>Which installments: 2 (the alerts window) the unpaid ones now due, 0 all; set before Show, read when the window loads.</summary>
    Public StatIN As Integer
    ''' <summary>
    ''' Only the value 2 changes the title, to the due installments wording; 0, 1 or any other
    ''' number keeps the constructor title. This runs on first display, so StatIN has to be set
    ''' before Show.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Select Case StatIN
            Case 2 : Text = "أقساط الكمبيالات المستحقة - Due Promissory Note Installments"
        End Select
        ' The base call raises Load after the title is final.
        MyBase.OnLoad(e)
    End Sub
End Class
Public Class FrmReportOfVouchersReceipt
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfVouchersReceipt" : Text = "سندات القبض (السندات العادية) - Receipt Vouchers (Regular Vouchers)"
    End Sub
End Class
Public Class FrmReportOfVouchersReceiptComposite
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfVouchersReceiptComposite" : Text = "سندات القبض (السندات المتعددة) - Receipt Vouchers (Composite Vouchers)"
    End Sub
End Class
Public Class FrmReportTaxBook
    Inherits Form
    Public Sub New()
        Name = "FrmReportTaxBook" : Text = "إقرار ضريبة القيمة المضافة - VAT Return"
    End Sub
End Class
Public Class FrmReviewsBalanceAccount
    Inherits Form
    Public Sub New()
        ' There are two trial balance windows: this one by totals, and
        ' FrmReviewsBalanceAccountBalance by balances.
        Name = "FrmReviewsBalanceAccount" : Text = "ميزان المراجعة (بالمجاميع) - Trial Balance (By Totals)"
    End Sub
End Class
Public Class FrmReviewsBalanceAccountBalance
    Inherits Form
    Public Sub New()
        Name = "FrmReviewsBalanceAccountBalance" : Text = "ميزان المراجعة (بالأرصدة) - Trial Balance (By Balances)"
    End Sub
End Class
Public Class FrmSearchDocumnets
    Inherits Form
    Public Sub New()
        Name = "FrmSearchDocumnets" : Text = "البحث عن المستندات - Document Search"
    End Sub
End Class
Public Class FrmStatementFlowCash
    Inherits Form
    Public Sub New()
        Name = "FrmStatementFlowCash" : Text = "قائمة التدفقات النقدية - Cash Flow Statement"
    End Sub
End Class
Public Class FrmTradingAccount
    Inherits Form
    Public Sub New()
        Name = "FrmTradingAccount" : Text = "حساب المتاجرة - Trading Account"
    End Sub
End Class
Public Class FrmVirualBalance
    Inherits Form
    Public Sub New()
        ' This is the last of these windows. Like most of them it has no selector and keeps its
        ' constructor title.
        Name = "FrmVirualBalance" : Text = "الأرصدة التقديرية - Estimated Balances"
    End Sub
End Class
