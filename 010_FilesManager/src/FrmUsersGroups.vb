''' <summary>
''' The users' groups window that the main window's System menu opens.
''' </summary>
Public Class FrmUsersGroups
    Inherits Form

    Public Sub New()
        Name = "FrmUsersGroups"
        Text = "مجموعات المستخدمين - Users groups"
    End Sub
End Class
