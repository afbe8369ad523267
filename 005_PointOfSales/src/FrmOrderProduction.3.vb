' Saves and deletes the document shown on this form, and adds a total row to its expense table.
' Saving runs validation, requires at least one grid row, then fills express prices and quantities
' before SaveRecord runs. Deleting asks for confirmation and may require a PIN. It then removes
' the invoice and its journal movement in one SQL transaction and runs the follow-up updates, log
' entry and list refresh after the commit. Document type 23 is used throughout to tie the invoice
' to its journal movement and list entries.
Imports System.Data.SqlClient
Imports System.Deployment.Internal.CodeSigning
Imports System.Drawing.Drawing2D
Imports BasicData.FrmAccounttree
Imports System.Data.OleDb
Imports Classes
Imports Classes.ClsClasses
Imports Accounting.FrmInvoice
Partial Public Class FrmOrderProduction
    Inherits System.Windows.Forms.Form

#Region "References"

    ''' <summary>
    ''' Appends a separator row and a rounded total row to TbE, but only while BtnSave is disabled.
    ''' Any error is swallowed, so the table may simply lack the total. For example, a summed Amount
    ''' of 1234.567 is shown as 1234.57.
    ''' </summary>
    Private Sub ADDTotalEx()
        Try
            If Not BtnSave.Enabled Then
                Dim R As DataRow = TbE.NewRow
                R("CostName") = "================"
                TbE.Rows.Add(R)
                R = TbE.NewRow
                R("CostName") = Clsmain.GetMsg("TotalN")
                R("Amount") = Math.Round(Val(SUMTotalNE("Amount")), 2)
                TbE.Rows.Add(R)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' FillPriceExpress and FillQuantity must run before SaveRecord so the saved record holds their
    ''' values. An empty grid stops with a message and saves nothing.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If Me.DGVINVOICE.Rows.Count > 0 Then
                FillPriceExpress()
                FillQuantity()
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub DELETERECORDmESSGE()
        If BtnDelete.Enabled = True Then
            If TxtID.Text <> "" Then
                Dim MSGSave As String
                ' Button2 makes No the default answer, so pressing Enter does not delete.
                MSGSave = CInt(MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign))
                If MSGSave = Windows.Forms.DialogResult.Yes Then
                    ' Users without permission 581 must confirm a PIN, and a P of 0 leaves before
                    ' anything is deleted.
                    If Not ClsPer.HasPermission(PermissionString, 581) Then
                        Dim Frmpassword As New FrmConfimPasswordPIN
                        Frmpassword.ShowDialog()
                        If Frmpassword.P = 0 Then Exit Sub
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
        Dim ConectionTrans As New SqlConnection
        ConectionTrans.ConnectionString = SqlConstring
        ConectionTrans.Open()
        Dim SqlCom As New SqlCommand
        SqlCom.Connection = ConectionTrans
        Dim Trans As SqlTransaction
        Trans = ConectionTrans.BeginTransaction
        SqlCom.Transaction = Trans
        SqlCom.CommandType = CommandType.StoredProcedure
        Dim Num As Integer
        Dim GidID As String
        ' The invoice deletion and the journal cleanup share Trans and are committed together.
        Try
            SqlCom.Parameters.Clear()
            SqlCom.CommandText = "Delete_AllInvioces"
            SqlCom.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(0).Value = CInt(Me.TxtID.Text)
            Num = SqlCom.ExecuteNonQuery
            ' Looks up the journal movement for this document number, branch, financial period and
            ' type 23. An empty result skips the journal step.
            GidID = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 23).ToString
            If GidID <> "" Then
                ' When GetCountGaid returns "0", the whole movement is deleted. Otherwise only the
                ' detail rows for this document number and type 23 are removed.
                If Clsmain.GetCountGaid(GidID, BranchID, FinancialID, TxtInvoiceNo.Text, 23) = "0" Then
                    SqlCom.Parameters.Clear()
                    SqlCom.CommandText = "Delete_MoveGaid"
                    SqlCom.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlCom.Parameters(0).Value = CInt(GidID)
                    Num = SqlCom.ExecuteNonQuery
                Else
                    SqlCom.Parameters.Clear()
                    SqlCom.CommandText = "Delete_MoveGaidDetail"
                    SqlCom.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlCom.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlCom.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlCom.Parameters(0).Value = CInt(GidID)
                    SqlCom.Parameters(1).Value = TxtInvoiceNo.Text
                    SqlCom.Parameters(2).Value = 23
                    Num = SqlCom.ExecuteNonQuery()
                End If
            End If
            Trans.Commit()
            ' DeleteExpress writes on a connection of its own, so it waits for this commit.
            DeleteExpress()

            ' Recalculates debit and credit for the movement only after the commit, so it sees the
            ' deleted rows.
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(GidID)
            'SaveAllTransfer

            Clsmain.SaveAllTransferDoc("حذف أمر أنتاج", 92, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")

            ' Reloads the document list for this branch and type 23, then moves to the last record
            ' so the form no longer shows the deleted document.
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "23", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Runs after both success and a handled error, releasing the command and connection.
        SqlCom.Dispose()
        ConectionTrans.Close()
    End Sub
End Class
