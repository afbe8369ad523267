' Windows that the program opens and whose own code is not in the first commit: each is
' an empty window named after its class, titled in Arabic and English, with the few members
' that its callers set.
Public Class FrmAboutBox
    Inherits Form
    ''' <summary>
    ''' As in every window here, the constructor sets only Name and the bilingual caption, so a
    ''' caller that changes Text after New keeps its own caption.
    ''' </summary>
    Public Sub New()
        Name = "FrmAboutBox" : Text = "حول البرنامج - About"
    End Sub
End Class
Public Class FrmCurrentSystem
    Inherits Form
    Public Sub New()
        Name = "FrmCurrentSystem" : Text = "المستخدمون الحاليون - Current Users"
    End Sub
End Class
Public Class FrmDesignCheck
    Inherits Form
    Public Sub New()
        Name = "FrmDesignCheck" : Text = "تصميم الشيكات - Cheque Designer"
    End Sub
End Class
Public Class FrmDiscountCards
    Inherits Form
    Public Sub New()
        Name = "FrmDiscountCards" : Text = "بطاقات الخصم - Discount Cards"
    End Sub
End Class
Public Class FrmDisplayCashier
    Inherits Form
    Public Sub New()
        Name = "FrmDisplayCashier" : Text = "شاشة عرض الكاشير - Cashier Display"
    End Sub
End Class
Public Class FrmDisplayCustomer
    Inherits Form
    Public Sub New()
        ' Shares "شاشة عرض" with FrmDisplayCashier; the second word, Cashier or Customer in
        ' English, is what differs.
        Name = "FrmDisplayCustomer" : Text = "شاشة عرض العميل - Customer Display"
    End Sub
End Class
Public Class FrmElectronicScales
    Inherits Form
    Public Sub New()
        Name = "FrmElectronicScales" : Text = "الموازين الإلكترونية - Electronic Scales"
    End Sub
End Class
Public Class FrmOptionsSystem
    Inherits Form
    Public Sub New()
        Name = "FrmOptionsSystem" : Text = "خيارات النظام - System Options"
    End Sub
End Class
Public Class FrmPrintes
    Inherits Form
    Public Sub New()
        ' Name keeps the class's spelling FrmPrintes exactly, so anything that matches this window
        ' by Name must use that spelling, not the caption's wording.
        Name = "FrmPrintes" : Text = "إعدادات الطابعات - Printer Settings"
    End Sub
End Class
Public Class FrmRecordUsers
    Inherits Form
    Public Sub New()
        Name = "FrmRecordUsers" : Text = "سجل النظام - System Log"
    End Sub
End Class
Public Class FrmSettingBanksSpan
    Inherits Form
    Public Sub New()
        ' This window, FrmSettingEmail and FrmSettingSMS all open with "إعدادات" in Arabic and end
        ' with "Settings" in English, so they are told apart only by the word in between.
        Name = "FrmSettingBanksSpan" : Text = "إعدادات الشبكات البنكية - Bank Network Settings"
    End Sub
End Class
Public Class FrmSettingEmail
    Inherits Form
    Public Sub New()
        Name = "FrmSettingEmail" : Text = "إعدادات البريد الإلكتروني - E-mail Settings"
    End Sub
End Class
Public Class FrmSettingSMS
    Inherits Form
    Public Sub New()
        Name = "FrmSettingSMS" : Text = "إعدادات الرسائل النصية - SMS Settings"
    End Sub
End Class
