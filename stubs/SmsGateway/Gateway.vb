' Stand-in for the SMS gateway that the program's text messages go through: no gateway can be
' reached here, so each message (number, title, text) is written to a file of its own in the
' Outbox folder beside the program, and the message counts as sent.

Imports System.IO

Public Class Gateway
    ''' <summary>The folder the messages are written to.</summary>
    Public Shared ReadOnly Property Outbox As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Outbox")
        End Get
    End Property

    ''' <summary>Writes the message to the outbox; True once it is there.</summary>
    Public Function Send(ByVal Mobile As String, ByVal Title As String, ByVal Text As String) As Boolean
        If String.IsNullOrWhiteSpace(Mobile) Then Return False
        Directory.CreateDirectory(Outbox)
        File.WriteAllText(Path.Combine(Outbox, Format(Now, "yyyyMMdd-HHmmss-") & Guid.NewGuid.ToString("N").Substring(0, 8) & ".txt"),
                          "To: " & Mobile & Environment.NewLine & "Title: " & Title & Environment.NewLine & Environment.NewLine & Text)
        Return True
    End Function
End Class
