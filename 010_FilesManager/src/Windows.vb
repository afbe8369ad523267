' Windows that the program opens and whose own code is not in the first commit: each is
' an empty window named after its class, titled in Arabic and English, with the few members
' that its callers set.
Public Class FrmArchive
    Inherits Form
    ''' <summary>
    ''' Only Name and Text are set, so size, position and every other property keep the defaults of
    ''' Form, and the Arabic part of each title comes before the English one.
    ''' </summary>
    Public Sub New()
        Name = "FrmArchive" : Text = "أرشيف السنوات المالية - Financial Years Archive"
    End Sub
End Class
Public Class FrmBachground
    Inherits Form
    Public Sub New()
        ' The Name text is spelled exactly as the class name, which differs from the wording of
        ' the title; code that looks a window up by Name has to use this spelling.
        Name = "FrmBachground" : Text = "تغيير الخلفية - Change Background"
    End Sub
End Class
Public Class FrmBackup
    Inherits Form
    Public Sub New()
        Name = "FrmBackup" : Text = "النسخ الاحتياطي - Backup"
    End Sub
End Class
Public Class FrmCalnderEvenvt
    Inherits Form
    Public Sub New()
        Name = "FrmCalnderEvenvt" : Text = "تقويم المواعيد - Events Calendar"
    End Sub
End Class
Public Class FrmChangePass
    Inherits Form
    Public Sub New()
        Name = "FrmChangePass" : Text = "تغيير كلمة المرور - Change Password"
    End Sub
End Class
Public Class FrmColorForm
    Inherits Form
    Public Sub New()
        Name = "FrmColorForm" : Text = "ألوان الواجهة - Interface Colors"
    End Sub
End Class
Public Class FrmEmail
    Inherits Form
    Public Sub New()
        Name = "FrmEmail" : Text = "إرسال بريد إلكتروني - Send E-mail"
    End Sub
End Class
Public Class FrmPermissionsUsers
    Inherits Form
    Public Sub New()
        Name = "FrmPermissionsUsers" : Text = "المستخدمون - Users"
    End Sub
End Class
Public Class FrmReportOfDeleteDoc
    Inherits Form
    Public Sub New()
        Name = "FrmReportOfDeleteDoc" : Text = "حذف متعدد للمستندات - Bulk Delete Documents"
    End Sub
End Class
Public Class FrmSendSMS
    Inherits Form
    Public Sub New()
        Name = "FrmSendSMS" : Text = "إرسال رسائل نصية - Send SMS"
    End Sub
End Class
Public Class FrmTask
    Inherits Form
    Public Sub New()
        Name = "FrmTask" : Text = "المهام والرسائل - Tasks and Messages"
    End Sub
End Class
''' <summary>
''' The class name speaks of settings while the title offers a reset of the current file; this class
''' holds nothing beyond that title.
''' </summary>
Public Class FrmUpdateSetting
    Inherits Form
    Public Sub New()
        Name = "FrmUpdateSetting" : Text = "إعادة ضبط الملف الحالي - Reset Current File"
    End Sub
End Class
