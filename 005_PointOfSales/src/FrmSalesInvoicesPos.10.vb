' Works out a customer's reward on the current invoice, either as a discount amount or as points,
' from the on-screen totals and the shared objDis settings.
Partial Class FrmSalesInvoicesPos
    Inherits System.Windows.Forms.Form

    Function GetPointCustomer(ByVal T As String)
        Try
            GetPointCustomer = 0
            ' The reward applies only when objDis(2) is 1 and the total reaches the objDis(1)
            ' threshold; otherwise, or on any error, the result stays 0.
            If objDis(2) = 1 And Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                If T = "Di" Then
                    ' This is the objDis(0) percent of the net amount before tax; for example, a
                    ' net of 115 with 15 tax at 5 percent gives 5.00.
                    GetPointCustomer = Math.Round((Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0)) / 100, 2)
                ElseIf T = "Po" Then
                    GetPointCustomer = Math.Round((Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0)) / 100, 2)
                    ' Points are that same amount multiplied by objDis(3).
                    GetPointCustomer = Math.Round(Val(GetPointCustomer) * Val(objDis(3)), 2)
                End If
            End If
        Catch ex As Exception

        End Try
    End Function

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
