Imports System.Net.NetworkInformation

Public Class ClsInternet
    ''' <summary>
    ''' Whether the machine has a network connection: some interface other than the loopback is
    ''' up. It does not try to reach any server.
    ''' </summary>
    Public Function ConnectToInternet() As Boolean
        Try
            Return NetworkInterface.GetIsNetworkAvailable()
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
