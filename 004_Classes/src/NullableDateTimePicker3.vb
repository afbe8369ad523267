' Builds a 24-hour time entry control from two numeric text boxes, one for hours and one for
' minutes, that together drive a masked text box holding the time as HH:mm. Load fills both boxes
' from the TF setting. Each edit or arrow-key step in either box rebuilds the masked text, and
' that change raises the control's own TextChanged event. HasDate, Text and Value all read or
' write that masked text, so it is the one state they share. A nested popup form with a month
' calendar writes back into the picker through Value or Text and then closes.
Partial Public Class NullableDateTimePicker3

    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ' Create some Constants.
    Private Const BorderThickness As Integer = 1


    ''' <summary>
    ''' The event is re-raised before any parsing, so listeners also see the change the Catch makes.
    ''' A trimmed text of just the colon counts as blank and is not parsed. Any other text that
    ''' CDate cannot read throws and is replaced with the current time, which re-enters this handler
    ''' with a valid value.
    ''' </summary>
    Private Sub MaskedTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        RaiseEvent TextChanged(Me, e)
        Try
            If MaskedTextBox1.Text.Trim <> ":" Then
                Dim v As Date = CDate(Format(CDate(MaskedTextBox1.Text), "HH:mm"))
                If IsDate(v) Then

                Else

                End If
            End If
        Catch ex As Exception
            
            MaskedTextBox1.Text = Format(Now(), "HH:mm")
        End Try
    End Sub

    Private Sub NullableDateTimePicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim arrSplitted As Array
        ' TF must contain a colon, because element 0 becomes the hour and element 1 the minute;
        ' for example "14:45" gives 14 and 45. Without a colon, arrSplitted(1) is out of range.
        arrSplitted = My.Settings.TF.Split(":")

        TxtHo.Text = arrSplitted(0)
        TxtMin.Text = arrSplitted(1)
        TxtHo_Leave(sender, e)
    End Sub

    Private Sub TxtDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtHo.KeyPress, TxtMin.KeyPress
        ' Only digits, Enter (13), Backspace (8) and character 0 get through. Setting Handled
        ' drops any other key, so letters and punctuation never reach either box.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Date.DaysInMonth throws for a month outside 1 to 12.
    ''' </summary>
    Function NoOfDays(ByVal MyYear As Integer, ByVal MyMonth As Integer) As Integer
        'return the number of days in a given month
        Return Date.DaysInMonth(MyYear, MyMonth)
    End Function


    Private Sub MaskedTextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MaskedTextBox1.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter

        End Select
    End Sub


    ''' <summary>
    ''' Enter, Left and Right all move focus to the minute box with its text selected, so typing
    ''' replaces it.
    ''' </summary>
    Private Sub TxtHo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtHo.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtMin.Focus()
            TxtMin.SelectAll()
        ElseIf e.KeyCode = Keys.Left Then
            TxtMin.Focus()
            TxtMin.SelectAll()
        ElseIf e.KeyCode = Keys.Right Then
            TxtMin.Focus()
            TxtMin.SelectAll()
        ElseIf e.KeyCode = Keys.Down Then
            ' Down wraps 0 to 23. Otherwise it subtracts one and pads the result to two digits, so
            ' "10" becomes "9" and then "09".
            If Val(TxtHo.Text) = "0" Then
                TxtHo.Text = "23"
            Else
                TxtHo.Text = CStr(Val(TxtHo.Text) - 1)
                If Len(TxtHo.Text.Trim) = 1 Then TxtHo.Text = "0" & Val(TxtHo.Text)
            End If
            TxtHo.SelectAll()
        ElseIf e.KeyCode = Keys.Up Then
            ' Up wraps 23 to "00"; for example "08" becomes "9", which is padded to "09". Each
            ' change fires TxtHo_TextChanged, which refreshes the masked text.
            If Val(TxtHo.Text) = "23" Then
                TxtHo.Text = "00"
            Else
                TxtHo.Text = CStr(Val(TxtHo.Text) + 1)
                If Len(TxtHo.Text.Trim) = 1 Then TxtHo.Text = "0" & Val(TxtHo.Text)
            End If
            TxtHo.SelectAll()
        End If
    End Sub
    Private Sub TxtHo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtHo.Leave
    End Sub

    Private Sub TxtMin_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMin.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtHo.Focus()
            TxtHo.SelectAll()
        ElseIf e.KeyCode = Keys.Left Then
            TxtHo.Focus()
            TxtHo.SelectAll()
        ElseIf e.KeyCode = Keys.Right Then
            TxtHo.Focus()
            TxtHo.SelectAll()
        ElseIf e.KeyCode = Keys.Down Then
            ' Minutes wrap the same way over 0 to 59: Down from "00" gives "59", and Up from "59"
            ' gives "00".
            If Val(TxtMin.Text) = "0" Then
                TxtMin.Text = "59"
            Else
                TxtMin.Text = CStr(Val(TxtMin.Text) - 1)
                If Len(TxtMin.Text.Trim) = 1 Then TxtMin.Text = "0" & Val(TxtMin.Text)
            End If
            TxtMin.SelectAll()

        ElseIf e.KeyCode = Keys.Up Then
            If Val(TxtMin.Text) = "59" Then
                TxtMin.Text = "00"
            Else
                TxtMin.Text = CStr(Val(TxtMin.Text) + 1)
                If Len(TxtMin.Text.Trim) = 1 Then TxtMin.Text = "0" & Val(TxtMin.Text)
            End If
            TxtMin.SelectAll()
        End If
        ' This runs after every key release, arrows included, so once the minute text is two
        ' characters long, focus goes back to the hour box.
        If Len(TxtMin.Text) = 2 Then
            TxtHo.Focus()
            TxtHo.SelectAll()
        End If
    End Sub
    Private Sub TxtMin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMin.Leave
    End Sub

    Private Sub TxtHo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtHo.TextChanged
        ' Any hour above 23, such as a typed "25", is reset to "00". The reset re-enters this
        ' handler with a valid value.
        If Val(TxtHo.Text) > 23 Then
            TxtHo.Text = "00"
        Else

        End If

        ' Joins hour and minute, so "08" and "30" make "08:30", which CDate parses and Format
        ' rewrites as HH:mm. Both boxes empty gives just ":", which blanks the masked text; any
        ' pair CDate cannot parse also blanks it.
        Dim Ngay As String = TxtHo.Text & ":" & TxtMin.Text
        Try
            If Ngay <> ":" Then
                MaskedTextBox1.Text = Format(CDate(Ngay), "HH:mm")
            Else
                MaskedTextBox1.Text = ""
            End If
        Catch ex As Exception
            MaskedTextBox1.Text = ""
        End Try

    End Sub

    Private Sub TxtMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMin.TextChanged
        ' Works like the hour handler with a ceiling of 59, so "75" becomes "00" before the time
        ' is rebuilt.
        If Val(TxtMin.Text) > 59 Then
            TxtMin.Text = "00"
        Else

        End If
        Try
            Dim Ngay As String = TxtHo.Text & ":" & TxtMin.Text
            If Ngay <> ":" Then
                MaskedTextBox1.Text = Format(CDate(Ngay), "HH:mm")
            Else
                MaskedTextBox1.Text = ""
            End If
        Catch ex As Exception
            MaskedTextBox1.Text = ""
        End Try
    End Sub


    ' A nullable type can accept null values (Nothing in VB).
    ' Using Boolean method to indicate a date has/hasn't been selected.
    Public ReadOnly Property HasDate() As Boolean
        Get
            ' True only when the masked text parses as a date or time; Value checks this before
            ' converting.
            Return IsDate(MaskedTextBox1.Text)
        End Get
    End Property

    ' Allows us to set the text in the TextBox to a specific string
    Public Overrides Property Text() As String
        Get
            Return MaskedTextBox1.Text
        End Get
        Set(ByVal value As String)
            ' Setting this fires MaskedTextBox1_TextChanged, so the new text is parsed there and
            ' the control's TextChanged event is raised.
            MaskedTextBox1.Text = value
        End Set
    End Property

    ' Gets or Sets the selected date from the CalendarPopup
    Public Property Value() As Nullable(Of Date)
        Get
            If HasDate Then
                ' A time-only string such as "08:30" converts to that time on the current date.
                Return Convert.ToDateTime(MaskedTextBox1.Text)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Only the time of day is kept, because the text is written as HH:mm; Nothing blanks
            ' the text.
            If IsDate(value) Then
                MaskedTextBox1.Text = Convert.ToDateTime(value).ToString("HH:mm")

            Else
                MaskedTextBox1.Text = ""
            End If
        End Set

    End Property



    ''' <summary>
    ''' Popup calendar form bound to one picker; it writes the choice back into that picker and
    ''' closes itself.
    ''' </summary>
    Protected Class Calendar
        Inherits Form

        Dim MyPicker As NullableDateTimePicker3
        Private WithEvents Label1 As System.Windows.Forms.Label
        Private WithEvents label2 As System.Windows.Forms.Label
        Private WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
        Public Cl As New ClsClasses
        Dim CalT As Integer = 0
        Public Sub New(ByRef Picker As NullableDateTimePicker3)
            MyPicker = Picker
            Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
            Me.Label1 = New System.Windows.Forms.Label
            Me.label2 = New System.Windows.Forms.Label
            ' SuspendLayout holds layout until ResumeLayout at the end, so the controls are placed
            ' once, after all sizes are set.
            Me.SuspendLayout()
            '
            'MonthCalendar1
            '
            Me.MonthCalendar1.Location = New System.Drawing.Point(0, 0)
            Me.MonthCalendar1.Margin = New System.Windows.Forms.Padding(0)
            Me.MonthCalendar1.MaxSelectionCount = 1
            Me.MonthCalendar1.Name = "MonthCalendar1"
            Me.MonthCalendar1.ShowTodayCircle = False
            Me.MonthCalendar1.TabIndex = 0
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
            Me.Label1.Location = New System.Drawing.Point(2, 163)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(55, 13)
            Me.Label1.TabIndex = 1
            Me.Label1.Text = "Clear date"
            Me.Label1.Cursor = Cursors.Hand
            '
            'label2
            '
            Me.label2.AutoSize = True
            Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.label2.ForeColor = System.Drawing.SystemColors.HotTrack

            ' The Close label's x position here and the form width below follow the same test: 192
            ' and 227 when the value is 0, otherwise 253 and 290. This keeps the label near the
            ' right edge of either width.
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                Me.label2.Location = New System.Drawing.Point(192, 163)
            Else
                Me.label2.Location = New System.Drawing.Point(253, 163)
            End If
            Me.label2.Name = "Label2"
            Me.label2.Size = New System.Drawing.Size(33, 13)
            Me.label2.TabIndex = 2
            Me.label2.Text = "Close"
            Me.label2.Cursor = Cursors.Hand
            '
            'CalendarPopup
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                Me.ClientSize = New System.Drawing.Size(227, 180)
            Else
                Me.ClientSize = New System.Drawing.Size(290, 180)
            End If
            Me.ControlBox = False
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.label2)
            Me.Controls.Add(Me.MonthCalendar1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "CalendarPopup"
            Me.ShowIcon = False
            Me.ShowInTaskbar = False
            ' With a manual start position, the caller must set Location before showing the form.
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.ResumeLayout(False)
        End Sub
        Public Property SelectedDate() As Nullable(Of Date)
            Get
                ' SelectionStart is a Date, so this branch always returns it.
                If IsDate(MonthCalendar1.SelectionStart) Then
                    Return MonthCalendar1.SelectionStart
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Nullable(Of Date))
                ' Nothing selects today's date instead.
                If IsDate(value) Then
                    MonthCalendar1.SetDate(Convert.ToDateTime(value))
                Else
                    MonthCalendar1.SetDate(System.DateTime.Now)
                End If
            End Set
        End Property
        
        Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
            ' Clears the picker through its Text property, which passes the empty string on to the
            ' masked box.
            MyPicker.Text = ""
            Me.Close()
        End Sub
        Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label2.Click
            Me.Close()
        End Sub

        Private Sub MonthCalendar1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            ' Assigning through Value keeps only the HH:mm part of the chosen date.
            MyPicker.Value = e.Start
            Me.Close()
        End Sub

        
    End Class






End Class
