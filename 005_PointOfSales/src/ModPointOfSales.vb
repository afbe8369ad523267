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

    ' The Classes helpers that this part's windows call by their bare names, as Clsmain and
    ' ClsPer would answer them.
    Private ReadOnly Cls As New Classes.ClsClasses
    Private ReadOnly Per As New Classes.ClsPermissions

    ''' <summary>
    ''' The calendar that dates are stored in and the local currency that amounts are written in,
    ''' which the work order and sorting windows read on load.
    ''' </summary>
    Public Sub GetSetting()
        Dim Eng As String = If(currentLanguage = "en-Us", "Eng", "")
        CalnderID = Val(Cls.GetEnter2("SettingSystem", "TypeCalendarNo"))
        CurrName = CStr(Cls.GetEnter4("Currency", "CurrencyName" & Eng, "LocalOrForiegn", 0))
        PartCurr = CStr(Cls.GetEnter4("Currency", "CurrencyPart" & Eng, "LocalOrForiegn", 0))
    End Sub
    Public Function GetMsg(ByVal Key As String) As String
        Return Cls.GetMsg(Key)
    End Function
    Public Function GetEnter2(ByVal TABLE As String, ByVal FIELD As String)
        Return Cls.GetEnter2(TABLE, FIELD)
    End Function
    Public Function GetEnter4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object)
        Return Cls.GetEnter4(TABLE, FIELD, FIELD1, VALUE1)
    End Function
    Public Function GetEnter6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object)
        Return Cls.GetEnter6(TABLE, FIELD, FIELD1, VALUE1, FIELD2, VALUE2)
    End Function
    Public Function GetEnter8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object)
        Return Cls.GetEnter8(TABLE, FIELD, FIELD1, VALUE1, FIELD2, VALUE2, FIELD3, VALUE3)
    End Function
    Public Function GetCount9(ByVal TABLE As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object, ByVal FIELD4 As String, ByVal VALUE4 As Object)
        Return Cls.GetCount9(TABLE, FIELD1, VALUE1, FIELD2, VALUE2, FIELD3, VALUE3, FIELD4, VALUE4)
    End Function
    Public Function MaxRecord2(ByVal TABLE As String, ByVal FIELD As String)
        Return Cls.MaxRecord2(TABLE, FIELD)
    End Function
    Public Function MaxRecord8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object)
        Return Cls.MaxRecord8(TABLE, FIELD, FIELD1, VALUE1, FIELD2, VALUE2, FIELD3, VALUE3)
    End Function
    Public Function HasPermission(ByVal PerStr As String, ByVal PerNo As Integer) As Boolean
        Return Per.HasPermission(PerStr, PerNo)
    End Function
    Public Function PricsItems(ByVal ItemID As String, ByVal UnitID As Object, ByVal BraID As Object, ByVal Level As Object)
        Return Cls.PricsItems(ItemID, UnitID, BraID, Level)
    End Function
    Public Sub GetBatchNo(ByVal ItemID As String, ByVal BraID As String, ByVal WareID As Object, ByVal COMBO As Object)
        Cls.GetBatchNo(ItemID, BraID, WareID, COMBO)
    End Sub
    Public Function GetDis(ByVal Amount As Object) As String
        Return Cls.GetDis(Amount)
    End Function
    Public Function GetUnitBarcode(ByVal Code As String)
        Return Cls.GetUnitBarcode(Code)
    End Function
    Public Sub FILLCOMBOBOXUSER8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object, ByVal LIST As Object, ByVal CurrentNo As String, ByVal PerString As String)
        Cls.FILLCOMBOBOXUSER8(TABLE, FIELD, FIELD1, FIELD2, VALUE2, FIELD3, VALUE3, LIST, CurrentNo, PerString)
    End Sub
    Public Function GetRegValue(ByVal AppName As String, ByVal Key As String)
        Return Cls.GetRegValue(AppName, Key)
    End Function
    Public Function GetApplicationName() As String
        Return Cls.GetApplicationName()
    End Function

    ''' <summary>
    ''' The journal entry (MoveID) that posts document DocNo of type FrmValue in the branch and
    ''' year, 0 while the document is not posted.
    ''' </summary>
    Public Function DocmentPost(ByVal BraID As String, ByVal FinID As String, ByVal DocNo As String, ByVal FrmValue As String)
        Return Val(Cls.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", DocNo, "BranchID", BraID, "FinancialID", FinID, "GaneralType", FrmValue))
    End Function

    Public Sub SetKeyboardLanguage(ByVal Culture As String)
        Cls.SetKeyboardLanguage(Culture)
    End Sub

    ' The POS invoice window: the count of running offers, the recalled order's booking, the
    ' loyalty customer's mail.
    Public OfferItems As Integer = 0
    Public BookID As String = ""
    Public BooKDate As String = ""
    Public BookTime As String = ""
    Public EmailCust As String = ""

    Public Function GetDisNo(ByVal Amount As Object) As Double
        Return Cls.GetDisNo(Amount)
    End Function
    Public Sub FILLCOMBOBOX8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object, ByVal COMBO As Object)
        Cls.FILLCOMBOBOX8(TABLE, FIELD, FIELD1, FIELD2, VALUE2, FIELD3, VALUE3, COMBO)
    End Sub
    Public Sub FILLCOMBOBOXUNIT8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object, ByVal FIELD4 As String, ByVal COMBO As Object)
        Cls.FILLCOMBOBOXUNIT8(TABLE, FIELD, FIELD1, FIELD2, VALUE2, FIELD3, VALUE3, FIELD4, COMBO)
    End Sub
    Public Function ConnectToInternet() As Boolean
        Return Cls.ConnectToInternet()
    End Function
    Public Function SendMobile(ByVal Mobile As String, ByVal Text As String, ByVal Title As String) As Boolean
        Return Cls.SendMobile(Mobile, Text, Title)
    End Function
    ''' <summary>The customer's mobile number as a message is sent to it: its digits only.</summary>
    Public Function CheckMobileCustomer(ByVal Mobile As String) As String
        Return New String(If(Mobile, "").Where(AddressOf Char.IsDigit).ToArray())
    End Function
    ''' <summary>
    ''' Reads a True/False setting; an empty or missing value counts as False.
    ''' </summary>
    Public Function RegFlag(ByVal name As String) As Boolean
        Dim v As String = CStr(Cls.GetRegValue(Cls.GetApplicationName, name))
        If v = "" Then Return False
        Return CBool(v)
    End Function
End Module
