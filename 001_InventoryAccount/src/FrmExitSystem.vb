Imports Classes

Namespace Inventory_Account
''' <summary>
''' The exit dialog of the main window: Yes ends the program (FClos "1" lets the main window
''' close), No leaves it running.
''' </summary>
Public Class FrmExitSystem
    Inherits Form

    Friend WithEvents LblMessage As New Label
    Friend WithEvents BtnYes As New Button
    Friend WithEvents BtnNo As New Button
    Private Clsmain As New ClsClasses

    Public Sub New()
        Name = "FrmExitSystem"
        Text = Clsmain.GetMsg("HeaderRepN")
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False
        MaximizeBox = False
        ClientSize = New Size(320, 100)
        LblMessage.SetBounds(12, 12, 296, 40)
        LblMessage.Text = Clsmain.GetMsg("ExitSystemN")
        LblMessage.TextAlign = ContentAlignment.MiddleCenter
        ' Yes and No are each 85 wide with a 10-pixel gap, so together they span 70 to 250, which
        ' centres the pair on 160 in the 320-pixel client area.
        BtnYes.SetBounds(70, 60, 85, 28)
        BtnYes.Text = Clsmain.GetMsg("YesN")
        BtnNo.SetBounds(165, 60, 85, 28)
        BtnNo.Text = Clsmain.GetMsg("NoN")
        Controls.AddRange({LblMessage, BtnYes, BtnNo})
        ' Enter and Escape both act as No, so a stray key press never ends the program; only a
        ' click on Yes does.
        AcceptButton = BtnNo
        CancelButton = BtnNo
    End Sub

    Private Sub BtnYes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnYes.Click
        ' The flag is written before Close and Application.Exit, so it already reads "1" when the
        ' main window's closing is processed.
        FClos = "1"
        Close()
        Application.Exit()
    End Sub

    Private Sub BtnNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNo.Click
        ' No writes "0" explicitly, so whatever FClos held before, the main window is not told to
        ' close.
        FClos = "0"
        Close()
    End Sub
End Class
End Namespace
