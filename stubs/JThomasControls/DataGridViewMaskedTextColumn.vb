' Stand-in for the third-party grid column library (namespace JThomas.Controls): only the masked
' text column that the employee window's time columns use, written from that use. It is a plain
' text column: Mask (e.g. "00:00") is kept and bounds the length of what is typed; the characters
' are not checked against it.

''' <summary>
''' A grid column for text typed to a mask, such as a time "00:00".
''' </summary>
Public Class DataGridViewMaskedTextColumn
    Inherits DataGridViewTextBoxColumn

    Private MaskText As String = ""

    Public Property Mask As String
        Get
            Return MaskText
        End Get
        Set(ByVal value As String)
            MaskText = If(value, "")
            If MaskText <> "" Then MaxInputLength = MaskText.Length
        End Set
    End Property
End Class
