' Windows that the program opens and whose own code is not in the first commit: each is
' an empty window named after its class, titled in Arabic and English, with the few members
' that its callers set.
Public Class FrmSettingSyn
    Inherits Form
    Public Sub New()
        Name = "FrmSettingSyn" : Text = "إعدادات المزامنة - Synchronization Settings"
    End Sub
End Class
Public Class Synchroniz
    Inherits Form
    Public Sub New()
        Name = "Synchroniz" : Text = "مزامنة البيانات - Data Synchronization"
    End Sub
    ''' <summary>Who started the synchronization ("1" the toolbar button); set before Show.</summary>
    Public TypeSyn As String = ""
End Class
