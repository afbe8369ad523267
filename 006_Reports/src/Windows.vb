' Windows that the program opens and whose own code is not in the first commit: each is
' an empty window named after its class, titled in Arabic and English, with the few members
' that its callers set.
Public Class FrmDesgnReport
    Inherits Form
    Public Sub New()
        Name = "FrmDesgnReport" : Text = "تصميم التقارير - Report Designer"
    End Sub
End Class
