' Builds the summary rows for the item and expense tables, saves a sorting order, and deletes one
' along with its linked movement entry. Save checks Validations and refuses an empty grid. It then
' refreshes the price and quantity data before SaveRecord. Delete asks for confirmation and a
' permission or a PIN. It removes the invoice rows and the movement data in one SQL transaction.
' After the commit it runs the follow-up steps and reloads the code list. The two labels open
' related forms when they hold a number other than "0".
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Classes.ClsClasses
Imports BasicData
Imports Accounting
Imports Classes
Partial Public Class FrmOrderProductionSort
    Inherits System.Windows.Forms.Form

    Private Sub ADDTotal()
        Try

            ' Appends a separator row, then a total row whose columns come from SUMTotalM. Val
            ' turns a non-numeric sum into 0. Quantities are rounded to 2 decimals and amounts to
            ' 3. NotesItemR is stored as text with a percent sign.
            Dim drRow1 As DataRow = TbR.NewRow()
            drRow1("ItemName") = "================" : drRow1("Unit") = "====="
            TbR.Rows.Add(drRow1)
            drRow1 = TbR.NewRow()
            drRow1("ItemName") = Clsmain.GetMsg("TotalN")
            drRow1("QuantityR") = Math.Round(Val(SUMTotalM("QuantityR")), 2)
            drRow1("TotalDetailsR") = Math.Round(Val(SUMTotalM("TotalDetailsR")), 3)
            drRow1("OtherPriceR") = Math.Round(Val(SUMTotalM("OtherPriceR")), 3)
            drRow1("QuantityBounsR") = Math.Round(Val(SUMTotalM("QuantityBounsR")), 2)
            drRow1("NotesItemR") = Math.Round(Val(SUMTotalM("NotesItemR")), 2) & " % "
            TbR.Rows.Add(drRow1)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ADDTotalEx()
        Try
            ' No rows are added while BtnSave is enabled, so expense totals appear only when
            ' saving is disabled.
            If BtnSave.Enabled = True Then Exit Sub
            Dim drRow1 As DataRow = TbE.NewRow()
            drRow1("CostName") = "================" : TbE.Rows.Add(drRow1)
            drRow1 = TbE.NewRow() : drRow1("CostName") = Clsmain.GetMsg("TotalN")
            ' The expense total is rounded to 2 decimals, unlike the 3 used for item amounts.
            drRow1("Amount") = Math.Round(Val(SUMTotalNE("Amount")), 2)

            TbE.Rows.Add(drRow1)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' The three Fill steps run before SaveRecord and in this order. An empty invoice grid
        ' shows a message and saves nothing.
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                FillPriceExpress()
                FillQuantityDetail()
                FillQuantityAcual()
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub DELETERECORDmESSGE()
        If BtnDelete.Enabled = True Then
            If TxtID.Text <> "" Then
                ' The default button is No, so pressing Enter cancels the delete.
                Dim dr2 As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If dr2 = vbYes Then
                    ' A user without permission 581 must pass the PIN dialog. A P of 0 there stops
                    ' the delete.
                    If ClsPer.HasPermission(PermissionString, 581) = False Then
                        Dim f01 As New Classes.FrmConfimPasswordPIN
                        f01.ShowDialog() : If f01.P = 0 Then Exit Sub
                    End If
                    DeleteRecord()
                Else
                    Exit Sub
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        Dim trn As SqlTransaction
        trn = cn.BeginTransaction
        cmd.Transaction = trn
        cmd.CommandType = CommandType.StoredProcedure
        Try
            Dim i As Integer
            cmd.Parameters.Clear()
            '***************************************delete data old
            cmd.CommandText = "Delete_AllInvioces"
            ' CInt on TxtID throws for non-numeric text. The Catch then shows the message and the
            ' transaction is never committed.
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input : cmd.Parameters(0).Value = CInt(TxtID.Text) : i = cmd.ExecuteNonQuery()
            '//////////////////////Delete Gaid
            Dim Gaid As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 28).ToString
            If Gaid <> "" Then
                ' When GetCountGaid returns "0", the whole movement is deleted. Otherwise only the
                ' detail lines for this document number and type 28 are removed, and the movement
                ' itself stays.
                If Clsmain.GetCountGaid(Gaid, BranchID, FinancialID, TxtInvoiceNo.Text, 28) = "0" Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaid"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input : cmd.Parameters(0).Value = CInt(Gaid) : i = cmd.ExecuteNonQuery()
                Else
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaidDetail"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input : cmd.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = CInt(Gaid) : cmd.Parameters(1).Value = TxtInvoiceNo.Text : cmd.Parameters(2).Value = 28
                    i = cmd.ExecuteNonQuery()
                End If
            End If
            trn.Commit()
            ' DeleteExpress writes on a connection of its own, so it waits for this commit.
            DeleteExpress()
            ' These calls run after the commit and outside the transaction. If one fails, the
            ' message shows, but the deletion already stands.
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(Gaid)
            Clsmain.SaveAllTransferDoc("حذف أمر فرز اصناف", 201, 2, TxtInvoiceNo.Text, BranchID, 0, 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            ' Reloads LisNo with the form-type 28 invoice codes for the branch, then moves to the
            ' last record.
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "28", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' These run whether or not the delete succeeded, because the Catch handles every error.
        cmd.Dispose()
        cn.Close()
    End Sub
    Private Sub LblGaidNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        ' "0" marks no linked entry. Permission 44 is needed to open that entry in
        ' FrmMovementsEntry.
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) = True Then
                Dim FRM As New FrmMovementsEntry
                FRM.GetTypeAddj(0, LblGaidNo.Text)
                FRM.MdiParent = Me.MdiParent
                FRM.Show()
            End If
        End If
    End Sub
    Private Sub LblUserNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        ' Needs permission 477. It opens the user-transaction report for form type 201 and this
        ' invoice number.
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) = True Then
                Dim FRM As New FrmReportOfAllTransUser
                FRM.FrmTypeID = 201 : FRM.FrmInINo = TxtInvoiceNo.Text
                FRM.MdiParent = Me.MdiParent
                FRM.Show()
            End If
        End If
    End Sub
End Class
