''' <summary>
''' Provides an on-screen keyboard: buttons append their captions to TxtMainLetter, and on closing
''' the shared DataKeyBord holds the result, which is the typed text after BtnOk or an empty string
''' after BtnClose or Escape. TL picks Arabic or Latin captions, which ChangeLange writes onto the
''' letter buttons. Load sets TL from currentLanguage, and BtnEng flips it. DataKeyBordEn, read at
''' load, decides whether the letter buttons and the language toggle can be used, and the digit,
''' Del, OK and close buttons are not touched. Letter handlers read their caption at click time, so
''' ChangeLange must run before typing starts.
''' </summary>
Public Class FrmKeyBored
#Region "Declartion"
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim Ob(1) As Object
    ''' <summary>
    ''' TL is the caption mode: 0 shows Arabic letters and 1 shows Latin characters. Only
    ''' ChangeLange reads it, and only Load and BtnEng_Click write it.
    ''' </summary>
    Dim TL As Integer = 0
#End Region
#Region "form Event"
    Private Sub FrmKeyBored_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any currentLanguage other than these two exact strings leaves TL at its initial 0, so
        ' the keyboard opens with Arabic captions.
        If currentLanguage = "ar-Sa" Then
            TL = 0
        ElseIf currentLanguage = "en-Us" Then
            TL = 1
        End If
        ' Captions are written here, before any button can be clicked, because every letter
        ' handler appends whatever its button's caption says at that moment.
        ChangeLange()
        ' DataKeyBordEn 0 limits the form to numeric entry: every letter button, the space bar and
        ' the language toggle are disabled, while the digit buttons C0 to C9, Del, OK and close
        ' keep their designer state. Any value other than 0 or 1 changes no Enabled flag at all.
        If DataKeyBordEn = 0 Then
            A.Enabled = False
            B.Enabled = False
            C.Enabled = False
            D.Enabled = False
            EI.Enabled = False
            F.Enabled = False
            G.Enabled = False
            H.Enabled = False
            I.Enabled = False
            G.Enabled = False
            K.Enabled = False
            L.Enabled = False
            M.Enabled = False
            N.Enabled = False
            O.Enabled = False
            P.Enabled = False
            Q.Enabled = False
            R.Enabled = False
            S.Enabled = False
            T.Enabled = False
            U.Enabled = False
            J.Enabled = False
            W.Enabled = False
            X.Enabled = False
            Y.Enabled = False
            Z.Enabled = False
            TH.Enabled = False
            ZI.Enabled = False
            CH.Enabled = False
            KI.Enabled = False
            DI.Enabled = False
            GI.Enabled = False
            TI.Enabled = False
            WI.Enabled = False
            CPACEF.Enabled = False
            BtnEng.Enabled = False
        ElseIf DataKeyBordEn = 1 Then
            A.Enabled = True
            B.Enabled = True
            C.Enabled = True
            D.Enabled = True
            EI.Enabled = True
            F.Enabled = True
            G.Enabled = True
            H.Enabled = True
            I.Enabled = True
            G.Enabled = True
            K.Enabled = True
            L.Enabled = True
            M.Enabled = True
            N.Enabled = True
            O.Enabled = True
            P.Enabled = True
            Q.Enabled = True
            R.Enabled = True
            S.Enabled = True
            T.Enabled = True
            U.Enabled = True
            J.Enabled = True
            W.Enabled = True
            X.Enabled = True
            Y.Enabled = True
            Z.Enabled = True
            TH.Enabled = True
            ZI.Enabled = True
            CH.Enabled = True
            KI.Enabled = True
            DI.Enabled = True
            GI.Enabled = True
            TI.Enabled = True
            WI.Enabled = True
            CPACEF.Enabled = True
            BtnEng.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Catches Escape at form level before the focused control handles it, so Escape cancels from
    ''' anywhere on the form exactly as BtnClose does and leaves DataKeyBord empty.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
            ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            DataKeyBord = ""
            Call Me.Close()
            Exit Function
        End If

    End Function
#End Region
#Region "Func"

    ''' <summary>
    ''' Digit handlers append the button's caption and sound Beep. ChangeLange never relabels C0 to
    ''' C9, so digits come out the same in both caption modes.
    ''' </summary>
    Private Sub C9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C9.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C9.Text
        Beep()
    End Sub

    Private Sub C8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C8.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C8.Text
        Beep()
    End Sub
    Private Sub C7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C7.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C7.Text
        Beep()
    End Sub

    Private Sub C6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C6.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C6.Text
        Beep()
    End Sub

    Private Sub C5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C5.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C5.Text
        Beep()
    End Sub

    Private Sub C4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C4.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C4.Text
        Beep()
    End Sub

    Private Sub C3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C3.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C3.Text
        Beep()
    End Sub

    Private Sub C2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C2.Text
        Beep()
    End Sub

    Private Sub C1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C1.Text
        Beep()
    End Sub

    Private Sub C0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C0.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C0.Text
        Beep()
    End Sub

    ''' <summary>
    ''' Deletes the last character. Empty text compares below " ", and that branch passes Len, which
    ''' is 0, to Mid, so the box stays empty instead of calling Mid with a length of -1, which
    ''' raises an ArgumentException. For non-empty text such as "12a", the else branch takes
    ''' Mid(text, 1, 2) and leaves "12". Only one character goes per press, so the two-character
    ''' Arabic caption on B needs two presses to remove.
    ''' </summary>
    Private Sub CC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CC.Click
        If Me.TxtMainLetter.Text < " " Then
            Me.TxtMainLetter.Text = Mid(Me.TxtMainLetter.Text, 1, Len(Me.TxtMainLetter.Text) - 1 + 1)
        Else
            Me.TxtMainLetter.Text = Mid(Me.TxtMainLetter.Text, 1, Len(Me.TxtMainLetter.Text) - 1)
        End If
    End Sub

    ''' <summary>
    ''' Cancels: the empty DataKeyBord is what distinguishes closing the keyboard from confirming
    ''' it.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        DataKeyBord = ""
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' Confirms by copying the box's text unchanged, including leading or trailing spaces, or an
    ''' empty string if nothing was typed.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        DataKeyBord = TxtMainLetter.Text
        Call Me.Close()
    End Sub

    Private Sub FrmKeyBored_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub

    ''' <summary>
    ''' Enter with non-blank text only moves focus to BtnOk and does not copy anything into
    ''' DataKeyBord, so confirming still goes through BtnOk_Click. Blank or all-space text leaves
    ''' focus in the box, and On Error Resume Next makes any error here pass silently.
    ''' </summary>
    Private Sub TxtTableNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMainLetter.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                If TxtMainLetter.Text.Trim <> "" Then
                    Me.BtnOk.Focus()
                Else
                End If
        End Select

    End Sub


    Private Sub TxtTableNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMainLetter.TextChanged

    End Sub

    ''' <summary>
    ''' Appends a literal space rather than the button's caption, because that caption holds the
    ''' word "Space" or its Arabic label.
    ''' </summary>
    Private Sub CPACE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPACEF.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & " "
        Beep()
    End Sub

    ''' <summary>
    ''' Like every letter handler below, this appends the button's current caption, so the same
    ''' button yields "q" when TL is 1 and an Arabic letter when TL is 0. Text typed before a
    ''' language switch stays as it was.
    ''' </summary>
    Private Sub Q_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Q.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.Q.Text
        Beep()
    End Sub

    Private Sub W_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles W.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.W.Text
        Beep()
    End Sub

    Private Sub CH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CH.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.CH.Text
        Beep()
    End Sub
    Private Sub ZI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZI.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.ZI.Text
        Beep()
    End Sub


    Private Sub WI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WI.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.WI.Text
        Beep()
    End Sub

    Private Sub M_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.M.Text
        Beep()
    End Sub

    Private Sub N_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.N.Text
        Beep()
    End Sub

    ''' <summary>
    ''' In Arabic mode B's caption is the two-character lam-alef "لا", so one click adds two
    ''' characters to the box.
    ''' </summary>
    Private Sub B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.B.Text
        Beep()
    End Sub

    Private Sub C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.C.Text
        Beep()
    End Sub

    Private Sub X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.X.Text
        Beep()
    End Sub

    Private Sub Z_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Z.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.Z.Text
        Beep()
    End Sub

    Private Sub TI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TI.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.TI.Text
        Beep()
    End Sub

    Private Sub DI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DI.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.DI.Text
        Beep()
    End Sub

    ''' <summary>
    ''' Control names do not follow their captions: in Latin mode A shows "s", S shows "d" and DI
    ''' shows "a". A caption change must therefore go to the control whose handler should emit that
    ''' character.
    ''' </summary>
    Private Sub A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.A.Text
        Beep()
    End Sub

    Private Sub S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.S.Text
        Beep()
    End Sub

    Private Sub D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles D.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.D.Text
        Beep()
    End Sub

    Private Sub F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.F.Text
        Beep()
    End Sub

    Private Sub G_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles G.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.G.Text
        Beep()
    End Sub

    Private Sub H_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles H.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.H.Text
        Beep()
    End Sub

    Private Sub J_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles J.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.J.Text
        Beep()
    End Sub

    Private Sub K_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles K.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.K.Text
        Beep()
    End Sub

    Private Sub L_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.L.Text
        Beep()
    End Sub

    Private Sub KI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KI.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.KI.Text
        Beep()
    End Sub

    Private Sub GI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GI.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.GI.Text
        Beep()
    End Sub

    Private Sub P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.P.Text
        Beep()
    End Sub

    Private Sub O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles O.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.O.Text
        Beep()
    End Sub

    Private Sub I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles I.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.I.Text
        Beep()
    End Sub

    Private Sub U_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles U.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.U.Text
        Beep()
    End Sub

    Private Sub Y_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Y.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.Y.Text
        Beep()
    End Sub

    Private Sub T_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.T.Text
        Beep()
    End Sub

    Private Sub R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles R.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.R.Text
        Beep()
    End Sub

    Private Sub EI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EI.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.EI.Text
        Beep()
    End Sub

    Private Sub TH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TH.Click
        Me.TxtMainLetter.Text = Me.TxtMainLetter.Text & Me.TH.Text
        Beep()
    End Sub

    ''' <summary>
    ''' Flips TL between 0 and 1 and relabels the buttons, leaving currentLanguage and the typed
    ''' text unchanged. BtnEng is disabled when DataKeyBordEn is 0, so the switch is then
    ''' unavailable.
    ''' </summary>
    Private Sub BtnEng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEng.Click
        If TL = 0 Then
            TL = 1
        Else
            TL = 0
        End If
        ChangeLange()

    End Sub

    ''' <summary>
    ''' Writes the labels for the current TL onto the action buttons and all 33 letter buttons. A TL
    ''' value other than 0 or 1 leaves every caption as it was, and Enabled states and digit
    ''' captions are never touched here.
    ''' </summary>
    Public Sub ChangeLange()
        If TL = 1 Then
            Me.BtnClose.Text = "Exit ESC"
            Me.CC.Text = "Del"
            ' BtnEng shows the language it will switch to: it carries an Arabic label in Latin
            ' mode and "Eng" in Arabic mode.
            Me.BtnEng.Text = "عربي"
            Me.CPACEF.Text = "Space"
            ' The OK button is labelled "Enter", but pressing the Enter key in the text box only
            ' moves focus to this button through the KeyUp handler.
            Me.BtnOk.Text = "Enter"
            Me.A.Text = "s"
            Me.B.Text = "b"
            Me.C.Text = "v"
            Me.D.Text = "f"
            Me.EI.Text = "e"
            Me.F.Text = "g"
            Me.G.Text = "h"
            Me.H.Text = "j"
            Me.I.Text = "i"
            Me.J.Text = "k"
            Me.K.Text = "l"
            Me.L.Text = ";"
            Me.M.Text = "m"
            Me.N.Text = "n"
            Me.O.Text = "o"
            Me.P.Text = "p"
            Me.Q.Text = "q"
            Me.R.Text = "r"
            Me.S.Text = "d"
            Me.T.Text = "t"
            Me.U.Text = "u"
            Me.W.Text = "w"
            Me.X.Text = "c"
            Me.Y.Text = "y"
            Me.Z.Text = "x"
            Me.TH.Text = "~"
            Me.ZI.Text = "."
            Me.CH.Text = "/"
            Me.KI.Text = "]"
            Me.DI.Text = "a"
            Me.GI.Text = "["
            Me.TI.Text = "z"
            Me.WI.Text = ","

        ElseIf TL = 0 Then
            ' Arabic mode keeps "Esc" in the close caption, and Escape cancels in both modes
            ' through ProcessCmdKey.
            Me.BtnClose.Text = "خروج Esc"
            Me.CC.Text = "مسح"
            Me.BtnEng.Text = "Eng"
            Me.CPACEF.Text = "مســـافة"
            Me.BtnOk.Text = "إدراج"
            Me.A.Text = "ش"
            Me.B.Text = "لا"
            Me.C.Text = "ؤ"
            Me.D.Text = "ي"
            Me.EI.Text = "ث"
            Me.F.Text = "ب"
            Me.G.Text = "ل"
            Me.H.Text = "ا"
            Me.I.Text = "ه"
            Me.J.Text = "ت"
            Me.K.Text = "ن"
            Me.L.Text = "م"
            Me.M.Text = "ر"
            Me.N.Text = "ى"
            Me.O.Text = "خ"
            Me.P.Text = "ح"
            Me.Q.Text = "ض"
            Me.R.Text = "ق"
            Me.S.Text = "س"
            Me.T.Text = "ف"
            Me.U.Text = "ع"
            Me.W.Text = "ص"
            Me.X.Text = "ء"
            Me.Y.Text = "غ"
            Me.Z.Text = "ئ"
            Me.TH.Text = "ذ"
            Me.ZI.Text = "ز"
            Me.CH.Text = "ظ"
            Me.KI.Text = "ك"
            Me.DI.Text = "د"
            Me.GI.Text = "ج"
            Me.TI.Text = "ط"
            Me.WI.Text = "و"

        End If
    End Sub
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
#End Region
End Class
