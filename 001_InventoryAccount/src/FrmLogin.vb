Imports System.Data.SqlClient
Imports System.IO
Imports FilesManager
Imports BasicData
Imports Reports
Imports Inventory_Stocks
Imports PointOfSales
Imports Purchases
Imports Accounting
Imports Classes
Imports DPUruNet
Imports SettingSystem

Namespace Inventory_Account
''' <summary>
''' Login form for the whole application. It picks the SQL Server and authentication mode, opens or
''' creates a database, and loads branches and users. A user signs in either with a password or by a
''' fingerprint match against stored templates. On success it pushes the session values into every
''' module object and shows the main MDI window.
''' </summary>
Public Class FrmLogin
#Region " Fingerprint "

    ''' <summary>
    ''' Module objects, one per area of the application. Each receives the connection string and
    ''' session context through its Setvalues call in SetModuleValues. They are created once, when
    ''' the form is constructed.
    ''' </summary>
    Dim FileManager As New ClsFiles
    Dim BasicData As New ClsBasicData
    Dim Report As New ClsReport
    Dim Setting As New ClsSetting
    Dim Stocks As New ClsInventory
    Dim Sales As New ClsPointOfSales
    Dim Purchases As New ClsPurchases
    Dim Account As New ClsAccounting
    Dim Clsmain As New ClsClasses
    Dim SynData As New Data_Synchronization.ClsData_Syn
    ''' <summary>
    ''' CPU, MaT and CPUMaT are filled only in StopInsertItemDemo. There the processor and
    ''' motherboard serials are joined and compared with a value read from the registry.
    ''' </summary>
    Dim CPU As String = ""
    Dim MaT As String = ""
    Dim CPUMaT As String = ""
    Dim Cls As New ClsInternet
    Dim SysInformation As New SystemInfo.ClsSystemInfo

#End Region

#Region " private "

    ''' <summary>
    ''' Exposed through Fmds. Identification in OnCaptured reads its templates from DS instead of
    ''' from this dictionary.
    ''' </summary>
    Private _fmds As Dictionary(Of Short, DPUruNet.Fmd) = New Dictionary(Of Short, DPUruNet.Fmd)

    ' *****************************************************
    ' *****************************************************
    'Is used to compare the fingerprint data (false positive rate):
    ' The range is 0x7FFFFFFF (.00000000001%) to 0x00200000 (1%)
    Const DPFJ_PROBABILITY_ONE = &H7FFFFFFF ' false match rate
    ' *****************************************************
    ' *****************************************************

    Private _reset As Boolean
    ''' <summary>
    ''' Reader list returned by ReaderCollection.GetReaders. It is refilled by FillDevice and
    ''' SelectDevice, and CurrentReader is picked from it by the combo's selected index, so list
    ''' order and combo order must match.
    ''' </summary>
    Private _readers As ReaderCollection
    ''' <summary>
    ''' rightIndex and rightThumb are only cleared in FillDevice. anyFinger holds the template
    ''' extracted from the most recent capture.
    ''' </summary>
    Private rightIndex, rightThumb, anyFinger As DPUruNet.Fmd
    ''' <summary>
    ''' Backing field for CurrentReader. Assign through the property so the reader combo is updated
    ''' too. Both login paths dispose it before the main window opens.
    ''' </summary>
    Private _currentReader As Reader
    ''' <summary>
    ''' Holds table "TBL", filled by FillUser with active users of the selected branch who have a
    ''' stored fingerprint. OnCaptured scans it from the reader's callback thread while the UI
    ''' thread may refill it on a branch change.
    ''' </summary>
    Dim DS As New DataSet

#End Region

#Region " properties "

    ''' <summary>
    ''' The setter stores the new reader first and then calls SendMessage. That shows the reader's
    ''' serial number in cboReaders, or for Nothing clears the combo text.
    ''' </summary>
    Public Property CurrentReader() As Reader
        Get
            Return _currentReader
        End Get
        Set(ByVal value As Reader)
            _currentReader = value
            SendMessage(Action.SendMessage, value)
        End Set
    End Property

    Public Property Fmds() As Dictionary(Of Short, Fmd)
        Get
            Return _fmds
        End Get
        Set(ByVal value As Dictionary(Of Short, Fmd))
            _fmds = value
        End Set
    End Property

    ''' <summary>
    ''' Set to True wherever an SDK call returns a non-success code, and cleared by OpenReader
    ''' before it opens the device.
    ''' </summary>
    Public Property Reset() As Boolean
        Get
            Return _reset
        End Get
        Set(ByVal value As Boolean)
            _reset = value
        End Set
    End Property

#End Region

#Region " SDK stuff "

    ''' <summary>
    ''' Attaches the callback to the reader's On_Captured event and then starts an asynchronous
    ''' capture. It returns False when CaptureFingerAsync fails or when anything throws, for example
    ''' when no reader is selected. Each call adds another handler, so calling it twice on the same
    ''' reader would run OnCaptured twice per capture.
    ''' </summary>
    Public Function StartCaptureAsync(ByVal OnCaptured As Reader.CaptureCallback) As Boolean

        Try

            ' Activate capture handler
            AddHandler _currentReader.On_Captured, OnCaptured

            ' Call capture
            If Not CaptureFingerAsync() Then Return False

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reader health check run before every capture. A failed status call throws. A busy reader
    ''' gets one 50 ms pause, and a reader that needs calibration is calibrated. Any state other
    ''' than ready throws. Callers rely on their own Try blocks to turn these exceptions into a
    ''' False result.
    ''' </summary>
    Public Sub GetStatus()

        Dim readerStatus As Constants.ResultCode = _currentReader.GetStatus()

        If (Constants.ResultCode.DP_SUCCESS <> readerStatus) Then
            If Not CurrentReader Is Nothing Then
                Reset = True
                Throw New Exception("" & readerStatus.ToString())
            End If
        End If

        If (_currentReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_BUSY) Then
            ' Waits once and returns without re-reading the status, so the capture that follows
            ' may still meet a busy device.
            System.Threading.Thread.Sleep(50)
        ElseIf (_currentReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_NEED_CALIBRATION) Then
            _currentReader.Calibrate()
        ElseIf (_currentReader.Status.Status <> Constants.ReaderStatuses.DP_STATUS_READY) Then
            Throw New Exception("Reader Status - " & CurrentReader.Status.Status.ToString())
        End If

    End Sub

    ''' <summary>
    ''' Runs GetStatus and then asks the reader for an ANSI-format image with default processing.
    ''' The result arrives later through the On_Captured handler, not through this return value.
    ''' True only means the request was accepted.
    ''' </summary>
    Public Function CaptureFingerAsync() As Boolean

        Try

            GetStatus()

            ' Resolutions(0) takes the first resolution the device reports, so no resolution
            ' setting is needed per device model.
            Dim captureResult As Constants.ResultCode = _currentReader.CaptureAsync(Constants.Formats.Fid.ANSI, Constants.CaptureProcessing.DP_IMG_PROC_DEFAULT, _currentReader.Capabilities.Resolutions(0))
            If (Constants.ResultCode.DP_SUCCESS <> captureResult) Then
                Reset = True
                Throw New Exception("" & captureResult.ToString())
            End If

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Opens the current reader with cooperative priority, so other processes can still use the
    ''' device. A non-success code sets Reset and returns False. An exception, for example from a
    ''' Nothing reader, also returns False.
    ''' </summary>
    Public Function OpenReader() As Boolean

        Try

            Reset = False

            ' Open reader
            Dim result As Constants.ResultCode = 96075807
            _reset = False
            result = _currentReader.Open(Constants.CapturePriority.DP_PRIORITY_COOPERATIVE)
            If (Constants.ResultCode.DP_SUCCESS <> result) Then
                Reset = True
                Return False
            End If

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' True only when the capture carries image data. Without data: a non-success result code
    ''' throws; a successful result with canceled quality returns False quietly, which is what a
    ''' stopped capture reports; any other quality throws, naming that quality.
    ''' </summary>
    Public Function CheckCaptureResult(ByVal captureResult As CaptureResult) As Boolean

        If (captureResult.Data Is Nothing) Then
            If (captureResult.ResultCode <> Constants.ResultCode.DP_SUCCESS) Then
                Reset = True
                Throw New Exception("" & captureResult.ResultCode.ToString())
            End If

            If ((captureResult.Quality <> Constants.CaptureQuality.DP_QUALITY_CANCELED)) Then
                Throw New Exception("Quality - " & captureResult.Quality.ToString())
            End If

            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Capture callback, invoked on the SDK's thread. It turns the image into an ANSI template and
    ''' compares it with each user template in DS. The first matching row's UserID goes to
    ''' SendMessage1, which performs the login. Any failure outside the per-row loop is swallowed,
    ''' so a bad capture gives the user no feedback.
    ''' </summary>
    Public Sub OnCaptured(ByVal captureResult As CaptureResult)

        ' The outer Catch swallows errors from the result check and from feature extraction. The
        ' inner Catch below handles each stored row separately.
        Try

            If Not CheckCaptureResult(captureResult) Then Return

            ' Extract features
            Dim resultConversion As DataResult(Of DPUruNet.Fmd) = FeatureExtraction.CreateFmdFromFid(captureResult.Data, Constants.Formats.Fmd.ANSI)
            If (resultConversion.ResultCode <> Constants.ResultCode.DP_SUCCESS) Then
                Reset = True
                Throw New Exception("" & resultConversion.ResultCode.ToString())
            End If

            ' Kept in a field so the latest captured template stays available after this callback
            ' returns.
            anyFinger = resultConversion.Data

            ' Logic to detect fingerprint
            Dim Fmds(0) As Fmd
            Dim I As Integer
            ' Walks every row of the branch's user table. An empty table, when no user of the
            ' branch has a fingerprint, means nothing is ever sent.
            For I = 0 To DS.Tables("TBL").Rows.Count - 1
                Try
                    ' The FingerPrint column holds an XML-serialized template. A row that fails to
                    ' deserialize or compare is skipped by the inner Catch, and the loop moves to
                    ' the next user.
                    Fmds(0) = Fmd.DeserializeXml(DS.Tables("TBL").Rows(I).Item("FingerPrint").ToString)
                    Dim thd As Integer = 21475
                    ' Arguments are: view 0 of the captured template, the one-entry gallery, thd
                    ' as the threshold score, and at most 2 candidates. A non-empty Indexes array
                    ' means the stored template scored within the threshold.
                    Dim ret As IdentifyResult = Comparison.Identify(anyFinger, 0, Fmds, thd, 2)
                    If ret.ResultCode <> Constants.ResultCode.DP_SUCCESS Then
                        Reset = True
                        Throw New Exception("" & ret.ResultCode.ToString())
                    Else
                        ' Ss is the number of candidates returned. Converting it to a string and
                        ' back with Val gives the same number.
                        Dim Ss As Integer = CInt(ret.Indexes.Length)
                        If Val(Ss.ToString) > 0 Then
                            ' Exit For stops at the first match. If two users' templates both
                            ' match, the one that comes earlier in DS is logged in.
                            SendMessage1(Action.SendMessage1, DS.Tables("TBL").Rows(I)("UserID"))
                            Exit For
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region " Form control "

    ''' <summary>
    ''' Tells the marshalling methods which UI update to perform when they are re-invoked on the UI
    ''' thread.
    ''' </summary>
    Private Enum Action
        SendMessage
        SendMessage1
    End Enum

    ''' <summary>
    ''' Signature shared by SendMessage and SendMessage1, so each can pass itself to Me.Invoke and
    ''' run again on the UI thread.
    ''' </summary>
    Private Delegate Sub SendMessageCallback(ByVal state As Action, ByVal payload As Object)

#End Region

#Region " Reader Selection "

    ''' <summary>
    ''' Refreshes the reader list and fills the combo. It then selects the reader at the combo's
    ''' selected index through the CurrentReader property.
    ''' </summary>
    Private Sub SelectDevice(ByVal _comb As ComboBox)

        Try
            _readers = ReaderCollection.GetReaders()
            For Each Reader As Reader In _readers
                cboReaders.Items.Add(Reader.Description.SerialNumber)
            Next

            If cboReaders.Items.Count > 0 Then
                cboReaders.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try

        ' Outside the Try block. If no reader was found, the index is -1 and the lookup throws to
        ' the caller. FillDevice catches that.
        CurrentReader = _readers(_comb.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Clears and rebuilds the reader combo. When at least one reader exists, it selects the first,
    ''' opens it and starts capturing with OnCaptured. With no readers connected nothing is opened,
    ''' and only password login is available.
    ''' </summary>
    Public Sub FillDevice()

        Try

            ' Clear combox
            cboReaders.Text = String.Empty
            cboReaders.Items.Clear()
            cboReaders.SelectedIndex = -1


            _readers = ReaderCollection.GetReaders()

            For Each Reader As Reader In _readers
                cboReaders.Items.Add(Reader.Description.SerialNumber)
            Next

            If cboReaders.Items.Count > 0 Then
                cboReaders.SelectedIndex = 0

                SelectDevice(cboReaders)

                ' Reset prints
                rightIndex = Nothing
                rightThumb = Nothing
                anyFinger = Nothing

                ' The results of OpenReader and StartCaptureAsync are ignored. If opening fails,
                ' the capture request inside StartCaptureAsync fails in turn and returns False
                ' silently.
                OpenReader()
                StartCaptureAsync(AddressOf OnCaptured)
            End If

        Catch ex As Exception
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Writes the current user's regional settings through WriteToRegistry before the main window
    ''' opens. A TypeCalendarNo setting of 0 writes one calendar type with year-first dates. Any
    ''' other value writes the other calendar type with day-first dates. Currency, time separator,
    ''' time formats and digit shape are written the same way in both cases.
    ''' </summary>
    Sub CangeLang()
        If Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo") = 0 Then
            ' Write to Register
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "iCalendarType", "2")
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sLongDate", "yyyy/MM/dd")
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sShortDate", "yyyy/MM/dd")
        Else
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "iCalendarType", "23")
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sLongDate", "dd/MM/yyyy")
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sShortDate", "dd/MM/yyyy")
        End If

        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "iCurrency", "2")
        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sTime", ":")
        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sTimeFormat", "hh:mm:ss tt ")
        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sShortTime", "hh:mm tt")
        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "NumShape", "1")

    End Sub
    ''' <summary>
    ''' Case-insensitive search of the MDI children by form Name. The first match is brought to the
    ''' front and the function returns True. It returns False when no child matches, including when
    ''' there are no children.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each Ob As Form In Me.MdiChildren
            If UCase(Ob.Name) = UCase(frm) Then
                NOtOpen = True
                Ob.BringToFront()
                Exit For
            End If
        Next
    End Function
#Region " Validition "

    ''' <summary>
    ''' Used before the new-database path. The name box must not be empty; the KeyPress filter on
    ''' TxtReser already limits which characters can appear in it.
    ''' </summary>
    Function Validations1() As Boolean
        Validations1 = True

        If TxtReser.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EnterFileNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtReser.Focus()
            Validations1 = False
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Checks the branch first, then the user. The first empty combo shows its message and returns
    ''' False. If an exception occurs, the function returns the False default rather than the True
    ''' set at the start.
    ''' </summary>
    Function Validations() As Boolean

        Try
            Validations = True

            If CmbBranchName.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectBranchN"), Clsmain.GetMsg("HeaderRepN"))
                Validations = False
                Exit Function
            End If

            If CmbUserName.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("TxtUserNameN"), Clsmain.GetMsg("HeaderRepN"))
                Validations = False
                Exit Function
            End If
        Catch ex As Exception

        End Try

    End Function

#End Region

#Region " Login "

    ''' <summary>
    ''' Loads the logged-in user's defaults for the current branch from UserDataPermission into the
    ''' shared globals: cost center, warehouse, salesman, cashier, source branch and source
    ''' warehouse. BranchID and UserLoginID must already be set. Only the first row is used. With no
    ''' row, or on any error, the globals keep their earlier values, and an error partway leaves the
    ''' earlier fields updated.
    ''' </summary>
    Sub GetUserOthers()

        Try
            Dim cnAdonet As SqlConnection = New SqlConnection()
            cnAdonet.ConnectionString = Sqlconstring()
            Dim sqlCmd As SqlCommand = New SqlCommand()
            sqlCmd.Connection = cnAdonet
            If cnAdonet.State = ConnectionState.Closed Then
                cnAdonet.Open()
            End If
            sqlCmd.CommandText = "SELECT * FROM  UserDataPermission where BranchID=@BranchID and UserID=@UserID"
            sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
            sqlCmd.Parameters.AddWithValue("@UserID", UserLoginID)
            Dim reader As SqlDataReader = sqlCmd.ExecuteReader()
            If reader.Read() Then
                ' Val turns each column into a number, so a non-numeric value reads as 0.
                CostCenterPosID = Val(reader.Item("CostCenterID"))
                WarehousePosID = Val(reader.Item("WareHouseID"))
                SalesmanPosID = Val(reader.Item("SalesmanID"))
                CashierPosID = Val(reader.Item("CashierID"))
                BranchFromPosID = Val(reader.Item("BranchFromID"))
                WarehouseFromPosID = Val(reader.Item("WarehouseFromID"))

            End If
            sqlCmd.Dispose()
            reader.Close()
            cnAdonet.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the first FinancialYear row whose Status is 'True'. It sets FinicailID, the begin and
    ''' end dates, and FYear from the Archive column. If there is no open year, or the query fails,
    ''' the previous values remain.
    ''' </summary>
    Sub GetFilename()
        Try
            Dim cnAdonet As SqlConnection = New SqlConnection()
            cnAdonet.ConnectionString = Sqlconstring()
            Dim sqlCmd As SqlCommand = New SqlCommand()
            sqlCmd.Connection = cnAdonet
            If cnAdonet.State = ConnectionState.Closed Then
                cnAdonet.Open()
            End If
            sqlCmd.CommandText = "SELECT * FROM FinancialYear WHERE Status= 'True'"
            Dim reader As SqlDataReader = sqlCmd.ExecuteReader()
            If reader.Read() Then
                FinicailID = reader.Item("FinancialID").ToString
                BeginDateYearG = reader.Item("BeginingFYGr").ToString
                EndDateYearG = reader.Item("EndingFYGr").ToString
                Dim Stt As String = CStr(reader.Item("Archive").ToString)
                FYear = Stt
            End If
            sqlCmd.Dispose()
            reader.Close()
            cnAdonet.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes the connection string and session globals to every module object. It runs at startup,
    ''' before the password check, and again after GetFilename and GetUserOthers, so the modules
    ''' finally hold the open financial year and the user's defaults. An exception in any Setvalues
    ''' call stops the rest silently.
    ''' </summary>
    Sub SetModuleValues()
        Try

            ' General Form
            Clsmain.Setvalues(Sqlconstring(), UserLoginID, BranchID, FinicailID, CStr(FYear), currentLanguage, BeginDateYearG, EndDateYearG)

            ' Inventory Form
            FileManager.Setvalues(Sqlconstring(), UserLoginID, BranchID, FinicailID, CStr(FYear), currentLanguage, DBName, DbPath, AppTyp, UserIdRemote, UserPasswordRemote)
            BasicData.Setvalues(Sqlconstring(), UserLoginID, BranchID, CStr(FYear), currentLanguage, FinicailID, WarehousePosID, CStr(Tdemo))
            Report.Setvalues(Sqlconstring(), UserLoginID, BranchID, FinicailID, CStr(FYear), CmbBranchName.Text, CmbUserName.Text)
            Setting.Setvalues(Sqlconstring(), UserLoginID, BranchID, CStr(FYear), currentLanguage, FinicailID, DBName, DbPath, AppTyp, UserIdRemote, UserPasswordRemote)

            SynData.Setvalues(Sqlconstring(), UserLoginID, BranchID, CStr(FYear), currentLanguage, FinicailID, DBName)
            ' The branch code is looked up for the current BranchID and passed to the stock,
            ' sales, purchase and accounting modules.
            Dim BWCode As String = Clsmain.GetEnter4("BranchsAndWarehouse", "BwCodeID", "BWCode", BranchID)

            Stocks.Setvalues(Sqlconstring(), UserLoginID, BranchID, FinicailID, CStr(FYear), currentLanguage, CmbUserName.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, BranchFromPosID, WarehouseFromPosID, BWCode)
            Sales.Setvalues(Sqlconstring(), UserLoginID, BranchID, FinicailID, CStr(FYear), currentLanguage, CmbUserName.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, CashierPosID, CStr(Tdemo), BWCode)
            Purchases.Setvalues(Sqlconstring(), UserLoginID, BranchID, FinicailID, CStr(FYear), currentLanguage, CmbUserName.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, CashierPosID, CStr(Tdemo), BWCode)
            Account.Setvalues(Sqlconstring(), UserLoginID, BranchID, FinicailID, CStr(FYear), currentLanguage, CmbUserName.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, CashierPosID, DBName, DbPath, AppTyp, UserIdRemote, UserPasswordRemote, CStr(Tdemo), BWCode)

        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Mirrors the horizontal position of each control placed directly on a TabPage: new Left =
    ''' page width - (Left + Width). Example: on a 400-pixel-wide page, a control at Left 20 with
    ''' Width 100 moves to Left 280. Controls nested deeper, and controls outside tab pages, are not
    ''' moved.
    ''' </summary>
    Sub flipflop()

        For Each obj1 As Control In Me.Controls
            With obj1
            End With
            For Each obj2 As Control In obj1.Controls
                If TypeOf obj2 Is TabPage Then 'loop through tabs and translate controls into RTL
                    For Each obj3 As Control In obj2.Controls
                        With obj3
                            .Location = New Point(Val(obj2.Width - (obj3.Left + obj3.Width)), obj3.Top)
                        End With
                    Next
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Opens a server-level connection to DbPath with no database named. AppTyp 0 uses Windows
    ''' authentication and 1 uses the stored SQL login. It then lists databases with an id above 4,
    ''' which skips SQL Server's four system databases. True only when at least one user database
    ''' exists. A failed connection, or an AppTyp outside 0 and 1, ends in the Catch and returns
    ''' False.
    ''' </summary>
    Function VaditionDBCon() As Boolean
        Try
            SetDbPath()
            VaditionDBCon = False
            Dim scon As New SqlConnection
            Dim DT As New DataSet
            If AppTyp = 0 Then
                scon = New SqlConnection("Server=" & DbPath & ";DataBase=;Integrated Security=True;")
            ElseIf AppTyp = 1 Then
                scon = New SqlConnection("Server=" & DbPath & ";DataBase=;User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";")
            End If
            Dim Qury As String
            Qury = "SELECT * FROM sys.databases d WHERE d.database_id > 4 order by name"
            Dim SCmd As New SqlDataAdapter(Qury, scon)
            DT.Clear()
            SCmd.Fill(DT, "T")
            If DT.Tables("T").Rows.Count > 0 Then
                VaditionDBCon = True
            End If
            SCmd.Dispose()
            Exit Function
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Fills DS table "TBL" with active users who have a fingerprint and hold permission for the
    ''' selected branch; OnCaptured matches against this table. DS is cleared first, so a branch
    ''' change replaces the previous users. If the fill fails, the table stays empty and no
    ''' fingerprint can match.
    ''' </summary>
    Sub FillUser()
        Try

            Dim Str As String
            Str = "SELECT UserName,UserID,FingerPrint,UserPassword from  UsersData where NoActive='False' and FingerPrint is not null" & " and UserID in (Select UserID from UserDataPermission where BranchID=@BranchID)"
            Dim SCmd1 As New SqlDataAdapter(Str, Sqlconstring)
            SCmd1.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            DS.Clear()
            SCmd1.Fill(DS, "TBL")

            SCmd1.Dispose()
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Count of failed password attempts since the last reset. BtnLogin_Click checks the password
    ''' only while it is 0. Editing the password, choosing another user, or saving the server
    ''' settings sets it back to 0.
    ''' </summary>
    Dim NoPass As Integer = 0

    ''' <summary>
    ''' Startup sequence. It restores the server settings when DataPath and AppTyp are stored, then
    ''' tests the connection. On success it configures the modules, shows the setup dialog or the
    ''' proper tab, fills branches and users, and restores the last branch and user. On failure it
    ''' offers a restart or the server tab. With no stored settings it proposes the local SQLEXPRESS
    ''' instance and saves it at once. The demo state is evaluated last in every case.
    ''' </summary>
    Sub LoadLogin()
        Try
            Sqlconstring()

            ' Nothing changes for ar-Sa. en-Us mirrors the tab layouts with flipflop.
            If currentLanguage = "ar-Sa" Then

            ElseIf currentLanguage = "en-Us" Then
                flipflop()
            End If

            If Clsmain.CheckVarValueValidiation(Clsmain.GetApplicationName, "DataPath") And Clsmain.CheckVarValueValidiation(Clsmain.GetApplicationName, "AppTyp") Then
                ' AppTyp 0 selects Windows authentication (RadioButton2); any other value selects
                ' SQL login (RadioButton1).
                If Val(AppTyp) = "0" Then
                    RadioButton2.Checked = True
                Else
                    RadioButton1.Checked = True
                End If

                TxtNameServer.Text = DbPath
                TxtUser.Text = UserIdRemote
                TxtPassword.Text = UserPasswordRemote
                Dim vv As Boolean
                vv = VaditionDBCon()
                If vv = True Then
                    SetModuleValues()

                    ' The ShowSetup setting chooses the start: "0" opens the setup dialog, "1"
                    ' shows the login tab, and any other value shows the server tab.
                    If (Clsmain.GetEnter2("SettingSystem", "ShowSetup")).ToString = "0" Then
                        Dim TypeCalendar As New FrmSettingSetup
                        TypeCalendar.ShowDialog()
                    ElseIf (Clsmain.GetEnter2("SettingSystem", "ShowSetup")).ToString = "1" Then

                        tabControl1.SelectedIndex = 0

                    Else

                        tabControl1.SelectedIndex = 1

                    End If
                    If currentLanguage = "ar-Sa" Then       '  This code portion for multilanguage 10/07/2011
                        Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
                    ElseIf currentLanguage = "en-Us" Then       '  This code portion for multilanguage 10/07/2011
                        Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
                    End If
                    ' A stored BranchID of "0" means no branch is remembered, so users are loaded
                    ' for the branch the combo selected by default. Otherwise the remembered
                    ' branch and user are restored. If either is no longer in its list, the first
                    ' item is taken instead.
                    If My.Settings.BranchID = "0" Then
                        Clsmain.FILLCOMBOBOX8("ViewUsersBranch", "UserName", "UserID", "NoActive", "False", "BranchID", CmbBranchName.SelectedValue, CmbUserName)

                    Else

                        CmbBranchName.SelectedValue = My.Settings.BranchID
                        If CmbBranchName.Text = "" Then
                            CmbBranchName.SelectedIndex = 0
                        End If
                        Clsmain.FILLCOMBOBOX8("ViewUsersBranch", "UserName", "UserID", "NoActive", "False", "BranchID", CmbBranchName.SelectedValue, CmbUserName)


                        CmbUserName.SelectedValue = My.Settings.UserID
                        If CmbUserName.Text = "" Then
                            CmbUserName.SelectedIndex = 0

                        End If
                    End If
                    ' The selected branch and user become the session globals right away, before
                    ' any password is checked.
                    BranchID = CmbBranchName.SelectedValue
                    UserLoginID = CmbUserName.SelectedValue

                    FillUser()

                Else
                    Dim result As String
                    result = MessageBox.Show(Clsmain.GetMsg("ConDB"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.RetryCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    If result = DialogResult.Retry Then
                        ' A restart runs the whole startup, including this connection test, again.
                        Application.Restart()
                    Else
                        tabControl1.SelectedIndex = 1
                    End If


                End If
            Else
                ' Default guess for a local instance when no server has been stored yet.
                TxtNameServer.Text = My.Computer.Name & "\SQLEXPRESS"
                tabControl1.SelectedIndex = 1
                BTNOKLOCATION()
            End If
            ' Sets Tdemo, which the login paths read to decide whether to show a demo notice.
            StopInsertItemDemo()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' LoadLogin runs before FillDevice so DS already holds the branch's fingerprints when the
    ''' first capture arrives.
    ''' </summary>
    Private Sub FrmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadLogin()
        FillDevice()

    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillComboFromFile()
    End Sub

    ''' <summary>
    ''' Fills the server combo from a text file in which each line is "key%value". The key is shown
    ''' and the value is kept. For example, "Server1%u#p" shows Server1 and stores "u#p", which
    ''' TxtNameServer_SelectionChangeCommitted later splits into user u and password p. If the
    ''' folder is missing, it is created with an empty file and the list stays empty. A line without
    ''' '%', a duplicate key, or a missing file inside an existing folder throws. The Catch then
    ''' leaves the combo cleared and unbound.
    ''' </summary>
    Private Sub FillComboFromFile()
        Try
            Dim details As String = ""
            Dim FilePath As String = "C:\ConDalteVel"
            Dim File As String = "C:\ConDalteVel\ConLanmeBex.txt"
            Dim variables() As String
            Dim dct As New Dictionary(Of String, String)

            TxtNameServer.Items.Clear()
            TxtNameServer.Items.Remove(Me.TxtNameServer.DisplayMember)

            If System.IO.Directory.Exists(FilePath) Then
                Using srReader As New StreamReader(File)
                    Do While Not srReader.EndOfStream
                        details = srReader.ReadLine
                        variables = details.Split("%")
                        If variables(0) Is Nothing Then
                        Else
                            dct.Add(variables(0), variables(1))
                        End If
                    Loop
                End Using
            Else
                If Not System.IO.Directory.Exists(FilePath) Then
                    Directory.CreateDirectory(FilePath)
                End If
                If Not System.IO.File.Exists(File) Then
                    System.IO.File.Create(File).Dispose()
                End If
            End If

            Me.TxtNameServer.DataSource = New BindingSource(dct, Nothing)
            Me.TxtNameServer.DisplayMember = "Key"
            Me.TxtNameServer.ValueMember = "Value"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the stored value of the chosen server. An empty value or "#" means Windows
    ''' authentication. Otherwise the text before '#' is the SQL user and the text after it is the
    ''' password. A value without '#' throws at arr(1) after the SQL option and user name are
    ''' already set.
    ''' </summary>
    Private Sub TxtNameServer_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNameServer.SelectionChangeCommitted
        Try

            Dim br1 As String
            Dim arr As String()
            br1 = CType(TxtNameServer.SelectedItem, System.Collections.Generic.KeyValuePair(Of String, String)).Value
            If br1 = "" Or br1 = "#" Then
                RadioButton2.Checked = True
            Else
                arr = br1.Split("#")
                RadioButton1.Checked = True
                TxtUser.Text = arr(0)
                TxtPassword.Text = arr(1)
            End If

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Chooses the demo state Tdemo. When the KeySTrSC registry value exists, Tdemo is 1 if its
    ''' decrypted text equals the processor serial plus the motherboard serial plus a fixed suffix,
    ''' and 0 otherwise. When it does not exist, a decrypted counter above 100 sets Tdemo to 2 and
    ''' writes Active to another registry value. A counter of 100 or less leaves Tdemo as it was.
    ''' Any failure, such as non-numeric decrypted text, sets 2.
    ''' </summary>
    Sub StopInsertItemDemo()
        'This is a demonstration ,you can´t register Items or instert transfers after ... 
        Try
            If (Clsmain.GetRegValueDemo(ApplicationDemo, KeySTrSC)) <> "" Then
                CPU = SysInformation.GetProcessorSerialNumber
                MaT = SysInformation.GetMotherboardSerialNumber
                CPUMaT = CPU + MaT + "INVACCERP"
                If CPUMaT = (Classes.Encr_Descr_Class.Decrypt((Clsmain.GetRegValueDemo(ApplicationDemo, KeySTrSC)).ToString)) Then
                    Tdemo = 1
                Else
                    Tdemo = 0
                End If
            Else
                Dim LngC As Double
                LngC = (Classes.Encr_Descr_Class.Decrypt(CStr(Clsmain.GetRegValueDemo(ApplicationDemo, ApplicationDemo))))
                If LngC > 100 Then
                    Tdemo = 2
                    Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo1.ToString, ApplicationDemo1, Active)
                End If
            End If
        Catch ex As Exception
            Tdemo = 2
        End Try
    End Sub

    Private Sub FrmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CmbUserName.Focus()
    End Sub

    ''' <summary>
    ''' A server name is required only for SQL login. With Windows authentication an empty name
    ''' passes.
    ''' </summary>
    Function ValidationsDB() As Boolean

        ValidationsDB = True

        If RadioButton1.Checked = True Then
            If TxtNameServer.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("TxtServerNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameServer.Focus()
                ValidationsDB = False
                Exit Function
            End If
        Else
        End If
    End Function

    Private Sub BtnLOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        BTNOKLOCATION()
    End Sub
    ''' <summary>
    ''' Stores the server settings for the chosen authentication mode and clears NameDB, so a
    ''' database has to be picked or created next. The switch to the database tab happens whether or
    ''' not validation passed.
    ''' </summary>
    Sub BTNOKLOCATION()
        Try
            NoPass = 0
            If ValidationsDB() = True Then
                If RadioButton2.Checked Then
                    Dim MachineName As String = System.Environment.MachineName
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "DataPath", TxtNameServer.Text)
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "AppTyp", "0")
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "NameDB", "")
                Else
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "DataPath", TxtNameServer.Text)
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "AppTyp", "1")
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "UserName", TxtUser.Text)
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "UserPassword", TxtPassword.Text)
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "NameDB", "")
                End If
            End If
            tabControl1.SelectedIndex = 2
            RBNewFile.Checked = True
            TxtReser.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the password box runs the same handler as the Login button.
    ''' </summary>
    Private Sub PasswordTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PasswordTextBox.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Call BtnLogin_Click(sender, e)
        End Select
    End Sub

    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                PasswordTextBox.Focus()
        End Select
    End Sub

    Private Sub TxtNameServer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNameServer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUser.Focus()
        End Select
    End Sub

    Private Sub TxtUser_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUser.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPassword.Focus()
        End Select
    End Sub

    Private Sub TxtPassword_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPassword.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnOK.Focus()
        End Select
    End Sub

    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUserName.Focus()
        End Select
    End Sub

    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try
            Clsmain.FILLCOMBOBOX8("ViewUsersBranch", "UserName", "UserID", "NoActive", "False", "BranchID", CmbBranchName.SelectedValue, CmbUserName)
            FillUser()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Escape sets FClos to "1" and exits the application. The function returns False for every
    ''' key, so the other keys reach the normal key events.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            FClos = "1"
            System.Windows.Forms.Application.Exit()
        End If
    End Function

    ''' <summary>
    ''' Password login. The stored password is decrypted and Psb confirms that the selected user is
    ''' active. The session globals and modules are set, the combos validated, and the trimmed text
    ''' compared with the decrypted password. On a match the fingerprint reader is released, the
    ''' choice remembered, and financial year, user defaults and regional settings loaded before the
    ''' main window opens. On a mismatch a failure is logged, NoPass grows and the forgot-password
    ''' button is enabled.
    ''' </summary>
    Private Sub BtnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogin.Click
        If NoPass = 0 Then

            Dim Psa, Psb As String
            ' The "'False'" argument carries its own quotes, so only users whose NoActive is False
            ' yield a password or an ID.
            Psa = Classes.Encr_Descr_Class.Decrypt(CType(Clsmain.GetEnter6("UsersData", "UserPassword", "UserID", CmbUserName.SelectedValue, "NoActive", "'False'"), String))
            Psb = CType(Clsmain.GetEnter6("UsersData", "UserID", "UserID", CmbUserName.SelectedValue, "NoActive", "'False'"), String)
            BranchID = CmbBranchName.SelectedValue
            UserLoginID = CmbUserName.SelectedValue
            ' Runs before any check, so the modules hold the selected branch and user even when
            ' the login then fails.
            SetModuleValues()
            If Psb <> "" Then
                If Validations() = True Then
                    If Psa = PasswordTextBox.Text.Trim Then
                        ' Disposing the reader stops capturing, so a late fingerprint match cannot
                        ' start a second login.
                        If Not CurrentReader Is Nothing Then
                            CurrentReader.Dispose()
                            CurrentReader = Nothing
                        End If
                        BranchID = CmbBranchName.SelectedValue
                        UserLoginID = CmbUserName.SelectedValue
                        My.Settings.BranchID = BranchID
                        My.Settings.UserID = UserLoginID
                        My.Settings.Save()
                        GetFilename()
                        GetUserOthers()
                        CangeLang()
                        Me.Hide()
                        Dim DemoWarning As String = ""
                        FClos = "0"
                        ' Tdemo 1 opens the main window without a notice. Tdemo 2 shows the
                        ' demo-ended message and sets FYear to True, which SetModuleValues passes
                        ' to the modules as the text "True". Any other value shows the demo
                        ' warning dialog first.
                        If Tdemo = 1 Then
                        ElseIf Tdemo = 2 Then
                            MessageBox.Show(Clsmain.GetMsg("FinishDemoN"), Clsmain.GetMsg("HeaderRepN"))
                            FYear = True
                        Else
                            Dim Demo As New FrmDemoWarning
                            Demo.ShowDialog()
                        End If
                        ' Runs again after GetFilename and GetUserOthers so the modules get the
                        ' open financial year and the user's defaults.
                        SetModuleValues()
                        Dim frmMainMdi As New MainMDI
                        frmMainMdi.Show()
                        ' The third argument marks the log entry: 0 on this success path and 1 on
                        ' the failure path below.
                        Clsmain.SaveAllTransfer("دخول مستخدم ناجحة", -1, 0, CmbUserName.SelectedValue, CmbBranchName.SelectedValue)
                        ' TxtMin accepts digits only, through its KeyPress filter. Val turns an
                        ' empty box into 0.
                        TimerClosePro = CInt(Val(TxtMin.Text))
                    Else
                        MessageBox.Show(Clsmain.GetMsg("PassWordErrorN"), Clsmain.GetMsg("HeaderRepN"))
                        Clsmain.SaveAllTransfer("دخول مستخدم فاشلة", -1, 1, CmbUserName.SelectedValue, CmbBranchName.SelectedValue)
                        NoPass += 1
                        PasswordTextBox.Focus()
                        BtnForgetPass.Enabled = True
                    End If
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("TxtUserNameN"), Clsmain.GetMsg("HeaderRepN"))
                CmbUserName.Focus()
            End If
        Else
            ' A click right after a failure only clears the counter. The password is checked again
            ' on the next click, or at once after the text is edited.
            NoPass = 0
        End If
    End Sub

    ''' <summary>
    ''' Same exit path as Escape in ProcessCmdKey.
    ''' </summary>
    Private Sub BtnlLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnlLogOut.Click
        FClos = "1"
        System.Windows.Forms.Application.Exit()
    End Sub

    ''' <summary>
    ''' Shows the list of existing databases and preselects the current DBName when it is in the
    ''' list.
    ''' </summary>
    Private Sub RBOldFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBOldFile.CheckedChanged

        If RBOldFile.Checked = True Then
            GROldFile.Visible = True
            GRNewFile.Visible = False
            BindDatabaseNames(False, ListBoxNameDataBase)
            ListBoxNameDataBase.SelectedItem = DBName
        Else

        End If
    End Sub

    ''' <summary>
    ''' Lists the user databases, ids above 4, on the server in DbPath into cmbDataBase1. The
    ''' authentication mode comes from AppTyp, not from SqlAuth. ListBoxNameDataBase is cleared
    ''' first, and every call in this form passes that same list box. A connection failure leaves it
    ''' empty without a message.
    ''' </summary>
    Private Sub BindDatabaseNames(ByVal SqlAuth As Boolean, ByVal cmbDataBase1 As Object)
        SetDbPath()
        ListBoxNameDataBase.Items.Clear()
        ListBoxNameDataBase.Items.Remove(Me.ListBoxNameDataBase.DisplayMember)
        Try
            Dim scon As New SqlConnection
            Dim str1 As String = ""
            Dim sda As SqlDataAdapter
            Dim DS1 As New DataSet
            Dim Qury As String = ""
            If AppTyp = 0 Then
                scon = New SqlConnection("Server=" & DbPath & ";DataBase=;Integrated Security=True;")

            ElseIf AppTyp = 1 Then
                scon = New SqlConnection("Server=" & DbPath & ";DataBase=;User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";")

            End If
            Qury = "SELECT name FROM sys.databases d WHERE d.database_id > 4 order by name"
            sda = New SqlDataAdapter(Qury, scon)
            DS1.Clear()
            sda.Fill(DS1, "T")
            Dim xi As Integer = 0
            For xi = 0 To DS1.Tables("T").Rows.Count - 1
                cmbDataBase1.Items.Add(DS1.Tables("T").Rows(xi)("name"))
            Next xi
            sda.Dispose()
            Exit Sub
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RBNewFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBNewFile.CheckedChanged
        If RBNewFile.Checked = True Then
            GROldFile.Visible = False
            GRNewFile.Visible = True
            TxtReser.Focus()
        Else

        End If
    End Sub

#Region "Create Or Open new DataBase"

    ''' <summary>
    ''' For an existing database, the selected name is stored, the startup sequence reruns against
    ''' it, and the login tab is shown. For a new one, the name is validated and handed to
    ''' GETATTACHDATABASENAME.
    ''' </summary>
    Private Sub BtnCreateRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreateRun.Click
        NoPass = 0
        If RBOldFile.Checked = True Then
            OpenFile(ListBoxNameDataBase.Text)
            RBNewFile.Checked = True
            LoadLogin()
            tabControl1.SelectedIndex = 0
            CmbBranchName.Focus()
            Exit Sub

        Else
            BTNSAVEANDUPDATERECORD()
        End If
    End Sub
    ''' <summary>
    ''' Records NR as the current database name (NameDB) for this application. The function returns
    ''' Nothing.
    ''' </summary>
    Public Function OpenFile(ByVal NR As String)
        Dim MachineName As String = System.Environment.MachineName
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "NameDB", NR)
    End Function

    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations1() = True Then
            GETATTACHDATABASENAME()
        End If
    End Sub

    ''' <summary>
    ''' Looks for an accessible database whose name matches TxtReser.Text through LIKE. With no
    ''' match, the name goes to FrmProgressBackup in mode "N". It then becomes the current database,
    ''' the list is refreshed and the startup sequence reruns; this path returns False. With a
    ''' match, a message is shown and True is returned. Exceptions are shown in full.
    ''' </summary>
    Public Function GETATTACHDATABASENAME() As Boolean
        Try
            SetDbPath()
            SetModuleValues()
            Dim scon As New SqlConnection
            Dim str1 As String = ""
            Dim Qury As String = ""
            Dim DS1 As New DataSet
            If AppTyp = 0 Then
                ' AppTyp 0 connects to tempdb with Windows authentication. AppTyp 1 uses the
                ' stored SQL login with a long connect timeout.
                scon = New SqlConnection("Data Source=" & DbPath.Trim & ";Initial Catalog=tempdb;Integrated Security=SSPI;")
            ElseIf AppTyp = 1 Then
                scon = New SqlConnection("Data Source=" & DbPath.Trim & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";connect Timeout=2000;")
            End If
            Qury = "Select DISTINCT name from master.dbo.sysdatabases where name Like @Name and has_dbaccess(Name) = 1 "

            Dim SCmd1 As New SqlDataAdapter(Qury, scon)
            SCmd1.SelectCommand.Parameters.AddWithValue("@Name", TxtReser.Text)
            DS1.Clear()
            SCmd1.Fill(DS1)
            If DS1.Tables(0).Rows.Count = 0 Then
                Dim Pr As New FilesManager.FrmProgressBackup
                Pr.TR = "N"

                Pr.PathBackup = TxtReser.Text
                Pr.ShowDialog()
                OpenFile(TxtReser.Text)
                BindDatabaseNames(False, ListBoxNameDataBase)
                RBNewFile.Checked = True
                LoadLogin()
                tabControl1.SelectedIndex = 0
                CmbBranchName.Focus()
                FClos = "0"
                Exit Function
            Else
                MessageBox.Show(Clsmain.GetMsg("DataBaseN"), Clsmain.GetMsg("HeaderRepN"))
                TxtReser.Focus()
                Return True
            End If

            SCmd1.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Function

    Private Sub CreateDatabase()
        'Specify the SQL string to execute, which includes both CREATE DATABASE
        'and DROP DATABASE statements (may want to comment out the DROP DATABASE
        'if you don't want to remove your db).
        Dim QuotedName As String = "[" & TxtReser.Text.Replace("]", "]]") & "]"
        Dim SQLString As String = "IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = @Name)" & vbCrLf & "DROP DATABASE " & QuotedName & vbCrLf & "CREATE DATABASE " & QuotedName & ""

        Try
            Dim conn As SqlConnection = New SqlConnection() 'Initialize connection object
            If AppTyp = 0 Then
                conn = New SqlConnection("Data Source=" & DbPath.Trim & ";Initial Catalog=tempdb;Integrated Security=SSPI;")
            ElseIf AppTyp = 1 Then
                conn = New SqlConnection("Data Source=" & DbPath.Trim & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";connect Timeout=2000;")
            End If
            Dim cmd As SqlCommand = New SqlCommand(SQLString, conn)
            cmd.Parameters.AddWithValue("@Name", TxtReser.Text)
            conn.Open()

            'Execute the SQL command
            cmd.ExecuteNonQuery()
            conn.Close()

        Catch SqlEx As SqlException

            'Error creating the new database...display SQL Exception error message,
            'including the following database state...
            MsgBox(SqlEx.Message, , "SQL Exception Error")

        Catch ex As Exception

            'Error creating the new database, display Exception error message...
            MsgBox(ex.Message, , "Connection failed.")

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Windows authentication needs no credentials, so the user and password boxes are disabled.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtNameServer.Focus()
        If RadioButton2.Checked = True Then
            TxtUser.Enabled = False
            TxtPassword.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' SQL login needs the user and password boxes, so they are enabled.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TxtNameServer.Focus()
        If RadioButton1.Checked = True Then
            TxtUser.Enabled = True
            TxtPassword.Enabled = True
        End If
    End Sub

    Private Sub PasswordTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasswordTextBox.Leave

    End Sub

    ''' <summary>
    ''' Any edit of the password clears the failure counter, so the next login attempt is checked at
    ''' once.
    ''' </summary>
    Private Sub PasswordTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasswordTextBox.TextChanged
        NoPass = 0
    End Sub

    ''' <summary>
    ''' Accepts Enter (13), NUL (0), Backspace (8), digits, underscore (95) and ASCII letters only.
    ''' A database name can therefore only hold letters, digits and '_'. For example, typing '-' or
    ''' a space is ignored.
    ''' </summary>
    Private Sub TxtReser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtReser.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not _
   IsNumeric(e.KeyChar) AndAlso Asc(e.KeyChar) <> 95 AndAlso Not _
   (((Asc(e.KeyChar) >= 97) And (Asc(e.KeyChar) <= 122)) Or _
   ((Asc(e.KeyChar) >= 65) And (Asc(e.KeyChar) <= 90))) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Accepts digits, Enter, NUL and Backspace only, so Val in the login paths sees a plain number
    ''' or an empty box.
    ''' </summary>
    Private Sub TxtMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMin.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not _
    IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMin.TextChanged

    End Sub

    ''' <summary>
    ''' When the user changes, the user's MinuteWait value is loaded into TxtMin and the failure
    ''' counter is cleared.
    ''' </summary>
    Private Sub CmbUserName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUserName.SelectedIndexChanged
        Try
            TxtMin.Text = Val(Clsmain.GetEnter4("UsersData", "MinuteWait", "UserID", CmbUserName.SelectedValue))
            NoPass = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs only when a branch is selected. It asks for confirmation, with No as the default
    ''' button, and on Yes opens FrmProgressBackup in mode "M".
    ''' </summary>
    Public Sub ScriptUpdate()
        Dim OrederYN As String
        If CmbBranchName.SelectedValue <> 0 Then
            OrederYN = MessageBox.Show(Clsmain.GetMsg("MantanDataBase"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If OrederYN = vbYes Then
                Dim Pr As New FilesManager.FrmProgressBackup
                Pr.TR = "M"

                Pr.ShowDialog()
            End If
        End If

        Exit Sub
    End Sub

    Private Sub BtnMantenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMantenFile.Click
        ScriptUpdate()
    End Sub

    ''' <summary>
    ''' Needs a selected user and a working internet connection. It sends the database name, the
    ''' user name, the decrypted stored password, the authentication flag and the server name to the
    ''' service. A "True" reply returns to the login tab with an empty password box. LblForgetUser
    ''' shows the support message whatever the reply.
    ''' </summary>
    Private Sub BtnForgetPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnForgetPass.Click
        If CmbUserName.Text <> "" Then
            Dim InternetConnect As Boolean = Cls.ConnectToInternet
            Dim Mess As String
            If InternetConnect = True Then
                Dim Servic As New SettingSystem.LanmeBexReg.Service
                Mess = Servic.SendEmails(DBName, CmbUserName.Text, Classes.Encr_Descr_Class.Decrypt(CType(Clsmain.GetEnter4("UsersData", "UserPassword", "UserID", CmbUserName.SelectedValue), String)), CStr(RadioButton2.Checked), TxtNameServer.Text, "2")
                LblForgetUser.Text = Clsmain.GetMsg("ConSupport")
                If Mess = "True" Then
                    tabControl1.SelectedIndex = 0
                    PasswordTextBox.Text = ""
                    PasswordTextBox.Focus()
                End If
            Else
                LblForgetUser.Text = Clsmain.GetMsg("InterntNotfoundN")
            End If
        Else
            LblForgetUser.Text = Clsmain.GetMsg("TxtUserNameN")
        End If
    End Sub

#Region "Fingerprint"
    ''' <summary>
    ''' UI update for reader changes. When called off the UI thread, it re-invokes itself through
    ''' Me.Invoke and does the work there. A reader shows its serial number in cboReaders. Nothing
    ''' disposes the held reader and clears the text. On Error Resume Next skips any failing
    ''' statement and carries on.
    ''' </summary>
    Private Sub SendMessage(ByVal state As Action, ByVal payload As Object)
        On Error Resume Next
        If Me.cboReaders.InvokeRequired Then
            Dim d As New SendMessageCallback(AddressOf Me.SendMessage)
            Me.Invoke(d, New Object() {state, payload})
        Else
            Select Case state
                Case Action.SendMessage
                    'send message to UI

                    Dim _reader As Reader = CType(payload, Reader)
                    If Not _reader Is Nothing Then
                        cboReaders.Text = _reader.Description.SerialNumber
                    Else
                        If _reader Is Nothing Then
                            _currentReader.Dispose()
                            _currentReader = Nothing
                            cboReaders.Text = String.Empty
                        End If
                    End If

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Completes a fingerprint login with the UserID found by OnCaptured. After marshalling to the
    ''' UI thread, it shows the ID in txtIdentify. When the ID is above 0, it runs the same success
    ''' steps as BtnLogin_Click, without any password check. Because of On Error Resume Next, a
    ''' failing step is skipped and the rest of the login still runs.
    ''' </summary>
    Private Sub SendMessage1(ByVal state As Action, ByVal payload As Object)
        On Error Resume Next
        ' Runs before the thread check, so on the callback thread the selection is attempted once
        ' there and then set again during the UI-thread pass.
        CmbUserName.SelectedValue = payload
        If Me.txtIdentify.InvokeRequired Then
            Dim d As New SendMessageCallback(AddressOf Me.SendMessage1)
            Me.Invoke(d, New Object() {state, payload})
        Else
            Select Case state
                Case Action.SendMessage1
                    txtIdentify.Text = payload
                    If Val(txtIdentify.Text) > 0 Then
                        If Not CurrentReader Is Nothing Then
                            CurrentReader.Dispose()
                            CurrentReader = Nothing
                        End If
                        ' BranchID and UserLoginID are taken from the combos after the matched
                        ' user has been selected, so they name the fingerprint's owner.
                        BranchID = CmbBranchName.SelectedValue
                        UserLoginID = CmbUserName.SelectedValue
                        My.Settings.BranchID = BranchID
                        My.Settings.UserID = UserLoginID
                        My.Settings.Save()
                        GetFilename()
                        GetUserOthers()
                        CangeLang()
                        Me.Hide()
                        Dim DemoWarning As String = ""
                        FClos = "0"
                        If Tdemo = 1 Then
                        ElseIf Tdemo = 2 Then
                            MessageBox.Show(Clsmain.GetMsg("FinishDemoN"), Clsmain.GetMsg("HeaderRepN"))
                            FYear = True
                        Else
                            Dim Demo As New FrmDemoWarning
                            Demo.ShowDialog()
                        End If
                        SetModuleValues()
                        Dim frmMainMdi As New MainMDI
                        frmMainMdi.Show()
                        Clsmain.SaveAllTransfer("دخول مستخدم ناجحة", -1, 0, CmbUserName.SelectedValue, CmbBranchName.SelectedValue)
                        TimerClosePro = CInt(Val(TxtMin.Text))
                    End If


            End Select
        End If
    End Sub

#End Region
End Class
End Namespace
