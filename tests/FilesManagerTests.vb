Imports Classes
Imports FilesManager
Imports Xunit

''' <summary>
''' Company files made and maintained through FrmProgressBackup, as the login window calls it.
''' </summary>
Public Class FilesManagerTests
    ''' <summary>
    ''' The ClsFiles instance is dropped at once. These tests therefore rely on its Setvalues
    ''' keeping the connection, server and login values where FrmProgressBackup reads them.
    ''' </summary>
    Private Shared Sub SetServer(ByVal ConString As String)
        Dim Files As New ClsFiles
        Files.Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", ServerAddress, "1", "sa", "sa")
    End Sub

    <Fact>
    Public Sub NewFileHoldsTheSchemaAndTheSeedUser()
        Dim Name As String = "Co" & Guid.NewGuid.ToString("N").Substring(0, 8)
        SetServer("")
        Using Pr As New FrmProgressBackup
            ' TR "N" makes a new company file named by PathBackup. ShowDialog returns once the
            ' form closes, and Done reports whether the job succeeded.
            Pr.TR = "N"
            Pr.PathBackup = Name
            Pr.ShowDialog()
            Assert.True(Pr.Done)
        End Using
        Dim Cls As New ClsClasses
        ' Opens the new file through the connection string built from its name.
        Cls.Setvalues(ConnectionString(Name), "1", "1", "1", "False", "ar-Sa", "", "")
        ' The login window lists the branch's active users and compares the decrypted password.
        Assert.Equal(1, Cls.GetCount5("ViewUsersBranch", "BranchID", 1, "NoActive", False))
        Assert.Equal(FrmProgressBackup.SeedPassword, Encr_Descr_Class.Decrypt(CStr(Cls.GetEnter6("UsersData", "UserPassword", "UserID", 1, "NoActive", "'False'"))))
        ' The seed user's permission string for branch 1 grants position 581.
        Assert.True(New ClsPermissions().HasPermission(CStr(Cls.GetEnter6("UserDataPermission", "PermssisonString", "UserID", 1, "BranchID", 1)), 581))
        Assert.Equal("0", Cls.GetEnter2("SettingSystem", "ShowSetup"))
        ' The financial year with Status True is year 1.
        Assert.Equal("1", Cls.GetEnter4("FinancialYear", "FinancialID", "Status", True))
    End Sub

    <Fact>
    Public Sub MaintenanceKeepsTheRowsAndAddsWhatIsMissing()
        Dim ConString As String = NewDatabase("Old",
            "CREATE TABLE Items (ItemID nvarchar(50), ItemName nvarchar(100))",
            "INSERT INTO Items (ItemID, ItemName) VALUES ('7', N'قهوة')")
        SetServer(ConString)
        Using Pr As New FrmProgressBackup
            ' TR "M" maintains the existing file that SetServer's connection string points to,
            ' without PathBackup.
            Pr.TR = "M"
            Pr.ShowDialog()
            Assert.True(Pr.Done)
        End Using
        Dim Cls As New ClsClasses
        Cls.Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "")
        Assert.Equal("قهوة", Cls.GetEnter4("Items", "ItemName", "ItemID", "7"))
        ' This UPDATE works only because maintenance added the ItemNameEng and TypeItems columns
        ' that the old Items table lacked.
        Execute(ConString, "UPDATE Items SET ItemNameEng='Coffee', TypeItems=1 WHERE ItemID='7'")
        Assert.Equal("Coffee", Cls.GetEnter4("Items", "ItemNameEng", "ItemID", "7"))
        ' The missing tables and views are there, without the rows of a new file.
        Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM ViewUsersBranch")))
        ' SettingSystem now exists but stays empty, unlike in a new file.
        Assert.Equal(0, CInt(Scalar(ConString, "SELECT COUNT(*) FROM SettingSystem")))
    End Sub
End Class
