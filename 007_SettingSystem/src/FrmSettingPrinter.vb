' Lets the user assign printers to the MainData rows whose MFrmValue is 2 and pick the cashier
' printers and print options for this machine's user. On load, the installed printer names fill
' four lists and the grid is filled from MainData. The cashier and option values are then read
' back with GetRegValue. Saving needs permission 614 (from the button or F5): it writes both
' printer names of every grid row back to MainData and, when the update succeeds, stores the
' cashier and option values with SetCommCurrentUserVar and closes the form. The entry "No Printer-
' بدون طابعه" is always index 0 of each list and stands for an empty stored name, both in the
' database and in the stored settings.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmSettingPrinter
    Dim ClsPer As New ClsPermissions
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the grid's table "T"; it is cleared before each refill, so reloading replaces rows
    ''' instead of appending them.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVERECORDPRINTERS()
    End Sub

    ''' <summary>
    ''' Enter becomes Tab so focus moves to the next field, Escape closes, and F5 saves only with
    ''' permission 614. Returning False lets the key still be processed normally.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        If keyData = Keys.F5 AndAlso ClsPer.HasPermission(PermissionString, 614) Then
            SAVERECORDPRINTERS()
        End If


        Return False
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmSettingPrinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the current user's permission string for this branch; both the Save button state
        ' and the F5 check depend on it being loaded here first.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' LoadPrinter must run before ShowData, because ShowData sets SelectedIndex 0 or Text on
        ' the cashier combos, which needs their items to exist.
        LoadPrinter()
        LoadDisplayPrinters()
        ShowData()
        SetThisFormPermissions()
    End Sub

    Private Sub SetThisFormPermissions()
        BtnSave.Enabled = ClsPer.HasPermission(PermissionString, 614)
    End Sub

    Sub ShowData()
        ' An empty stored value means the placeholder at index 0, matching how the save writes ""
        ' when index 0 is chosen.
        If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")) = "" Then
            CmbCashier1.SelectedIndex = 0
        Else
            CmbCashier1.Text = CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier"))
        End If

        If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier1")) = "" Then
            CmbCashier2.SelectedIndex = 0
        Else
            CmbCashier2.Text = CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier1"))
        End If

        Try
            ' The stored text is "True" or "False" as written by CStr on save; a missing or
            ' unparsable value makes CBool throw, and the catch leaves the checkbox at its
            ' designer state.
            ChCut1.Checked = CBool(CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "CUPE1")))
        Catch ex As Exception
        End Try

        Try
            ChCut2.Checked = CBool(CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "CUPE2")))
        Catch ex As Exception
        End Try

        Try
            ChReturn.Checked = CBool(CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "Return")))
        Catch ex As Exception
        End Try
        Try
            ChSales.Checked = CBool(CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "Sales")))
        Catch ex As Exception
        End Try
        Try
            ChDisplayTypeOrder.Checked = CBool(CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "DisplayType")))
        Catch ex As Exception
        End Try

        ' Val turns missing or non-numeric text into 0, so the first item is selected; the stored
        ' value is the SelectedIndex written on save.
        DuCopy.SelectedIndex = CInt(Val(Clsmain.GetRegValue(Clsmain.GetApplicationName, "Copy")))
        DUTypePrint.SelectedIndex = CInt(Val(Clsmain.GetRegValue(Clsmain.GetApplicationName, "TypePrint")))
    End Sub

    Private Sub LoadDisplayPrinters()
        Try
            Dim Str As String = ""
            ' Only "ar-Sa" and "en-Us" pick a name column; the chosen column is aliased to MName
            ' so the grid binds the same way in either language.
            If currentLanguage = "ar-Sa" Then
                Str = "MName"
            Else
                If currentLanguage = "en-Us" Then
                    Str = "MNameEng"
                End If
            End If

            ' The NOT IN excludes any row whose MDCode appears as PerNo of another MFrmValue=2
            ' row. Empty printer names come back as the placeholder text so they match an item in
            ' the printer lists.
            Ad = New SqlClient.SqlDataAdapter("Select MDCode," + Str + " as MName,case when PrintName<>'' then PrintName else N'No Printer- بدون طابعه' end PrintName,case when PrintName1<>'' then PrintName1 else N'No Printer- بدون طابعه' end PrintName1 from MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "T")
            DataGridView1.DataSource = Tb.Tables("T")
        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadPrinter()
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The placeholder is added before any real printer, so it is index 0 in every list;
            ' the save relies on index 0 for the cashier combos.
            PrintName.Items.Clear()
            PrintName1.Items.Clear()
            Dim printer As New Printing.PrinterSettings
            PrintName.Items.Add("No Printer- بدون طابعه")
            PrintName1.Items.Add("No Printer- بدون طابعه")
            CmbCashier1.Items.Add("No Printer- بدون طابعه")
            CmbCashier2.Items.Add("No Printer- بدون طابعه")
            ' InstalledPrinters yields the names of printers installed on this machine; each name
            ' goes into all four lists.
            For Each Printers In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                Dim prn As String = Printers
                CmbCashier1.Items.Add(prn)
                CmbCashier2.Items.Add(prn)
                PrintName.Items.Add(prn)
                PrintName1.Items.Add(prn)
            Next
            Me.Cursor = Cursors.Default
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SAVERECORDPRINTERS()
        Dim Scon1 As SqlClient.SqlConnection = Nothing
        Dim Scom1 As SqlClient.SqlCommand = Nothing
        Try
            Scon1 = New SqlClient.SqlConnection
            Scon1.ConnectionString = SqlConstring
            If Scon1.State = ConnectionState.Closed Then Scon1.Open()
            Dim ath As Integer
            ath = 0
            Scom1 = New SqlClient.SqlCommand
            Scom1.Connection = Scon1
            Scom1.CommandType = CommandType.Text
            ' One command is built once and reused for every row; only the parameter values change
            ' inside the loop.
            Scom1.CommandText = "Update MainData set PrintName=@PrintName,PrintName1=@PrintName1 where MDCode=@MDCode and MFrmValue=2"
            Scom1.Parameters.Add("@PrintName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Scom1.Parameters.Add("@PrintName1", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Scom1.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.IsNewRow = False Then
                    ' The placeholder is turned back into an empty string, the value the load
                    ' query maps to the placeholder.
                    If row.Cells("PrintName").Value.ToString = "No Printer- بدون طابعه" Then
                        Scom1.Parameters(0).Value = ""
                    Else

                        Scom1.Parameters(0).Value = row.Cells("PrintName").Value.ToString
                    End If
                    If row.Cells("PrintName1").Value.ToString = "No Printer- بدون طابعه" Then
                        Scom1.Parameters(1).Value = ""
                    Else
                        Scom1.Parameters(1).Value = row.Cells("PrintName1").Value.ToString
                    End If
                    Scom1.Parameters(2).Value = row.Cells("MDCode").Value.ToString
                    ' ath keeps only the affected count of the last row executed. For example, if
                    ' the last row's update touches 0 rows, the settings below are not written and
                    ' the form stays open.
                    ath = Scom1.ExecuteNonQuery
                End If
            Next

            If ath > 0 Then
                '=========== حفظ الطابعات ============
                If CmbCashier1.SelectedIndex = 0 Then
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "printcashier", "")
                Else
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "printcashier", CmbCashier1.Text)
                End If
                If CmbCashier2.SelectedIndex = 0 Then
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "printcashier1", "")
                Else
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "printcashier1", CmbCashier2.Text)
                End If
                ' Booleans are stored as "True"/"False" and indexes as numbers, the forms ShowData
                ' parses back with CBool and Val.
                Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "CUPE1", CStr(ChCut1.Checked))
                Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "CUPE2", CStr(ChCut2.Checked))
                Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "Return", CStr(ChReturn.Checked))
                Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "Sales", CStr(ChSales.Checked))
                Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "Copy", CStr(DuCopy.SelectedIndex))
                Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "DisplayType", CStr(ChDisplayTypeOrder.Checked))
                Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "TypePrint", CStr(DUTypePrint.SelectedIndex))

                Me.Close()
            End If
            Scom1.Dispose()
            Scon1.Close()
        Catch ex As Exception
            ' Any failure while opening or updating shows its message. If it happens before the
            ' settings block, nothing is written to the user settings.
            MessageBox.Show(ex.Message)
        Finally
            If Scom1 IsNot Nothing Then Scom1.Dispose()
            If Scon1 IsNot Nothing Then Scon1.Dispose()
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' A click in the DeleteR column resets both printers of the current row to the
            ' placeholder in the grid only; the database changes on the next save.
            If e.ColumnIndex = DataGridView1.Columns.Item("DeleteR").Index Then
                DataGridView1.CurrentRow.Cells("PrintName").Value = "No Printer- بدون طابعه"
                DataGridView1.CurrentRow.Cells("PrintName1").Value = "No Printer- بدون طابعه"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError with an empty body stops the grid's default error dialog, for example
    ''' when a stored printer name is not among the installed printers.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Together with the handler below, this makes the two cut options mutually exclusive; checking
    ''' one clears the other, and both may be unchecked.
    ''' </summary>
    Private Sub ChCut1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChCut1.CheckedChanged
        If ChCut1.Checked = True Then
            ChCut2.Checked = False
        End If
    End Sub

    Private Sub ChCut2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChCut2.CheckedChanged
        If ChCut2.Checked = True Then
            ChCut1.Checked = False
        End If
    End Sub

    Private Sub DuCopy_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuCopy.SelectedItemChanged

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub
End Class
