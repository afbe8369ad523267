' Runs a small numeric dialog for one point-of-sale line, where price, quantity and discount are
' entered by keyboard or by an on-screen keypad, and total, tax and net are recomputed on every
' text change. X and TaxItem are public and must be set before the form loads, because Load reads
' X to choose the mode. The focus handlers record in F which box the keypad buttons write into,
' and load-time permission checks can make price or discount read-only. On OK, mode X = True
' checks the user's discount limit and updates the invoice-detail row in the database. Mode X =
' False only hands quantity and discount back through QtyNo and QtyDis.
Imports Classes
Public Class FrmNumbersPos
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ItemID As String = ""
    ''' <summary>
    ''' Tax rate for the item as a percentage string, read through Val, so "15" applies 15 percent
    ''' to the discounted line amount.
    ''' </summary>
    Public TaxItem As String = ""
    ''' <summary>
    ''' Chooses the mode. True edits the price and saves on OK; False locks the price, opens on
    ''' quantity and returns values to the caller.
    ''' </summary>
    Public X As Boolean = True  '//// True use id false not use id
#Region "Permission Prices or Discount"
    ''' <summary>
    ''' Target of the keypad buttons: "P", "Q" or "D" for the last focused editable box. Clicking a
    ''' keypad button does not change it, so the digits keep going to that box.
    ''' </summary>
    Private F As String = ""
    Private Sub FrmNumbersPos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lacking permission 284 locks the price box, and lacking permission 413 locks the
        ' discount box. Mode X = False then also locks the price.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        If Not ClsPer.HasPermission(PermissionString, 284) Then
            TxtPrice.ReadOnly = 1 : '//Dont Have permission edit Price Because is 1
        End If
        If Not ClsPer.HasPermission(PermissionString, 413) Then
            TxtDiscount.ReadOnly = 1
        End If
        If X = True Then
            TxtPrice.Focus()
        ElseIf X = False Then
            TxtQty.Focus() : TxtQty.ReadOnly = False : TxtPrice.ReadOnly = True
        End If
    End Sub
    Private Sub TxtPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.GotFocus
        ' A read-only box clears F, so the keypad writes nothing while it has focus.
        If TxtPrice.ReadOnly = False Then
            F = "P"
        Else
            F = ""
        End If
    End Sub
    Private Sub TxtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.GotFocus
        If TxtQty.ReadOnly = False Then
            F = "Q"
        Else
            F = ""
        End If
    End Sub
    Private Sub TxtDiscount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscount.GotFocus
        If TxtDiscount.ReadOnly = False Then
            F = "D"
        Else
            F = ""
        End If
    End Sub
#End Region
#Region "Only Numbers"
    Private Sub TxtPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPrice.KeyPress, TxtQty.KeyPress, TxtDiscount.KeyPress
        Try
            ' Lets through only digits (codes 48 to 57), the decimal point (46), backspace (8) and
            ' the percent sign (37). Any other key is swallowed by setting Handled, but typed text
            ' can still hold several points or percent signs.
            If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            ElseIf Asc(e.KeyChar) = 37 Then
            Else : e.Handled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Close Form"
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape closes the form from any control without running the OK logic.
        If keyData = Keys.Escape Then Me.Close()
    End Function
    Private Sub BtnUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Me.Close()
    End Sub
#End Region

#Region "Event Function"
    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter moves on only when the price is above zero, so an empty or zero price
                ' keeps focus.
                If Val(TxtPrice.Text) > 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) > 0 Then
                    TxtDiscount.Focus()
                Else
                    TxtQty.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtDiscount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A zero discount is allowed, so Enter always moves to OK.
                BtnOk.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The tax box is included, and PaymnetAmount writes TxtTax while ShowAmountPercent may write
    ''' TxtDiscount. One edit can therefore run the calculation more than once.
    ''' </summary>
    Private Sub TxtPayment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrice.TextChanged, TxtQty.TextChanged, TxtDiscount.TextChanged, TxtTax.TextChanged
        PaymnetAmount()
    End Sub
#End Region

    ''' <summary>
    ''' Worked example with price 10, qty 3, discount "5" and TaxItem "15": total is 30, tax is
    ''' (30-5)*15*0.01 = 3.75, and net is 30-5+3.75 = 28.75.
    ''' </summary>
    Sub PaymnetAmount()
        ' A failed conversion, such as a percent entry with two decimal points, ends the
        ' calculation silently and leaves the earlier values in place.
        Try
            ' Runs first so a percent entry is already turned into an amount before total, tax and
            ' net are computed.
            ShowAmountPercent(TxtDiscount.Text)
            TxtTotal.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text), 3)
            ' Tax is charged on the amount after discount, rounded to 3 decimals.
            TxtTax.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(TxtDiscount.Text)) * Val(TaxItem) * 0.01, 3)
            ' Read after ShowAmountPercent, which has already replaced any percent entry with its
            ' amount.
            Dim Dis As String = TxtDiscount.Text
            Dim Arr() As String = Dis.ToString.Split("%")
            If Arr.Length - 1 > 0 Then
                If Arr(0) >= "0" Then
                    TxtNet.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val((Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(Arr(0))) * 0.01) + Val(TxtTax.Text), 3)
                Else
                    TxtNet.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val((Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(Arr(1))) * 0.01) + Val(TxtTax.Text), 3)
                End If
            Else
                ' Net is total minus discount plus tax, rounded to 3 decimals.
                TxtNet.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(TxtDiscount.Text) + Val(TxtTax.Text), 3)
            End If
            ' Refreshes the discount percentage label that BtnOk checks against the user's limit.
            DiscountPetsent()
        Catch ex As Exception
        End Try
    End Sub

#Region "keyboard Function"
    ''' <summary>
    ''' Each digit button (C0 to C9) appends its caption to the box named by F and returns focus to
    ''' it. When F is empty, nothing is written but the beep still sounds. The new text raises
    ''' TextChanged, so totals update, and these digits bypass the KeyPress filter.
    ''' </summary>
    Private Sub C9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C9.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C9.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C9.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C9.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    Private Sub C8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C8.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C8.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C8.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C8.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    Private Sub C7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C7.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C7.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C7.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C7.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    Private Sub C6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C6.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C6.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C6.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C6.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    Private Sub C5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C5.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C5.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C5.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C5.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    Private Sub C4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C4.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C4.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C4.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C4.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    Private Sub C3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C3.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C3.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C3.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C3.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    Private Sub C2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C2.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C2.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C2.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C2.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    Private Sub C1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C1.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C1.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C1.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    ''' <summary>
    ''' Same pattern as C9 for the zero digit.
    ''' </summary>
    Private Sub C0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C0.Click
        If F = "P" Then
            TxtPrice.Text = TxtPrice.Text + C0.Text : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = TxtQty.Text + C0.Text : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = TxtDiscount.Text + C0.Text : TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    ''' <summary>
    ''' The split is taken before appending, so it tells whether a point already existed. Example:
    ''' "12" becomes "12.", but "12.5" becomes "12.5." and Val turns that back into 12.5.
    ''' </summary>
    Private Sub CP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CP.Click
        If F = "P" Then
            Dim Arr() As String = TxtPrice.Text.Split(".")
            TxtPrice.Text = TxtPrice.Text + CP.Text
            If Arr.Length = 1 Then
                TxtPrice.Text = TxtPrice.Text
            Else
                TxtPrice.Text = Val(TxtPrice.Text)
            End If
            TxtPrice.Focus()
        ElseIf F = "Q" Then
            Dim Arr() As String = TxtQty.Text.Split(".")
            TxtQty.Text = TxtQty.Text + CP.Text
            If Arr.Length = 1 Then
                TxtQty.Text = TxtQty.Text
            Else
                TxtQty.Text = Val(TxtQty.Text)
            End If
            TxtQty.Focus()
        ElseIf F = "D" Then
            Dim Arr() As String = TxtDiscount.Text.Split(".")
            TxtDiscount.Text = TxtDiscount.Text + CP.Text
            If Arr.Length = 1 Then
                TxtDiscount.Text = TxtDiscount.Text
            Else
                TxtDiscount.Text = Val(TxtDiscount.Text)
            End If
            TxtDiscount.Focus()
        End If
        Beep()
    End Sub
    ''' <summary>
    ''' Empties only the box named by F, without a beep. The resulting TextChanged recomputes the
    ''' totals.
    ''' </summary>
    Private Sub CC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CC.Click
        If F = "P" Then
            TxtPrice.Text = "" : TxtPrice.Focus()
        ElseIf F = "Q" Then
            TxtQty.Text = "" : TxtQty.Focus()
        ElseIf F = "D" Then
            TxtDiscount.Text = "" : TxtDiscount.Focus()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Writes the discount as a percentage of the value Clsmain.GetDisNo returns for the total,
    ''' rounded to 2 decimals. A zero total shows 0, so the division is never reached with a zero
    ''' total.
    ''' </summary>
    Sub DiscountPetsent()
        If Val(TxtTotal.Text) = 0 Then
            LblDisPer.Text = "0"
        Else
            '/////to check persentage and number
            LblDisPer.Text = Math.Round(Val(TxtDiscount.Text) * 100 / Val(Clsmain.GetDisNo(TxtTotal.Text)), 2)
        End If
    End Sub
    ''' <summary>
    ''' Converts a percent discount into an amount of the line total. Example: with qty 3 and price
    ''' 10, "10%" gives Arr(0) = "10" and a discount of 30*10*0.01 = 3. The entry "%10" gives Arr(0)
    ''' = "" and uses Arr(1), also 3. Text without "%" is left untouched.
    ''' </summary>
    Function ShowAmountPercent(ByVal s As String)
        Dim Stcheck As String : Stcheck = s.ToString
        Dim Arr() As String = Stcheck.Split("%")
        ' These are string comparisons: "10" > "0" is True and "" > "0" is False. A lone "%"
        ' therefore falls through and sets the discount to 0.
        If Arr.Length - 1 > 0 Then
            '\\\\\\\\\\\\Start Number Or percent
            If Arr(0) > "0" Then ' \\\Show in percentage
                TxtDiscount.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * Arr(0) * 0.01, 3)
            ElseIf Arr(1) > "0" Then ' \\\Show in No
                TxtDiscount.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * Arr(1) * 0.01, 3)
            Else
                TxtDiscount.Text = 0
            End If
        End If
    End Function

#Region "Public Permission Total Discount"
    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' A negative net returns without a message, leaving the form open.
        If X = True Then
            If Val(TxtNet.Text) < 0 Then Exit Sub
            ' Fetches the user's allowed cash discount percentage, which CInt turns into the
            ' limit. The line's percentage from LblDisPer must not exceed it.
            Dim DisItem As String = Clsmain.DiscountUser(UserLoginID, "DiscountCash", 0)
            If Val(LblDisPer.Text) > CInt(DisItem) Then
                ' When over the limit, the message shows the limit and the form stays open for
                ' correction.
                MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & " (" & DisItem & ")%", Clsmain.GetMsg("HeaderRepN"))
            Else
                ' A save error is shown to the cashier and the form stays open, because Close is
                ' reached only after a successful update.
                Try
                    BTNSAVEANDUPDATERECORD()
                    Me.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
                End Try
            End If
        Else
            ' Values are handed back to the caller through QtyNo and QtyDis, rounded to 3
            ' decimals, and nothing is written to the database in this mode.
            QtyNo = Math.Round(Val(TxtQty.Text), 3)
            QtyDis = Math.Round(Val(TxtDiscount.Text), 3)
            Me.Close()
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Updates the single AllInvoicesDetails row whose ID is in TxtID. When no row matches, nothing
    ''' changes. Any exception is passed on to the caller, and the form stays open.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        ' The catch rethrows with Throw, keeping the original stack, so BtnOk_Click reports the
        ' failure.
        Try
            Using cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Using cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            ' Writes price, total, discount, net, tax and the item's tax rate from the form. Every
            ' numeric value passes through Val, so an empty box is stored as 0, while the ID is
            ' sent as the raw text of TxtID.
            cmd.CommandText = "Update AllInvoicesDetails set Price=@Price,TotalDetails=@TotalDetails,DiscountDetails=@DiscountDetails" & _
            ",NetDetails=@NetDetails,TaxDetails=@TaxDetails,TaxPerItem=@TaxPerItem" & _
             " Where  ID=@ID"
            cmd.Parameters.AddWithValue("@Price", Val(TxtPrice.Text))
            cmd.Parameters.AddWithValue("@TotalDetails", Val(TxtTotal.Text))
            cmd.Parameters.AddWithValue("@DiscountDetails", Val(TxtDiscount.Text))
            cmd.Parameters.AddWithValue("@NetDetails", Val(TxtNet.Text))
            cmd.Parameters.AddWithValue("@TaxDetails", Val(TxtTax.Text))
            cmd.Parameters.AddWithValue("@TaxPerItem", Val(TaxItem))
            cmd.Parameters.AddWithValue("@ID", TxtID.Text)
            Dim n As Integer = cmd.ExecuteNonQuery
            cmd.Dispose()
            cn.Close()
            End Using
            End Using
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class
