Imports Classes

Namespace Inventory_Account
''' <summary>
''' The trial warning shown at each log-in of a copy that is not activated: how many of the 100
''' trial starts are used.
''' </summary>
Public Class FrmDemoWarning
    Inherits Form

    Friend WithEvents LblMessage As New Label
    Friend WithEvents BtnOk As New Button
    Private Clsmain As New ClsClasses

    Public Sub New()
        Name = "FrmDemoWarning"
        Text = Clsmain.GetMsg("DemoN")
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MinimizeBox = False
        MaximizeBox = False
        ClientSize = New Size(360, 110)
        LblMessage.SetBounds(12, 12, 336, 50)
        LblMessage.TextAlign = ContentAlignment.MiddleCenter
        LblMessage.Text = Clsmain.GetMsg("DemoWarningN") & " " & StartsUsed() & " / 100"
        BtnOk.SetBounds(137, 72, 85, 28)
        BtnOk.Text = Clsmain.GetMsg("OkN")
        Controls.AddRange({LblMessage, BtnOk})
        AcceptButton = BtnOk
        CancelButton = BtnOk
    End Sub

    ''' <summary>
    ''' The trial counter that the start of the program keeps (encrypted) in the registry.
    ''' </summary>
    Public Function StartsUsed() As Integer
        Return CInt(Val(Encr_Descr_Class.Decrypt(CStr(Clsmain.GetRegValueDemo(ApplicationDemo, ApplicationDemo)))))
    End Function

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        Close()
    End Sub
End Class
End Namespace
