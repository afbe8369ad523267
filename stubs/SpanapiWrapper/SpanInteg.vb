' Stand-in for the bank-card terminal's library (namespace SpanapiWrapper): the members the
' payment dialog calls, written from those calls. The terminal hangs on a serial port; a port that
' the machine does not have answers "not found", and a sale on it is refused with a reply of the
' form the dialog reads (Root/Result@English, Root/CardScheme@ID).

Imports System.IO.Ports
Imports System.Text

Public Class SpanInteg
    ''' <summary>0 when the terminal's port is on this machine, 1 when it is not.</summary>
    Public Function CheckExistance(ByVal Port As String) As Long
        Return If(Array.IndexOf(SerialPort.GetPortNames(), Port) >= 0, 0, 1)
    End Function

    ''' <summary>
    ''' Sends a transaction (e.g. "SALE" of Amount hundredths) to the terminal on Port and writes its
    ''' XML reply into Reply; 0 when approved. With no terminal answering, the sale is declined.
    ''' </summary>
    Public Function PerformMadaEcrTrxWithCom(ByVal Port As String, ByVal TrxType As String, ByVal Pad As String, ByVal Amount As String, ByVal Extra As String, ByVal Reply As StringBuilder, ByRef ReplyLen As Long) As Long
        Dim Found As Long = CheckExistance(Port)
        Reply.Clear()
        Reply.Append("<Root><Result English=""" & If(Found = 0, "NO RESPONSE", "DECLINED") & """/><CardScheme ID=""""/><Amount>" & Amount & "</Amount><Type>" & TrxType & "</Type></Root>")
        ReplyLen = Reply.Length
        Return 1
    End Function
End Class
