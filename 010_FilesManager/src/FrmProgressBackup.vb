Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Classes

''' <summary>
''' The progress window that makes and maintains company files. It does its work when shown and
''' closes when done. TR "N" creates the database named PathBackup on the server of the settings,
''' with its tables, views, procedures and first rows; TR "M" brings the current database up to
''' the schema, creating what is missing and keeping the data.
''' </summary>
Public Class FrmProgressBackup
    Inherits Form

    Public TR As String = ""
    Public PathBackup As String = ""
    ''' <summary>
    ''' True once the work has finished without an error.
    ''' </summary>
    Public Done As Boolean = False
    Friend WithEvents LblStatus As New Label
    Friend WithEvents ProgressBar1 As New ProgressBar
    Private Clsmain As New ClsClasses

    ''' <summary>
    ''' The user that a new file starts with, and his password.
    ''' </summary>
    Public Const SeedUserName As String = "admin"
    Public Const SeedPassword As String = "1234"

    Public Sub New()
        Name = "FrmProgressBackup"
        Text = "FilesManager"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ControlBox = False
        ClientSize = New Size(420, 80)
        LblStatus.SetBounds(12, 10, 396, 22)
        ProgressBar1.SetBounds(12, 40, 396, 24)
        Controls.AddRange({LblStatus, ProgressBar1})
    End Sub

    Private Function ServerConnectionString(ByVal Database As String) As String
        Dim Text As String = "Data Source=" & DbPath.Trim & ";"
        If Database <> "" Then Text &= "Initial Catalog=" & Database & ";"
        If Val(AppTyp) = 0 Then
            Return Text & "Integrated Security=True;"
        End If
        Return Text & "User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";"
    End Function

    ''' <summary>
    ''' The statements of the schema script, split at its GO lines.
    ''' </summary>
    Public Shared Function SchemaStatements() As List(Of String)
        Dim Script As String
        Using Reader As New StreamReader(GetType(FrmProgressBackup).Assembly.GetManifestResourceStream("FilesManager.Schema.sql"), Encoding.UTF8)
            Script = Reader.ReadToEnd
        End Using
        Dim Statements As New List(Of String)
        For Each Part As String In Regex.Split(Script, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            ' A part of comment lines alone is no statement.
            If Regex.IsMatch(Part, "^\s*[^-\s]", RegexOptions.Multiline) Then Statements.Add(Part.Trim)
        Next
        Return Statements
    End Function

    Private Sub FrmProgressBackup_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Try
            If TR = "N" Then
                CreateFile()
            ElseIf TR = "M" Then
                MaintainFile(SqlConstring)
            End If
            Done = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Close()
    End Sub

    Private Sub ShowStep(ByVal Text As String, ByVal Value As Integer, ByVal Maximum As Integer)
        LblStatus.Text = Text
        ProgressBar1.Maximum = Math.Max(Maximum, 1)
        ProgressBar1.Value = Math.Min(Value, ProgressBar1.Maximum)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Creates the database, runs the whole script on it and adds the first user.
    ''' </summary>
    Private Sub CreateFile()
        ShowStep(PathBackup, 0, 1)
        Using Con As New SqlConnection(ServerConnectionString(""))
            Con.Open()
            Using Cmd As New SqlCommand("CREATE DATABASE [" & PathBackup.Replace("]", "]]") & "]", Con)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        Using Con As New SqlConnection(ServerConnectionString(PathBackup))
            Con.Open()
            Dim Statements As List(Of String) = SchemaStatements()
            For i As Integer = 0 To Statements.Count - 1
                ShowStep(PathBackup, i + 1, Statements.Count)
                Using Cmd As New SqlCommand(Statements(i), Con)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
            AddSeedUser(Con)
        End Using
    End Sub

    ''' <summary>
    ''' The first user of a new file, with every permission in the first branch and its warehouse;
    ''' the password is stored encrypted.
    ''' </summary>
    Private Sub AddSeedUser(ByVal Con As SqlConnection)
        Using Cmd As New SqlCommand("INSERT INTO UsersData (UserID,UserName,UserPassword,NoActive,TypeUser,MinuteWait) VALUES (1,@Name,@Password,0,0,0)", Con)
            Cmd.Parameters.AddWithValue("@Name", SeedUserName)
            Cmd.Parameters.AddWithValue("@Password", Encr_Descr_Class.Encrypt(SeedPassword))
            Cmd.ExecuteNonQuery()
        End Using
        Using Cmd As New SqlCommand("INSERT INTO UserDataPermission (UserID,BranchID,PermssisonString,WareHouseID,WarehouseFromID,BranchFromID,CashierID,SalesmanID,CostCenterID) VALUES (1,1,@Per,2,2,1,0,0,0)", Con)
            Cmd.Parameters.AddWithValue("@Per", New String("1"c, CInt(New ClsPermissions().PermissionStringLength)))
            Cmd.ExecuteNonQuery()
        End Using
        Using Cmd As New SqlCommand("INSERT INTO UserDataPermissionHR (UserID,BranchID,PermssisonString) VALUES (1,1,@Per)", Con)
            Cmd.Parameters.AddWithValue("@Per", New String("1"c, New ClsPermissions().PermissionStringLengthHR))
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Runs the script on an existing file: a table that is there gets only its missing columns,
    ''' a view, procedure or trigger that is there stays, and the first rows of a new file are not
    ''' added.
    ''' </summary>
    Public Sub MaintainFile(ByVal ConString As String)
        Using Con As New SqlConnection(ConString)
            Con.Open()
            Dim Statements As List(Of String) = SchemaStatements()
            For i As Integer = 0 To Statements.Count - 1
                ShowStep(Con.Database, i + 1, Statements.Count)
                Dim Statement As String = Statements(i)
                Dim Table As Match = Regex.Match(Statement, "^CREATE\s+TABLE\s+\[?(\w+)\]?", RegexOptions.IgnoreCase)
                If Table.Success Then
                    Dim Columns As DataTable = TableColumns(Con, Table.Groups(1).Value)
                    If Columns Is Nothing Then
                        Execute(Con, Statement)
                    Else
                        AddMissingColumns(Con, Table.Groups(1).Value, Statement, Columns)
                    End If
                ElseIf Regex.IsMatch(Statement, "^CREATE\s+(VIEW|PROCEDURE|PROC|TRIGGER)\b", RegexOptions.IgnoreCase) Then
                    ' An object that is already there makes the statement fail; it is kept as it is.
                    Try
                        Execute(Con, Statement)
                    Catch ex As SqlException
                    End Try
                End If
            Next
        End Using
    End Sub

    Private Sub Execute(ByVal Con As SqlConnection, ByVal Sql As String)
        Using Cmd As New SqlCommand(Sql, Con)
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The table's columns, or Nothing when the table is not there.
    ''' </summary>
    Private Function TableColumns(ByVal Con As SqlConnection, ByVal Table As String) As DataTable
        Try
            Using Ad As New SqlDataAdapter("SELECT * FROM [" & Table & "] WHERE 1=0", Con)
                Dim Tb As New DataTable
                Ad.Fill(Tb)
                Return Tb
            End Using
        Catch ex As SqlException
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds each column of the CREATE TABLE statement (one column a line) that the table lacks.
    ''' </summary>
    Private Sub AddMissingColumns(ByVal Con As SqlConnection, ByVal Table As String, ByVal Statement As String, ByVal Columns As DataTable)
        For Each Line As String In Statement.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(1)
            Dim Column As Match = Regex.Match(Line.Trim.TrimEnd(","c), "^\[?(\w+)\]?\s+(.+)$")
            If Not Column.Success OrElse Regex.IsMatch(Column.Groups(1).Value, "^(PRIMARY|CONSTRAINT|UNIQUE|FOREIGN)$", RegexOptions.IgnoreCase) Then Continue For
            If Columns.Columns.Contains(Column.Groups(1).Value) Then Continue For
            Dim Definition As String = Column.Groups(2).Value
            ' The last column may carry the closing bracket of the column list.
            If Definition.Split("("c).Length < Definition.Split(")"c).Length Then Definition = Definition.Substring(0, Definition.LastIndexOf(")"c))
            Definition = Regex.Replace(Definition, "\s+(PRIMARY\s+KEY|IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\))", "", RegexOptions.IgnoreCase)
            Execute(Con, "ALTER TABLE [" & Table & "] ADD [" & Column.Groups(1).Value & "] " & Definition)
        Next
    End Sub
End Class
