' Stand-in for the maker's registration and licence web service (SettingSystem.LanmeBexReg.Service).
' It reaches no server and always refuses: no product key is known, no mail is sent, no setting
' file is given and nothing is recorded, so no copy is ever activated or extended through it.

''' <summary>
''' The calls the program makes on the registration service, each answering as a refusal.
''' </summary>
Public Class Service
    ''' <summary>
    ''' Looks a product key up: "0" means the key is not known.
    ''' </summary>
    Public Function SelectInformation(ByVal ProductKey As String, ByVal InvoiceDate As String, ByVal InvoiceNo As String, ByVal TypeNo As Integer) As String
        Return "0"
    End Function

    ''' <summary>
    ''' Mails the activation code to the maker: "False", nothing is sent.
    ''' </summary>
    Public Function SendEmailsActivetion(ByVal CompanyName As String, ByVal InvoiceNo As String, ByVal InvoiceDate As String, ByVal ProductKey As String,
                                         ByVal Version As String, ByVal ProgramName As String, ByVal ProcessorSerial As String, ByVal BoardSerial As String,
                                         ByVal ComputerName As String, ByVal UserID As String, ByVal Code As String, ByVal DBName As String,
                                         ByVal ItemsCount As String, ByVal SalesCount As String, ByVal PurchasesCount As String,
                                         ByVal ReceiptsCount As String, ByVal PaymentsCount As String, ByVal EntriesCount As String,
                                         ByVal TypeCode As String) As String
        Return "False"
    End Function

    ''' <summary>
    ''' Records an activation: nothing changes.
    ''' </summary>
    Public Sub UpdateInformation(ByVal ProcessorSerial As String, ByVal BoardSerial As String, ByVal ProductKey As String, ByVal InvoiceDate As String, ByVal InvoiceNo As String, ByVal TypeNo As Integer)
    End Sub

    ''' <summary>
    ''' Mails a password or a code to the user's support contact: "False", nothing is sent.
    ''' </summary>
    Public Function SendEmails(ByVal DBName As String, ByVal UserName As String, ByVal Text As String, ByVal Detail As String, ByVal Server As String, ByVal TypeCode As String) As String
        Return "False"
    End Function

    ''' <summary>
    ''' The password that unlocks the file-setting window: "", so the window is not offered.
    ''' </summary>
    Public Function GetSettingFile() As String
        Return ""
    End Function
End Class
