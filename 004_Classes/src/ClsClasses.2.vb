' Helpers for a SQL Server accounting and inventory program: lookups that turn a digit into Arabic
' tens, teens or hundreds words or an English digit word, plus data-access routines for account
' balances, the account tree, stock quantities and combo box filling, and a small ClsItems holder
' for one item's codes. Each data method opens its own connection from SqlConstring and closes it
' before returning. The account methods run as a chain: SaveAcc inserts a TreeAccount row and then
' UpdateBalance, which climbs the parent links with GetCountNo, GetMainNo, SAVERECORDBALANCE and
' GetMainNoBalance. Most methods swallow errors and return 0 or Nothing instead of raising them.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class ClsClasses


    ''' <summary>
    ''' Maps a digit 1 to 9 to the Arabic word for that many tens, so 3 gives the word for thirty;
    ''' any other input, including 0 and 10, falls through and returns an empty string.
    ''' </summary>
    Function NoToArb10(ByVal No As Integer) As String
        Dim Arb As String = ""
        Select Case No
            Case 1 + 0
                Arb = "عشرة"
            Case 1 + 1
                Arb = "عشرون"
            Case 1 + 2
                Arb = "ثلاثون"
            Case 1 + 3
                Arb = "أربعون"
            Case 1 + 4
                Arb = "خمسون"
            Case 1 + 5
                Arb = "ستون"
            Case 1 + 6
                Arb = "سبعون"
            Case 1 + 7
                Arb = "ثمانون"
            Case 1 + 8
                Arb = "تسعون"
        End Select
        Return Arb
    End Function
    ''' <summary>
    ''' Maps 1 to 9 to the Arabic words for eleven through nineteen, so input n stands for 10 + n;
    ''' out-of-range input returns an empty string.
    ''' </summary>
    Function NoToArb11(ByVal No As Integer) As String
        Dim Arb As String = ""
        Select Case No
            Case 1 + 0
                Arb = "أحد عشر"
            Case 1 + 1
                Arb = "اثنا عشر"
            Case 1 + 2
                Arb = "ثلاثة عشر"
            Case 1 + 3
                Arb = "أربعة عشر"
            Case 1 + 4
                Arb = "خمسة عشر"
            Case 1 + 5
                Arb = "ستة عشر"
            Case 1 + 6
                Arb = "سبعة عشر"
            Case 1 + 7
                Arb = "ثمانية عشر"
            Case 1 + 8
                Arb = "تسعة عشر"
        End Select
        Return Arb
    End Function
    ''' <summary>
    ''' Maps 1 to 9 to the Arabic words for one hundred through nine hundred, so 2 gives the dual
    ''' form for two hundred; anything else returns an empty string.
    ''' </summary>
    Function NoToArb100(ByVal No As Integer) As String
        Dim Arb As String = ""
        Select Case No
            Case 1 + 0
                Arb = "مائة"
            Case 1 + 1
                Arb = "مائتان"
            Case 1 + 2
                Arb = "ثلاثمائة"
            Case 1 + 3
                Arb = "أربعمائة"
            Case 1 + 4
                Arb = "خمسمائة"
            Case 1 + 5
                Arb = "ستمائة"
            Case 1 + 6
                Arb = "سبعمائة"
            Case 1 + 7
                Arb = "ثمانمائة"
            Case 1 + 8
                Arb = "تسعمائة"
        End Select
        Return Arb
    End Function
    ''' <summary>
    ''' Parameter and result are untyped, and Val reads the leading number of whatever is passed, so
    ''' "7" and 7 both give "Seven"; 0, blanks and values above 9 give an empty string.
    ''' </summary>
    Private Function ConvertDigit(ByVal MyDigit)
        Select Case Val(MyDigit)
            Case 1
                Return "One"
            Case 2
                Return "Two"
            Case 3
                Return "Three"
            Case 4
                Return "Four"
            Case 5
                Return "Five"
            Case 6
                Return "Six"
            Case 7
                Return "Seven"
            Case 8
                Return "Eight"
            Case 9
                Return "Nine"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Reads one numeric column of the AccountBalance row for an account, branch and financial
    ''' period and returns it as a number, or 0 when no row matches or the query fails.
    ''' </summary>
    Public Function GetBalance(ByVal AccID As String, ByVal Filed1 As String, ByVal BraID As String)
        Dim MySQLCmd As SqlCommand
        Dim MySQLConn As SqlConnection
        Dim RecSet As SqlDataReader
        Dim MyRet As Object
        Try
            MyRet = 0
            MySQLConn = New SqlConnection
            MySQLConn.ConnectionString = SqlConstring
            MySQLCmd = New SqlCommand
            MySQLCmd.Connection = MySQLConn
            If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
            ' Filed1 is spliced into the SQL as a column name rather than bound as a parameter, so
            ' the caller must pass a real column or expression of AccountBalance.
            MySQLCmd.CommandText = "SELECT " & Filed1 & " FROM AccountBalance Where AccID =@AccID  and BranchID=@BranchID and FinancialID=@FinancialID"
            MySQLCmd.Parameters.AddWithValue("@AccID", AccID)
            MySQLCmd.Parameters.AddWithValue("@BranchID", BraID)
            ' The period is not an argument: the FinancialID value in scope when the call runs
            ' decides which period's row is read.
            MySQLCmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            RecSet = MySQLCmd.ExecuteReader
            If RecSet.Read Then
                ' Val turns the text of the first column into a Double; a NULL column becomes an
                ' empty string and so 0.
                MyRet = Val(RecSet(0).ToString)
            End If
            MySQLCmd.Dispose()
            RecSet.Close()
            MySQLConn.Close()
        Catch ex As Exception
            ' MyRet is set to 0 before any database work, so a failure at any later step still
            ' returns 0.
            If RecSet IsNot Nothing Then RecSet.Close()
            If MySQLConn IsNot Nothing Then MySQLConn.Close()
        End Try
        Return MyRet
    End Function

    ''' <summary>
    ''' Only Login is given a value; each later member is one more than the one before it, so
    ''' Property_definition is 2, Upload is 3 and Set_Server is 4.
    ''' </summary>
    Public Enum Permissions
        Login = 1
        Property_definition
        Upload
        Set_Server
        Sale_to_Customer
        Purchase_from_Customer
        Pricing
        Pay_Back_Supplier
        Banks
        Purchase_from_Supplier
        Users
        Access_Permission
        Inventory
        Correct_Account
        Customers
        Suppliers
        Product_Definition
        Product_Types
        Account_Types
        Gold_Status
        Customer_Status
        Backup
        Users_Download
        View_Errors
        Delete_Errors
        Auto_Operation
        StartOp
        StopOp
        Time_Cycle
        Vouchers
        No_Purchase
        Accounting
        Ledger
        Reports
        Status
        Sales_Management
        Entities
        Settings
        Tools
        File
        Save_Bank
        Save_Voucher
        Search_Voucher
        Add_Customer_Data
        Edit_Customer_Data
        Search_Customer_Data
        Print_Customer_Data
        Details_Customer_Data
        Edit_Users_Data
        Search_Users_Data
        Print_Users_Data
        Add_Users_Data

        ''' <summary>
        ''' The blank line does not change numbering: Add_Users_Data is 52, this member is 53, and
        ''' Restore_Backup ends the list at 64, so inserting a member anywhere above shifts every
        ''' value after it.
        ''' </summary>
        Add_Supplier_Data
        Edit_Supplier_Data
        Search_Supplier_Data
        Print_Supplier_Data
        Delete_Supplier_Data
        Add_Product_Definition_Data
        Edit_Product_Definition_Data
        Print_Product_Definition_Data
        Delete_Product_Definition_Data
        Add_Backup
        Backup_Backup
        Restore_Backup
    End Enum
#Region "معلومات اليد"
    ''' <summary>
    ''' Counts AccountBalance rows for an account, branch and period; UpdateBalance uses a result of
    ''' 0 to decide that a balance row must be created. Returns 0 on failure too.
    ''' </summary>
    Public Function GetCountNo(ByVal AccID As String, ByVal BrID As String, ByVal FinID As String)
        Dim MySQLCmd As SqlCommand
        Dim MySQLConn As SqlConnection
        Dim RecSet As SqlDataReader
        Dim MyRet As Object
        Try
            MyRet = 0
            MySQLConn = New SqlConnection
            MySQLConn.ConnectionString = SqlConstring
            MySQLCmd = New SqlCommand
            MySQLCmd.Connection = MySQLConn
            If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
            MySQLCmd.CommandText = "SELECT  Count(*) As C  from AccountBalance where AccID = @AccID and BranchID=@BranchID and FinancialID=@FinancialID"
            MySQLCmd.Parameters.AddWithValue("@AccID", AccID)
            MySQLCmd.Parameters.AddWithValue("@BranchID", BrID)
            MySQLCmd.Parameters.AddWithValue("@FinancialID", FinID)
            RecSet = MySQLCmd.ExecuteReader
            If RecSet.Read Then
                MyRet = Val(RecSet("C").ToString)
            End If
            MySQLCmd.Dispose()
            RecSet.Close()
            MySQLConn.Close()
        Catch ex As Exception
            If MySQLConn IsNot Nothing Then MySQLConn.Close()
        End Try
        Return MyRet
    End Function
#End Region
#Region "معلومات الحساب (الحساب الاب)"
    ''' <summary>
    ''' Returns the parent account number stored in TreeAccount for AccID as text, or the integer 0
    ''' when the account is not found or the query fails.
    ''' </summary>
    Public Function GetMainNo(ByVal AccID As String)
        Dim MySQLCmd As SqlCommand
        Dim MySQLConn As SqlConnection
        Dim RecSet As SqlDataReader
        Dim MyRet As Object
        Try
            MyRet = 0
            MySQLConn = New SqlConnection
            MySQLConn.ConnectionString = SqlConstring
            MySQLCmd = New SqlCommand
            MySQLCmd.Connection = MySQLConn
            If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
            MySQLCmd.CommandText = "SELECT  MainAccountNo  from TreeAccount where AccID = @AccID"
            MySQLCmd.Parameters.AddWithValue("@AccID", AccID)
            RecSet = MySQLCmd.ExecuteReader
            If RecSet.Read Then
                MyRet = RecSet("MainAccountNo").ToString
            End If
            MySQLCmd.Dispose()
            RecSet.Close()
            MySQLConn.Close()
        Catch ex As Exception
            If MySQLConn IsNot Nothing Then MySQLConn.Close()
        End Try
        Return MyRet
    End Function
    ''' <summary>
    ''' Reads the parent account number from the AccountBalance row for this account, branch and
    ''' period, which is the link UpdateBalance follows upward; 0 comes back when no row exists.
    ''' </summary>
    Public Function GetMainNoBalance(ByVal AccID As String, ByVal BraID As String, ByVal FinID As String)
        Dim MySQLCmd As SqlCommand
        Dim MySQLConn As SqlConnection
        Dim RecSet As SqlDataReader
        Dim MyRet As Object
        Try
            MyRet = 0
            MySQLConn = New SqlConnection
            MySQLConn.ConnectionString = SqlConstring
            MySQLCmd = New SqlCommand
            MySQLCmd.Connection = MySQLConn
            If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
            MySQLCmd.CommandText = "Select Distinct(MainAccountNo) from AccountBalance where AccID = @AccID and BranchID=@BranchID and FinancialID=@FinancialID "
            MySQLCmd.Parameters.AddWithValue("@AccID", AccID)
            MySQLCmd.Parameters.AddWithValue("@BranchID", BraID)
            MySQLCmd.Parameters.AddWithValue("@FinancialID", FinID)
            RecSet = MySQLCmd.ExecuteReader
            ' Only the first distinct value is read, so if rows for the same key disagree on the
            ' parent, whichever the server returns first wins.
            If RecSet.Read Then
                MyRet = RecSet("MainAccountNo").ToString
            End If
            MySQLCmd.Dispose()
            RecSet.Close()
            MySQLConn.Close()
        Catch ex As Exception
            If MySQLConn IsNot Nothing Then MySQLConn.Close()
        End Try
        Return MyRet
    End Function
#End Region
#Region "تحديث الرصيد"
    Public Function UpdateBalance(ByVal Debit As String, ByVal Credit As String, ByVal I As String, ByVal AccID As String, ByVal BraID As String, ByVal FiniID As String)
        Dim CountNo As String = ""
        Dim MainNo As String = ""
        Do While I = 0
            CountNo = GetCountNo(AccID, BraID, FiniID)
            If CountNo = 0 Then
                MainNo = GetMainNo(AccID)
                ' A missing balance row is created with zero amounts and the parent number taken
                ' from TreeAccount, so the next lookup in AccountBalance can find the parent.
                SAVERECORDBALANCE(AccID, FiniID, BraID, MainNo)
            End If
            ' Example: starting at 1101 whose parent is 11, whose parent is 1, whose parent is 0,
            ' the passes handle 1101, then 11, then 1, and the third lookup returns "0".
            AccID = GetMainNoBalance(AccID, BraID, FiniID)
            ' The walk stops only when the parent read back is "0"; GetMainNoBalance also returns
            ' 0 when no row is found, which ends the loop the same way.
            If AccID = "0" Then
                I = 1
            Else
                I = 0
            End If
        Loop
    End Function
    ''' <summary>
    ''' Inserts one AccountBalance row through the Insert_AccountBalance procedure with every start,
    ''' balance and virtual amount set to 0 and the given parent account number.
    ''' </summary>
    Public Sub SAVERECORDBALANCE(ByVal AccID As String, ByVal FinID As String, ByVal BrID As String, ByVal MainAccNo As String)
        Dim MySQLConn As New SqlConnection
        MySQLConn.ConnectionString = SqlConstring
        Dim intSerial As Integer
        ' The connection opens outside the Try, so a failure to connect reaches the caller, while
        ' any error from the procedure itself is swallowed.
        If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
        Dim MySQLCmd As New SqlCommand
        MySQLCmd.Connection = MySQLConn
        MySQLCmd.CommandType = CommandType.StoredProcedure
        Try
            MySQLCmd.Parameters.Clear()
            MySQLCmd.CommandText = "Insert_AccountBalance"
            MySQLCmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@StartDebit", SqlDbType.Money).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@StartCredit", SqlDbType.Money).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@BalanceDebit", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@BalanceCredit", SqlDbType.Money).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@VirualBalance", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Values are assigned by index, so they must stay in the same order as the Add calls
            ' above; index 5 is the NVarChar balance parameter and still receives 0.
            MySQLCmd.Parameters(0).Value = AccID
            MySQLCmd.Parameters(1).Value = FinID
            MySQLCmd.Parameters(2).Value = BrID
            MySQLCmd.Parameters(3).Value = 0
            MySQLCmd.Parameters(4).Value = 0
            MySQLCmd.Parameters(5).Value = 0
            MySQLCmd.Parameters(6).Value = 0
            MySQLCmd.Parameters(7).Value = MainAccNo
            MySQLCmd.Parameters(8).Value = 0
            intSerial = MySQLCmd.ExecuteNonQuery
            If intSerial > 0 Then

            End If
        Catch ex As Exception

        End Try
        MySQLCmd.Dispose()
        MySQLConn.Close()
    End Sub
#End Region
#Region "اضاقة حساب"
    ''' <summary>
    ''' Creates a child account under MainAcc through Insert_TreeAccount, logs the action, then
    ''' builds its balance rows. Connection and setup errors are swallowed by the outer Try and the
    ''' function returns Nothing.
    ''' </summary>
    Public Function SaveAcc(ByVal AccNo As String, ByVal AccName As String, ByVal MainAcc As String, ByVal DeOrCr As String, ByVal TaxNo As String, ByVal AccNameEng As String, ByVal StDe As String, ByVal StCr As String)
        Try
            Dim MySQLConn As New SqlConnection
            MySQLConn.ConnectionString = SqlConstring
            Dim intSerial As Integer
            If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
            Dim MySQLCmd As New SqlCommand
            MySQLCmd.Connection = MySQLConn
            MySQLCmd.CommandType = CommandType.StoredProcedure
            Try
                MySQLCmd.Parameters.Clear()
                MySQLCmd.CommandText = "Insert_TreeAccount"
                MySQLCmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@MainFinalAccount", SqlDbType.Int).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@MaxBalance", SqlDbType.Money).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@AccPeriod", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@MainOrSub", SqlDbType.Int).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@LevelAccount", SqlDbType.Int).Direction = ParameterDirection.Input

                MySQLCmd.Parameters.Add("@JoinCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                MySQLCmd.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input

                ' Values are set by position. Index 8 is the @JoinCostCenter bit, which receives
                ' DeOrCr as a bit (the client library refuses text such as "0" for a bit).
                MySQLCmd.Parameters(0).Value = AccNo
                MySQLCmd.Parameters(1).Value = AccName
                ' The child inherits the parent's final-account grouping, read from the parent's
                ' TreeAccount row.
                MySQLCmd.Parameters(2).Value = GetEnter4("TreeAccount", "MainFinalAccount", "AccID", MainAcc)
                MySQLCmd.Parameters(3).Value = 0
                MySQLCmd.Parameters(4).Value = MainAcc
                MySQLCmd.Parameters(5).Value = 0
                MySQLCmd.Parameters(6).Value = 1
                ' The level is one below the parent: a parent at level 2 gives a new account at
                ' level 3. MainOrSub is fixed at 1 for every account created here.
                MySQLCmd.Parameters(7).Value = GetEnter4("TreeAccount", "LevelAccount", "AccID", MainAcc) + 1
                MySQLCmd.Parameters(8).Value = Val(DeOrCr) <> 0
                MySQLCmd.Parameters(9).Value = AccNameEng
                MySQLCmd.Parameters(10).Value = TaxNo
                MySQLCmd.Parameters(11).Value = 0

                intSerial = MySQLCmd.ExecuteNonQuery
                ' The log entry is written right after the insert, before the row count is
                ' checked, so it is recorded even when no row was inserted.
                SaveAllTransfer("إضافة حساب", 9, 0, AccNo, 0)
                If intSerial > 0 Then
                    UpdateBalance(StDe, StCr, AccNo, BranchID)
                End If
            Catch ex As Exception
                UpdateBalance(0, 0, 0, AccNo, BranchID, FinancialID)
            End Try
            MySQLCmd.Dispose()
            MySQLConn.Close()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Runs any SELECT text given by the caller and returns its first column of the first row as
    ''' text, or 0 when there is no row, the value is empty or NULL, or any error occurs.
    ''' </summary>
    Public Function MaxAccount(ByVal Sql As String)
        Try
            Dim MySQLCmd As SqlCommand
            Dim MySQLConn As SqlConnection
            Dim MyRet As Object
            Dim RecSet As SqlDataReader
            MyRet = 0
            MySQLConn = New SqlConnection
            MySQLConn.ConnectionString = SqlConstring
            MySQLCmd = New SqlCommand
            MySQLCmd.Connection = MySQLConn
            If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
            MySQLCmd.CommandText = Sql
            RecSet = MySQLCmd.ExecuteReader
            If RecSet.Read Then
                MyRet = RecSet(0).ToString
            Else
                MyRet = 0
            End If
            ' For a query such as SELECT MAX(...) over no rows, the single row holds NULL,
            ' ToString yields an empty string, and this turns it into 0.
            If MyRet.ToString = "" Then MyRet = 0
            RecSet.Close()
            MySQLCmd.Dispose()
            MySQLConn.Close()
            Return MyRet
        Catch ex As Exception
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Changes the Arabic name, English name and tax number of an account by AccID; its parent,
    ''' level and balances are left as they are.
    ''' </summary>
    Function UpdateAcc(ByVal AccNo As String, ByVal AccName As String, ByVal TaxNo As String, ByVal AccNameEng As String)
        Dim MySQLConn As New SqlConnection
        MySQLConn.ConnectionString = SqlConstring
        Dim intSerial As Integer
        If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
        Dim MySQLCmd As New SqlCommand
        MySQLCmd.Connection = MySQLConn
        MySQLCmd.CommandType = CommandType.Text
        Try
            MySQLCmd.Parameters.Clear()
            MySQLCmd.CommandText = "Update TreeAccount Set  AccName =@AccName,AccNameEng =@AccNameEng,TaxNo =@TaxNo where AccID=@AccID"
            MySQLCmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            MySQLCmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MySQLCmd.Parameters(0).Value = AccNo
            MySQLCmd.Parameters(1).Value = AccName
            MySQLCmd.Parameters(2).Value = AccNameEng
            MySQLCmd.Parameters(3).Value = TaxNo
            intSerial = MySQLCmd.ExecuteNonQuery
            ' Logged only when the update did not throw; an update that matches no row is still
            ' logged because the count is not checked.
            SaveAllTransfer("تعديل حساب", 9, 1, AccNo, 0)
            If intSerial > 0 Then

            End If
        Catch ex As Exception

        End Try
        MySQLCmd.Dispose()
        MySQLConn.Close()
    End Function
#End Region

#Region "UpdateBalanceQty"
    ''' <summary>
    ''' Overwrites the available quantity for one item, warehouse, branch and batch combination; if
    ''' no row matches, nothing is inserted and the call has no effect.
    ''' </summary>
    Function UpdateBalanceQty(ByVal CurrQty As String, ByVal WareID As String, ByVal ItemsNo As String, ByVal BatchNo As String, ByVal BraID As String)
        Dim MySQLConn As New SqlConnection
        MySQLConn.ConnectionString = SqlConstring
        Dim intSerial As Integer
        If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
        Dim MySQLCmd As New SqlCommand
        MySQLCmd.Connection = MySQLConn
        MySQLCmd.CommandType = CommandType.Text
        Try
            MySQLCmd.Parameters.Clear()
            ' Val keeps only the leading number of CurrQty, so "12.5kg" writes 12.5 and
            ' non-numeric text writes 0; the result is placed into the SQL text, not bound.
            MySQLCmd.CommandText = "Update  Quantity  Set [QuantityAv]=" & Val(CurrQty) & "   where ItemID= @ItemID and WareHouseID=@WareHouseID  and BranchID=@BranchID and BatchNo=@BatchNo"
            MySQLCmd.Parameters.AddWithValue("@ItemID", ItemsNo)
            MySQLCmd.Parameters.AddWithValue("@WareHouseID", WareID)
            MySQLCmd.Parameters.AddWithValue("@BranchID", BraID)
            MySQLCmd.Parameters.AddWithValue("@BatchNo", BatchNo)
            intSerial = MySQLCmd.ExecuteNonQuery
        Catch ex As Exception

        End Try
        MySQLCmd.Dispose()
        MySQLConn.Close()
    End Function
#End Region

    ''' <summary>
    ''' Fills a combo box with distinct display and value pairs from TABLE where FIELD2 equals
    ''' FIELD3, FIELD4 equals FIELD5 and FIELD6 differs from FIELD7. COMBO is late-bound, so it
    ''' needs DataSource, DisplayMember and ValueMember members.
    ''' </summary>
    Sub FILLCOMBOBOXIN10(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal COMBO As Object)
        Try
            Dim MuDataSet As New DataSet
            Dim MyStr As String
            ' Only FIELD3 is bound as a parameter; FIELD5 and FIELD7 go into the SQL text as
            ' written, so string values must arrive already quoted.
            MyStr = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@FIELD3 and " & FIELD4 & "= " & FIELD5 & "  and " & FIELD6 & "<>" & FIELD7 & "  "
            Dim MuSqlDataAdapter As New SqlClient.SqlDataAdapter(MyStr, SqlConstring)
            MuSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@FIELD3", FIELD3)
            MuSqlDataAdapter.Fill(MuDataSet, "TBL")
            ' Here DataSource is set before the member names, so the control first binds with no
            ' display or value column chosen; any error leaves the combo as it was.
            COMBO.DataSource = MuDataSet.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            MuSqlDataAdapter.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same query shape as FILLCOMBOBOXIN10 except that FIELD6 must equal FIELD7 instead of
    ''' differing from it.
    ''' </summary>
    Sub FILLCOMBOBOX10(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal COMBO As Object)
        Try
            Dim MuDataSet As New DataSet
            Dim MyStr As String
            MyStr = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@FIELD3 and " & FIELD4 & "= " & FIELD5 & "  and " & FIELD6 & "= " & FIELD7 & "  "
            Dim MuSqlDataAdapter As New SqlClient.SqlDataAdapter(MyStr, SqlConstring)
            MuSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@FIELD3", FIELD3)
            MuSqlDataAdapter.Fill(MuDataSet, "TBL")
            ' Member names are set before DataSource, so the first binding already uses FIELD and
            ' FIELD1, and handlers fired during binding see column values rather than whole rows.
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            COMBO.DataSource = MuDataSet.Tables("TBL")
            MuSqlDataAdapter.Dispose()
        Catch ex As Exception

        End Try
    End Sub
End Class
''' <summary>
''' Holds the code, status and type of one item as loaded by GetItemsData; the values persist
''' between calls on the same instance.
''' </summary>
Public Class ClsItems
    Public ItemCodeID As String = ""
    Public ItemStats As Integer = 0
    Public ItemType As Integer = 0

    ''' <summary>
    ''' Loads the item's code, status and type by ItemID into the public fields; errors are
    ''' swallowed after the connection is closed.
    ''' </summary>
    Public Sub GetItemsData(ByVal ItemID As String)
        Dim MySQLConn As New SqlConnection
        Try

            MySQLConn.ConnectionString = SqlConstring
            Dim MySQLCmd As New SqlCommand
            MySQLCmd.Connection = MySQLConn
            If MySQLConn.State = ConnectionState.Closed Then MySQLConn.Open()
            MySQLCmd.CommandText = "SELECT ItemID,TypeItems,StatsItems  FROM Items WHERE  ItemID = @ItemID"
            MySQLCmd.Parameters.AddWithValue("@ItemID", ItemID)
            Dim RecSet As SqlDataReader = MySQLCmd.ExecuteReader
            ' When no item matches, the fields keep whatever they held before, which is "" and 0
            ' on a new instance.
            If RecSet.Read Then
                ItemCodeID = RecSet("ItemID").ToString
                ' The text is converted implicitly to Integer, so a NULL or non-numeric status
                ' throws; ItemCodeID has already changed by then while the status and type keep
                ' their old values.
                ItemStats = RecSet("StatsItems").ToString
                ItemType = RecSet("TypeItems").ToString

            End If
            MySQLCmd.Dispose()
            RecSet.Close()
            MySQLConn.Close()
        Catch ex As Exception
            MySQLConn.Close()
        End Try
    End Sub

End Class
