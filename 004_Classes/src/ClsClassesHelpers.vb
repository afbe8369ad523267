Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports Microsoft.Win32
Imports Classes.ModClasses

''' <summary>
''' The ClsClasses members that the other parts call: the generic look-ups by table and column
''' name, the combo fills, the audit log, the registry values, the messages and the small
''' conversions. Table and column names come from the callers and go into the SQL text as they
''' are; the values always go as parameters.
''' </summary>
Partial Public Class ClsClasses
    Private Shared Messages As Dictionary(Of String, String())

#Region "Run SQL"
    Private Function NewCommand(ByVal Sql As String, ByVal Values() As Object) As SqlCommand
        Dim MySQLConn As New SqlConnection(SqlConstring)
        Dim MySQLCmd As New SqlCommand(Sql, MySQLConn)
        For i As Integer = 0 To Values.Length - 1
            MySQLCmd.Parameters.AddWithValue("@V" & i, If(Values(i), DBNull.Value))
        Next
        MySQLConn.Open()
        Return MySQLCmd
    End Function

    ''' <summary>
    ''' Gives the first column of the first row as text; no row or any error gives Nothing, which
    ''' callers read as "" or 0.
    ''' </summary>
    Private Function GetScalar(ByVal Sql As String, ByVal ParamArray Values() As Object)
        Dim MyRet As Object = Nothing
        Try
            Using MySQLCmd As SqlCommand = NewCommand(Sql, Values)
                Using RecSet As SqlDataReader = MySQLCmd.ExecuteReader
                    If RecSet.Read Then MyRet = RecSet(0).ToString
                End Using
                MySQLCmd.Connection.Close()
            End Using
        Catch ex As Exception
        End Try
        Return MyRet
    End Function

    Private Function GetTable(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Dim Tb As New DataTable("TBL")
        Try
            Using MySQLCmd As SqlCommand = NewCommand(Sql, Values)
                Using Ad As New SqlDataAdapter(MySQLCmd)
                    Ad.Fill(Tb)
                End Using
                MySQLCmd.Connection.Close()
            End Using
        Catch ex As Exception
        End Try
        Return Tb
    End Function

    Private Function Execute(ByVal Sql As String, ByVal ParamArray Values() As Object) As Integer
        Try
            Using MySQLCmd As SqlCommand = NewCommand(Sql, Values)
                Execute = MySQLCmd.ExecuteNonQuery
                MySQLCmd.Connection.Close()
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' " WHERE F1=@V0 and F2=@V1 …" for the field names, in the order of the values.
    ''' </summary>
    Private Function WhereText(ByVal ParamArray Fields() As String) As String
        Dim Parts As New List(Of String)
        For i As Integer = 0 To Fields.Length - 1
            Parts.Add(Fields(i) & "=@V" & i)
        Next
        Return " WHERE " & String.Join(" and ", Parts)
    End Function

    Private Sub BindCombo(ByVal COMBO As Object, ByVal Tb As DataTable, ByVal FIELD As String, ByVal FIELD1 As String)
        COMBO.DataSource = Nothing
        COMBO.DisplayMember = FIELD
        COMBO.ValueMember = FIELD1
        COMBO.DataSource = Tb
    End Sub
#End Region

#Region "Look-ups"
    Public Function GetEnter2(ByVal TABLE As String, ByVal FIELD As String)
        Return GetScalar("SELECT " & FIELD & " FROM " & TABLE)
    End Function
    Public Function GetEnter4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object)
        Return GetScalar("SELECT " & FIELD & " FROM " & TABLE & WhereText(FIELD1), VALUE1)
    End Function
    ''' <summary>
    ''' The second value goes into the text as it stands, so text values arrive quoted ("'False'").
    ''' </summary>
    Public Function GetEnter6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object)
        Return GetScalar("SELECT " & FIELD & " FROM " & TABLE & WhereText(FIELD1) & " and " & FIELD2 & "=" & VALUE2, VALUE1)
    End Function
    Public Function GetEnter8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object)
        Return GetScalar("SELECT " & FIELD & " FROM " & TABLE & WhereText(FIELD1, FIELD2, FIELD3), VALUE1, VALUE2, VALUE3)
    End Function
    Public Function GetEnter10(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object, ByVal FIELD4 As String, ByVal VALUE4 As Object)
        ' Callers test the text for "" when no row matches.
        Return If(CStr(GetScalar("SELECT " & FIELD & " FROM " & TABLE & WhereText(FIELD1, FIELD2, FIELD3, FIELD4), VALUE1, VALUE2, VALUE3, VALUE4)), "")
    End Function

    ''' <summary>
    ''' The next number of a column: its largest value plus one, 1 for an empty table.
    ''' </summary>
    Public Function MaxRecord2(ByVal TABLE As String, ByVal FIELD As String)
        Return Val(GetScalar("SELECT MAX(" & FIELD & ") FROM " & TABLE)) + 1
    End Function
    Public Function MaxRecord4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object)
        Return Val(GetScalar("SELECT MAX(" & FIELD & ") FROM " & TABLE & WhereText(FIELD1), VALUE1)) + 1
    End Function
    Public Function MaxRecord8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object)
        Return Val(GetScalar("SELECT MAX(" & FIELD & ") FROM " & TABLE & WhereText(FIELD1, FIELD2, FIELD3), VALUE1, VALUE2, VALUE3)) + 1
    End Function

    Public Function GetCount3(ByVal TABLE As String, ByVal FIELD1 As String, ByVal VALUE1 As Object)
        Return Val(GetScalar("SELECT COUNT(*) FROM " & TABLE & WhereText(FIELD1), VALUE1))
    End Function
    Public Function GetCount5(ByVal TABLE As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object)
        Return Val(GetScalar("SELECT COUNT(*) FROM " & TABLE & WhereText(FIELD1, FIELD2), VALUE1, VALUE2))
    End Function
    Public Function GetCount9(ByVal TABLE As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object, ByVal FIELD4 As String, ByVal VALUE4 As Object)
        Return Val(GetScalar("SELECT COUNT(*) FROM " & TABLE & WhereText(FIELD1, FIELD2, FIELD3, FIELD4), VALUE1, VALUE2, VALUE3, VALUE4))
    End Function
    ''' <summary>
    ''' Counts the other rows that hold the same value, e.g. the same name under another code.
    ''' </summary>
    Public Function GetCountNot5(ByVal TABLE As String, ByVal FIELD1 As String, ByVal VALUE1 As Object, ByVal FIELD2 As String, ByVal VALUE2 As Object)
        Return Val(GetScalar("SELECT COUNT(*) FROM " & TABLE & " WHERE " & FIELD1 & "=@V0 and " & FIELD2 & "<>@V1", VALUE1, VALUE2))
    End Function
    ''' <summary>
    ''' Counts the lines of a journal entry that belong to other documents than this one.
    ''' </summary>
    Public Function GetCountGaid(ByVal MoveID As String, ByVal BraID As String, ByVal FinID As String, ByVal DocNo As String, ByVal GT As String)
        Return Val(GetScalar("SELECT COUNT(*) FROM MoveGaidDetail WHERE MoveID=@V0 and BranchID=@V1 and FinancialID=@V2 and NOT (DocNo=@V3 and GaneralType=@V4)", MoveID, BraID, FinID, DocNo, GT))
    End Function
#End Region

#Region "Combo and list fills"
    Public Sub FILLCOMBOBOX4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal COMBO As Object)
        BindCombo(COMBO, GetTable("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE), FIELD, FIELD1)
    End Sub
    Public Sub FILLCOMBOBOX6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal COMBO As Object)
        BindCombo(COMBO, GetTable("SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & WhereText(FIELD2), VALUE2), FIELD, FIELD1)
    End Sub
    Public Sub FILLCOMBOBOXORDERBY6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal COMBO As Object)
        BindCombo(COMBO, GetTable("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE & WhereText(FIELD2) & " ORDER BY " & FIELD1, VALUE2), FIELD, FIELD1)
    End Sub
    Public Sub FILLCOMBOBOX8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object, ByVal COMBO As Object)
        BindCombo(COMBO, GetTable("SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & WhereText(FIELD2, FIELD3), VALUE2, VALUE3), FIELD, FIELD1)
    End Sub
    ''' <summary>
    ''' The units of an item, smallest first (ordered by the column FIELD4, e.g. "Qty").
    ''' </summary>
    Public Sub FILLCOMBOBOXUNIT8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object, ByVal FIELD4 As String, ByVal COMBO As Object)
        BindCombo(COMBO, GetTable("SELECT " & FIELD & "," & FIELD1 & "," & FIELD4 & " FROM " & TABLE & WhereText(FIELD2, FIELD3) & " ORDER BY " & FIELD4, VALUE2, VALUE3), FIELD, FIELD1)
    End Sub
    ''' <summary>
    ''' Fills a document list in number order and selects CurrentNo when it is given.
    ''' </summary>
    Public Sub FILLCOMBOBOXUSER8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal VALUE2 As Object, ByVal FIELD3 As String, ByVal VALUE3 As Object, ByVal LIST As Object, ByVal CurrentNo As String, ByVal PerString As String)
        Try
            BindCombo(LIST, GetTable("SELECT " & FIELD & "," & FIELD1 & " FROM " & TABLE & WhereText(FIELD2, FIELD3) & " ORDER BY " & FIELD, VALUE2, VALUE3), FIELD, FIELD1)
            If CurrentNo <> "" Then LIST.SelectedIndex = LIST.FindStringExact(CurrentNo)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills a combo from SQL whose columns are value, Arabic name, English name, with a first
    ''' row of value 0: "all" for Ty "1", "none" for any other Ty.
    ''' </summary>
    Public Sub filldataset(ByVal COMBO As Object, ByVal DS As DataSet, ByVal Sql As String, ByVal Ty As String)
        Try
            Dim Tb As DataTable = GetTable(Sql)
            Tb.TableName = "TBL" & DS.Tables.Count
            Dim First As DataRow = Tb.NewRow
            First(0) = 0
            First(1) = GetMsg(If(Ty = "1", "AllN", "WithoutN"))
            First(2) = First(1)
            Tb.Rows.InsertAt(First, 0)
            DS.Tables.Add(Tb)
            BindCombo(COMBO, Tb, Tb.Columns(If(currentLanguage = "ar-Sa", 1, 2)).ColumnName, Tb.Columns(0).ColumnName)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lists the rows whose search column starts with the text.
    ''' </summary>
    Public Sub SearchTabNo6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal Text As String, ByVal LIST As Object)
        BindCombo(LIST, GetTable("SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE " & FIELD2 & " LIKE @V0", Text & "%"), FIELD, FIELD1)
    End Sub
    Public Sub SetAutoComplete(ByVal ParamArray Combos() As ComboBox)
        For Each Cmb As ComboBox In Combos
            Cmb.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            Cmb.AutoCompleteSource = AutoCompleteSource.ListItems
        Next
    End Sub
    ''' <summary>
    ''' Removes a line of a grid as a bound grid's own removal does: the row it shows is deleted
    ''' from its table, so that the next binding leaves it out (Mono's Rows.RemoveAt takes it from
    ''' the grid only). A line of a grid that is not bound, or the new row, goes through RemoveAt.
    ''' </summary>
    Public Sub DeleteGridRow(ByVal Grid As DataGridView, ByVal Index As Integer)
        Dim Bound As DataRowView = TryCast(Grid.Rows(Index).DataBoundItem, DataRowView)
        If Bound Is Nothing OrElse Grid.Rows(Index).IsNewRow Then Grid.Rows.RemoveAt(Index) Else Bound.Delete()
    End Sub
    ''' <summary>
    ''' For a bound grid's MouseDown: a click on the new row first adds a row to the grid's table,
    ''' which the grid shows where the click lands, so the click's row has a table row behind it
    ''' as in .NET. Mono's own new row adds two rows per click and leaves the clicked grid row with
    ''' none behind it.
    ''' </summary>
    Public Sub AddClickedNewRow(ByVal Grid As DataGridView, ByVal e As MouseEventArgs)
        Dim Table As DataTable = TryCast(Grid.DataSource, DataTable)
        Dim Row As Integer = Grid.HitTest(e.X, e.Y).RowIndex
        If Table Is Nothing OrElse Row < 0 OrElse Not Grid.Rows(Row).IsNewRow Then Exit Sub
        ' Without its new row meanwhile, the grid does not take the table's row for it.
        Grid.AllowUserToAddRows = False
        Table.Rows.Add(Table.NewRow)
        Grid.AllowUserToAddRows = True
    End Sub
    ''' <summary>
    ''' Mono's combo cells show the value they hold: the name (DisplayMember) of that value is looked
    ''' up in its column's list, for the grids' CellFormatting, as .NET's combo cell shows it.
    ''' </summary>
    Public Sub ShowComboName(ByVal Grid As DataGridView, ByVal e As DataGridViewCellFormattingEventArgs)
        Dim Col As DataGridViewComboBoxColumn = TryCast(Grid.Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
        If Col Is Nothing OrElse Not TypeOf Col.DataSource Is DataTable OrElse Not IsNumeric(e.Value) Then Exit Sub
        Dim Found() As DataRow = CType(Col.DataSource, DataTable).Select(Col.ValueMember & "=" & Val(e.Value.ToString))
        If Found.Length > 0 Then e.Value = Found(0)(Col.DisplayMember).ToString
    End Sub
    ''' <summary>
    ''' Mono's combo cell keeps a picked entry's shown text: the value (ValueMember) of the entry of
    ''' the column's list that shows it, as .NET's combo cell gives; any other value is returned as it is.
    ''' </summary>
    Public Function ComboValue(ByVal Col As DataGridViewComboBoxColumn, ByVal Value As Object) As Object
        Dim Found As DataRow = CType(Col.DataSource, DataTable).Rows.Cast(Of DataRow).FirstOrDefault(Function(R) R(Col.DisplayMember).ToString = Convert.ToString(Value))
        Return If(Found Is Nothing, Value, Found(Col.ValueMember))
    End Function
    ''' <summary>
    ''' The batches of an item in a warehouse of the branch.
    ''' </summary>
    Public Sub GetBatchNo(ByVal ItemID As String, ByVal BraID As String, ByVal WareID As Object, ByVal COMBO As Object)
        BindCombo(COMBO, GetTable("SELECT DISTINCT BatchNo FROM Quantity WHERE ItemID=@V0 and BranchID=@V1 and WareHouseID=@V2", ItemID, BraID, WareID), "BatchNo", "BatchNo")
    End Sub
#End Region

#Region "Audit log"
    ''' <summary>
    ''' Writes one row of the audit log: Operation 0 add, 1 edit, 2 delete a row, 3 delete all,
    ''' -1 log-in.
    ''' </summary>
    Public Function SaveAllTransfer(ByVal TransferDesc As String, ByVal FrmValue As Integer, ByVal Operation As Integer, ByVal DocNo As Object, ByVal BraID As Object)
        Return SaveAllTransferDoc(TransferDesc, FrmValue, Operation, DocNo, BraID, 0, 0, 0, 0, "", "")
    End Function
    Public Function SaveAllTransferDoc(ByVal TransferDesc As String, ByVal FrmValue As Integer, ByVal Operation As Integer, ByVal DocNo As Object, ByVal BraID As Object, ByVal AmountBefore As Object, ByVal AmountAfter As Object, ByVal RecordsBefore As Object, ByVal RecordsAfter As Object, ByVal DateBefore As String, ByVal DateAfter As String)
        Return Execute("INSERT INTO AllTransfer (TransferDesc,FrmValue,OperationType,DocNo,BranchID,UserID,PCName,TransferDate,TransferTime,AmountBefore,AmountAfter,RecordsBefore,RecordsAfter,DateBefore,DateAfter) VALUES (@V0,@V1,@V2,@V3,@V4,@V5,@V6,@V7,@V8,@V9,@V10,@V11,@V12,@V13,@V14)",
                       TransferDesc, FrmValue, Operation, CStr(DocNo), Val(BraID), Val(UserLoginID), Environment.MachineName,
                       Now.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture), Now.ToString("HH:mm:ss", CultureInfo.InvariantCulture),
                       Val(AmountBefore), Val(AmountAfter), CInt(Val(RecordsBefore)), CInt(Val(RecordsAfter)), DateBefore, DateAfter)
    End Function
#End Region

#Region "Settings"
    Public Sub Setvalues(ByVal ConStringR As String, ByVal UserIDR As String, ByVal BranchIDR As String, ByVal FinancialIDR As String, ByVal FYearR As String, ByVal currentLanguageR As String, ByVal BGINDATER As String, ByVal ENDDATER As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        BGINDATE = BGINDATER
        ENDDATE = ENDDATER
    End Sub

    ''' <summary>
    ''' The text of a message key in the current language (before a company file is open, the
    ''' language the program started in); the key itself when it is not known.
    ''' </summary>
    Public Function GetMsg(ByVal Key As String) As String
        If Messages Is Nothing Then
            Dim Loaded As New Dictionary(Of String, String())
            Using Reader As New StreamReader(GetType(ClsClasses).Assembly.GetManifestResourceStream("Classes.Messages.txt"), Encoding.UTF8)
                Do While Reader.Peek >= 0
                    Dim Parts() As String = Reader.ReadLine.Split(ControlChars.Tab)
                    If Parts.Length = 3 Then Loaded(Parts(0)) = {Parts(1).Replace("\n", vbCrLf), Parts(2).Replace("\n", vbCrLf)}
                Loop
            End Using
            Messages = Loaded
        End If
        If Not Messages.ContainsKey(Key) Then Return Key
        Dim Arabic As Boolean = If(currentLanguage = "", CultureInfo.CurrentUICulture.TwoLetterISOLanguageName = "ar", currentLanguage = "ar-Sa")
        Return Messages(Key)(If(Arabic, 0, 1))
    End Function

    ''' <summary>
    ''' The registry key under HKEY_CURRENT_USER that holds this program's settings.
    ''' </summary>
    Public Function GetApplicationName() As String
        Return "Software\" & Application.ProductName
    End Function
    Public Function GetRegValue(ByVal AppName As String, ByVal Key As String)
        Using Reg As RegistryKey = Registry.CurrentUser.OpenSubKey(AppName)
            If Reg Is Nothing Then Return ""
            Return CStr(Reg.GetValue(Key, ""))
        End Using
    End Function
    Public Sub SetCommCurrentUserVar(ByVal AppName As String, ByVal Key As String, ByVal Value As Object)
        Using Reg As RegistryKey = Registry.CurrentUser.CreateSubKey(AppName)
            Reg.SetValue(Key, CStr(Value))
        End Using
    End Sub
    ''' <summary>
    ''' True when the value is stored and not empty.
    ''' </summary>
    Public Function CheckVarValueValidiation(ByVal AppName As String, ByVal Key As String) As Boolean
        Return CStr(GetRegValue(AppName, Key)) <> ""
    End Function
    ''' <summary>
    ''' The trial and activation values live apart from the settings, under DataBasePath.
    ''' </summary>
    Public Function GetRegValueDemo(ByVal AppName As String, ByVal Key As String)
        Return GetRegValue(DataBasePath & "\" & AppName, Key)
    End Function
    Public Sub SetCommCurrentUserVarDemo(ByVal AppName As String, ByVal Key As String, ByVal Value As Object)
        SetCommCurrentUserVar(DataBasePath & "\" & AppName, Key, Value)
    End Sub
#End Region

#Region "Dates"
    Public Function GetAnyDays(ByVal Dt As Date, ByVal CalT As Integer)
        Try
            ' CalT 0 is Gregorian, anything else Hijri.
            If CalT = 0 Then
                myCals = New GregorianCalendar
            Else
                myCals = New HijriCalendar
            End If
            Return myCals.GetDaysInMonth(myCals.GetYear(Dt), myCals.GetMonth(Dt))
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Takes a date whose year, month and day were typed as Hijri and gives the Gregorian date. A
    ''' day past the month's end throws, so callers can step it back.
    ''' </summary>
    Public Function GetDate(ByVal Dt As Date) As Date
        Return New HijriCalendar().ToDateTime(Dt.Year, Dt.Month, Dt.Day, 0, 0, 0, 0)
    End Function
    Public Function ConvertDateCalendarG(ByVal Dt As Date) As String
        Return Dt.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
    End Function
    Public Function ConvertDateCalendarH(ByVal Dt As Date) As String
        Dim Hijri As New HijriCalendar
        Return Hijri.GetYear(Dt).ToString("0000") & "/" & Hijri.GetMonth(Dt).ToString("00") & "/" & Hijri.GetDayOfMonth(Dt).ToString("00")
    End Function
#End Region

#Region "Balances and posting"
    ''' <summary>
    ''' Adds Debit and Credit to the opening balance of the account and of each parent in the
    ''' branch for the current year, opening the missing balance rows first.
    ''' </summary>
    Public Function UpdateBalance(ByVal Debit As String, ByVal Credit As String, ByVal AccID As String, ByVal BraID As String)
        UpdateBalance(Debit, Credit, 0, AccID, BraID, FinancialID)
        Do While AccID <> "0" AndAlso AccID <> ""
            Execute("UPDATE AccountBalance SET StartDebit=ISNULL(StartDebit,0)+@V0, StartCredit=ISNULL(StartCredit,0)+@V1 WHERE AccID=@V2 and BranchID=@V3 and FinancialID=@V4", Val(Debit), Val(Credit), AccID, BraID, FinancialID)
            AccID = GetMainNoBalance(AccID, BraID, FinancialID).ToString
        Loop
    End Function
    ''' <summary>
    ''' Sets the running balances of the branch's accounts for the current year again from the
    ''' journal lines, after an entry changed or was deleted.
    ''' </summary>
    Public Function UPDATERECORDGAIDDEBITORCREDIT(ByVal MoveID As String)
        Return Execute("UPDATE AccountBalance SET BalanceDebit=ISNULL((SELECT SUM(Debit) FROM MoveGaidDetail WHERE MoveGaidDetail.AccID=AccountBalance.AccID and MoveGaidDetail.BranchID=AccountBalance.BranchID and MoveGaidDetail.FinancialID=AccountBalance.FinancialID),0), BalanceCredit=ISNULL((SELECT SUM(Credit) FROM MoveGaidDetail WHERE MoveGaidDetail.AccID=AccountBalance.AccID and MoveGaidDetail.BranchID=AccountBalance.BranchID and MoveGaidDetail.FinancialID=AccountBalance.FinancialID),0) WHERE BranchID=@V0 and FinancialID=@V1", BranchID, FinancialID)
    End Function
    ''' <summary>
    ''' True when the account's balance is past the limit set on it in the chart of accounts.
    ''' </summary>
    Public Function GetBalanceAcc(ByVal AccID As String, ByVal PerString As String) As Boolean
        Dim MaxBalance As Double = Val(GetEnter4("TreeAccount", "MaxBalance", "AccID", AccID))
        Return MaxBalance > 0 AndAlso Math.Abs(Val(GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID))) > MaxBalance
    End Function
    ''' <summary>
    ''' The account set for a posting setting in MainAccCompany, "0" when none is set.
    ''' </summary>
    Public Function GetAccountPost(ByVal AccountValue As Integer) As String
        Dim AccID As String = CStr(GetEnter4("MainAccCompany", "AccountID", "AccountValue", AccountValue))
        Return If(AccID = "", "0", AccID)
    End Function
    ''' <summary>
    ''' Whether documents are posted to the journal when they are saved.
    ''' </summary>
    Public Function GetPostDoc(ByVal FrmValue As String) As Boolean
        Return CStr(GetEnter2("SettingSystem", "PostType")) = "True"
    End Function
    ''' <summary>
    ''' True when the journal entry of the document carries the document's amount.
    ''' </summary>
    Public Function ValdationPostDoc(ByVal FrmValue As String, ByVal DocNo As String, ByVal Amount As Object) As Boolean
        Dim Posted As Double = Val(GetScalar("SELECT SUM(Debit) FROM MoveGaidDetail WHERE DocNo=@V0 and GaneralType=@V1 and BranchID=@V2 and FinancialID=@V3", DocNo, FrmValue, BranchID, FinancialID))
        Return Math.Round(Posted, 3) = Math.Round(Val(Amount), 3)
    End Function
#End Region

#Region "Items and invoices"
    ''' <summary>
    ''' A unit price of the item: level 2 cost, 1 average cost, 3 opening cost, any other the
    ''' sales price.
    ''' </summary>
    Public Function PricsItems(ByVal ItemID As String, ByVal UnitID As Object, ByVal BraID As Object, ByVal Level As Object)
        Dim FIELD As String = "UnitSalesPrice"
        Select Case Val(Level)
            Case 1
                FIELD = "UnitPriceAverage"
            Case 2
                FIELD = "UnitPriceCost"
            Case 3
                FIELD = "UnitPriceCostOpen"
        End Select
        Return GetEnter8("UnitsItems", FIELD, "ItemID", ItemID, "UnitID", UnitID, "BranchID", BraID)
    End Function
    ''' <summary>
    ''' 1 when the text is the barcode of a unit of an item, else 0.
    ''' </summary>
    Public Function GetUnitBarcode(ByVal Code As String)
        Return If(GetCount3("ViewIndexOfItems", "UnitBarcode", Code) > 0, 1, 0)
    End Function
    ''' <summary>
    ''' The type of the item (TypeItems), which tells whether it is made of other items.
    ''' </summary>
    Public Function GetItemJoin(ByVal ItemID As String) As String
        Return CStr(GetEnter4("Items", "TypeItems", "ItemID", ItemID))
    End Function
    ''' <summary>
    ''' The base-unit quantity of an item's lines of one UnitID on an invoice, which is what may be
    ''' returned of it in that unit.
    ''' </summary>
    Public Function GetQuantityReturn(ByVal ItemID As String, ByVal UnitID As Object, ByVal WareID As Object, ByVal BraID As Object, ByVal InvoiceID As String, ByVal FinID As Object, ByVal FrmValue As Object, ByVal BatchNo As String)
        Dim Sql As String = "SELECT SUM(Quantity*QuantityFull) FROM ViewAllInvoice_InvoiceDetails" & WhereText("ItemID", "WarehouseID", "BranchID", "InvoiceID", "FinancialID", "FrmValue", "UnitID")
        If BatchNo <> "" Then Sql &= " and BatchNo=@V7"
        Return Val(GetScalar(Sql, ItemID, WareID, BraID, InvoiceID, FinID, FrmValue, UnitID, BatchNo))
    End Function
    ''' <summary>
    ''' What the item's paid line on an invoice gives its return, the line of the same UnitID first:
    ''' Kind "PR" the price of one UnitID (the sold price of a base unit times the unit's size),
    ''' "DR" the line's discount in percent, "V" its tax percent.
    ''' </summary>
    Public Function GetPriceReturn(ByVal ItemID As String, ByVal UnitID As Object, ByVal WareID As Object, ByVal BraID As Object, ByVal InvoiceID As String, ByVal FinID As Object, ByVal FrmValue As Object, ByVal Kind As String)
        Dim FIELD As String = If(Kind = "PR", "Price/QuantityFull", If(Kind = "DR", "DiscountDetails*100/TotalDetails", "TaxPerItem"))
        Dim Value As Double = Val(GetScalar("SELECT " & FIELD & " FROM ViewAllInvoice_InvoiceDetails" & WhereText("ItemID", "WarehouseID", "BranchID", "InvoiceID", "FinancialID", "FrmValue") & " and OfferItem='0' ORDER BY CASE WHEN UnitID=@V6 THEN 0 ELSE 1 END", ItemID, WareID, BraID, InvoiceID, FinID, FrmValue, UnitID))
        If Kind = "PR" Then Value *= Val(GetEnter8("UnitsItems", "Qty", "ItemID", ItemID, "UnitID", UnitID, "BranchID", BraID))
        Return Value
    End Function
    ''' <summary>
    ''' A user's discount limit in percent, from the user's DiscountCash.
    ''' </summary>
    Public Function DiscountUser(ByVal UserID As String, ByVal FIELD As String, ByVal DefaultValue As Object)
        Dim Discount As String = CStr(GetEnter4("UsersData", "DiscountCash", "UserID", UserID))
        Return If(Discount = "", DefaultValue, Val(Discount))
    End Function
    Public Function UpdateCopayInNo(ByVal InvoiceID As String, ByVal BraID As String, ByVal FrmValue As String)
        Return Execute("UPDATE AllInvoices SET CopyNo=ISNULL(CopyNo,0)+1 WHERE InvoiceID=@V0 and BranchID=@V1 and FrmValue=@V2", InvoiceID, BraID, FrmValue)
    End Function
    ''' <summary>
    ''' The branch's name, phone and tax number, for the line under the company name.
    ''' </summary>
    Public Function GetCampanyData() As String
        Dim Tb As DataTable = GetTable("SELECT BWBrWaName,BWBrWaNameEng,BWPhone,BWVatNo FROM BranchsAndWarehouse WHERE BWCode=@V0", BranchID)
        If Tb.Rows.Count = 0 Then Return ""
        Dim Row As DataRow = Tb.Rows(0)
        Return (Row(If(currentLanguage = "ar-Sa", "BWBrWaName", "BWBrWaNameEng")).ToString & " " & Row("BWPhone").ToString & " " & Row("BWVatNo").ToString).Trim
    End Function
    ''' <summary>
    ''' An amount as text with the decimals set in SettingSystem.PriceDeci ("0.00").
    ''' </summary>
    Public Function GetDis(ByVal Amount As Object) As String
        Dim Mask As String = CStr(GetEnter2("SettingSystem", "PriceDeci"))
        If Mask = "" Then Mask = "0.00"
        Return Format(Val(Amount), Mask)
    End Function
    ''' <summary>
    ''' The number in an amount text, thousands separators left out.
    ''' </summary>
    Public Function GetDisNo(ByVal Amount As Object) As Double
        Return Val(CStr(Amount).Replace(",", ""))
    End Function
#End Region

#Region "Amount in words"
    Private Function ArbUnits(ByVal No As Integer) As String
        Return {"", "واحد", "اثنان", "ثلاثة", "أربعة", "خمسة", "ستة", "سبعة", "ثمانية", "تسعة"}(No)
    End Function
    ''' <summary>
    ''' Arabic words of a number below one thousand.
    ''' </summary>
    Private Function ArbHundreds(ByVal No As Integer) As String
        Dim Parts As New List(Of String)
        If No \ 100 > 0 Then Parts.Add(NoToArb100(No \ 100))
        Dim Rest As Integer = No Mod 100
        If Rest = 10 Then
            Parts.Add(NoToArb10(1))
        ElseIf Rest > 10 AndAlso Rest < 20 Then
            Parts.Add(NoToArb11(Rest - 10))
        ElseIf Rest > 0 Then
            If Rest Mod 10 > 0 Then Parts.Add(ArbUnits(Rest Mod 10))
            If Rest \ 10 > 0 Then Parts.Add(NoToArb10(Rest \ 10))
        End If
        Return String.Join(" و", Parts)
    End Function
    Private Function ArbNumber(ByVal No As Long) As String
        If No = 0 Then Return "صفر"
        Dim Parts As New List(Of String)
        Dim Groups() As Long = {No \ 1000000, (No \ 1000) Mod 1000, No Mod 1000}
        Dim Names()() As String = {New String() {"مليون", "مليونان", "ملايين"}, New String() {"ألف", "ألفان", "آلاف"}, Nothing}
        For i As Integer = 0 To 2
            Dim G As Integer = CInt(Groups(i))
            If G = 0 Then Continue For
            If Names(i) Is Nothing Then
                Parts.Add(ArbHundreds(G))
            ElseIf G = 1 Then
                Parts.Add(Names(i)(0))
            ElseIf G = 2 Then
                Parts.Add(Names(i)(1))
            ElseIf G <= 10 Then
                Parts.Add(ArbHundreds(G) & " " & Names(i)(2))
            Else
                Parts.Add(ArbHundreds(G) & " " & Names(i)(0))
            End If
        Next
        Return String.Join(" و", Parts)
    End Function
    ''' <summary>
    ''' An amount in Arabic words with the currency and its part, e.g. 12.50 gives
    ''' "فقط اثنا عشر ريال و خمسون هللة لا غير".
    ''' </summary>
    Public Function tafketArb(ByVal Amount As Object, ByVal CurrName As String, ByVal PartCurr As String) As String
        Dim Whole As Long = CLng(Fix(Val(Amount)))
        Dim Part As Integer = CInt(Math.Round((Val(Amount) - Whole) * 100))
        Dim Text As String = "فقط " & ArbNumber(Whole) & " " & CurrName
        If Part > 0 Then Text &= " و " & ArbNumber(Part) & " " & PartCurr
        Return Text & " لا غير"
    End Function

    Private Function EngHundreds(ByVal No As Integer) As String
        Dim Teens() As String = {"Ten", "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
        Dim Tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}
        Dim Parts As New List(Of String)
        If No \ 100 > 0 Then Parts.Add(ConvertDigit(No \ 100) & " Hundred")
        Dim Rest As Integer = No Mod 100
        If Rest >= 10 AndAlso Rest < 20 Then
            Parts.Add(Teens(Rest - 10))
        ElseIf Rest > 0 Then
            Parts.Add((Tens(Rest \ 10) & " " & ConvertDigit(Rest Mod 10)).Trim)
        End If
        Return String.Join(" and ", Parts)
    End Function
    Private Function EngNumber(ByVal No As Long) As String
        If No = 0 Then Return "Zero"
        Dim Parts As New List(Of String)
        Dim Groups() As Long = {No \ 1000000, (No \ 1000) Mod 1000, No Mod 1000}
        Dim Names() As String = {" Million", " Thousand", ""}
        For i As Integer = 0 To 2
            If Groups(i) > 0 Then Parts.Add(EngHundreds(CInt(Groups(i))) & Names(i))
        Next
        Return String.Join(" ", Parts)
    End Function
    ''' <summary>
    ''' An amount in English words with the currency and its part, e.g. 12.50 gives
    ''' "Only Twelve Riyal and Fifty Halala".
    ''' </summary>
    Public Function tafketEng(ByVal Amount As Object, ByVal CurrName As String, ByVal PartCurr As String) As String
        Dim Whole As Long = CLng(Fix(Val(Amount)))
        Dim Part As Integer = CInt(Math.Round((Val(Amount) - Whole) * 100))
        Dim Text As String = "Only " & EngNumber(Whole) & " " & CurrName
        If Part > 0 Then Text &= " and " & EngNumber(Part) & " " & PartCurr
        Return Text
    End Function
#End Region

#Region "Keyboard"
    ''' <summary>
    ''' Switches the keyboard to the first installed input language whose culture starts with the
    ''' name given ("ar-SA", "en"); the layout stays as it is when none does.
    ''' </summary>
    Public Sub SetKeyboardLanguage(ByVal Culture As String)
        For Each Lang As InputLanguage In InputLanguage.InstalledInputLanguages
            If Lang.Culture.Name.StartsWith(Culture, StringComparison.OrdinalIgnoreCase) Then
                InputLanguage.CurrentInputLanguage = Lang
                Exit Sub
            End If
        Next
    End Sub
#End Region

#Region "Network"
    ''' <summary>
    ''' Whether the machine has a network connection.
    ''' </summary>
    Public Function ConnectToInternet() As Boolean
        Try
            Return InternetGetConnectedStateEx(0, "", 254, 0)
        Catch ex As Exception
            ' Where wininet.dll is not there (Mono), the network interfaces tell.
            Return Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
        End Try
    End Function
    ''' <summary>
    ''' Sends a text message to a mobile number through the SMS gateway; True once it is sent.
    ''' </summary>
    Public Function SendMobile(ByVal Mobile As String, ByVal Text As String, ByVal Title As String) As Boolean
        Return New SmsGateway.Gateway().Send(Mobile, Title, Text)
    End Function
#End Region
End Class
