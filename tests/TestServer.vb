Imports System.Data.SqlClient

''' <summary>
''' Databases on the SQL Server stand-in that run-tests.sh starts (its port in SQLSERVER_PORT).
''' </summary>
Public Module TestServer
    Public ReadOnly Property ServerAddress As String
        Get
            Return "127.0.0.1," & Environment.GetEnvironmentVariable("SQLSERVER_PORT")
        End Get
    End Property

    Public Function ConnectionString(ByVal Database As String) As String
        Return "Data Source=" & ServerAddress & ";Initial Catalog=" & Database & ";User ID=sa;Password=sa;"
    End Function

    ''' <summary>
    ''' Creates an empty database with a new name and runs the statements on it.
    ''' </summary>
    Public Function NewDatabase(ByVal Prefix As String, ByVal ParamArray Statements() As String) As String
        Dim Name As String = Prefix & Guid.NewGuid.ToString("N").Substring(0, 8)
        Execute(ConnectionString(""), "CREATE DATABASE " & Name)
        For Each Statement As String In Statements
            Execute(ConnectionString(Name), Statement)
        Next
        Return ConnectionString(Name)
    End Function

    ''' <summary>
    ''' A new company file made by FrmProgressBackup, as the login window makes one.
    ''' </summary>
    Public Function NewCompanyDatabase(ByVal Name As String) As String
        Dim Files As New FilesManager.ClsFiles
        Files.Setvalues("", "", "", "", "False", "ar-Sa", "", ServerAddress, "1", "sa", "sa")
        Using Pr As New FilesManager.FrmProgressBackup With {.TR = "N", .PathBackup = Name}
            Pr.ShowDialog()
        End Using
        Return ConnectionString(Name)
    End Function

    Public Sub Execute(ByVal ConString As String, ByVal Sql As String)
        Using Con As New SqlConnection(ConString)
            Con.Open()
            Using Cmd As New SqlCommand(Sql, Con)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Scalar(ByVal ConString As String, ByVal Sql As String) As Object
        Using Con As New SqlConnection(ConString)
            Con.Open()
            Using Cmd As New SqlCommand(Sql, Con)
                Return Cmd.ExecuteScalar
            End Using
        End Using
    End Function
End Module
