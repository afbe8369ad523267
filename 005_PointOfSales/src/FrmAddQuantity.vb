' Small dialog that reads one positive number, a quantity or a price depending on Ty, and leaves
' it in the shared QtyNo before closing.
Imports Classes.ClsMain.Types
Public Class FrmAddQuantity
    ''' <summary>
    ''' Set Ty before the form loads: 0 gives the quantity title, any other value gives the price
    ''' title.
    ''' </summary>
    Public Ty As Integer = 0
    Dim Clsmain As New Classes.ClsClasses

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ' Escape cancels by storing zero in QtyNo.
            QtyNo = "0"
            Me.Close()
        End If
    End Function
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress
        ' Digits, decimal point, backspace and character code 37 pass through, and every other key
        ' is discarded.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        ElseIf (Asc(e.KeyChar) = 37) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Val reads only the leading number, so "1.2.3" gives 1.2. Zero or empty input
                ' keeps the dialog open.
                If Val(TxtQty.Text) > 0 Then
                    ' Rounds to two decimals, for example 3.456 becomes 3.46.
                    QtyNo = Math.Round(Val(TxtQty.Text), 2)
                    Me.Close()
                Else : TxtQty.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged

    End Sub

    Private Sub FrmAddQuantity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Ty = 0 Then
            Me.Text = Clsmain.GetMsg("TypeAddQty")
        Else
            Me.Text = Clsmain.GetMsg("TypeAddPrice")
        End If

    End Sub
End Class
