Namespace Inventory_Account
''' <summary>
''' The icons screen's point-of-sale invoice button; out of the build until PointOfSales.FrmSalesInvoicesPos builds (README).
''' </summary>
Partial Public Class FrmMainIcons
    Private Sub FrmSalesInvoicePos_Click(sender As Object, e As EventArgs) Handles FrmSalesInvoicePos.Click
        Try
            Dim c As New PointOfSales.FrmSalesInvoicesPos
            c.MdiParent = Me.MdiParent
            c.Width = clsmain.GetSize()
            c.SitNo = TxtTableNo.Text
            c.PerNo = GetLastOrderInvoice()
            c.Show()
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
