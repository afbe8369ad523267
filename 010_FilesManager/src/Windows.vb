' Windows that the program opens and whose own code is not in the first commit: each is
' an empty window named after its class, titled in Arabic and English, with the few members
' that its callers set.
Public Class FrmReportOfDeleteDoc
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfDeleteDoc" : Text = "حذف متعدد للمستندات - Bulk Delete Documents"
    End Sub
End Class
Public Class FrmUpdateSetting
    Inherits Form
    Public Sub New()
        Name = "FrmUpdateSetting" : Text = "إعادة ضبط الملف الحالي - Reset Current File"
    End Sub
End Class
