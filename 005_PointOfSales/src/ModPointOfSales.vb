''' <summary>
''' The values that ClsPointOfSales.Setvalues receives from the login and main windows, and the
''' values that this part's windows share: the user's permission strings, the settings they read
''' once, and what a dialog hands back to the window that opened it. ClsPointOfSales imports
''' BasicData.ModBasicData, but its names bind here first, this module being in its own namespace.
''' </summary>
Friend Module ModPointOfSales
    ' Session, from Setvalues.
    Public SqlConstring As String = ""
    Public UserLoginID As String = ""
    Public BranchID As String = ""
    Public FinancialID As String = ""
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public UserNameEnter As String = ""
    Public WarehousePosID As String = ""
    Public CostCenterPosID As String = ""
    Public SalesmanPosID As String = ""
    Public CashierPosID As String = ""
    Public Demo As String = ""
    Public BranchCodeNo As String = ""

    ' The user's permission strings (UserDataPermission).
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""

    ' Settings the windows read (currency, calendar, decimals, posting days, order numbering).
    Public CurrName As String = ""
    Public PartCurr As String = ""
    Public CurrCode As String = ""
    Public CalnderID As Integer = 0
    Public Price3 As String = ""
    Public Price3D As Integer = 0
    Public PostDayNo As Integer = 0
    Public ChangeUserNo As String = ""
    Public TimeClose As String = ""
    Public PriceSalesman As String = ""

    ' Handed from one window to another: the document to show, the item picked, and what the
    ' keypads, keyboard, payment and customer dialogs give back.
    Public DocNoR As String = ""
    Public ItemsNo As String = ""
    Public SerialNoR As String = ""
    Public NotesItemR As String = ""
    Public ItemsNotes As String = ""
    Public QtyNo As String = ""
    Public QtyDis As String = ""
    Public TabNo As String = ""
    Public PosNo As String = ""
    Public DataKeyBord As String = ""
    Public DataKeyBordEn As Integer = 0
    Public DeleteDone As String = ""
    Public NewCardNo As String = ""
    Public NewMobieCu As String = ""
    Public NewAddreCu As String = ""
    Public NewCusName As String = ""
    Public Undo As String = ""
    Public ObIn(20) As Object
    Public EmpID As String = ""
    Public PrinterBar As String = ""
    Public SalesmanID As String = ""
    Public AccFID As String = ""
    Public DeriveNo As String = ""
    Public SalemanPosID As String = ""

    ' A document as it was before an edit, for the audit log.
    Public DateBefer As String = ""
    Public RecordBefer As Integer = 0
    Public AmountBefer As String = ""
    Public UserOldNo As String = ""
End Module
