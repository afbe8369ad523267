' Maintains two invoice grids on the production expenses form. FillQuantity refreshes the total,
' discount and net cells on grid C rows whose ProductItem is "0", summing each through
' SUMTotalPrice by item, column name and invoice. Each RowsAdded handler renumbers its whole grid
' from 1 after any insertion, and grid C also colours rows by ProductItem.
Partial Public Class FrmProductionExpenses
    Inherits System.Windows.Forms.Form

    Public Function FillQuantity()
        For Each r As DataGridViewRow In DGVINVOICEC.Rows
            If r.Cells("ProductItem").Value = "0" Then
                ' Values are rounded to three decimals, so a sum of 10.12345 is stored as 10.123.
                r.Cells("TotalDetails").Value = Math.Round(SUMTotalPrice(r.Cells("ItemID").Value, "TotalDetails", r.Cells("InvoiceID").Value.ToString), 3)
                r.Cells("DiscountDetails").Value = Math.Round(SUMTotalPrice(r.Cells("ItemID").Value, "DiscountDetails", r.Cells("InvoiceID").Value.ToString), 3)
                ' Net is built from the two rounded cells written just above, so those lines must
                ' run first.
                r.Cells("NetDetails").Value = Math.Round(Val(r.Cells("TotalDetails").Value + r.Cells("DiscountDetails").Value), 3)

            End If
        Next
    End Function

    Private Sub DGVINVOICM_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICM.RowsAdded
        Try
            Dim rowNumber = 1
            For Each r As DataGridViewRow In DGVINVOICM.Rows
                ' The uncommitted new-row placeholder is skipped, so it gets no serial number.
                If Not r.IsNewRow Then


                    r.Cells("SR").Value = rowNumber
                    rowNumber += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


    Private Sub DGVINVOICEC_RowsAdded1(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICEC.RowsAdded

        Try
            Dim rowNumber = 1
            For Each r As DataGridViewRow In DGVINVOICEC.Rows

                If Not r.IsNewRow Then
                    ' Rows with ProductItem "0", the same rows FillQuantity recalculates, turn
                    ' light red and all others light green.
                    If r.Cells("ProductItem").Value = "0" Then r.DefaultCellStyle.BackColor = Color.FromArgb(255, 129, 129) Else r.DefaultCellStyle.BackColor = Color.FromArgb(192, 255, 192)
                    r.Cells("SC").Value = rowNumber

                    rowNumber += 1

                End If

            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICM_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICM.CellContentClick

    End Sub
End Class
