' Maintains production cost types, where one cost type (CostValue) is stored as several
' CostProduction rows, one per account, each with its own CostNo and sharing the header's names,
' status, value and payment type. Choosing a cost type in the list calls ShowBranches, which fills
' the header from the first matching row and then has LoadDisplayMainAccount bind that type's
' accounts to the grid. New and Edit both enter input mode through BtnEnableFalse. Save runs
' Validations, then UPDATERECORD, which updates each grid row by CostNo or inserts it when nothing
' matched. The X field records whether input mode began from New or Edit and decides how a grid
' row is removed.
Imports BasicData.ModBasicData
Imports System.Security.Permissions
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports Reports
Imports Classes
Imports Accounting
Imports System.Windows.Forms.Form
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.KeyEventArgs
Imports System.Windows.Forms.MessageBox

Public Class FrmCostProduction
    Private Clsmain As New ClsClasses
    ''' <summary>
    ''' True while viewing or editing an existing cost type and False after New; CellClick reads it
    ''' to choose between dropping a row from the grid only and deleting it from the database.
    ''' </summary>
    Private X As Boolean = True
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Holds the "MainAcc" table bound to DataGridView2; the same data set is cleared and refilled
    ''' on every load.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Adapter of the most recent grid load; it and the command builder below are replaced each
    ''' time LoadDisplayMainAccount runs.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As Data.SqlClient.SqlCommandBuilder
#Region "Form Controls"

    ''' <summary>
    ''' Order matters: BTNENABLEDTRUE turns every button on, and only then do SetThisFormPermissions
    ''' and ArchiveFiles turn some off, so running them the other way round would undo those
    ''' restrictions. The last call loads whatever entry the list selects after FillCom.
    ''' </summary>
    Private Sub FrmCostProduction_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then
            ' The account combo shows names in the UI language but keeps AccID as its value;
            ' CellValueChanged translates grid picks through it.
            Clsmain.FILLCOMBOBOX4("TreeAccount", "AccName", "AccID", CmbAccountName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("TreeAccount", "AccNameEng", "AccID", CmbAccountName)
            flipflop()
        End If

        ' Index 1 makes name search the default; index 0 searches by cost value.
        CmbSearch.SelectedIndex = 1
        CmbTypePay.SelectedIndex = 0
        FillCom()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors the horizontal position of each direct child of a top-level GroupBox so the layout
    ''' reads left to right: a child at Left 10 with Width 100 in a 400-wide box moves to Left 290.
    ''' Controls in nested containers or outside group boxes keep their places.
    ''' </summary>
    Sub flipflop()
        For Each parent As Control In Me.Controls
            If TypeOf parent Is GroupBox Then
                For Each child As Control In parent.Controls
                    Dim y As Control
                    y = child
                    y.Location = New Point(parent.Width - (child.Left + child.Width), child.Top)
                Next
            End If
        Next


    End Sub
    ''' <summary>
    ''' When FYear is set, every button that changes data is disabled, leaving search, print and
    ''' exit.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Overwrites the enabled state BTNENABLEDTRUE gave four buttons with the HasPermission result
    ''' for each button's own number.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 437)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 438)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 439)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 440)
    End Sub
    ''' <summary>
    ''' Rebinds the cost type list with names in the UI language and CostValue as the value, which
    ''' ShowBranches then looks up; it is called again after each save or delete so changes show.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("CostProduction", "CostName", "CostValue", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("CostProduction", "CostNameEng", "CostValue", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Clears TextBoxes and ComboBoxes placed directly on the form or one container level down;
    ''' controls nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                CType(ctrl, Control).Text = ""
            End If
            For Each subCtrl In ctrl.Controls

                If TypeOf subCtrl Is TextBox Or TypeOf subCtrl Is ComboBox Then
                    CType(subCtrl, Control).Text = ""
                End If
            Next
        Next

    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Add mode: X = False makes the grid's delete column drop rows only from the grid. CmbActive
    ''' and CmbTypePay get their defaults after CLEARDATA, which would otherwise blank them, and
    ''' LoadDisplayMainAccount(0) replaces the previous cost type's grid rows.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtCostValue.Text = Clsmain.MaxRecord2("CostProduction", "CostValue")
        TxtUnitArb.Focus()
        CmbActive.SelectedIndex = 0
        CmbTypePay.SelectedIndex = 0
        LoadDisplayMainAccount(0)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first and disables every TextBox, ComboBox and Panel at any
    ''' depth; the two search controls are switched back on at each level so searching stays
    ''' possible in view mode.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = False
            End If
            If TypeOf ctl Is Panel Then
                CType(ctl, Panel).Enabled = False
            End If
        Next

        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Counterpart of EnableFalseTextBox used on entering input mode; it enables the same control
    ''' kinds everywhere.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = True
            End If
            If TypeOf ctl Is Panel Then
                CType(ctl, Panel).Enabled = True
            End If
        Next

        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' View mode: the record buttons work, Save and Undo do not, the grid offers no blank row and
    ''' its account column is read-only.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        LisBSearch.Enabled = True
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.Columns("CmbAccountName").ReadOnly = True
        EnableFalseTextBox(Me)
    End Sub
    ''' <summary>
    ''' Input mode for both New and Edit; Exit and the cost type list are locked so the user must
    ''' save or undo before moving to another record.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        LisBSearch.Enabled = False
        ' In edit mode the blank new row is shown, so Rows.Count is one higher than the number of
        ' real account rows.
        ' Mono's grid leaves its new-row flag set after a pick into the new row and then never offers that row again.
        GetType(DataGridView).GetField("new_row_editing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.SetValue(DataGridView2, False)
        ' Turning on the blank row lets the user add accounts.
        DataGridView2.AllowUserToAddRows = True
        DataGridView2.Columns("CmbAccountName").ReadOnly = False
        EnableTrueTextBox(Me)
    End Sub


    ''' <summary>
    ''' With one account plus the blank row, Rows.Count is 2 and the save proceeds; with only the
    ''' blank row it is 1 and a message is shown instead.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            If DataGridView2.Rows.Count > 1 Then
                UPDATERECORD()
            Else
                MessageBox.Show(Clsmain.GetMsg("TxtAccountNoN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If

        End If
    End Sub
    ''' <summary>
    ''' Copies the typed name into the empty name of the other language so both name columns are
    ''' saved; an empty name in the UI language stays empty and Validations then rejects it.
    ''' </summary>
    Sub TestLanguege()
        'test arabic name
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
            'test english name
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Returns False at the first failing check, after telling the user and focusing the field. A
    ''' name is accepted only when GetCountNot5, given the name and this form's cost value, returns
    ''' the string "0"; any other result is reported as a name already in use.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Validations = True
        If currentLanguage = "ar-Sa" Then

            If TxtUnitArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
                Exit Function
            End If

        ElseIf currentLanguage = "en-Us" Then

            If TxtUnitEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
                Exit Function
            End If
        End If


        If currentLanguage = "ar-Sa" Then
            If Clsmain.GetCountNot5("CostProduction", "CostName", TxtUnitArb.Text, "CostValue", TxtCostValue.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot5("CostProduction", "CostNameEng", TxtUnitEng.Text, "CostValue", TxtCostValue.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
                Exit Function
            End If
        End If

    End Function

    ''' <summary>
    ''' Writes one CostProduction row per grid row, copying the header fields into each so every row
    ''' of the cost type carries the same names, status, value and type. An exception inside the
    ''' loop shows its message and leaves the form in input mode, with rows written before it kept.
    ''' </summary>
    Sub UPDATERECORD()

        Dim Connection As New SqlClient.SqlConnection
        Connection.ConnectionString = SqlConstring
        Connection.Open()
        Dim Command As New SqlClient.SqlCommand
        Command.Connection = Connection
        Command.CommandType = CommandType.Text
        Try
            Dim z As Integer
            For Each row As DataGridViewRow In DataGridView2.Rows
                ' A row with no account is not saved: Mono's grid adds one when the new row is
                ' entered from the keyboard.
                If Not row.IsNewRow AndAlso Convert.ToString(row.Cells("AccountID").Value) <> "" Then
                    ' The command is reused for every row, so its parameters are cleared and
                    ' re-added; values are then assigned by index in the order added, so index 5
                    ' is @CostValue.
                    Command.Parameters.Clear()
                    Command.CommandText = "Update  CostProduction set CostName=@CostName,CostStats=@CostStats,CostPercent=@CostPercent,AccID=@AccID,CostType=@CostType,CostNameEng=@CostNameEng Where  CostNo=@CostNo"
                    Command.Parameters.Add("@CostNo", SqlDbType.Int).Direction = ParameterDirection.Input
                    Command.Parameters.Add("@CostName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                    Command.Parameters.Add("@CostStats", SqlDbType.Int).Direction = ParameterDirection.Input
                    Command.Parameters.Add("@CostPercent", SqlDbType.Float).Direction = ParameterDirection.Input
                    Command.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    Command.Parameters.Add("@CostValue", SqlDbType.Int).Direction = ParameterDirection.Input
                    Command.Parameters.Add("@CostType", SqlDbType.Int).Direction = ParameterDirection.Input
                    Command.Parameters.Add("@CostNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                    ' A row added in the grid has an empty CostNo, which Val turns into 0.
                    Command.Parameters(0).Value = Val(row.Cells("CostNo").Value.ToString)
                    Command.Parameters(1).Value = TxtUnitArb.Text
                    ' Status and type are stored as combo positions, the same indexes ShowBranches
                    ' later assigns back to SelectedIndex.
                    Command.Parameters(2).Value = CmbActive.SelectedIndex
                    ' Val reads the leading number, so "12.5" saves 12.5 and an empty box saves 0.
                    Command.Parameters(3).Value = Val(TxtValue.Text)
                    Command.Parameters(4).Value = row.Cells("AccountID").Value.ToString
                    Command.Parameters(5).Value = Val(TxtCostValue.Text)
                    Command.Parameters(6).Value = CmbTypePay.SelectedIndex
                    Command.Parameters(7).Value = TxtUnitEng.Text

                    z = Command.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("تعديل نوع تكاليف المنتج", 90, 1, Command.Parameters(0).Value, 0)

                    ' No row updated means the grid row is new: it is inserted with a fresh CostNo
                    ' and the form's CostValue, which links it to this cost type.
                    If z = 0 Then
                        Command.Parameters.Clear()
                        Command.CommandText = "INSERT INTO [CostProduction] ([CostNo],[CostName],[CostStats],[CostPercent],[AccID],[CostValue],[CostType],[CostNameEng]) VALUES (@CostNo,@CostName,@CostStats,@CostPercent,@AccID,@CostValue,@CostType,@CostNameEng) "
                        Command.Parameters.Add("@CostNo", SqlDbType.Int).Direction = ParameterDirection.Input
                        Command.Parameters.Add("@CostName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                        Command.Parameters.Add("@CostStats", SqlDbType.Int).Direction = ParameterDirection.Input
                        Command.Parameters.Add("@CostPercent", SqlDbType.Float).Direction = ParameterDirection.Input
                        Command.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                        Command.Parameters.Add("@CostValue", SqlDbType.Int).Direction = ParameterDirection.Input
                        Command.Parameters.Add("@CostType", SqlDbType.Int).Direction = ParameterDirection.Input
                        Command.Parameters.Add("@CostNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                        ' The number is requested once per inserted row, after earlier rows of
                        ' this loop have already been written.
                        Command.Parameters(0).Value = Clsmain.MaxRecord2("CostProduction", "CostNo")
                        Command.Parameters(1).Value = TxtUnitArb.Text
                        Command.Parameters(2).Value = CmbActive.SelectedIndex
                        Command.Parameters(3).Value = Val(TxtValue.Text)
                        Command.Parameters(4).Value = row.Cells("AccountID").Value.ToString
                        Command.Parameters(5).Value = Val(TxtCostValue.Text)
                        Command.Parameters(6).Value = CmbTypePay.SelectedIndex
                        Command.Parameters(7).Value = TxtUnitEng.Text

                        z = Command.ExecuteNonQuery()
                        Clsmain.SaveAllTransfer("إضافة نوع تكاليف المنتج", 90, 0, Command.Parameters(0).Value, 0)
                    End If
                End If
            Next
            ' Reached only when every row was written without an exception; the form returns to
            ' view mode and the list picks up new names.
            BTNENABLEDTRUE()
            FillCom()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Command.Dispose()
        Connection.Close()

    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Edit needs a loaded cost type. Without permission 581 a PIN dialog must confirm, and a P of
    ''' 0 after it closes cancels. X = True sends later grid deletions to the database through
    ''' DELETEDRECORDONLY.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtCostValue.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim f As FrmConfimPasswordPIN
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            f = New FrmConfimPasswordPIN
            f.ShowDialog()
            If f.P = 0 Then Exit Sub
        End If
        X = True
        BtnEnableFalse()
        TxtUnitArb.Focus()
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Drops unsaved changes by leaving input mode and reloading the selected cost type, header and
    ''' grid, from the database.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()

    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab so it moves between fields. Each function key runs the same routine
    ''' as its button, and only while that button is enabled, so shortcuts obey the same mode and
    ''' permission state: F2 New, F3 Edit, F5 Save, F6 Undo, F4 Print, F8 Delete, Escape closes.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean


        If keyData = System.Windows.Forms.Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = System.Windows.Forms.Keys.F8 Then
            If BtnDelete.Enabled Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = System.Windows.Forms.Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = System.Windows.Forms.Keys.F2 Then
            If BtnNew.Enabled Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = System.Windows.Forms.Keys.F6 Then
            If BtnUndo.Enabled Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = System.Windows.Forms.Keys.F3 Then
            If BtnEdit.Enabled Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = System.Windows.Forms.Keys.F5 Then
            If BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = System.Windows.Forms.Keys.Escape Then
            If BtnExit.Enabled Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Deletes one stored account row of the cost type by CostNo, called from the grid's delete
    ''' column in edit mode. The grid row removed is the current one, which the click has just made
    ''' current. The Finally block still closes the connection after the Exit Sub in the Catch.
    ''' </summary>
    Sub DELETEDRECORDONLY(ByVal IdNo As String)
        Dim Connection As New SqlClient.SqlConnection
        Connection.ConnectionString = SqlConstring
        Connection.Open()
        Dim Command As New SqlClient.SqlCommand
        Command.Connection = Connection
        Command.CommandType = CommandType.Text
        Try
            Command.CommandText = "Delete from dbo.CostProduction   where  CostNo = @CostNo"
            Command.Parameters.AddWithValue("@CostNo", IdNo)
            Dim z As Integer = Command.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("حذف حساب نوع تكاليف المنتج", 90, 2, IdNo, 0)
            If z > 0 Then
                Clsmain.DeleteGridRow(DataGridView2, DataGridView2.CurrentRow.Index)
                FillCom()
            End If
        Catch ex As Exception
            MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Finally
            Command.Dispose()
            Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the whole cost type, that is every CostProduction row sharing the shown CostValue.
    ''' The confirmation defaults to No (Button2) so a stray Enter cancels, and the PIN check comes
    ''' only after the user agreed.
    ''' </summary>
    Sub DELETEDRECORD()

        If TxtCostValue.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim a As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If a = MsgBoxResult.Yes Then
            Dim f As FrmConfimPasswordPIN
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                f = New FrmConfimPasswordPIN
                f.ShowDialog()
                If f.P = 0 Then Exit Sub
            End If
            Dim Connection As New SqlClient.SqlConnection
            Connection.ConnectionString = SqlConstring
            Connection.Open()
            Dim Command As New SqlClient.SqlCommand
            Command.Connection = Connection
            Command.CommandType = CommandType.Text
            Try
                Command.CommandText = "Delete from dbo.CostProduction   where  CostValue = @CostValue"
                Command.Parameters.AddWithValue("@CostValue", TxtCostValue.Text)
                Dim z As Integer = Command.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("حذف نوع تكاليف المنتج", 90, 3, TxtCostValue.Text, 0)
                ' Fields are cleared only when at least one row was removed; a value matching no
                ' rows leaves the form as it was.
                If z > 0 Then
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            Command.Dispose()
            Connection.Close()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Any exception while loading is dropped and the form keeps what it showed.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
            Exit Sub
        End Try


    End Sub
    ''' <summary>
    ''' Every row of one cost type carries the same header values, so the first row read fills the
    ''' header; the grid then gets all rows of that CostValue. The reader and connection are closed
    ''' before the grid load, whose adapter opens its own connection. An exception skips the grid
    ''' load.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            Dim connection As New SqlClient.SqlConnection
            connection.ConnectionString = SqlConstring
            Dim command As New SqlClient.SqlCommand
            command.Connection = connection
            connection.Open()
            command.CommandText = "select * from CostProduction where CostValue = @CostValue"
            command.Parameters.AddWithValue("@CostValue", ValueID)
            Dim reader As SqlClient.SqlDataReader
            reader = command.ExecuteReader
            If reader.Read Then
                TxtCostValue.Text = reader("CostValue").ToString
                TxtUnitArb.Text = reader("CostName").ToString
                TxtUnitEng.Text = reader("CostNameEng").ToString
                CmbActive.SelectedIndex = reader("CostStats").ToString
                CmbTypePay.SelectedIndex = reader("CostType").ToString
                ' Set after CmbTypePay: while it still shows the percentage type, TxtValue_TextChanged
                ' would cut a fixed amount above 100 down to 100.
                TxtValue.Text = Val(reader("CostPercent").ToString)
            End If
            reader.Close()
            connection.Close()
            LoadDisplayMainAccount(ValueID)
        Catch ex As Exception
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Refilters the cost type list on every keystroke: mode 0 matches on CostValue, mode 1 on the
    ''' name column of the UI language.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo6("CostProduction", "CostName", "CostValue", "CostValue", TxtSearch.Text, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then

            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("CostProduction", "CostName", "CostValue", "CostName", TxtSearch.Text, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo6("CostProduction", "CostNameEng", "CostValue", "CostNameEng", TxtSearch.Text, LisBSearch)
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Lets through only Enter (13), NUL (0), Backspace (8) and digits; every other key is
    ''' swallowed.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtUnitNo_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints either every cost type or those whose search column starts with the search text, each
    ''' name joined to its account name as "name | account". Single quotes are doubled, so a'b
    ''' becomes a''b inside the N'...' literal. The report file is chosen by language, and any error
    ''' ends the print with no message.
    ''' </summary>
    Function BTNPRINTED()

        Try
            'ALL
            Dim StrSql As String = ""
            Dim DT As New DSReport
            'Search By
            If TxtSearch.Text = "" Then
                StrSql = "Select CostNo,CostName +' | '+ AccName as CostName,CostPercent,CostStats,AccID,CostType from View_CostProduction"
            ElseIf CmbSearch.SelectedIndex = 0 Then
                StrSql = "Select CostNo,CostName +' | '+ AccName as CostName,CostPercent,CostStats,AccID,CostType from View_CostProduction where  CostValue  like N'" + TxtSearch.Text.Replace("'", "''") + "%'"
            ElseIf CmbSearch.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    StrSql = "Select CostNo,CostName +' | '+ AccName as CostName,CostPercent,CostStats,AccID,CostType from View_CostProduction where  CostName  like N'" + TxtSearch.Text.Replace("'", "''") + "%'"
                ElseIf currentLanguage = "en-Us" Then
                    StrSql = "Select CostNo,CostNameEng +' | '+ AccName as CostName,CostPercent,CostStats,AccID,CostType from View_CostProduction where  CostNameEng  like N'" + TxtSearch.Text.Replace("'", "''") + "%'"
                End If
            End If
            Dim Rp As String = ""
            If currentLanguage = "ar-Sa" Then
                Rp = Application.StartupPath & "\CostProduction.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rp = Application.StartupPath & "\CostProductionEng.rpt"
            End If
            Dim R As New ClsReport
            R.SetvaluesForReport(StrSql, DT, Rp, "CostProduction")
            Dim frmReports As New Reports.FrmMainReport
            frmReports.Show()
        Catch ex As Exception
            Exit Function
        End Try


    End Function
    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    ''' <summary>
    ''' Switching the keyboard layout per field lets each name be typed without changing input
    ''' language by hand.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitArb.GotFocus
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtUnitEng_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub

    ''' <summary>
    ''' Accepts digits (48 to 57), the dot (46) and Backspace (8). A second dot can still be typed;
    ''' Val stops at it, so "1.2.3" is read as 1.2.
    ''' </summary>
    Private Sub TxtValue_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtValue.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then Exit Sub
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then Exit Sub
        e.Handled = True
    End Sub

    ''' <summary>
    ''' For type index 0, the percentage type, the value is capped at 100, so typing 150 leaves 100.
    ''' Setting Text raises this handler again, which then stops because 100 is not above 100. Other
    ''' types accept any amount.
    ''' </summary>
    Private Sub TxtValue_TextChanged(sender As Object, e As EventArgs) Handles TxtValue.TextChanged
        If CmbTypePay.SelectedIndex = 0 Then

            If Val(TxtValue.Text) > 100 Then
                TxtValue.Text = 100
            Else

            End If
        End If
    End Sub


    ''' <summary>
    ''' Acts only in input mode, when Save is enabled. The delete column removes a row from the grid
    ''' alone in add mode or when the row has no CostNo yet, and deletes the stored row in edit
    ''' mode. The account button opens the account tree and writes the chosen number into both the
    ''' AccountID and combo cells so they agree. Errors, such as a click on the header row, are
    ''' ignored.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Dim id As String

        Dim Sundi As FrmTreeAccount
        Try

            If BtnSave.Enabled Then
                If e.ColumnIndex = (DataGridView2.Columns("AddAcc1").Index.ToString) Then
                    ' In add mode the row is not stored yet, so removing it from the grid and its
                    ' table is enough.
                    If Not X Then
                        Dim a As Integer
                        a = e.RowIndex
                        id = a.ToString
                        Clsmain.DeleteGridRow(DataGridView2, id)
                    Else
                        If Convert.ToString(DataGridView2.CurrentRow.Cells("CostNo").Value) = "" Then
                            Clsmain.DeleteGridRow(DataGridView2, e.RowIndex)
                        Else
                            DELETEDRECORDONLY(DataGridView2.CurrentRow.Cells("CostNo").Value)
                        End If
                    End If

                ElseIf e.ColumnIndex = DataGridView2.Columns("BtnAcc").Index.ToString Then
                    Sundi = New FrmTreeAccount
                    Sundi.ShowDialog()
                    DataGridView2.Rows(e.RowIndex).Cells("AccountID").Value = Sundi.AccNoR
                    DataGridView2.Rows(e.RowIndex).Cells("CmbAccountName").Value = Sundi.AccNoR
                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub
    ''' <summary>
    ''' Binds one cost type's accounts (CostNo, and AccID renamed AccountID) to the grid through the
    ''' shared data set, then runs FillData, since the combo column is not part of the query.
    ''' </summary>
    Private Sub LoadDisplayMainAccount(ByVal VaID As String)
        Try
            Ad = New SqlClient.SqlDataAdapter("SELECT CostNo,AccID as AccountID FROM CostProduction where CostValue=@CostValue", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@CostValue", VaID)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clears the previous cost type's rows so that Fill does not add to them. The grid lets
            ' go of the table meanwhile: Mono's grid loses the rows of a bound table that is
            ' cleared and refilled.
            DataGridView2.DataSource = Nothing
            Tb.Clear()
            Ad.Fill(Tb, "MainAcc")
            DataGridView2.DataSource = Tb.Tables("MainAcc")
            FillData()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The combo column is not in the bound table, so after each binding every row's combo cell is
    ''' given its AccountID.
    ''' </summary>
    Private Sub FillData()
        Try
            For Each row As DataGridViewRow In DataGridView2.Rows
                row.Cells("CmbAccountName").Value = row.Cells("AccountID").Value
            Next row
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Keeps AccountID in step with the chosen account: each filled combo cell is translated by
    ''' ComboValue through the form-level CmbAccountName combo, whose values are AccIDs. Every row
    ''' is mapped again, not only the changed one, and any exception ends the pass quietly.
    ''' </summary>
    Private Sub DataGridView2_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellValueChanged
        Try
            For Each row As DataGridViewRow In DataGridView2.Rows
                If Not row.IsNewRow Then
                    If row.Cells("CmbAccountName").Value <> "" Then
                        row.Cells("AccountID").Value = Clsmain.ComboValue(CmbAccountName, row.Cells("CmbAccountName").Value)
                    End If
                End If
            Next row
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub DataGridView2_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDown
        ' A click on another row leaves the current one, with the pick made in it.
        DataGridView2.EndEdit()
        If DataGridView2.HitTest(e.X, e.Y).RowIndex <> DataGridView2.CurrentCellAddress.Y Then DropBlankRow()
        Clsmain.AddClickedNewRow(DataGridView2, e)
    End Sub

    Private Sub DropBlankRow() Handles DataGridView2.Leave
        ' A row that a click added and that is left with no account goes again, as .NET cancels an
        ' untouched new row.
        Dim Row As DataGridViewRow = DataGridView2.CurrentRow
        If Row IsNot Nothing AndAlso Not Row.IsNewRow AndAlso Convert.ToString(Row.Cells("AccountID").Value) = "" Then
            ' Mono keeps a deleted current row as current: the grid lets go of it first.
            DataGridView2.CurrentCell = Nothing
            Clsmain.DeleteGridRow(DataGridView2, Row.Index)
        End If
    End Sub

    Private Sub DataGridView2_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView2.EditingControlShowing
        ' Mono's drop-down opens on whichever account its list stands at and saves it when left; as
        ' in .NET, it opens on the row's own account, or on none in a row without one.
        Dim Box As ComboBox = CType(e.Control, ComboBox)
        Dim AccID As Object = DataGridView2.CurrentRow.Cells("AccountID").Value
        If Convert.ToString(AccID) <> "" Then
            Box.SelectedValue = AccID
        Else
            ' The names are read from the bound DataRowView items before the data source is
            ' dropped, since the items go with it.
            Dim Names() As Object = Box.Items.Cast(Of DataRowView).Select(Function(R) R(Box.DisplayMember)).ToArray
            Box.DataSource = Nothing
            Box.Items.AddRange(Names)
        End If
    End Sub

    Private Sub DataGridView2_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView2.CellFormatting
        Clsmain.ShowComboName(DataGridView2, e)
    End Sub

    Private Sub CmbActive_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbActive.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The grid can rebuild its rows from the bound table when it is first displayed, losing values
    ''' put into the combo column during Load, so the copy is repeated here.
    ''' </summary>
    Private Sub FrmCostProduction_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FillData()
    End Sub

    Private Sub TxtUnitEng_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    ''' <summary>
    ''' Index 0 marks the percentage type: the label shows "( % )" and TxtValue_TextChanged caps the
    ''' value at 100; every other type shows "( * )".
    ''' </summary>
    Private Sub CmbTypePay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypePay.SelectedIndexChanged
        Try
            If CmbTypePay.SelectedIndex = 0 Then
                LblCo.Text = "( % )"
            Else
                LblCo.Text = "( * )"
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
#End Region
End Class
