' Updates the main window's status-bar clock on each timer tick, refreshes both calendar dates at
' midnight, and opens the bank settings form as a child window.
Imports Inventory_Account.ModInventory_Account
Imports System.Data.SqlClient
Imports Classes


Namespace Inventory_Account
Partial Public Class MainMDI
    Inherits System.Windows.Forms.Form

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        TSTime.Text = Format(Now, "hh:mm:ss tt")
        ' Dates refresh only when a tick falls within second 00:00:01, so an interval longer than
        ' one second can skip the update.
        If Format(Now, "HH:mm:ss") = "00:00:01" Then
            Dim NowDate As Date = Date.Now
            TsDateM.Text = Clsmain.ConvertDateCalendarG(NowDate)
            TsDateH.Text = Clsmain.ConvertDateCalendarH(NowDate)
        End If
    End Sub

    Private Sub TSettingBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSettingBank.Click
        Dim Frm As New SettingSystem.FrmSettingBanksSpan
        Frm.MdiParent = Me
        Frm.Show()
    End Sub

 
End Class
End Namespace
