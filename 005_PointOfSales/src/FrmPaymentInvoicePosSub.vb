' Splits an invoice's net amount between cash, bank card and loyalty points, shows the change or
' the amount still due, and on OK writes the split into ObIn and clears Undo before closing. Load
' fills the fund, card-type and salesman lists and reads the permission string and rounding
' setting. It then seeds the cash box with the whole net amount and loads the points settings into
' ObP and the customer's balance into PointCu. The bank and point TextChanged handlers rewrite
' cash as net minus the other two, and every box's change ends in PaymnetAmount, which recomputes
' the remainder and its colour. The on-screen keypad buttons append to whichever box last got
' focus, as recorded in INK. BtnVis drives a card terminal through SpanInteg and, on approval,
' selects the card type and runs the OK path.
Imports System.Data.SqlClient
Imports SpanapiWrapper
Imports System.Text
Imports System.Xml.Linq
Public Class FrmPaymentInvoicePosSub
    ''' <summary>
    ''' Shared helper used for combo filling, single-value lookups, messages, SMS sending and
    ''' registry reads throughout the form.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' While False, both OK and Enter in the payment box refuse to go on until the tendered amount
    ''' covers what is left after bank and points.
    ''' </summary>
    Dim Paym As Boolean = False
    ''' <summary>
    ''' Customer's point balance as text, clamped to 0 when negative; it caps the point amount in
    ''' the Leave and TextChanged handlers and in BtnQitaf.
    ''' </summary>
    Dim PointCu As String = ""
    ''' <summary>
    ''' ObP holds the points settings from ShowDiscountPoint: 0 DisPercent, 1 DisPoint (multiplied
    ''' by the balance in the tooltip), 2 a flag set to 1 once a settings row is found, 3
    ''' TypePayPoint selecting the verification mode, 4 PassWordUser compared in mode 2.
    ''' </summary>
    Dim Ob(1) As Object, ObP(1 + 3) As Object
    ''' <summary>
    ''' Tb and Ad back the salesman grid; BtnOk reads SalesManCode from the grid's current row.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter, cmd As SqlCommandBuilder
    ''' <summary>
    ''' Must be assigned before the form loads, because Load copies it into the net and cash boxes;
    ''' the bank and point handlers recompute cash from this field rather than from TxtNet.
    ''' </summary>
    Public NetInv As String = ""
    ''' <summary>
    ''' Compared with the literal text "True" in PaymnetAmount, so only that exact stored setting
    ''' turns rounding on.
    ''' </summary>
    Dim RoundTotals As String = "False"
    Dim SpanIntegration As New SpanInteg
    ''' <summary>
    ''' Keypad target: "1" cash, "2" bank, "3" points, "4" payment, set by the GotFocus handlers;
    ''' while it is still empty, keypad clicks only beep.
    ''' </summary>
    Dim INK As String = ""

    Public Delegate Sub CallBack(ByVal strParam As String)

    ''' <summary>
    ''' Order matters here: ListFund must be filled before SetThisFormPermissions counts its items,
    ''' and ShowDiscountPoint must set ObP(2) before ShowPoint tests it.
    ''' </summary>
    Private Sub FrmPaymentInvoicePosSub_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If currentLanguage = "ar-Sa" Then
            ' Any language other than these two leaves both lists empty, which in turn disables
            ' the bank box in SetThisFormPermissions.
            Clsmain.FILLCOMBOBOX10("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "1", ListFund)
            Clsmain.FILLCOMBOBOXORDERBY6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "10", ListTypeCard)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX10("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "1", ListFund)
            Clsmain.FILLCOMBOBOXORDERBY6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "10", ListTypeCard)
        End If
        ' The permission string must be loaded before SetThisFormPermissions tests it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        RoundTotals = Clsmain.GetEnter2("SettingSystem", "ChRoundSales")

        ' The net box is set before the cash box because the cash TextChanged handler caps its
        ' value at TxtNet; Val turns an empty NetInv into 0.
        TxtNet.Text = Val(NetInv)
        TxtAmountCash.Text = Val(NetInv)
        ' When this changes the text, the bank TextChanged handler rewrites cash as NetInv minus
        ' bank minus points and disables the fund and card-type lists.
        TxtAmoutBank.Text = 0
        TxtAmountPoint.Text = 0
        ' ShowDiscountPoint must run first; ShowPoint disables the point box unless ObP(2) was set
        ' to 1.
        ShowDiscountPoint()
        ShowPoint()
        FillDataSalesman()
    End Sub

    ''' <summary>
    ''' Returns False when a keypad button or Undo holds focus, so leaving the point box by clicking
    ''' one of them skips the clamping-and-verification step in TxtAmountPoint_Leave.
    ''' </summary>
    Function ValdatBtn()
        Dim str As Object = True
        If CC.Focused = True Then
            str = False
        ElseIf CP.Focused = True Then
            str = False
        ElseIf C0.Focused = True Then
            str = False
        ElseIf C1.Focused = True Then
            str = False
        ElseIf C2.Focused = True Then
            str = False
        ElseIf C3.Focused = True Then
            str = False
        ElseIf C4.Focused = True Then
            str = False
        ElseIf C5.Focused = True Then
            str = False
        ElseIf C6.Focused = True Then
            str = False
        ElseIf C7.Focused = True Then
            str = False
        ElseIf C8.Focused = True Then
            str = False
        ElseIf C9.Focused = True Then
            str = False
        ElseIf BtnUndo.Focused = True Then
            str = False
        End If
        Return str
    End Function
    ''' <summary>
    ''' Clamps the point amount first to the balance and then to the net, then asks for verification
    ''' according to ObP(3). Example: balance 30, net 25, entry 40 becomes 30 and then 25.
    ''' </summary>
    Private Sub TxtAmountPoint_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmountPoint.Leave
        If Val(TxtAmountPoint.Text) <= Math.Round(Val(PointCu), 2) Then
        Else
            TxtAmountPoint.Text = Math.Round(Val(PointCu), 2)
        End If
        If Val(TxtAmountPoint.Text) > Val(TxtNet.Text) Then
            TxtAmountPoint.Text = Math.Round(Val(TxtNet.Text), 2)
        End If
        ' A keypad click moves focus and fires Leave; this guard keeps the password prompt from
        ' appearing on every keypad press.
        If ValdatBtn() = True Then
            If Val(TxtAmountPoint.Text) > 0 Then
                'يتم التحقق من الرقم السري عن طريق ارسال رسائل
                If Val(ObP(3)) = 1 Then
                    If Clsmain.ConnectToInternet() = True Then
                        ' The same generated value is sent by SMS and compared with each answer,
                        ' so retries do not send a new code.
                        Dim ww As String = Clsmain.RandProduct
                        Clsmain.SendMobile(NewMobieCu, " الرقم السري لتأكيد صرف نقاطي هو " & vbCrLf & ww, "صرف نقاطي")
' A wrong non-empty answer jumps back here and prompts again; only an empty answer leaves the
' loop, by zeroing the points.
tryagain:
                        Dim Pass As String = ""
                        Pass = InputBox("الرجاء ادخال الرقم السري المرسل لجوال العميل .. ؟", "صرف نقاطي")
                        If Pass = "" Then
                            ' Zeroing fires the point TextChanged handler, which hands the amount
                            ' back to cash.
                            TxtAmountPoint.Text = 0
                        ElseIf Pass <> ww Then
                            GoTo tryagain
                        End If
                    Else
                        TxtAmountPoint.Text = 0
                    End If
                ElseIf Val(ObP(3)) = 2 Then
                    'عن طريق كلمة السر
tryagain2:
                    ' Mode 2 compares the typed value with PassWordUser loaded into ObP(4); an
                    ' empty answer zeroes the points and a wrong one repeats the prompt.
                    Dim Pass As String = ""
                    Pass = InputBox("الرجاء ادخال الرقم السري.. ؟", "صرف نقاطي")
                    If Pass = "" Then
                        TxtAmountPoint.Text = 0
                    ElseIf Pass <> ObP(4) Then
                        GoTo tryagain2
                    End If
                ElseIf Val(ObP(3)) = 3 Then 'عن طريق اسئلة سرية 
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enables points only when a card number is set and a settings row was found. The tooltip
    ''' shows DisPoint × balance, for example 0.1 × 250 = 25, followed by the raw balance.
    ''' </summary>
    Sub ShowPoint()
        If NewCardNo <> "" And ObP(2) <> 0 Then
            ' Returns "0" on any failure, so a lookup error looks the same as an empty balance.
            PointCu = GetCustomerPoints(NewCardNo)
            ' A negative balance is treated as nothing to spend.
            If Val(PointCu) < 0 Then
                PointCu = 0
            End If
            ToolTip1.SetToolTip(TxtAmountPoint, Clsmain.GetMsg("PointDue") & Math.Round(ObP(1) * PointCu, 2) & vbCrLf & "------------------------" & _
                                vbCrLf & Clsmain.GetMsg("PointAmount") & PointCu)
            TxtAmountPoint.Enabled = True
            BtnQitaf.Enabled = True
        Else
            TxtAmountPoint.Enabled = False
            BtnQitaf.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns the opening plus movement balance for the card among rows with PoCustomerType=0. It
    ''' yields "0" when there is no row, when the sum is NULL (either column NULL makes it NULL) or
    ''' when any exception occurs.
    ''' </summary>
    Private Function GetCustomerPoints(ByVal cardNo As String) As String
        Dim points As String = "0"
        Try
            Using conn As New SqlClient.SqlConnection(SqlConstring)
                Using pointCmd As New SqlClient.SqlCommand("Select PoOpenBalance+PoMoveBalance from CustomersPoints where PoCustomerCardNo=@PoCustomerCardNo and PoCustomerType=0", conn)
                    pointCmd.Parameters.AddWithValue("@PoCustomerCardNo", cardNo)
                    conn.Open()
                    Dim res As Object = pointCmd.ExecuteScalar()
                    ' ExecuteScalar gives Nothing for no row and DBNull for a NULL sum; both keep
                    ' the default "0".
                    If res IsNot Nothing AndAlso Not IsDBNull(res) Then
                        points = res.ToString()
                    End If
                End Using
            End Using
        Catch ex As Exception

        End Try
        Return points
    End Function
    ''' <summary>
    ''' Picks the localized name column and aliases it as SalName; a non-"0" SalesmanPosID restricts
    ''' the grid to that one salesman, otherwise all salesmen of the branch with HisWarhouse=0 are
    ''' listed.
    ''' </summary>
    Sub FillDataSalesman()
        Dim x As String = ""
        If currentLanguage = "ar-Sa" Then
            x = "SalName"
        ElseIf currentLanguage = "en-Us" Then
            x = "SalNameEng"
        End If
        If SalesmanPosID <> "0" Then
            Ad = New SqlDataAdapter("SELECT SalesManCode," & x & " as SalName" & " FROM SalesManInfo where  BranchID=@BranchID and HisWarhouse=0 and SalesManCode=@SalesManCode", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@SalesManCode", SalesmanPosID)
        Else
            Ad = New SqlDataAdapter("SELECT SalesManCode," & x & " as SalName" & " FROM SalesManInfo where  BranchID=@BranchID and HisWarhouse=0", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        End If
        cmd = New SqlCommandBuilder(Ad)
        ' Cleared before each fill so that a repeated call does not append duplicate rows to table
        ' "T".
        Tb.Clear()
        Ad.Fill(Tb, "T")
        DGVINVOICE.DataSource = Tb.Tables("T")
    End Sub
    ''' <summary>
    ''' Resets all five ObP slots to 0 first, so a missing settings row or an exception leaves
    ''' ObP(2)=0 and ShowPoint disables points.
    ''' </summary>
    Sub ShowDiscountPoint()
        Try
            ObP(0) = 0
            ObP(1) = 0
            ObP(2) = 0
            ObP(3) = 0
            ObP(4) = 0
            Dim conn As New SqlClient.SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = "Select DisPercent,MinAmount,DisPoint,TypePayPoint,PassWordUser from SettingSystem where StatsCardNo=0"
            Dim Dr As SqlClient.SqlDataReader
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                ' Only the first row with StatsCardNo=0 is read; later rows are ignored.
                ObP(0) = Math.Round(Val(Dr!DisPercent.ToString), 2)
                ObP(1) = Math.Round(Val(Dr!DisPoint.ToString), 2)
                ' Marks that settings exist; ShowPoint checks this flag.
                ObP(2) = 1
                ' Kept as text and converted with Val where the mode is tested in
                ' TxtAmountPoint_Leave.
                ObP(3) = Dr!TypePayPoint.ToString
                ObP(4) = Dr!PassWordUser.ToString
            Else
                TxtAmountPoint.Enabled = False
            End If
            cmd.Dispose()
            Dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Permission 347 decides whether the cashier may edit the cash amount; the bank box is enabled
    ''' only when at least one fund was loaded.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        If ClsPer.HasPermission(PermissionString, 347) = True Then
            TxtAmountCash.Enabled = True
        Else
            TxtAmountCash.Enabled = False
        End If
        If Val(ListFund.Items.Count) > 0 Then
            TxtAmoutBank.Enabled = True
        Else
            TxtAmoutBank.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Each GotFocus handler records its box in INK so the keypad buttons know where to type.
    ''' </summary>
    Private Sub TxtAmountCash_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmountCash.GotFocus
        INK = "1"
    End Sub
    Private Sub TxtAmountBank_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmoutBank.GotFocus
        INK = "2"

    End Sub
    Private Sub TxtAmountPoint_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmountPoint.GotFocus
        INK = "3"

    End Sub
    Private Sub TxtPayment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPayment.GotFocus
        INK = "4"
    End Sub
    ''' <summary>
    ''' Shared filter for all four amount boxes: digits, character codes 46, 8 and 37 pass, and
    ''' anything else is suppressed. Nothing here prevents a second decimal point; Val later reads
    ''' only up to it.
    ''' </summary>
    Private Sub TxtCash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPayment.KeyPress, TxtAmountPoint.KeyPress, TxtAmoutBank.KeyPress, TxtAmountCash.KeyPress
        Try
            If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then

            ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            ElseIf Asc(e.KeyChar) = 37 Then
            Else : e.Handled = True
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Enter moves from cash to bank.
    ''' </summary>
    Private Sub TxtAmountCash_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAmountCash.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAmoutBank.Focus()
                TxtAmoutBank.SelectAll()
        End Select
    End Sub
    ''' <summary>
    ''' Enter skips the point box when points are disabled.
    ''' </summary>
    Private Sub TxtAmoutBank_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAmoutBank.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtAmountPoint.Enabled = True Then
                    TxtAmountPoint.Focus()
                    TxtAmountPoint.SelectAll()
                Else
                    TxtPayment.Focus()
                    TxtPayment.SelectAll()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves from points to the payment box.
    ''' </summary>
    Private Sub TxtAmountPoint_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAmountPoint.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPayment.Focus()
                TxtPayment.SelectAll()
        End Select
    End Sub
    ''' <summary>
    ''' Caps cash at the net amount and trims it to two decimals, then resets the tendered amount
    ''' and recomputes the remainder.
    ''' </summary>
    Private Sub TxtCash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmountCash.TextChanged
        If Val(TxtAmountCash.Text) > Val(TxtNet.Text) Then
            ' Assigning Text re-enters this handler. The second pass finds the value in range and
            ' already rounded, so it stops. A value with more than two decimals is rewritten, for
            ' example 12.345 becomes 12.35.
            TxtAmountCash.Text = Math.Round(Val(TxtNet.Text), 2)
            TxtAmountCash.SelectAll()
        Else
            If Math.Round(Val(TxtAmountCash.Text), 2) <> Val(TxtAmountCash.Text) Then
                TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            End If
        End If
        ' Setting the payment to 0 fires its own TextChanged only if the text differs; the
        ' explicit PaymnetAmount call covers the case where it was already "0".
        TxtPayment.Text = 0
        PaymnetAmount()
    End Sub
    ''' <summary>
    ''' Caps bank at the net amount, recomputes cash from the rest and enables the fund and
    ''' card-type lists only while a bank amount is present.
    ''' </summary>
    Private Sub TxtAmoutBank_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmoutBank.TextChanged
        If Val(TxtAmoutBank.Text) > Val(TxtNet.Text) Then
            TxtAmoutBank.Text = Math.Round(Val(TxtNet.Text), 2)
            TxtAmoutBank.SelectAll()
        Else
            If Math.Round(Val(TxtAmoutBank.Text), 2) <> Val(TxtAmoutBank.Text) Then
                TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            End If
        End If

        ' Example: NetInv 100, points 10, bank 35 gives cash 55; this assignment fires the cash
        ' handler, which applies its own cap and rounding.
        TxtAmountCash.Text = Math.Round(Val(NetInv) - Val(TxtAmoutBank.Text) - Val(TxtAmountPoint.Text), 2)
        TxtPayment.Text = 0
        PaymnetAmount()
        If Val(TxtAmoutBank.Text) > 0 Then
            ListFund.Enabled = True
            ListTypeCard.Enabled = True
        Else
            ListFund.Enabled = False
            ListTypeCard.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Caps the point amount at the net and then at the balance, and gives the remainder to cash in
    ''' the same way as the bank handler.
    ''' </summary>
    Private Sub TxtAmountPoint_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmountPoint.TextChanged
        If Val(TxtAmountPoint.Text) > Val(TxtNet.Text) Then
            TxtAmountPoint.Text = Math.Round(Val(TxtNet.Text), 2)
            TxtAmountPoint.SelectAll()
        Else
            ' Assigning the same text leaves the box unchanged and raises no further event.
            TxtAmountPoint.Text = TxtAmountPoint.Text
        End If
        ' The comparison uses the unrounded balance but the replacement is rounded to two
        ' decimals.
        If Val(TxtAmountPoint.Text) <= Val(PointCu) Then
        Else
            TxtAmountPoint.Text = Math.Round(Val(PointCu), 2)
        End If
        TxtAmountCash.Text = Math.Round(Val(NetInv) - Val(TxtAmoutBank.Text) - Val(TxtAmountPoint.Text), 2)
        TxtPayment.Text = 0
        PaymnetAmount()
    End Sub
    ''' <summary>
    ''' Fills TxtCommAmount with the bank commission for the selected card type, branch and fund.
    ''' ToAmount caps the amount charged and Comiss is a percentage. Example: cap 1000 and rate 1.5
    ''' give 7.5 on 500 and 15 on 2000. With no matching row both stay 0, so the commission is 0; an
    ''' exception leaves the previous value.
    ''' </summary>
    Sub ShowComm()
        Try
            If Val(TxtAmoutBank.Text) = 0 Then
                TxtCommAmount.Text = 0
                Exit Sub
            End If
            Dim Complus As String = "0"
            Dim Comis As String = "0"
            Dim conn As New SqlClient.SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = "Select * from ComissionBank where TypeCash =@TypeCash and BranchID=@BranchID and FundID=@FundID"
            cmd.Parameters.AddWithValue("@TypeCash", ListTypeCard.SelectedValue)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FundID", ListFund.SelectedValue)
            Dim Dr As SqlClient.SqlDataReader
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                Complus = Math.Round(Val(Dr!ToAmount.ToString), 2)
                Comis = Math.Round(Val(Dr!Comiss.ToString), 2)
            End If
            cmd.Dispose()
            Dr.Close()
            conn.Close()
            ' Commission = min(bank, cap) × rate / 100, rounded to two decimals.
            If Val(TxtAmoutBank.Text) <= Val(Complus) Then
                TxtCommAmount.Text = Math.Round(Val(TxtAmoutBank.Text) * Val(Comis) * 0.01, 2)
            Else
                TxtCommAmount.Text = Math.Round(Val(Complus) * Val(Comis) * 0.01, 2)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Escape cancels like BtnUndo, setting Undo to "1" before closing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Undo = "1"
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Undo = "1" marks the form as cancelled; BtnOk clears it instead.
    ''' </summary>
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Undo = "1" : Me.Close()

    End Sub
    ''' <summary>
    ''' The first failing check focuses a box or shows a message and returns False. The checks run
    ''' in order: negative bank, negative points, a total over the net, an exact total when cash is
    ''' locked, the cash account, account post 19 when cash is editable, and post 17 when points are
    ''' used.
    ''' </summary>
    Function Validations() As Boolean
        Dim ok As Boolean = True
        If Val(TxtAmoutBank.Text) < 0 Then
            TxtAmoutBank.Focus() : TxtAmoutBank.SelectAll() : ok = False

        ElseIf Val(TxtAmountPoint.Text) < 0 Then
            TxtAmountPoint.Focus() : TxtAmountPoint.SelectAll() : ok = False

        ElseIf Math.Round(Val(TxtAmoutBank.Text) + Val(TxtAmountCash.Text) + Val(TxtAmountPoint.Text), 2) > Math.Round(Val(TxtNet.Text), 2) Then
            ' Focus goes to cash when it is editable, otherwise to bank.
            If TxtAmountCash.Enabled = True Then : TxtAmountCash.Focus() : TxtAmountCash.SelectAll() : Else : TxtAmoutBank.Focus() : TxtAmoutBank.SelectAll() : End If
            ok = False

        Else
            ' When the cashier cannot edit cash, bank + cash + points must equal the net exactly.
            ' Example: net 100, bank 60, points 30 gives 90 and fails.
            If TxtAmountCash.Enabled = False Then
                If Math.Round(Val(TxtAmoutBank.Text) + Val(TxtAmountCash.Text) + Val(TxtAmountPoint.Text), 2) <> Math.Round(Val(TxtNet.Text), 2) Then
                    If TxtAmountCash.Enabled = True Then : TxtAmountCash.Focus() : TxtAmountCash.SelectAll() : Else : TxtAmoutBank.Focus() : TxtAmoutBank.SelectAll() : End If
                    ok = False
                    Exit Function
                End If
            End If
            If Val(TxtAmountCash.Text) <> 0 Then
                ' A cash amount needs the fund AccFID to have a linked account; a result of "0"
                ' fails the check.
                If Clsmain.GetEnter8("MainData", "MAccID", "MDCode", AccFID, "MFrmValue", 0, "MBranchID", BranchID) = "0" Then
                    ok = False
                    MessageBox.Show(Clsmain.GetMsg("AccCashSalesN"), Clsmain.GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            If TxtAmountCash.Enabled = True Then
                If Clsmain.GetAccountPost(19) = "0" Then
                    ok = False
                    MessageBox.Show(Clsmain.GetMsg("CashPaymentN"), Clsmain.GetMsg("HeaderRepN"))
                    Exit Function
                End If
            End If
            If Val(TxtAmountPoint.Text) > 0 Then
                If Clsmain.GetAccountPost(17) = 0 Then
                    MessageBox.Show(Clsmain.GetMsg("DiscoutCuN"), Clsmain.GetMsg("HeaderRepN"))
                    ok = False
                End If
            End If
        End If
        Return ok
    End Function
    ''' <summary>
    ''' ShowComm runs first so ObIn(10) stores a commission that matches the current bank amount and
    ''' selections; the salesman comes from the grid's current row.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ShowComm()
        ' Guards CurrentRow, which has no row when the salesman query returned nothing.
        If DGVINVOICE.Rows.Count > 0 Then
            SalesmanID = DGVINVOICE.CurrentRow.Cells("SalesManCode").Value
        End If
        If Paym = False Then
            ' Example: net 100, rounding 0, bank 40, points 0, tendered 50 leaves 10 outstanding,
            ' so focus returns to the payment box and nothing is saved.
            If Math.Round(Val(TxtNet.Text) + Val(TxtRoundAmount.Text) - Val(TxtPayment.Text) - Val(TxtAmoutBank.Text) - Val(TxtAmountPoint.Text), 2) > 0 Then
                TxtPayment.Focus()
                TxtPayment.SelectAll()
                Exit Sub
            End If
        End If
        If Validations() = True Then
            ObIn(0) = Val(TxtAmountCash.Text)
            ObIn(1) = Val(TxtAmoutBank.Text)
            ObIn(2) = AccFID
            ' With no funds loaded the fund slot is 0 instead of an empty SelectedValue.
            If Val(ListFund.Items.Count) = 0 Then
                ObIn(3) = 0
            Else
                ObIn(3) = ListFund.SelectedValue
            End If
            ' ObIn(4) is the total covered and ObIn(5) the uncovered part; after Validations
            ' passes ObIn(5) is 0 or positive, for example net 100 with total 90 stores 10.
            ObIn(4) = Val(TxtAmoutBank.Text) + Val(TxtAmountCash.Text) + Val(TxtAmountPoint.Text)
            ObIn(5) = Val(TxtNet.Text) - (Val(TxtAmoutBank.Text) + Val(TxtAmountCash.Text) + Val(TxtAmountPoint.Text))
            ObIn(6) = 0
            ObIn(7) = AccFID
            ObIn(8) = Val(TxtPayment.Text)
            ' PaymnetAmount stores the absolute value, so this slot does not show whether the
            ' customer is owed change or still owes money.
            ObIn(9) = Val(TxtRemain.Text)
            ObIn(10) = Val(TxtCommAmount.Text)
            ObIn(11) = Val(TxtAmountPoint.Text)
            ObIn(12) = ""
            ObIn(13) = ""
            ObIn(14) = ""
            ObIn(15) = ""
            ObIn(16) = 0
            ObIn(17) = Val(TxtRoundAmount.Text)
            ' Val turns an empty card-type selection into 0.
            ObIn(18) = Val(ListTypeCard.SelectedValue)
            ObIn(19) = 0
            ObIn(20) = 0
            ' An empty Undo marks the form as accepted, as opposed to "1" from Undo or Escape.
            Undo = ""
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Enter stays in the payment box until the tendered amount covers the rest, using the same
    ''' test as BtnOk.
    ''' </summary>
    Private Sub TxtPayment_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPayment.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Paym = False Then
                    If Math.Round(Val(TxtNet.Text) + Val(TxtRoundAmount.Text) - Val(TxtPayment.Text) - Val(TxtAmoutBank.Text) - Val(TxtAmountPoint.Text), 2) > 0 Then
                        TxtPayment.Focus()
                    Else
                        BtnOk.Focus()
                    End If
                Else
                    BtnOk.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtPayment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPayment.TextChanged
        PaymnetAmount()
    End Sub
    ''' <summary>
    ''' Rounding applies only when cash is locked and RoundTotals is "True". It is 0 when any single
    ''' method pays the whole net; otherwise it is GetDisNo(NetInv) rounded half away from zero to a
    ''' whole number, minus NetInv. For example, 99.6 against 99.6 gives 0.4.
    ''' </summary>
    Sub PaymnetAmount()
        Try
            If TxtAmountCash.Enabled = False Then
                If RoundTotals = "True" Then
                    If Val(TxtNet.Text) = Val(TxtAmoutBank.Text) Or Val(TxtNet.Text) = Val(TxtAmountPoint.Text) Or Val(TxtNet.Text) = Val(TxtPayment.Text) Then
                        TxtRoundAmount.Text = 0
                    Else
                        TxtRoundAmount.Text = Math.Round(Math.Round(Val(Clsmain.GetDisNo(NetInv)), MidpointRounding.AwayFromZero) - Val(NetInv), 2)
                    End If
                End If
            End If
            ' Remain = net + rounding − tendered − bank − points; cash is left out, so the
            ' tendered amount stands for cash handed over. Example: net 100, bank 30, tendered 80
            ' gives −10.
            TxtRemain.Text = Math.Round(Val(TxtNet.Text) + Val(TxtRoundAmount.Text) - Val(TxtPayment.Text) - Val(TxtAmoutBank.Text) - Val(TxtAmountPoint.Text), 2)
            ' A positive remainder is still due from the customer; a negative one is shown as a
            ' positive value on yellow with the other message.
            If Val(TxtRemain.Text) > 0 Then
                TxtRemain.BackColor = Color.LightPink
                Label4.Text = Clsmain.GetMsg("RemainCustomer")
            ElseIf Val(TxtRemain.Text) < 0 Then
                TxtRemain.BackColor = Color.Yellow
                TxtRemain.Text = Math.Abs(Val(TxtRemain.Text))
                Label4.Text = Clsmain.GetMsg("RemainByCustomer")
            Else
                TxtRemain.BackColor = Color.White
                Label4.Text = Clsmain.GetMsg("RemainCustomer")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter in the fund list moves to bank while cash is positive, otherwise to points or to the
    ''' payment box.
    ''' </summary>
    Private Sub ListFund_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtAmountCash.Text) > 0 Then
                    TxtAmoutBank.Focus()
                    TxtAmoutBank.SelectAll()
                Else
                    If TxtAmountPoint.Enabled = True Then
                        TxtAmountPoint.Focus()
                        TxtAmountPoint.SelectAll()
                    Else
                        TxtPayment.Focus()
                        TxtPayment.SelectAll()
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Keypad digit: appends to the target box, then Val and rounding to two decimals normalise it
    ''' ("12.599" becomes 12.6, and a leading "0" is dropped); the payment box is only passed
    ''' through Val. Each assignment fires that box's TextChanged cascade, so with net 50 and cash
    ''' "50", pressing 9 gives "509", which is capped back to 50.
    ''' </summary>
    Private Sub C9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C9.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C9.Text
            TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C9.Text
            TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C9.Text
            TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C9.Text
            TxtPayment.Text = Val(TxtPayment.Text)
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    ''' <summary>
    ''' With more than one fund, Enter goes to the fund list when bank is positive; with one fund or
    ''' none it moves on only when bank is positive and otherwise does nothing.
    ''' </summary>
    Private Sub ListTypeCard_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListTypeCard.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(ListFund.Items.Count) > 1 Then
                    If Val(TxtAmoutBank.Text) > 0 Then
                        ListFund.Focus()
                    Else
                        If TxtAmountPoint.Enabled = True Then
                            TxtAmountPoint.Focus()
                            TxtAmountPoint.SelectAll()
                        Else
                            TxtPayment.Focus()
                            TxtPayment.SelectAll()
                        End If
                    End If
                Else
                    If Val(TxtAmoutBank.Text) > 0 Then
                        If TxtAmountPoint.Enabled = True Then
                            TxtAmountPoint.Focus()
                            TxtAmountPoint.SelectAll()
                        Else
                            TxtPayment.Focus()
                            TxtPayment.SelectAll()
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same append-and-normalise step as C9 with this button's text.
    ''' </summary>
    Private Sub C8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C8.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C8.Text
            TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C8.Text
            TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C8.Text
            TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C8.Text
            TxtPayment.Text = Val(TxtPayment.Text)
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    Private Sub C7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C7.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C7.Text
            TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C7.Text
            TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C7.Text
            TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C7.Text
            TxtPayment.Text = Val(TxtPayment.Text)
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    Private Sub C6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C6.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C6.Text
            TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C6.Text
            TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C6.Text
            TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C6.Text
            TxtPayment.Text = Val(TxtPayment.Text)
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    Private Sub C5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C5.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C5.Text
            TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C5.Text
            TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C5.Text
            TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C5.Text
            TxtPayment.Text = Val(TxtPayment.Text)
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    Private Sub C4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C4.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C4.Text
            TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C4.Text
            TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C4.Text
            TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C4.Text
            TxtPayment.Text = Val(TxtPayment.Text)
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    Private Sub C3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C3.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C3.Text
            TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C3.Text
            TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C3.Text
            TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C3.Text
            TxtPayment.Text = Val(TxtPayment.Text)
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    Private Sub C2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C2.Text
            TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C2.Text
            TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C2.Text
            TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C2.Text
            TxtPayment.Text = Val(TxtPayment.Text)
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    Private Sub C1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C1.Text
            TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C1.Text
            TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C1.Text
            TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C1.Text
            TxtPayment.Text = Val(TxtPayment.Text)
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    ''' <summary>
    ''' Zero is appended without Val or rounding so that typing "12.0" and then 5 can reach "12.05";
    ''' rounding here would drop the decimal part being typed.
    ''' </summary>
    Private Sub C0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C0.Click
        If INK = "1" Then
            TxtAmountCash.Text = TxtAmountCash.Text & C0.Text
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = TxtAmoutBank.Text & C0.Text
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = TxtAmountPoint.Text & C0.Text
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = TxtPayment.Text & C0.Text
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    ''' <summary>
    ''' Appends the decimal point only when the box has none yet ("12" becomes "12."); if one
    ''' exists, Val cuts at the second point, so "12.5" stays 12.5.
    ''' </summary>
    Private Sub CP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CP.Click
        If INK = "1" Then
            Dim sp As Array = TxtAmountCash.Text.Split(".")
            TxtAmountCash.Text = TxtAmountCash.Text & CP.Text
            If sp.Length = 1 Then
                TxtAmountCash.Text = TxtAmountCash.Text
            Else
                TxtAmountCash.Text = Math.Round(Val(TxtAmountCash.Text), 2)
            End If
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            Dim sp As Array = TxtAmoutBank.Text.Split(".")
            TxtAmoutBank.Text = TxtAmoutBank.Text & CP.Text
            If sp.Length = 1 Then
                TxtAmoutBank.Text = TxtAmoutBank.Text
            Else
                TxtAmoutBank.Text = Math.Round(Val(TxtAmoutBank.Text), 2)
            End If
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            Dim sp As Array = TxtAmountPoint.Text.Split(".")
            TxtAmountPoint.Text = TxtAmountPoint.Text & CP.Text
            If sp.Length = 1 Then
                TxtAmountPoint.Text = TxtAmountPoint.Text
            Else
                TxtAmountPoint.Text = Math.Round(Val(TxtAmountPoint.Text), 2)
            End If
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            Dim sp As Array = TxtPayment.Text.Split(".")
            TxtPayment.Text = TxtPayment.Text & CP.Text
            If sp.Length = 1 Then
                TxtPayment.Text = TxtPayment.Text
            Else
                TxtPayment.Text = Val(TxtPayment.Text)
            End If
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    ''' <summary>
    ''' Resets the target box to "0", which fires its TextChanged handler and recomputes the
    ''' dependent amounts.
    ''' </summary>
    Private Sub CC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CC.Click
        If INK = "1" Then
            TxtAmountCash.Text = "0"
            TxtAmountCash.Focus()
        ElseIf INK = "2" Then
            TxtAmoutBank.Text = "0"
            TxtAmoutBank.Focus()
        ElseIf INK = "3" Then
            TxtAmountPoint.Text = "0"
            TxtAmountPoint.Focus()
        ElseIf INK = "4" Then
            TxtPayment.Text = "0"
            TxtPayment.Focus()
        End If
        Beep()
    End Sub

    ''' <summary>
    ''' Focusing the payment box first also sets INK to "4", so the keypad types the tendered
    ''' amount.
    ''' </summary>
    Private Sub FrmPaymentInvoicePosSub_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TxtPayment.Focus()
        TxtPayment.SelectAll()
    End Sub

    ''' <summary>
    ''' Fills the point box with the whole balance; TextChanged then caps it at the net, and leaving
    ''' the box later triggers the verification in TxtAmountPoint_Leave.
    ''' </summary>
    Private Sub BtnQitaf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQitaf.Click
        TxtAmountPoint.Text = Math.Round(Val(PointCu), 2)
        TxtAmountPoint.Focus()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click

    End Sub

    ''' <summary>
    ''' Sends the bank amount to a card terminal; an approved result selects the card type and runs
    ''' the OK path, and any exception leaves the form open unchanged.
    ''' </summary>
    Private Sub BtnVis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVis.Click
        Try
            If Val(TxtAmoutBank.Text) = 0 Then
                Exit Sub
            End If
            Dim portNo As String = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PortSpan")
            ' Val makes a missing or non-numeric registry value "0", so the port check below
            ' decides whether to continue.
            Dim RetTypeV As String = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName, "TypeSpan"))
            If RetTypeV = "0" And portNo = "" Then
                Exit Sub
            End If
            Dim spanApi As New SpanInteg
            ' Only a zero return from the existence check continues to the transaction.
            If spanApi.CheckExistance(portNo) = 0 Then
                ' The terminal amount is the bank amount × 100, for example 125.5 becomes 12550.
                Dim enc_str As String = Val(TxtAmoutBank.Text) * 100
                ' Output buffer that the terminal call fills with an XML response.
                Dim strans_data As New StringBuilder(20 * 1024)
                Dim stringLen As Long = 0
                Dim result As Long = spanApi.PerformMadaEcrTrxWithCom(portNo, "SALE", "  ", enc_str, "", strans_data, stringLen)
                Dim str_outputinfo As String = strans_data.ToString()
                Dim parsed_xml = XDocument.Parse(str_outputinfo)
                ' Both the English result attribute and a zero return code must indicate success
                ' before anything is selected.
                If parsed_xml.Root.Element("Result").Attribute("English").Value = "APPROVED" Then
                    Dim Co As String = parsed_xml.Root.Element("CardScheme").Attribute("ID").Value
                    If result = 0 Then
                        If Co.ToString = "VC" Then           'VISA
                            ListTypeCard.SelectedValue = 2
                        ElseIf Co.ToString = "AX" Then        'AMEX 
                            ListTypeCard.SelectedValue = 6
                        ElseIf Co.ToString = "MC" Then        'MasterCard
                            ListTypeCard.SelectedValue = 3
                        ElseIf Co.ToString = "P1" Then
                            ListTypeCard.SelectedValue = 1
                        ElseIf Co.ToString = "DM" Then
                            ListTypeCard.SelectedValue = 7
                        ElseIf Co.ToString = "GN" Then
                            ListTypeCard.SelectedValue = 5
                        End If
                        ' An unlisted scheme leaves ListTypeCard unchanged; BtnOk_Click then runs
                        ' the normal checks and closes only if Validations passes.
                        BtnOk_Click(sender, e)
                    End If
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
