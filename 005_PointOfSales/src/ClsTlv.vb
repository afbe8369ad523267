''' <summary>
''' The invoice's QR code text: seller, tax number, time, total and tax, each as a tag, its length
''' and its UTF-8 bytes, the whole in Base64.
''' </summary>
Public Class TLV
    Public Function GetTlv(ByVal Seller As String, ByVal TaxNo As String, ByVal Time As String, ByVal Total As String, ByVal Tax As String) As String
        Dim Bytes As New List(Of Byte)
        Dim Values() As String = {Seller, TaxNo, Time, Total, Tax}
        For I As Integer = 0 To Values.Length - 1
            Dim V() As Byte = System.Text.Encoding.UTF8.GetBytes(If(Values(I), ""))
            Bytes.Add(CByte(I + 1)) : Bytes.Add(CByte(V.Length)) : Bytes.AddRange(V)
        Next
        Return Convert.ToBase64String(Bytes.ToArray())
    End Function
End Class
