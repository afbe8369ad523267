Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Classes
Imports Microsoft.Win32

Namespace Inventory_Account
Module ModInventory_Account
    Public Const SqlConnectionString As String = "Server=(local);DataBase=;Integrated Security=SSPI"

    Public UserLoginID As String ' تخزين رقم العضو الحالي لاستخدامه في كل المشروع 
    Public BranchID As String ' تخزين رقم الفرع الحالي لاستخدامه في كل المشروع
    Public FinicailID As String ' تخزين رقم السنة الحالية التي تعمل عليها لاستخدامه في كل المشروع
    Public BeginDateYearG As String ' تخزين تاريخ بداية الفترة المالية الحالية لاستخدامه في كل المشروع
    Public EndDateYearG As String ' تخزين تاريخ نهاية الفترة  المالية الحالية لاستخدامه في كل المشروع
    Public KeySTr As String = "KeyInErp" 'تخزين مفتاح الربط الحالي لاستخدامه في كل المشروع 
    Public KeySTrSC As String = "KeyInErpSC" 'تخزين مفتاح الربط الحالي لاستخدامه في كل المشروع 
    Public ApplicationDemo As String = "INErpVD" 'تخزين وهمي للتأكد من تشغيل النظام كنسخة تجريبية
    Public ApplicationDemo1 As String = "WindowSys32" 'تخزين وهمي للتأكد من تشغيل النظام كنسخة تجريبية
    Public Demo As String = ""
    Public PermissionString As String = ""
    Public PermissionStringHr As String = ""
    Public Active As String = "0X000000(0)"
    Friend DbPath As String = ""
    ''' <summary>
    ''' One shared connection object, created unopened on first use of the module.
    ''' </summary>
    Public MyConRemote As New SqlConnection
    Friend UserIdRemote As String = ""
    Friend UserPasswordRemote As String = ""
    Friend AppTyp As String = ""
    Friend PKEY As String = ""
    Friend DBName As String = ""
    Public Password As String = ""
    Public FYear As Boolean = False
    Public FClos As String = "0"
    Public Tdemo As Integer = 0
    Public currentLanguage As String = ""
    Public TimerClosePro As Integer = 0
    Public SalesmanPosID As String = "" '  للأستدلال على المندوب
    Public CostCenterPosID As String = "" '  للأستدلال على مركز التكلفة
    Public WarehousePosID As String = "" '  للأستدلال على المخزن
    Public CashierPosID As String = ""
    Public BranchFromPosID As String = ""   '  للأستدلال على الفرع
    Public WarehouseFromPosID As String = ""   '  للأستدلال على المخزن

    ''' <summary>
    ''' Returns True when the value is written and False on any exception; a hive outside the listed
    ''' cases leaves RegS Nothing, which throws and so also returns False.
    ''' </summary>
    Public Function WriteToRegistry(ByVal ParentKeyHive As Microsoft.Win32.RegistryHive, ByVal SubKeyName As String, ByVal ValueName As String, ByVal Value As Object) As Boolean
        Dim RegS As Microsoft.Win32.RegistryKey = Nothing

        Try
            Select Case ParentKeyHive
                Case RegistryHive.ClassesRoot
                    RegS = Registry.ClassesRoot
                Case RegistryHive.CurrentConfig
                    RegS = Registry.CurrentConfig
                Case RegistryHive.CurrentUser
                    RegS = Registry.CurrentUser
                Case RegistryHive.DynData
                    RegS = Registry.DynData
                Case RegistryHive.LocalMachine
                    RegS = Registry.LocalMachine
                Case RegistryHive.PerformanceData
                    RegS = Registry.PerformanceData
                Case RegistryHive.Users
                    RegS = Registry.Users
            End Select

            ' Opened writable because SetValue throws on a read-only key.
            Dim s As Microsoft.Win32.RegistryKey = RegS.OpenSubKey(SubKeyName, True)
            If s Is Nothing Then
                ' CreateSubKey also creates missing parent keys and returns a writable key.
                s = RegS.CreateSubKey(SubKeyName)
            End If
            ' The registry type follows the object's type, e.g. String becomes REG_SZ and Integer
            ' REG_DWORD.
            Try
                s.SetValue(ValueName, Value)
            Finally
                s.Close()
            End Try
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    '===================================================================================================
    '=== Create Connection String By SetDbPath() Function ============================================
    '===================================================================================================
    Public Function Sqlconstring() As String
        ' Registry values are re-read on every call; any exception makes the function return
        ' Nothing.
        Try
            SetDbPath()
            ' AppTyp is compared as a number, so a non-numeric value throws; 0 selects Windows
            ' authentication, anything else the stored SQL login.
            If AppTyp = 0 Then
                ' Example: DbPath " SRV1 " and DBName "Stock" give "Data Source=SRV1;Initial
                ' Catalog=Stock;Integrated Security=True;"; only DbPath is trimmed.
                Return "Data Source=" & DbPath.Trim & ";Initial Catalog=" & DBName & ";Integrated Security=True;"
            Else
                Dim KeyPath As String = ""
                KeyPath = DbPath.Trim
                ' Connect Timeout is in seconds, so 9000 allows up to 2.5 hours to connect.
                Return "Data Source=" & DbPath.Trim & ";Initial Catalog=" & DBName & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";connect Timeout=9000;"
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Fields are assigned in order, so a failure midway shows the error and leaves earlier fields
    ''' new and later ones unchanged.
    ''' </summary>
    Friend Sub SetDbPath()
        Try
            Dim Clsmain1 As New ClsClasses

            DbPath = Clsmain1.GetRegValue(Clsmain1.GetApplicationName(), "DataPath")
            AppTyp = Clsmain1.GetRegValue(Clsmain1.GetApplicationName(), "AppTyp")
            UserIdRemote = Clsmain1.GetRegValue(Clsmain1.GetApplicationName(), "UserName")
            UserPasswordRemote = Clsmain1.GetRegValue(Clsmain1.GetApplicationName(), "UserPassword")
            DBName = Clsmain1.GetRegValue(Clsmain1.GetApplicationName(), "NameDB")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The branch and the user that the main window's status bar shows, for the icons screen.
    ''' </summary>
    Public BranchName As String = ""
    Public UserName As String = ""

End Module
End Namespace
