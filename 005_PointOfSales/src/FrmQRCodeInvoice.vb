' Displays the QR code image stored for one invoice. The caller sets ID to an invoice code before
' the form loads. Load then reads the QrCode column of AllInvoices for that code and shows it in
' PCItems. Escape closes the form.
Imports System.IO
Imports System.Data.SqlClient
Public Class FrmQRCodeInvoice
    Public ID As String = ""

    Private Sub FrmQRCodeInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SHOWPHOTORCODE()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Close()
        End If
    End Function


    Private Sub SHOWPHOTORCODE()
        Try
            Dim CONN As SqlConnection
            CONN = New SqlConnection
            CONN.ConnectionString = SqlConstring
            Dim filter As String = "Select QrCode from AllInvoices Where InvoiceCode=@InvoiceCode"
            If CONN.State = ConnectionState.Open Then CONN.Close()
            CONN.Open()
            Try
                Using cmd As New SqlCommand(filter, CONN)
                    cmd.Parameters.AddWithValue("@InvoiceCode", ID)
                    Dim buffer As Byte()
                    Dim stream As MemoryStream
                    buffer = DirectCast(cmd.ExecuteScalar(), Byte())
                    ' An empty blob leaves the picture box blank. A missing row or a NULL value
                    ' throws instead, and the outer Catch swallows it.
                    If buffer.Length > 0 Then
                        stream = New MemoryStream(buffer, True)
                        stream.Write(buffer, 0, buffer.Length)
                        ' The image is copied into a new Bitmap because a GDI+ Bitmap depends on
                        ' its source stream, which is closed right after.
                        Using img As New Bitmap(stream)
                            PCItems.Image = New Bitmap(img)
                        End Using
                        stream.Close()
                    End If
                End Using
            Finally
                CONN.Close()
            End Try
        Catch ex As Exception

        End Try
    End Sub
End Class
