Namespace Inventory_Account
''' <summary>
''' The icons screen's point-of-sale return button.
''' </summary>
Partial Public Class FrmMainIcons
    Private Sub FrmReturnSalesInvoicePos_Click(sender As Object, e As EventArgs) Handles FrmReturnSalesInvoicePos.Click
        Dim c As New PointOfSales.FrmSalesInvoicesReturnPos
        c.MdiParent = Me.MdiParent
        c.Width = clsmain.GetSize()
        c.Show()
    End Sub
End Class
End Namespace
