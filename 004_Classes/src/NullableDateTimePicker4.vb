''' <summary>
''' A time-of-day picker built from an hours box (TxtHo), a minutes box (TxtMin) and MaskedTextBox1,
''' which holds the combined "HH:mm" text that Text, HasDate and Value all read and write. The hour
''' and minute boxes feed MaskedTextBox1 when they lose focus, and the Value setter writes back into
''' all three. On load, a colon-separated setting fills the two boxes, and TxtHo_Leave then syncs
''' MaskedTextBox1. The nested Calendar form is a day-picking popup that writes back through Value,
''' or clears through Text.
''' </summary>
Public Class NullableDateTimePicker4
#Region "Editor Code Pattern"
    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Const BorderThickness As Integer = 1
    ''' <summary>
    ''' Popup form tied to one picker instance: choosing a day assigns MyPicker.Value and closes,
    ''' and the "Clear date" label empties MyPicker.Text and closes. StartPosition is Manual, so
    ''' whoever shows it must set its location.
    ''' </summary>
    Protected Class Calendar
        Inherits System.Windows.Forms.Form
        Private MyPicker As NullableDateTimePicker4
        Private WithEvents Label1 As System.Windows.Forms.Label
        Private WithEvents label2 As System.Windows.Forms.Label
        Private WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
        Public Cl As New ClsClasses
        Dim CalT As Integer = 0
        Public Sub New(ByRef Picker As NullableDateTimePicker4)
            Me.MyPicker = Picker
            Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.label2 = New System.Windows.Forms.Label()
            ' Layout is suspended while controls are configured, and ResumeLayout(False) ends the
            ' batch without forcing an immediate layout pass.
            Me.SuspendLayout()
            ' 
            ' MonthCalendar1 
            ' 
            Me.MonthCalendar1.Location = New System.Drawing.Point(0, 0)
            Me.MonthCalendar1.Margin = New System.Windows.Forms.Padding(0)
            ' Limiting selection to one day makes e.Start in DateSelected the whole selection.
            Me.MonthCalendar1.MaxSelectionCount = 1
            Me.MonthCalendar1.Name = "MonthCalendar1"
            Me.MonthCalendar1.ShowTodayCircle = False
            Me.MonthCalendar1.TabIndex = 0
            ' 
            ' Label1 
            ' 
            Me.Label1.AutoSize = True
            Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, (CByte(0)))
            Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
            Me.Label1.Location = New System.Drawing.Point(2, 163)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(55, 13)
            Me.Label1.TabIndex = 1
            Me.Label1.Text = "Clear date"
            Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
            ' 
            ' label2 
            ' 
            Me.label2.AutoSize = True
            Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, (CByte(0)))
            Me.label2.ForeColor = System.Drawing.SystemColors.HotTrack
            ' The setting read through Cl decides the layout: a value of 0 gives the narrower form
            ' (227 wide, Close label at x 192), and any other value gives 290 wide with Close at x
            ' 253; the same test is repeated for ClientSize below.
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                Me.label2.Location = New System.Drawing.Point(192, 163)
            Else
                Me.label2.Location = New System.Drawing.Point(253, 163)
            End If
            Me.label2.Name = "Label2"
            Me.label2.Size = New System.Drawing.Size(33, 13)
            Me.label2.TabIndex = 2
            Me.label2.Text = "Close"
            Me.label2.Cursor = System.Windows.Forms.Cursors.Hand
            ' 
            ' CalendarPopup 
            ' 
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 13.0F)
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
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.ResumeLayout(False)
        End Sub
        Public Property SelectedDate() As DateTime?
            Get
                ' SelectionStart is a DateTime, so IsDate accepts it and the getter returns the
                ' calendar's first selected day.
                If IsDate(MonthCalendar1.SelectionStart) Then
                    Return MonthCalendar1.SelectionStart
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As DateTime?)
                ' A null value fails IsDate, so the calendar falls back to today's date.
                If IsDate(value) Then
                    MonthCalendar1.SetDate(Convert.ToDateTime(value))
                Else
                    MonthCalendar1.SetDate(DateTime.Now)
                End If
            End Set
        End Property
        Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.Click
            ' Sets the MyPicker.Text as empty, that
            ' In turn sets the MyPicker.Value as Nothing 
            ' And ends the form
            Me.MyPicker.Text = ""
            Me.Close()
        End Sub 'Label1_Click 

        Private Sub Label2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles label2.Click
            Me.Close()
        End Sub 'Label2_Click 
        Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            ' e.Start is the chosen day at midnight, and the Value setter keeps only hours and
            ' minutes, so picking any day writes "00:00" into the picker.
            MyPicker.Value = e.Start
            Me.Close()
            Exit Sub
        End Sub 'MonthCalendar1_DateSelected
    End Class 'Calendar 
    ''' <summary>
    ''' Text is backed by MaskedTextBox1, so Text, HasDate and Value all share one string.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return MaskedTextBox1.Text
        End Get
        Set(ByVal value As String)
            MaskedTextBox1.Text = value
        End Set
    End Property
#End Region
    ' Below we have a Nullable DateTimePicker with the two 
    ' properties HasDate and Value, that - when assigned null - 
    ' counts as no date 
    Public ReadOnly Property HasDate() As Boolean
        Get
            ' Checking on whether my only textBox text is a date 
            Return IsDate(MaskedTextBox1.Text)
        End Get
    End Property

    Public Property Value() As DateTime?
        Get
            If HasDate Then
                ' The text holds only a time, so the conversion returns that time on the current
                ' date; "14:30" gives today at 14:30.
                Return Convert.ToDateTime(MaskedTextBox1.Text)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As DateTime?)
            ' A null Nullable fails IsDate and clears all three boxes; otherwise the date part is
            ' dropped and only HH and mm are stored, e.g. 2024-05-01 09:07 gives "09:07", "09" and
            ' "07".
            If IsDate(value) Then
                Me.MaskedTextBox1.Text = Convert.ToDateTime(value).ToString("HH:mm")
                TxtHo.Text = Convert.ToDateTime(value).ToString("HH")
                TxtMin.Text = Convert.ToDateTime(value).ToString("mm")
            Else
                Me.MaskedTextBox1.Text = ""
                TxtHo.Text = ""
                TxtMin.Text = ""
                Exit Property
            End If
          

        End Set
    End Property
    Private Sub MaskedTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        Try
            ' Text that trims to a lone ":" is left untouched; any other text must convert to a
            ' Date, or the catch replaces it with the current time in HH:mm form.
            If MaskedTextBox1.Text.Trim <> ":" Then


                Dim Hu As Date = Format(CType(MaskedTextBox1.Text, Date), "HH:mm")

            End If
        Catch ex As Exception
            ' This assignment raises TextChanged again, but the new value converts cleanly, so the
            ' handler settles after one extra pass.
            MaskedTextBox1.Text = Format(Now, "HH:mm")
        End Try

    End Sub 'MaskedTextBox1_TextChanged 

    Private Sub NullableDateTimePicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' TT must hold hours and minutes separated by a colon; the code reads index 0 as hours and
        ' index 1 as minutes.
        Dim ArrCt() As String = My.Settings.TT.Split(CChar(":"))
        TxtHo.Text = ArrCt(0)
        TxtMin.Text = ArrCt(1)
        ' Calling the Leave handler directly builds MaskedTextBox1 from the loaded hour and minute
        ' values, so the combined text matches them from the start.
        TxtHo_Leave(sender, e)

    End Sub
    Private Sub TxtDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtHo.KeyPress, TxtMin.KeyPress
        ' Only Enter (13), NUL (0), Backspace (8) and digit characters get through; every other
        ' key is swallowed by setting Handled.
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub
    Public Function NoOfDays(ByVal MyYear As Integer, ByVal MyMonth As Integer) As Integer
        ' DaysInMonth handles leap years (2024, 2 gives 29) and throws for a month outside 1 to
        ' 12.
        NoOfDays = Date.DaysInMonth(MyYear, MyMonth)
    End Function 'NoOfDays 


    Private Sub MaskedTextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MaskedTextBox1.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

        End Select

    End Sub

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
            ' Val turns the text into a number, and the string literal is compared as a number
            ' too; Down wraps 00 to 23, and otherwise decrements with zero padding, e.g. "05"
            ' becomes 4, then "04".
            If Val(TxtHo.Text) = "0" Then
                TxtHo.Text = "23"
            Else
                TxtHo.Text = Val(TxtHo.Text) - 1
                If Len(TxtHo.Text.Trim) = 1 Then
                    TxtHo.Text = "0" & Val(TxtHo.Text)
                End If
            End If
            TxtHo.SelectAll()
        ElseIf e.KeyCode = Keys.Up Then
            ' Up wraps 23 to "00"; otherwise it increments and pads, e.g. "09" becomes "10" and
            ' "3" becomes "04".
            If Val(TxtHo.Text) = "23" Then
                TxtHo.Text = "00"
            Else
                TxtHo.Text = Val(TxtHo.Text) + 1
                If Len(TxtHo.Text.Trim) = 1 Then
                    TxtHo.Text = "0" & Val(TxtHo.Text)
                End If
            End If
            TxtHo.SelectAll()

        End If

    End Sub
    Private Sub TxtHo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtHo.Leave
        ' An hour above 23 is reset to "00" before combining; the minutes are not clamped here, so
        ' "9" with "75" fails to convert and the catch clears MaskedTextBox1.
        If Val(TxtHo.Text) > 23 Then
            TxtHo.Text = "00"
        End If
        Dim Hu As String = TxtHo.Text & ":" & TxtMin.Text
        Try
            ' Both boxes empty give just ":", which clears the combined text; otherwise "9" and
            ' "45" convert and format as "09:45".
            If Not (Hu = ":") Then
                MaskedTextBox1.Text = Format(CType(Hu, Date), "HH:mm")
            Else
                MaskedTextBox1.Text = ""
            End If
        Catch ex As Exception
            MaskedTextBox1.Text = ""
        End Try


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
            ' Same wrap-and-pad logic as the hours box, using 59 as the top value.
            If Val(TxtMin.Text) = "0" Then
                TxtMin.Text = "59"
            Else
                TxtMin.Text = Val(TxtMin.Text) - 1
                If Len(TxtMin.Text.Trim) = 1 Then
                    TxtMin.Text = "0" & Val(TxtMin.Text)
                End If
            End If
            TxtMin.SelectAll()
        ElseIf e.KeyCode = Keys.Up Then
            If Val(TxtMin.Text) = "59" Then
                TxtMin.Text = "00"
            Else
                TxtMin.Text = Val(TxtMin.Text) + 1
                If Len(TxtMin.Text.Trim) = 1 Then
                    TxtMin.Text = "0" & Val(TxtMin.Text)
                End If
            End If
            TxtMin.SelectAll()

        End If
        ' Runs after every key, arrows included: whenever the minutes text is two characters long,
        ' focus moves back to the hours box.
        If Len(TxtMin.Text) = 2 Then
            TxtHo.Focus()
            TxtHo.SelectAll()
        End If
    End Sub
    Private Sub TxtMin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMin.Leave
        ' A minute value above 59 is reset to "00" before TxtHo and TxtMin are combined in the
        ' same way TxtHo_Leave combines them.
        If Val(TxtMin.Text) > 59 Then
            TxtMin.Text = "00"
        End If
        Try
            Dim Hu As String = TxtHo.Text & ":" & TxtMin.Text
            If Not (Hu = ":") Then
                MaskedTextBox1.Text = Format(CType(Hu, Date), "HH:mm")
            Else
                MaskedTextBox1.Text = ""
            End If
        Catch ex As Exception
            MaskedTextBox1.Text = ""
        End Try
    End Sub

    Private Sub TxtHo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtHo.TextChanged
    End Sub

    Private Sub TxtMin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMin.TextChanged
    End Sub
End Class
