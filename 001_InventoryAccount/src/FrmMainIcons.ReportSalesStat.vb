Namespace Inventory_Account
''' <summary>
''' The icons screen's sales statistics button; out of the build until PointOfSales.FrmReportStatisticsPOS builds (README).
''' </summary>
Partial Public Class FrmMainIcons
    Private Sub BtnReportSalesStat_Click(sender As Object, e As EventArgs) Handles BtnReportSalesStat.Click
        Dim c As New PointOfSales.FrmReportStatisticsPOS
        c.MdiParent = Me.MdiParent
        c.Show()
    End Sub
End Class
End Namespace
