Imports System.Data.SqlClient
Imports Classes
Imports Xunit

''' <summary>
''' The Classes helpers that read and write, on a database of the SQL Server stand-in.
''' </summary>
Public Class ClassesDataTests
    ''' <summary>
    ''' One ClsClasses per test instance. xUnit builds a new class instance for each test, so a
    ''' Setvalues call made in the constructor or in a test does not reach other tests.
    ''' </summary>
    Private ReadOnly Cls As New ClsClasses
    Private ReadOnly ConString As String

    ''' <summary>
    ''' Builds a database with only the tables, rows and procedure these tests read, then points Cls
    ''' at it. The assertions trace back to these seeds: items 11 and 12 share TypeItems 4, user 2
    ''' is inactive, account 11 sits under account 1, and PriceDeci holds three decimals.
    ''' </summary>
    Public Sub New()
        ConString = NewDatabase("Cls",
            "CREATE TABLE SettingSystem (TypeCalendarNo int NOT NULL, PriceDeci nvarchar(20), PostType bit)",
            "INSERT INTO SettingSystem VALUES (0, '0.000', 1)",
            "CREATE TABLE Items (ItemID nvarchar(50) NOT NULL, ItemName nvarchar(100), ItemNameEng nvarchar(100), TypeItems int, StatsItems int)",
            "INSERT INTO Items VALUES ('10', N'سكر', 'Sugar', 1, 0)",
            "INSERT INTO Items VALUES ('11', N'شاي', 'Tea', 4, 0)",
            "INSERT INTO Items VALUES ('12', N'شاي أخضر', 'Green tea', 4, 1)",
            "CREATE TABLE UsersData (UserID int NOT NULL, UserName nvarchar(50), UserPassword nvarchar(200), NoActive bit, DiscountCash float)",
            "INSERT INTO UsersData VALUES (1, 'admin', 'x', 0, 5)",
            "INSERT INTO UsersData VALUES (2, 'old', 'y', 1, 0)",
            "CREATE TABLE AllTransfer (ID int IDENTITY(1,1) PRIMARY KEY, TransferDesc nvarchar(255), FrmValue int, OperationType int, DocNo nvarchar(50), BranchID int, UserID int, PCName nvarchar(100), TransferDate nvarchar(50), TransferTime nvarchar(50), AmountBefore float, AmountAfter float, RecordsBefore int, RecordsAfter int, DateBefore nvarchar(50), DateAfter nvarchar(50))",
            "CREATE TABLE TreeAccount (AccID nvarchar(50), AccName nvarchar(100), MainAccountNo nvarchar(50), MaxBalance money, MainFinalAccount int, LevelAccount int)",
            "INSERT INTO TreeAccount VALUES ('1', N'الأصول', '0', 0, 1, 1)",
            "INSERT INTO TreeAccount VALUES ('11', N'النقدية', '1', 0, 1, 2)",
            "CREATE TABLE AccountBalance (AccID nvarchar(50), FinancialID int, BranchID int, StartDebit money, StartCredit money, BalanceDebit money, BalanceCredit money, MainAccountNo nvarchar(50), VirualBalance money)",
            "CREATE PROCEDURE Insert_AccountBalance @AccID nvarchar(50), @FinancialID int, @BranchID int, @StartDebit money, @StartCredit money, @BalanceDebit nvarchar(50), @BalanceCredit money, @MainAccountNo nvarchar(50), @VirualBalance money AS BEGIN INSERT INTO AccountBalance (AccID, FinancialID, BranchID, StartDebit, StartCredit, BalanceDebit, BalanceCredit, MainAccountNo, VirualBalance) VALUES (@AccID, @FinancialID, @BranchID, @StartDebit, @StartCredit, @BalanceDebit, @BalanceCredit, @MainAccountNo, @VirualBalance) END")
        ' The three "1" values supply the branch, financial year and user ids that the writes
        ' below record. That is why later checks filter on BranchID 1, FinancialID 1 and UserID 1.
        Cls.Setvalues(ConString, "1", "1", "1", "False", "en-Us", "2026/01/01", "2026/12/31")
    End Sub

    <Fact>
    Public Sub LookupsReadByTableColumnAndConditions()
        ' GetEnter2 reads a column with no condition. SettingSystem holds one row, so its
        ' TypeCalendarNo 0 comes back as the text "0".
        Assert.Equal("0", Cls.GetEnter2("SettingSystem", "TypeCalendarNo"))
        ' GetEnter4 matches one column against a value, and ItemID '11' is the Tea row.
        Assert.Equal("Tea", Cls.GetEnter4("Items", "ItemNameEng", "ItemID", "11"))
        ' No row: callers read the result as "" (an item code that is not an item) or as 0.
        Assert.True(CStr(Cls.GetEnter4("Items", "ItemNameEng", "ItemID", "99")) = "")
        Assert.Equal(0, CInt(Cls.GetEnter4("Items", "TypeItems", "ItemID", "99")))
        ' The second condition of GetEnter6 arrives quoted, as the login window sends it.
        Assert.Equal("admin", Cls.GetEnter6("UsersData", "UserName", "UserID", 1, "NoActive", "'False'"))
        ' User 2 exists but has NoActive 1, so the quoted 'False' condition excludes it and the
        ' result reads as empty.
        Assert.True(CStr(Cls.GetEnter6("UsersData", "UserName", "UserID", 2, "NoActive", "'False'")) = "")
        ' All three conditions must hold. TypeItems 4 matches items 11 and 12, StatsItems 1 leaves
        ' only 12, and the Arabic name agrees with that row.
        Assert.Equal("Green tea", Cls.GetEnter8("Items", "ItemNameEng", "TypeItems", 4, "StatsItems", 1, "ItemName", "شاي أخضر"))
        ' No item has TypeItems 9, so the first condition alone empties the result, and GetEnter10
        ' returns the empty string.
        Assert.Equal("", Cls.GetEnter10("Items", "ItemID", "TypeItems", 9, "StatsItems", 0, "ItemID", "10", "ItemName", "x"))
    End Sub

    <Fact>
    Public Sub CountsAndNextNumbers()
        ' GetCount3 counts the rows where one column equals a value, and items 11 and 12 both have
        ' TypeItems 4.
        Assert.Equal(2, Cls.GetCount3("Items", "TypeItems", 4))
        ' Adding the condition StatsItems 0 drops item 12, which has StatsItems 1, and leaves a
        ' count of 1.
        Assert.Equal(1, Cls.GetCount5("Items", "TypeItems", 4, "StatsItems", 0))
        ' The same name under another code counts; under its own code it does not.
        Assert.Equal(1, Cls.GetCountNot5("Items", "ItemNameEng", "Tea", "ItemID", "12"))
        ' Excluding ItemID 11 removes the only row named Tea, so the count is 0.
        Assert.Equal(0, Cls.GetCountNot5("Items", "ItemNameEng", "Tea", "ItemID", "11"))
        ' MaxRecord2 gives the next number, the column's maximum plus one: UserIDs 1 and 2 give 3.
        Assert.Equal(3, Cls.MaxRecord2("UsersData", "UserID"))
        ' AllTransfer is still empty at this point, so with no maximum the next number starts at
        ' 1.
        Assert.Equal(1, Cls.MaxRecord4("AllTransfer", "ID", "BranchID", 1))
        ' Only item 11 has TypeItems 4, StatsItems 0 and the name Tea, so its text code '11' is
        ' taken as a number and plus one gives 12.
        Assert.Equal(12, Cls.MaxRecord8("Items", "ItemID", "TypeItems", 4, "StatsItems", 0, "ItemNameEng", "Tea"))
    End Sub

    <Fact>
    Public Sub FillsBindTheRowsOfTheQuery()
        ' The controls sit on a form so they have the binding context that WinForms list controls
        ' take from their parent.
        Using Frm As New Form, Cmb As New ComboBox, LisB As New ListBox
            Frm.Controls.AddRange({Cmb, LisB})
            ' FILLCOMBOBOX6 binds the rows where TypeItems is 4, shows ItemNameEng and keeps
            ' ItemID as the value, as the next two checks confirm.
            Cls.FILLCOMBOBOX6("Items", "ItemNameEng", "ItemID", "TypeItems", 4, Cmb)
            Assert.Equal(2, CType(Cmb.DataSource, DataTable).Rows.Count)
            Assert.Equal("ItemID", Cmb.ValueMember)
            ' A search on ItemNameEng with "Te" puts item 11, Tea, in the list's first row.
            Cls.SearchTabNo6("Items", "ItemNameEng", "ItemID", "ItemNameEng", "Te", LisB)
            Assert.Equal("11", CType(LisB.DataSource, DataTable).Rows(0)("ItemID"))
            ' filldataset puts the "all" row of value 0 first.
            Dim Ds As New DataSet
            ' The query returns three items. The bound table holds four rows: the value-0 row
            ' first, then the items, with the English name as the display member.
            Cls.filldataset(Cmb, Ds, "SELECT ItemID,ItemName,ItemNameEng FROM Items", "1")
            Dim Tb As DataTable = CType(Cmb.DataSource, DataTable)
            Assert.Equal(4, Tb.Rows.Count)
            Assert.Equal("0", Tb.Rows(0)(0).ToString)
            Assert.Equal("ItemNameEng", Cmb.DisplayMember)
        End Using
    End Sub

    <Fact>
    Public Sub SaveAllTransferWritesTheAuditRow()
        ' Two audit writes by the session's user 1. The first logs a login event, and the second
        ' logs document "7" with 100 as the amount before and 150.5 as the amount after.
        Cls.SaveAllTransfer("دخول مستخدم ناجحة", -1, 0, 1, 1)
        Cls.SaveAllTransferDoc("تعديل أمر عمل", 92, 1, "7", 1, 100, 150.5, 2, 3, "2026/01/01", "2026/01/02")
        Assert.Equal(2, Cls.GetCount3("AllTransfer", "UserID", 1))
        Assert.Equal("150.5", Cls.GetEnter4("AllTransfer", "AmountAfter", "DocNo", "7"))
    End Sub

    <Fact>
    Public Sub TransactionsCommitAndRollBack()
        ' The test opens its own connection, separate from the one Cls uses, so Cls's counts show
        ' only what a commit kept or a rollback undid.
        Using Con As New SqlConnection(ConString)
            Con.Open()
            Dim Trans As SqlTransaction = Con.BeginTransaction
            Using Cmd As New SqlCommand("INSERT INTO Items (ItemID, ItemNameEng, TypeItems) VALUES (@ID, 'Salt', 1)", Con, Trans)
                Cmd.Parameters.AddWithValue("@ID", "20")
                Assert.Equal(1, Cmd.ExecuteNonQuery)
            End Using
            ' After the rollback, a count through Cls finds no item 20.
            Trans.Rollback()
            Assert.Equal(0, Cls.GetCount3("Items", "ItemID", "20"))
            ' A rolled-back transaction cannot be reused, so the same open connection begins a new
            ' one.
            Trans = Con.BeginTransaction
            Using Cmd As New SqlCommand("INSERT INTO Items (ItemID, ItemNameEng, TypeItems) VALUES (@ID, 'Salt', 1)", Con, Trans)
                Cmd.Parameters.AddWithValue("@ID", "21")
                Cmd.ExecuteNonQuery()
            End Using
            Trans.Commit()
        End Using
        ' This check runs after the connection has closed, so item 21 is there only because the
        ' commit kept it.
        Assert.Equal(1, Cls.GetCount3("Items", "ItemID", "21"))
    End Sub

    <Fact>
    Public Sub UpdateBalanceOpensTheRowsUpTheTreeAndAddsTheOpening()
        ' Crediting 200 to account 11 opens an AccountBalance row for 11 and one for its parent 1
        ' (MainAccountNo '1'). Each row gets StartCredit 200 for branch 1 and year 1.
        Cls.UpdateBalance(0, 200, "11", "1")
        Assert.Equal(200, Val(Cls.GetEnter8("AccountBalance", "StartCredit", "AccID", "11", "BranchID", 1, "FinancialID", 1)))
        Assert.Equal(200, Val(Cls.GetEnter8("AccountBalance", "StartCredit", "AccID", "1", "BranchID", 1, "FinancialID", 1)))
        ' A debit of 50 on the same account sets the parent's StartDebit to 50 and the row count
        ' stays at 2. The second call therefore updates the existing rows and does not insert new
        ' ones.
        Cls.UpdateBalance(50, 0, "11", "1")
        Assert.Equal(50, Val(Cls.GetEnter8("AccountBalance", "StartDebit", "AccID", "1", "BranchID", 1, "FinancialID", 1)))
        Assert.Equal(2, Cls.GetCount3("AccountBalance", "BranchID", 1))
    End Sub

    <Fact>
    Public Sub SaveAccAddsTheAccountUnderItsParentWithItsBalances()
        ' A full company database replaces the hand-made one, and the random suffix keeps each
        ' run's name apart.
        Dim Company As String = NewCompanyDatabase("Acc" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Cls.Setvalues(Company, "1", "1", "1", "False", "ar-Sa", "2026/01/01", "2026/12/31")
        Cls.SaveAcc("1", "الأصول", "0", 0, "", "Assets", 0, 0)
        ' Account 11, given parent 1, is stored one level below it.
        Cls.SaveAcc("11", "النقدية", "1", 0, "", "Cash", 0, 0)
        Assert.Equal("2", Cls.GetEnter4("TreeAccount", "LevelAccount", "AccID", "11"))
        Assert.Equal("1", Cls.GetEnter4("TreeAccount", "MainAccountNo", "AccID", "11"))
        Assert.Equal(2, Cls.GetCount3("AccountBalance", "BranchID", 1))
        ' Each SaveAcc call writes one audit row with FrmValue 9 and one AccountBalance row for
        ' branch 1, so the two accounts leave two of each.
        Assert.Equal(2, Cls.GetCount3("AllTransfer", "FrmValue", 9))
    End Sub

    <Fact>
    Public Sub AmountsFollowThePriceDecimals()
        ' PriceDeci '0.000' gives three decimals, so 1234.5 prints as "1234.500" without a
        ' thousands separator.
        Assert.Equal("1234.500", Cls.GetDis(1234.5))
        ' GetDisNo reverses the format and accepts the thousands separator: "1,234.500" reads as
        ' 1234.5.
        Assert.Equal(1234.5, Cls.GetDisNo("1,234.500"))
        Assert.True(Cls.GetPostDoc(23))
    End Sub
End Class
