Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Reversible encryption of the stored passwords, the trial counter and the activation key.
''' Encrypt gives Base64 text; Decrypt turns it back, and gives "" for text it cannot read.
''' </summary>
Public Class Encr_Descr_Class
    Private Shared ReadOnly KeyText As String = "Classes.Encr_Descr_Class"

    Private Shared Function GetProvider() As TripleDESCryptoServiceProvider
        Dim Provider As New TripleDESCryptoServiceProvider
        Using Md5 As New MD5CryptoServiceProvider
            Provider.Key = Md5.ComputeHash(Encoding.UTF8.GetBytes(KeyText))
        End Using
        Provider.Mode = CipherMode.ECB
        Provider.Padding = PaddingMode.PKCS7
        Return Provider
    End Function

    Public Shared Function Encrypt(ByVal PlainText As String) As String
        Dim Data As Byte() = Encoding.UTF8.GetBytes(CStr(PlainText))
        Using Provider = GetProvider()
            Return Convert.ToBase64String(Provider.CreateEncryptor.TransformFinalBlock(Data, 0, Data.Length))
        End Using
    End Function

    Public Shared Function Decrypt(ByVal CipherText As String) As String
        Try
            Dim Data As Byte() = Convert.FromBase64String(CStr(CipherText))
            Using Provider = GetProvider()
                Return Encoding.UTF8.GetString(Provider.CreateDecryptor.TransformFinalBlock(Data, 0, Data.Length))
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
