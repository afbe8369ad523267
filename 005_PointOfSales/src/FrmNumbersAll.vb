''' <summary>
''' A keypad dialog that builds a short number in TxtTableNo from its digit buttons and hands it
''' back by writing the shared TabNo value, which a caller can read after the form closes. CP
''' commits the typed text and closes. Escape writes "0" and closes. CC empties the box without
''' closing. The title label is filled only at Load, from Clsmain.GetMsg with TritleNumber as the
''' key.
''' </summary>
Public Class FrmNumbersAll
    Private Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Public so a caller can choose the title key. It must be set before the form loads, because
    ''' it is read only in the Load handler.
    ''' </summary>
    Public TritleNumber As String = "SiteNo"
    Private Sub FrmNumbersAll_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblTritle.Text = Clsmain.GetMsg(TritleNumber)
    End Sub
    ''' <summary>
    ''' Escape is caught here before any control sees it. No value is returned, so the function
    ''' yields False and every other key passes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ' Escape cancels by writing "0" to TabNo instead of the typed text.
            TabNo = "0"
            Me.Close()
        End If

    End Function
    Private Sub C9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C9.Click
        ' Appending is allowed while the length is at most 5, so the box can reach 6 characters:
        ' "12345" becomes "123456", and a seventh press is ignored. Only the buttons check this
        ' limit, not typing in the box. Beep sounds on every press, even when nothing is appended.
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C9.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub C8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C8.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C8.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub C7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C7.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C7.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub C6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C6.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C6.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub C5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C5.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C5.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub C4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C4.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C4.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub C3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C3.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C3.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub C2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C2.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub C1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C1.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub C0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C0.Click
        If Len(TxtTableNo.Text) <= 5 Then
            TxtTableNo.Text = TxtTableNo.Text & C0.Text
        Else
        End If
        Beep()
    End Sub
    Private Sub CP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CP.Click
        ' Commits the text as it stands, including an empty string; nothing is validated here.
        TabNo = TxtTableNo.Text
        Me.Close()
    End Sub
    Private Sub CC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CC.Click
        ' Clears only the box; TabNo keeps its earlier value.
        TxtTableNo.Text = ""
    End Sub
    Private Sub FrmNumbersAll_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

    Private Sub TxtTableNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTableNo.KeyUp
        ' Any error in this handler is skipped silently.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter with non-blank text moves focus to CP, so a second Enter can press it.
                ' Blank text leaves the focus in the box.
                If TxtTableNo.Text.Trim <> "" Then
                    CP.Focus()
                Else
                    TxtTableNo.Focus()
                End If

        End Select

    End Sub

    Private Sub TxtTableNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTableNo.TextChanged

    End Sub
End Class
