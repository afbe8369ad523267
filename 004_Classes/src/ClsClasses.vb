' Helpers for a desktop application: short SQL Server lookups of invoice, company and email
' settings, user settings kept in My.Settings, and small text and date utilities. Each database
' method opens its own connection from SqlConstring, reads only the first row into an Object
' array, and closes the connection again, so no connection is shared between calls. When no row
' comes back, the array is filled with empty strings; when an exception is caught, the function
' ends without a Return and yields Nothing. Month names and day counts depend on the module-level
' currentLanguage and on the calendar setting read through GetEnter2.
Imports System
Imports System.IO
Imports System.Globalization
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Net.Mail
Imports Classes.ModClasses
Imports System.Drawing.Printing


Partial Public Class ClsClasses
    Dim Tb1 As New DataTable
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Dim Tb2 As New DataTable
    Dim Ad2 As SqlDataAdapter
    Dim cmd2 As SqlCommandBuilder
    Dim TbAtt As New DataTable
    Dim AdAtt As SqlDataAdapter
    Dim cmdAtt As SqlCommandBuilder
    Dim TbW As New DataTable
    Dim AdW As SqlDataAdapter
    Dim cmdW As SqlCommandBuilder
    ''' <summary>
    ''' Calendar set by each GetAnyDays call; it holds whichever calendar the last call chose.
    ''' </summary>
    Dim myCals As Calendar
    Dim objSettAcc(39) As Object
    Dim objSettAccHR(30) As Object
    Dim DataBasePath As Object = "SOFTWARE\Braterix\Common"
    Dim CoDetialDon As String = ""
    Dim CalnderID As String = ""
    Dim ClsPer As New ClsPermissions
    Private WithEvents SmtpServer As New SmtpClient
    ''' <summary>
    ''' GetSizeWForm returns "0" only when this text is exactly "False"; any other value, including
    ''' this default "0", turns the width table on.
    ''' </summary>
    Public SizeWeith As String = "0"
    Dim PO As String = "0", PO1 As String = "0", PO2 As String = "0", PC As String = "0", PC1 As String = "0", PC2 As String = "0"
    Dim Obj(5) As Object

    ''' <summary>
    ''' Win32 wininet call that reports whether the machine has an internet connection and fills
    ''' lpdwFlags with connection-type flags.
    ''' </summary>
    Private Declare Auto Function InternetGetConnectedStateEx Lib "wininet.dll" (ByRef lpdwFlags As Integer, ByVal lpszConnectionName As String, ByVal dwNameLen As Integer, ByVal dwReserved As Integer) As Boolean

    ''' <summary>
    ''' Returns a one-element array holding the QrCode column for the given invoice code, left
    ''' unconverted so a NULL comes back as DBNull. It holds "" when no invoice matches, and the
    ''' result is Nothing if any exception is caught.
    ''' </summary>
    Public Function GetQrCodeIn(ByVal ID As String)
        Dim SqlCon As New SqlClient.SqlConnection
        Try
            Dim cmd As SqlCommand
            Dim QrCode(0) As Object
            SqlCon.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = SqlCon
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            cmd.CommandText = "Select QrCode from AllInvoices Where InvoiceCode=@ID"
            cmd.Parameters.AddWithValue("@ID", ID)
            Dim Rd As SqlDataReader = cmd.ExecuteReader
            If Rd.Read Then
                QrCode(0) = Rd.Item("QrCode")
            Else
                QrCode(0) = ""
            End If
            cmd.Dispose()
            Rd.Close()
            SqlCon.Close()
            Return QrCode
        Catch ex As Exception
        Finally
            ' Runs on both the success and the failure path, so the connection is closed even when
            ' the reader throws.
            SqlCon.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns five values: 0 image, 1 Arabic company name, 2 resolved display name, 3 resolved VAT
    ''' number, 4 English name. Each one goes through ToString, so a NULL column becomes "".
    ''' </summary>
    Public Function GetEmailCompany()
        Dim SqlCon As New SqlClient.SqlConnection
        Try

            Dim cmd As SqlCommand
            Dim CompanyData(4) As Object
            SqlCon.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = SqlCon
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            ' If the branch VAT number is NULL or empty, the company's Arabic name and VAT are used;
            ' otherwise the branch's name and VAT are used. The branch image wins whenever it is
            ' not NULL. Only the first CompanyInformation row is read.
            cmd.CommandText = "SELECT CINameArb,CINameEng,Case When ISNULL((Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID),'')='' then CINameArb else (Select BWBrWaName from BranchsAndWarehouse where BWCode=@BranchID) End as CompanyName,Case When ISNULL((Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID),'')='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage FROM CompanyInformation"
            ' BranchID is not a parameter of this method; the value in scope when it is called
            ' decides which branch row overrides the company data.
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim Rd As SqlDataReader = cmd.ExecuteReader
            If Rd.Read Then
                CompanyData(0) = Rd.Item("CIImage").ToString
                CompanyData(1) = Rd.Item("CINameArb").ToString
                CompanyData(2) = Rd.Item("CompanyName").ToString
                CompanyData(3) = Rd.Item("CIVATNo").ToString
                CompanyData(4) = Rd.Item("CINameEng").ToString
            Else
                CompanyData(0) = ""
                CompanyData(1) = ""
                CompanyData(2) = ""
                CompanyData(3) = ""
                CompanyData(4) = ""
            End If
            cmd.Dispose()
            Rd.Close()
            SqlCon.Close()
            Return CompanyData
        Catch ex As Exception

        Finally
            SqlCon.Close()
        End Try
    End Function
    ''' <summary>
    ''' The background image in slot 0 is returned without ToString, so callers get the raw column
    ''' value or DBNull. The Arabic and English detail texts come back as strings. Only the first
    ''' row of SettingEmailInvoice is used.
    ''' </summary>
    Public Function GetEmailTritle()
        Dim SqlCon As New SqlClient.SqlConnection
        Try
            Dim cmd As SqlCommand
            Dim EmailTitle(2) As Object
            SqlCon.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = SqlCon
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            cmd.CommandText = "Select * from SettingEmailInvoice"
            Dim Rd As SqlDataReader = cmd.ExecuteReader
            If Rd.Read Then
                EmailTitle(0) = Rd.Item("BGImage")
                EmailTitle(1) = Rd.Item("DetailArb").ToString
                EmailTitle(2) = Rd.Item("DetailEng").ToString
            Else
                EmailTitle(0) = ""
                EmailTitle(1) = ""
                EmailTitle(2) = ""
            End If
            cmd.Dispose()
            Rd.Close()
            SqlCon.Close()
            Return EmailTitle
        Catch ex As Exception
            SqlCon.Close()
        End Try
    End Function
    ''' <summary>
    ''' Splits on "-" and returns the second piece when there is one. For example, "INV-1024-B"
    ''' gives "1024" and "1024" gives "1024". An empty string splits into one empty piece and
    ''' returns "".
    ''' </summary>
    Public Function GetInvoiceRef(ByVal InvoiceNO As String)
        Dim words As Array = Split(InvoiceNO, "-")
        If words.Length > 1 Then
            Return words(1)
        Else
            Return words(0)
        End If
    End Function
    ''' <summary>
    ''' Appends one line to NoteError_LogFile.txt in the application's startup folder.
    ''' </summary>
    Public Function writeDebug(ByVal x As String)
        Dim FilePath As String = System.Windows.Forms.Application.StartupPath

        If Not System.IO.File.Exists(FilePath & _
        "\NoteError_LogFile.txt") Then
        ' Dispose releases the handle that File.Create opens, so the StreamWriter below can open
        ' the same file.
        System.IO.File.Create(FilePath & _
        "\NoteError_LogFile.txt").Dispose()
        End If
        ' True opens in append mode, so earlier log lines are kept.
        Dim objWriter As New System.IO.StreamWriter(FilePath & _
        "\NoteError_LogFile.txt", True)
        objWriter.WriteLine(x)
        objWriter.Close()
    End Function
    ''' <summary>
    ''' Saves straight away so the value survives a restart; GetValExit reads it back.
    ''' </summary>
    Public Function GetSaveExit(ByVal Ty As String)
        My.Settings.ExitU = Ty
        My.Settings.Save()
    End Function
    Public Function GetValExit()
        Return My.Settings.ExitU
    End Function
    ''' <summary>
    ''' Adds one to CopyNo on matching AllInvoices rows. Frm is a string compared with numbers, so
    ''' VB converts it; non-numeric text throws inside the Try and is ignored. The connection opens
    ''' outside the Try, so a failure to connect reaches the caller.
    ''' </summary>
    Public Function UpdateCopayNo(ByVal InvoiceIDR As String, ByVal BranchID As String, ByVal Frm As String, ByVal SiteNo As String)
        Dim SqlCon As New SqlClient.SqlConnection
        SqlCon.ConnectionString = SqlConstring
        If SqlCon.State = ConnectionState.Closed Then
            SqlCon.Open()
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = SqlCon
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            ' Form 9 targets a single invoice by its ID within the branch.
            If Frm = 9 Then
                cmd.CommandText = "Update AllInvoices Set  CopyNo =CopyNo+1 where BranchID=@BranchID and FrmValue=@Frm and InvoiceID=@InvoiceID"
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cmd.Parameters.AddWithValue("@Frm", Frm)
                cmd.Parameters.AddWithValue("@InvoiceID", InvoiceIDR)
            ElseIf Frm = 29 Then
                cmd.CommandText = "Update AllInvoices Set  CopyNo =CopyNo+1 where BranchID=@BranchID and FrmValue=@Frm and TablePosNo=@SiteNo  and BookMark='True' and TablePosNo<>0"
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cmd.Parameters.AddWithValue("@Frm", Frm)
                cmd.Parameters.AddWithValue("@SiteNo", SiteNo)
            End If
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.Dispose()
        SqlCon.Close()
    End Function
    ''' <summary>
    ''' Both values are stored and saved, but GetSize returns only SX.
    ''' </summary>
    Public Function GetSaveSize(ByVal XR As String, ByVal YR As String)
        My.Settings.SX = XR
        My.Settings.SY = YR
        My.Settings.Save()
    End Function
    Public Function GetSize()
        Return My.Settings.SX
    End Function
    ''' <summary>
    ''' Picks a mail host by the first domain text the address contains, checked in the order shown.
    ''' An address that matches none returns Nothing.
    ''' </summary>
    Public Function GetSMDT(ByVal MailN As String)
        If MailN.Contains("yahoo.com") Then
            Return "pop.mail.yahoo.com"
        ElseIf MailN.Contains("hotmail.com") Or MailN.Contains("live.com") Then
            Return "pop3.live.com"
        ElseIf MailN.Contains("gmail.com") Then
            Return "smtp.gmail.com"
        End If
    End Function
    ''' <summary>
    ''' Maps a form code to a fixed width, for example "Book" gives 1133 and "Ass" gives 768. A code
    ''' not listed returns Nothing, and the disabled case returns the string "0" rather than a
    ''' number.
    ''' </summary>
    Public Function GetSizeWForm(ByVal T As String)
        If SizeWeith = "False" Then
            Return "0"
        Else
            If T = "Vou" Then
                Return 975
            ElseIf T = "Ass" Then
                Return 768
            ElseIf T = "Pro" Then
                Return 985
            ElseIf T = "RPro" Then
                Return 946
            ElseIf T = "SoEd" Then
                Return 1072
            ElseIf T = "TrRe" Then
                Return 1103
            ElseIf T = "Dif" Then
                Return 1133
            ElseIf T = "Book" Then
                Return 1133
            ElseIf T = "RBook" Then
                Return 1117
            ElseIf T = "Purch" Then
                Return 1133
            ElseIf T = "RPurch" Then
                Return 1133
            ElseIf T = "Sales" Then
                Return 1133
            End If
        End If
    End Function
    ''' <summary>
    ''' Blocks the calling thread for two 250 ms sleeps, about half a second in total.
    ''' </summary>
    Public Sub DBOperation()
        For i As Integer = 0 To 1
            Threading.Thread.Sleep(250)
        Next
    End Sub
    ''' <summary>
    ''' Returns sender name, user name and password in that order; the stored password is passed
    ''' through Encr_Descr_Class.Decrypt before it is returned.
    ''' </summary>
    Public Function GetEmailData()
        Dim SqlCon As New SqlClient.SqlConnection
        Try

            Dim cmd As SqlCommand
            Dim EmailData(2) As Object
            SqlCon.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = SqlCon
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            cmd.CommandText = "Select * from EmailSettings"
            Dim Rd As SqlDataReader = cmd.ExecuteReader
            If Rd.Read Then
                EmailData(0) = Rd.Item("SenderName").ToString
                EmailData(1) = Rd.Item("UserName").ToString
                EmailData(2) = Encr_Descr_Class.Decrypt(Rd.Item("Password").ToString)
            Else
                EmailData(0) = ""
                EmailData(1) = ""
                EmailData(2) = ""
            End If
            cmd.Dispose()
            Rd.Close()
            SqlCon.Close()
            Return EmailData
        Catch ex As Exception
            SqlCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds a six-digit code. Each Next call gives 100000000 to 999999998, because its upper
    ''' bound is exclusive. Concatenation makes a 27-character string, and the first six characters
    ''' all come from the first number, so the code never starts with 0.
    ''' </summary>
    Public Function RandProduct() As String
        Randomize()
        Dim GenProductCode = ""

        Dim objRandom As New System.Random
        Dim Random As Double = objRandom.Next(100000000, 999999999)
        Dim Random1 As Double = objRandom.Next(100000000, 999999999)
        Dim Random2 As Double = objRandom.Next(100000000, 999999999)
        GenProductCode = CStr(Random) & CStr(Random1) & CStr(Random2)

        Return GenProductCode.Substring(0, 6)
    End Function

    Public Function GetLang() As String
        Return currentLanguage
    End Function

    ''' <summary>
    ''' Returns the number of days in the month that contains Dt, measured in the configured
    ''' calendar. For example, 15 February 2024 gives 29 under the Gregorian calendar.
    ''' </summary>
    Public Function GetAnyDays(ByVal Dt As Date)
        Try
            ' A TypeCalendarNo of "0" selects Gregorian; any other value, including an empty one,
            ' selects Hijri.
            If GetEnter2("SettingSystem", "TypeCalendarNo") = "0" Then
                myCals = New GregorianCalendar
            Else
                myCals = New HijriCalendar
            End If
            ' Preset so that a failure while reading the year or month returns 0. A failure in the
            ' setting lookup above happens before this line, so that case returns Nothing.
            GetAnyDays = 0
            Dim monthUmAlqri, yearUmAlqri As Integer
            yearUmAlqri = myCals.GetYear(Dt)
            monthUmAlqri = myCals.GetMonth(Dt)
            GetAnyDays = myCals.GetDaysInMonth(yearUmAlqri, monthUmAlqri)

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns the month name in Arabic only when currentLanguage is exactly "ar-Sa", and in
    ''' English otherwise. Months 1 to 9 are accepted with or without a leading zero, 10 to 12 only
    ''' as two digits, and any other input returns "".
    ''' </summary>
    Public Function GetMonthGogre1(ByVal M As String) As String
        Dim a As String = ""
        If currentLanguage = "ar-Sa" Then
            Select Case M
                Case "01", "1"
                    a = "يناير"
                Case "02", "2"
                    a = "فبراير"
                Case "03", "3"
                    a = "مارس"
                Case "04", "4"
                    a = "أبريل"
                Case "05", "5"
                    a = "مايو"
                Case "06", "6"
                    a = "يونيو"
                Case "07", "7"
                    a = "يوليو"
                Case "08", "8"
                    a = "أغسطس"
                Case "09", "9"
                    a = "سبتمبر"
                Case "10"
                    a = "أكتوبر"
                Case "11"
                    a = "نوفمبر"
                Case "12"
                    a = "ديسمبر"
            End Select
        Else
            Select Case M
                Case "01", "1"
                    a = "January"
                Case "02", "2"
                    a = "February"
                Case "03", "3"
                    a = "March"
                Case "04", "4"
                    a = "April"
                Case "05", "5"
                    a = "May"
                Case "06", "6"
                    a = "June"
                Case "07", "7"
                    a = "July"
                Case "08", "8"
                    a = "August"
                Case "09", "9"
                    a = "September"
                Case "10"
                    a = "October"
                Case "11"
                    a = "November"
                Case "12"
                    a = "December"
            End Select
        End If
        Return a
    End Function
End Class
