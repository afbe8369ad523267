Namespace Inventory_Account
''' <summary>
''' The icons screen's point-of-sale return button.
''' </summary>
Partial Public Class FrmMainIcons
    Private Sub FrmReturnSalesInvoicePos_Click(sender As Object, e As EventArgs) Handles FrmReturnSalesInvoicePos.Click
        Dim c As New PointOfSales.FrmSalesInvoicesReturnPos
        c.MdiParent = Me.MdiParent
        ' A stored width of "0" (none saved yet) keeps the width of the window's layout.
        If clsmain.GetSize() <> "0" Then c.Width = clsmain.GetSize()
        c.Show()
    End Sub
End Class
End Namespace
