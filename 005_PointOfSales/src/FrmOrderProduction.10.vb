' Handles events on the production order form: opening the linked return receipt, moving focus
' when Enter is pressed in the batch combos, reloading batch lists when a warehouse is chosen,
' picking a booking from a report dialog, and totalling grid quantities per unit into a label.
' GetReturnNo must run before the return label is read, because it refreshes that label and can
' lock deletion. FillGridUnit reads unit codes from MainData and calls SumUnit once per code, so
' each call scans every grid row.
Imports System.Data.SqlClient

Partial Public Class FrmOrderProduction
    Inherits System.Windows.Forms.Form


    Private Sub LblReturnInNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblReturnInNo.Click

        ' Refreshes the label from the database first, so the check below matches the current
        ' invoice number rather than an old value.
        Call GetReturnNo()
        If LblReturnInNo.Text <> "0" Then
            Dim FrmReturnIn As FrmReceiptProduction

            ' Without permission 428 the click does nothing and shows no message.
            If ClsPer.HasPermission(PermissionString, 428) = True Then
                FrmReturnIn = New FrmReceiptProduction
                ' A stored width of "0" is treated as no saved size, so the form keeps its default
                ' width.
                If Clsmain.GetSizeWForm(CStr("RPro")) <> "0" Then
                    FrmReturnIn.Width = CInt(Clsmain.GetSizeWForm(CStr("RPro")))
                End If
                FrmReturnIn.GetTypeAddj(0, LblReturnInNo.Text)

                FrmReturnIn.MdiParent = Me.MdiParent

                FrmReturnIn.Show()
            End If

        End If
    End Sub


    Function GetReturnNo()
        GetReturnNo = ""

        ' Returns the highest FrmValue 24 invoice whose ReturnInvoiceID equals this invoice
        ' number. Only quotes in the invoice text are doubled, while BranchID and FinancialID are
        ' joined into the SQL as they are. A result of "0" is treated as no return found.
        LblReturnInNo.Text = Clsmain.MaxAccount("Select Max(InvoiceID) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=24 and ReturnInvoiceID='" & TxtInvoiceNo.Text.Replace("'", "''") & "'")

        If LblReturnInNo.Text <> "0" Then
            ' Once a return exists, deletion is disabled. A "0" result does not re-enable it here.
            BtnDelete.Enabled = False
        Else

        End If
    End Function
    Private Sub CmbBatchNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub
    Private Sub CmbBatchNoR_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNoR.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQtymr.Focus()
        End Select
    End Sub
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted

        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub
    Private Sub CmbWarehoseNameMr_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseNameMr.SelectionChangeCommitted

        Clsmain.GetBatchNo(CmbItemNoMr.Text, BranchID, CmbWarehoseNameMr.SelectedValue, CmbBatchNoR)
    End Sub
    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

    Private Sub DGVINVOICEE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICEE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtbJobOrderNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtbJobOrderNo.Click
        Dim FrmReport As FrmReportOfBookingCustomerBranchs
        FrmReport = New FrmReportOfBookingCustomerBranchs
        FrmReport.ShowDialog()
        ' A BrJOBID of "0" is treated as no selection, and the branch and booking fields stay
        ' unchanged.
        If FrmReport.BrJOBID <> "0" Then
            CmbBranchName.SelectedValue = CInt(FrmReport.BrJOBID)
            TxtBooking.Text = FrmReport.InJOBID
            Call GetBookingNo()
        End If


    End Sub
    Function SumUnit(ByVal ID As String)
        Try

            SumUnit = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' Adds Val of Quantity for each row whose UnitID matches. For example, two rows
                ' with UnitID 3 and quantities 2 and 5 give 7, and non-numeric quantities count as
                ' 0.
                If row.Cells("UnitID").Value = ID Then

                    SumUnit = Val(row.Cells("Quantity").Value) + Val(SumUnit)
                End If
            Next
        Catch ex As Exception

        End Try

    End Function
    Private Sub FillGridUnit()
        Try

            Dim DatTab As New DataTable
            Dim CombineString As String = ""
            Dim SumUnitS As String = ""
            Dim MySqlCommadapt As New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            Dim MySqlCommBuild As New SqlCommandBuilder(MySqlCommadapt)
            DatTab.Clear()
            MySqlCommadapt.Fill(DatTab)

            For i As Integer = 0 To DatTab.Rows.Count - 1
                SumUnitS = SumUnit(DatTab.Rows(i)("MDCode").ToString())
                ' Units with a total of zero are left out of the label.
                If Val(SumUnitS) > 0 Then
                    If CombineString = "" Then
                        CombineString = SumUnitS & " " & DatTab.Rows(i)("MName").ToString()
                    Else
                        ' Each new unit is put before the earlier text, so lines appear in reverse
                        ' query order. For example, Piece with 3 and then Box with 5 shows "5 Box"
                        ' above "3 Piece".
                        CombineString = SumUnitS & " " & DatTab.Rows(i)("MName").ToString() & vbCrLf & CombineString
                    End If
                End If
            Next
            LblQtyUnit.Text = CombineString

        Catch ex As Exception

        End Try

    End Sub
End Class
