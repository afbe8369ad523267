Namespace Inventory_Account
''' <summary>
''' The icons screen's cashier printer button; out of the build until SettingSystem.FrmSettingPrinter builds (README).
''' </summary>
Partial Public Class FrmMainIcons
    Private Sub BtnPrinterCashier_Click(sender As Object, e As EventArgs) Handles BtnPrinterCashier.Click
        Dim f As SettingSystem.FrmSettingPrinter = New SettingSystem.FrmSettingPrinter
        f.MdiParent = Me.MdiParent
        f.Show()
    End Sub
End Class
End Namespace
