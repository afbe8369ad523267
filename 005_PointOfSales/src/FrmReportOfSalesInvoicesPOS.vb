' Lists point-of-sale invoices for the current branch and financial period and lets the user pick
' one or mark every listed row closed. The rows are filtered by the mode in S ("0" selects
' FrmValue 9, "1" selects FrmValue 29) and by optional invoice, order and table numbers.
' FillGridSearch binds the query result to the grid, and RowsAdded then colours and numbers the
' rows. Choosing a row writes its InvoiceCode into the shared PosNo and closes the form, while
' Escape or Exit set PosNo to "0". S must be set before the form loads, because Load runs the
' first search.
Imports System.Data.SqlClient
Public Class FrmReportOfSalesInvoicesPOS
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' The same DataTable is reused for every search and is cleared before each fill, so the grid
    ''' stays bound to one instance.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Valid modes are "0" and "1". Any other value adds no FrmValue filter, leaves PosNo unchanged
    ''' in ShowInvoice and takes the FrmValue 29 update path in UpdateCloseInvoice.
    ''' </summary>
    Public S As String = "0"
    Private Sub FrmReportOfSalesInvoicesPOS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Arabic keeps the designed layout; English mirrors the panel contents through flipflop.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            Me.flipflop()
        End If
        FillGridSearch()


    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        ' Whichever cell is being formatted, this paints the Sr cell of that row dark blue, so the
        ' Sr column keeps its colour over the row tint.
        DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = (Color.FromArgb(11, 67, 123))
    End Sub

    ''' <summary>
    ''' Mirrors each direct child of a Panel placed directly on the form using new Left = panel
    ''' width - (Left + Width). For example, in an 800-wide panel a control at Left 10 with Width
    ''' 100 moves to Left 690. Controls outside panels and nested deeper are not moved.
    ''' </summary>
    Public Sub flipflop()
        For Each ctl As Control In Me.Controls
            Dim ctl1 As Control
            ctl1 = ctl
            ctl1 = Nothing
            If TypeOf (ctl) Is Panel Then
                For Each ctl2 As Control In ctl.Controls
                    Dim ctl3 As Control
                    ctl3 = ctl2
                    With ctl3
                        .Location = New System.Drawing.Point(Val(ctl.Width - (ctl2.Left + ctl2.Width)), ctl2.Top)
                        .RightToLeft = Windows.Forms.RightToLeft.Yes
                    End With
                    ctl3 = Nothing
                Next
            End If
        Next
    End Sub
    Private Sub FillGridSearch()
        Try


            ' Only fixed SQL fragments are concatenated here; the typed values go in as
            ' parameters.
            Dim BCheck As String = ""
            If S = "0" Then
                BCheck += "  And FrmValue=9 "
            ElseIf S = "1" Then
                BCheck += "  And FrmValue=29"
            End If
            If TxtInvoiceNo.Text.Trim <> "" Then
                BCheck += "  And InvoiceID=@InvoiceID"
            End If
            If TxtOrderNo.Text.Trim <> "" Then
                BCheck += "  And OrderPosNo=@OrderPosNo"
            End If
            If TxtSitNo.Text.Trim <> "" Then
                BCheck += "  And TablePosNo=@TablePosNo"
            End If
            ' The ordering must come after all the WHERE fragments, so it is appended last.
            BCheck += " Order By InvoiceID"
            ' Ret counts return invoices (FrmValue 10) in the same branch that point to this
            ' invoice. TypeOrderPosN shows the localized NotApproval text when TypeOrderPos is 4
            ' and the Approval text otherwise.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvoiceID,DateGr,TimeIN,OrderPosNo,TablePosNo,BookMark,isnull((Select Count(*) from AllInvoices as AllInvoicesR where AllInvoicesR.ReturnInvoiceID=AllInvoices.InvoiceID and AllInvoicesR.BranchID=AllInvoices.BranchID and AllInvoicesR.FrmValue=10),0) as Ret,Case When TypeOrderPos=4 then @NotApproval else @Approval end as  TypeOrderPosN,TypeOrderPos from AllInvoices where BranchID =@BranchID And FinancialID= @FinancialID " & BCheck & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@NotApproval", Clsmain.GetMsg("NotApproval") & "")
            Ad.SelectCommand.Parameters.AddWithValue("@Approval", Clsmain.GetMsg("Approval") & "")
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            ' All three filter parameters are always added; when a box is empty its clause is
            ' absent and the parameter is simply unused.
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceID", TxtInvoiceNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@OrderPosNo", TxtOrderNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@TablePosNo", TxtSitNo.Text)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
            ' The close-invoice button is enabled only when Clsmain.GetEnter4 returns 0 for the
            ' logged-in user's UsersData lookup.
            If Clsmain.GetEnter4("UsersData", "TypeUser", "UserID", UserLoginID) = 0 Then
                Me.BtnCloseInvoice.Enabled = True
            Else
                Me.BtnCloseInvoice.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Always returns False, so the key still reaches the focused control. F7 and F9 check the
    ''' button's Enabled state, so the shortcuts follow the same permission as the buttons.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ' "0" tells the caller that no invoice was chosen.
            PosNo = "0"
            Me.Close()

        End If

        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled Then
                ShowInvoice()
            End If
        End If
        If keyData = Keys.F9 Then
            If Me.BtnCloseInvoice.Enabled Then
                UpdateCloseInvoice()
            End If
        End If
        Return False
    End Function
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Every row is renumbered each time rows are added, so Sr runs 1..n after each refill.
            Dim SNo As Integer = 1
            For Each Drw As DataGridViewRow In DGVINVOICE.Rows
                If Not Drw.IsNewRow Then
                    ' A Ret value equal to 1 tints the row red; any other value tints it green.
                    ' Errors here are ignored.
                    If Drw.Cells("Ret").Value = "1" Then
                        Drw.DefaultCellStyle.BackColor = Color.FromArgb(255, 129, 129)
                    Else
                        Drw.DefaultCellStyle.BackColor = Color.FromArgb(192, 255, 192)
                    End If
                    Drw.Cells("Sr").Value = SNo
                    SNo += 1
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ShowInvoice()
    End Sub
    Sub ShowInvoice()
        Try
            ' When there is no current row, the exception is swallowed and the form stays open.
            If DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value.ToString <> "" Then
                If S = "0" Then
                    PosNo = DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value.ToString
                ElseIf S = "1" Then
                    ' In mode "1" only rows with TypeOrderPos 4 return their code. Other rows set
                    ' PosNo to 0, but the form still closes.
                    If DGVINVOICE.CurrentRow.Cells("TypeOrderPos").Value.ToString = 4 Then
                        PosNo = DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value.ToString
                    Else
                        PosNo = 0
                    End If
                End If
                Me.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        PosNo = "0"
        Me.Close()
    End Sub
    Private Sub BtnCloseInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCloseInvoice.Click
        UpdateCloseInvoice()
    End Sub
    ''' <summary>
    ''' For each listed row, matched by InvoiceID within the branch and financial period, this sets
    ''' BookMark to False and DueDate to the current time. Mode "1" also sets Done to True. All
    ''' updates run in one transaction. If an exception occurs before Commit, Using disposes the
    ''' connection and the uncommitted work is rolled back.
    ''' </summary>
    Private Sub UpdateCloseInvoice()
        Try
            Using dbConection As New SqlConnection
            dbConection.ConnectionString = SqlConstring
            dbConection.Open()
            Dim Tr As SqlTransaction = dbConection.BeginTransaction()
            Dim cmd As New SqlCommand
            cmd.Connection = (dbConection)
            cmd.Transaction = Tr
            cmd.CommandType = CommandType.Text
            cmd.Parameters.Clear()
            Dim RAffected As Integer
            For Each Drw As DataGridViewRow In DGVINVOICE.Rows
                If Not Drw.IsNewRow Then
                    cmd.Parameters.Clear()
                    ' Only the time of day is stored, for example 14:05.
                    cmd.Parameters.AddWithValue("@DueDate", Format(Now, "HH:mm"))
                    cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                    cmd.Parameters.AddWithValue("@BranchID", BranchID)
                    cmd.Parameters.AddWithValue("@InvoiceID", Drw.Cells("InvoiceID").Value.ToString)
                    If S = "0" Then
                        cmd.CommandText = "Update AllInvoices set [BookMark]='False',DueDate=@DueDate where FinancialID= @FinancialID and BranchID=@BranchID and InvoiceID=@InvoiceID and FrmValue=9"
                        RAffected = cmd.ExecuteNonQuery()
                    Else
                        cmd.CommandText = "Update AllInvoices set [BookMark]='False',[Done]='True',DueDate=@DueDate where FinancialID= @FinancialID and BranchID=@BranchID and InvoiceID=@InvoiceID and FrmValue=29"
                        RAffected = cmd.ExecuteNonQuery()
                    End If
                End If
            Next
            Tr.Commit()
            cmd.Dispose()
            dbConection.Close()
            End Using
            ' Reloads the list so it reflects the updated BookMark values.
            Call FillGridSearch()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Also reloads after a failure, so the grid matches what is actually in the database.
            Call FillGridSearch()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ShowInvoice()
    End Sub
    ''' <summary>
    ''' Opens the on-screen keyboard as a modal dialog with DataKeyBordEn set to 0 beforehand. The
    ''' text it leaves in DataKeyBord replaces the box's contents.
    ''' </summary>
    Private Sub TxtInvoiceNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceNo.Click
        Dim Frm = New FrmKeyBored
        DataKeyBordEn = 0
        Frm.ShowDialog()
        TxtInvoiceNo.Text = DataKeyBord
    End Sub
    Private Sub TxtOrderNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOrderNo.Click
        Dim Frm = New FrmKeyBored
        DataKeyBordEn = 0
        Frm.ShowDialog()
        TxtOrderNo.Text = DataKeyBord
    End Sub
    Private Sub TxtSitNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSitNo.Click
        Dim Frm = New FrmKeyBored
        DataKeyBordEn = 0
        Frm.ShowDialog()
        TxtSitNo.Text = DataKeyBord
    End Sub

    ''' <summary>
    ''' Enter moves focus from invoice number to order number, then to table number, then to the
    ''' Show button.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtOrderNo.Focus()
        End Select
    End Sub
    Private Sub TxtOrderNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtOrderNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtSitNo.Focus()
        End Select
    End Sub
    Private Sub TxtSitNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSitNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnShow.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Any of the three filter boxes losing focus reruns the search, so a filter applies as soon as
    ''' the user moves on.
    ''' </summary>
    Private Sub TxtInvoiceNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceNo.Leave, TxtSitNo.Leave, TxtOrderNo.Leave
        FillGridSearch()
    End Sub
    Private Sub FrmReportOfSalesInvoicesPOS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set only once the form is visible, so typing starts in the invoice number box.
        TxtInvoiceNo.Focus()
    End Sub

    Private Sub TxtSitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSitNo.TextChanged

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
