' A composite date-entry control: day, month and year text boxes feed MaskedTextBox1, which holds
' the combined date in the yyyy/MM/dd pattern and is what Text, Value and HasDate read and write.
' Edits flow from the boxes through TxtYear_Leave and TxtYear_TextChanged into the masked text,
' and MaskedTextBox1_TextChanged splits it back into the boxes. A setting read through
' Cl.GetEnter2 picks en-US formatting when zero and ar-SA otherwise. Key handlers move focus
' between the boxes and step values with wrap-around, while context-menu items and a modal
' Calendar popup set whole dates.
Imports System.ComponentModel
Imports System.Globalization

Public Class NullableDateTimePicker2

    Public Cl As New ClsClasses
    ''' <summary>
    ''' Read once when the control is created, so later changes to the setting reach only the
    ''' methods that call GetEnter2 themselves. Zero selects en-US formatting, any other value
    ''' ar-SA.
    ''' </summary>
    Dim CalT As Integer = Cl.GetEnter2("SettingSystem", "TypeCalendarNo")

    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Const BorderThickness As Integer = 1
    ''' <summary>
    ''' Created on the first button press and reused afterwards.
    ''' </summary>
    Private Cal As Calendar


    Public ReadOnly Property HasDate() As Boolean
        Get
            ' False for empty or partial masked text, so Value returns Nothing in those cases.
            Return IsDate(MaskedTextBox1.Text)
        End Get
    End Property

    Public Overrides Property Text() As String
        Get
            Return MaskedTextBox1.Text
        End Get
        Set(ByVal value As String)
            MaskedTextBox1.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable view of the masked text. Setting Nothing clears the text; a date is written with
    ''' the yyyy/MM/dd pattern, which fires MaskedTextBox1_TextChanged and refreshes the three
    ''' boxes.
    ''' </summary>
    Public Property Value() As Date?
        Get
            If HasDate Then
                Return Convert.ToDateTime(MaskedTextBox1.Text)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Date?)
            If IsDate(value) Then
                MaskedTextBox1.Text = Convert.ToDateTime(value).ToString("yyyy/MM/dd")
            Else
                MaskedTextBox1.Text = ""
            End If
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub SetButton()

    End Sub

    Private Sub KMSDateTimePicker_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Keeps the control exactly one text box tall, whatever height the parent assigns.
        Me.Height = MaskedTextBox1.Height
    End Sub

    Private Sub MaskedTextBox1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MaskedTextBox1.Resize
        SetButton()
    End Sub

    Private Sub MaskedTextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MaskedTextBox1.TextChanged
        ' CDate throws on empty or partial text, which lands in the Catch and clears all three
        ' boxes, so the boxes go blank whenever the masked text is not a full date.
        Try
            ' Try parsing text of maskedtextbox into date
            Dim MyDate As Date = Format(CDate(MaskedTextBox1.Text), "yyyy/MM/dd")
            If IsDate(MyDate) Then
                ' Each part goes through GetDateN, so under ar-SA the boxes show that culture's
                ' calendar parts rather than the Gregorian ones.
                Me.TxtDay.Text = GetDateN(MyDate, "D")
                Me.TxtMonth.Text = GetDateN(MyDate, "M")
                Me.TxtYear.Text = GetDateN(MyDate, "Y")
            Else
                ' Else set to nothing and thus to no date
                Me.TxtDay.Text = ""
                Me.TxtMonth.Text = ""
                Me.TxtYear.Text = ""
            End If
        Catch ex As Exception
            Me.TxtDay.Text = ""
            Me.TxtMonth.Text = ""
            Me.TxtYear.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Returns one part of a date chosen by TypeD: "Y", "M" or "D". It re-reads the calendar
    ''' setting on each call instead of using CalT. Any other TypeD reaches End Function and returns
    ''' Nothing.
    ''' </summary>
    Function GetDateN(ByVal DataN As Date, ByVal TypeD As String)
        Dim Date1 As Date = DataN
        If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
            If TypeD = "Y" Then
                Return Date1.ToString("yyyy", New CultureInfo("en-US"))
            ElseIf TypeD = "M" Then
                Return Date1.ToString("MM", New CultureInfo("en-US"))
            ElseIf TypeD = "D" Then
                Return Date1.ToString("dd", New CultureInfo("en-US"))
            End If
        Else
            If TypeD = "Y" Then
                Return Date1.ToString("yyyy", New CultureInfo("ar-SA"))
            ElseIf TypeD = "M" Then
                Return Date1.ToString("MM", New CultureInfo("ar-SA"))
            ElseIf TypeD = "D" Then
                Return Date1.ToString("dd", New CultureInfo("ar-SA"))
            End If
        End If

    End Function


    ''' <summary>
    ''' Shows today's date in the boxes, then calls TxtYear_Leave so the masked text and Value match
    ''' the boxes from the start. The Day context-menu item reuses this handler to reset to today.
    ''' </summary>
    Private Sub NullableDateTimePicker_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim d As Date = Date.Now
        If Val(CalT) = 0 Then
            TxtDay.Text = d.ToString("dd", New CultureInfo("en-US"))
            TxtMonth.Text = d.ToString("MM", New CultureInfo("en-US"))
            TxtYear.Text = d.ToString("yyyy", New CultureInfo("en-US"))
        Else
            TxtDay.Text = d.ToString("dd", New CultureInfo("ar-SA"))
            TxtMonth.Text = d.ToString("MM", New CultureInfo("ar-SA"))
            TxtYear.Text = d.ToString("yyyy", New CultureInfo("ar-SA"))

        End If
        TxtYear_Leave(sender, e)
    End Sub

    Private Sub TxtYear_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtYear.KeyUp
        ' Errors from SendKeys or Val are ignored, so no key raises out of this handler.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Return
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            Case Keys.Right
                Me.TxtMonth.Focus()
                Me.TxtMonth.SelectAll()
            Case Keys.Left
                Me.TxtDay.Focus()
                Me.TxtDay.SelectAll()
            Case Keys.Down
                ' Val reads a blank box as 0, so Up on an empty year box gives "1".
                TxtYear.Text = Val(TxtYear.Text) - 1
                TxtYear.SelectAll()
            Case Keys.Up
                TxtYear.Text = Val(TxtYear.Text) + 1
                TxtYear.SelectAll()
        End Select
    End Sub

    ''' <summary>
    ''' Shared Leave handler for all three boxes, also called directly after programmatic changes. A
    ''' month outside 1..12 is first replaced by the current month. The parts are joined as
    ''' year/month/day and parsed with CDate; on success the masked text is rewritten in the
    ''' yyyy/MM/dd pattern, which fires MaskedTextBox1_TextChanged and pads the boxes, so "2024",
    ''' "3", "5" become "2024", "03", "05". A parse failure is swallowed and leaves the masked text
    ''' as it was.
    ''' </summary>
    Private Sub TxtYear_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMonth.Leave, TxtDay.Leave, TxtYear.Leave
        Try
            If Val(TxtMonth.Text) > 12 Or Val(TxtMonth.Text) < 1 Then
                TxtMonth.Text = GetDateN(Date.Now, "M")
            End If
            Dim DassTET As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
            Dim DassTET1 As Date = CDate(DassTET)
            MaskedTextBox1.Text = Format(DassTET1, "yyyy/MM/dd")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Acts once the year box holds four characters. In en-US mode only years of 1700 or less are
    ''' processed, by parsing and passing the result through Cl.GetDate; in ar-SA mode only years of
    ''' 1700 or more are processed, by parsing as given and redisplaying in ar-SA. Any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub TxtYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtYear.TextChanged
        Try
            If Val(CalT) = 0 Then
                If Len(TxtYear.Text.ToString) = 4 Then
                    If Val(TxtYear.Text) > 1700 Then

                    Else
                        Dim MyD As String = String.Empty
                        Dim MyMiladiD As Date
                        Try
                            MyD = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
                            ' ParseExact takes a one- or two-digit month and day, so "1445/3/05"
                            ' parses too.
                            MyMiladiD = Cl.GetDate(Date.ParseExact(MyD, "yyyy/M/d", CultureInfo.InvariantCulture))
                        Catch ex As Exception
                            ' If the day does not exist in that month, the parse is retried with
                            ' the day one less and then two less; "2023/2/30" fails, "2023/2/29"
                            ' fails, and "2023/2/28" succeeds. When all three attempts fail,
                            ' today's date is used.
                            Try
                                ' Subtraction binds tighter than &, so the day text is converted
                                ' to a number and decremented before joining: "05" gives 4.
                                MyD = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text - 1
                                MyMiladiD = Cl.GetDate(Date.ParseExact(MyD, "yyyy/M/d", CultureInfo.InvariantCulture))
                            Catch exx As Exception
                                Try
                                    MyD = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text - 2
                                    MyMiladiD = Cl.GetDate(Date.ParseExact(MyD, "yyyy/M/d", CultureInfo.InvariantCulture))
                                Catch exx1 As Exception
                                    Dim d As Date = Date.Now
                                    MyMiladiD = d.ToString("yyyy/MM/dd", New CultureInfo("en-US"))
                                End Try
                            End Try
                        End Try
                        MaskedTextBox1.Text = MyMiladiD
                    End If
                End If
            Else
                If Len(TxtYear.Text.ToString) = 4 Then
                    If Val(TxtYear.Text) < 1700 Then

                    Else
                        Dim MyD As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
                        ' This pattern needs two-digit month and day, so "2024/3/5" throws and the
                        ' outer Catch leaves the masked text unchanged.
                        Dim MyMiladiD As Date = Date.ParseExact(MyD, "yyyy/MM/dd", CultureInfo.InvariantCulture)
                        MaskedTextBox1.Text = MyMiladiD.ToString("yyyy/MM/dd", New CultureInfo("ar-SA"))
                    End If
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Suppressing Enter keeps its key press from reaching the box, so Enter is acted on only by
    ''' the KeyUp handlers.
    ''' </summary>
    Private Sub TxtDay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDay.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
        End If


    End Sub

    Private Sub TxtMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMonth.KeyDown
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TxtYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtYear.KeyDown


        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
        End If

    End Sub

    ''' <summary>
    ''' Lets through only Enter, code 0, Backspace and digit characters, and discards letters,
    ''' separators and everything else. The comparison works because these Keys values equal the
    ''' character codes of those keys.
    ''' </summary>
    Private Sub TxtDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDay.KeyPress, TxtMonth.KeyPress, TxtYear.KeyPress
        If Asc(e.KeyChar) = Keys.Enter OrElse Asc(e.KeyChar) = Keys.None OrElse Asc(e.KeyChar) = Keys.Back OrElse IsNumeric(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Arrow keys move focus between the boxes. Down and Up step the day and wrap at the ends,
    ''' using the value Cl.GetAnyDays returns for the first of the typed month as the top, and pad
    ''' single digits with a zero. Any other key acts once two digits are typed: an in-range day
    ''' fills an empty month or year with today's and jumps to the month box, and an out-of-range
    ''' day is replaced by that top value.
    ''' </summary>
    Private Sub TxtDay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDay.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        ElseIf e.KeyCode = Keys.Right Then
            TxtYear.Focus()
            TxtYear.SelectAll()
        ElseIf e.KeyCode = Keys.Left Then
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        ElseIf e.KeyCode = Keys.Down Then
            Try
            ' Building the first of the month fails when the year or month text is not usable, and
            ' the Catch then leaves the day untouched.
            Dim DAT As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")
            If Val(TxtDay.Text) = 1 Then
                TxtDay.Text = Val(Cl.GetAnyDays(DAT, CalT))
                TxtDay.SelectAll()
            Else
                ' The subtraction converts the text to a number, so "10" becomes "9" and is padded
                ' back to "09".
                TxtDay.Text = TxtDay.Text - 1
                If Len(TxtDay.Text.Trim) = 1 Then
                    TxtDay.Text = "0" & TxtDay.Text
                End If
                TxtDay.SelectAll()
            End If
            Catch ex As Exception
            End Try

        ElseIf e.KeyCode = Keys.Up Then
            Try
            Dim DAT As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")
            If Val(TxtDay.Text) >= Val(Cl.GetAnyDays(DAT, CalT)) Then
                TxtDay.Text = "01"
                TxtDay.SelectAll()
            Else
                TxtDay.Text = TxtDay.Text + 1
                If Len(TxtDay.Text.Trim) = 1 Then
                    TxtDay.Text = "0" & TxtDay.Text
                End If
                TxtDay.SelectAll()
            End If
            Catch ex As Exception
            End Try

        Else
            Try
                Dim DAT As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")
                If Len(TxtDay.Text.ToString) = 2 Then
                    If Val(TxtDay.Text) <= Val(Cl.GetAnyDays(DAT, CalT)) And Val(TxtDay.Text) >= 1 Then
                        If TxtMonth.Text = "" Then
                            TxtMonth.Text = GetDateN(Date.Now, "M")
                        End If
                        If TxtYear.Text = "" Then
                            TxtYear.Text = GetDateN(Date.Now, "Y")
                        End If
                        If Val(TxtDay.Text) <= Cl.GetAnyDays(DAT, CalT) Then
                        Else
                            TxtDay.Text = Cl.GetAnyDays(DAT, CalT)
                        End If

                        TxtMonth.Focus()
                        TxtMonth.SelectAll()
                    Else
                        TxtDay.Text = Cl.GetAnyDays(DAT, CalT)
                    End If
                End If


            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Down and Up cycle the month through 01..12, wrapping 01 to 12 and 12 to 01, then call
    ''' TransDay and take focus back, because TransDay moves it to the year box. Enter and ordinary
    ''' keys only call TransDay, which does nothing until two characters are present.
    ''' </summary>
    Private Sub TxtMonth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMonth.KeyUp
        If e.KeyCode = Keys.Return Then
            TransDay()
        ElseIf e.KeyCode = Keys.Right Then
            TxtDay.Focus()
            TxtDay.SelectAll()
        ElseIf e.KeyCode = Keys.Left Then
            TxtYear.Focus()
            TxtYear.SelectAll()
        ElseIf e.KeyCode = Keys.Down Then
            If Val(TxtMonth.Text) <= 1 Then
                TxtMonth.Text = "12"
            Else
                TxtMonth.Text = Val(TxtMonth.Text) - 1
                If Len(TxtMonth.Text.Trim) = 1 Then
                    TxtMonth.Text = "0" & TxtMonth.Text
                End If
            End If
            TransDay()
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        ElseIf e.KeyCode = Keys.Up Then
            If Val(TxtMonth.Text) = 12 Then
                TxtMonth.Text = "01"
            Else
                TxtMonth.Text = Val(TxtMonth.Text) + 1
                If Len(TxtMonth.Text.Trim) = 1 Then
                    TxtMonth.Text = "0" & TxtMonth.Text
                End If
            End If
            TransDay()
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        Else
            TransDay()
        End If

    End Sub

    ''' <summary>
    ''' Acts only on two-character month text. A month of 01..12 rewrites the year through GetDateN
    ''' for the first of that month, lowers the day when it exceeds the value Cl.GetAnyDays returns,
    ''' and moves focus to the year box. Other two-character values are clamped: "13" to "99" become
    ''' "12" and "00" becomes "01". CDate failures are swallowed.
    ''' </summary>
    Sub TransDay()
        Try
            If Len(TxtMonth.Text.ToString) = 2 Then
                If Val(TxtMonth.Text) <= 12 And Val(TxtMonth.Text) >= 1 Then
                    Dim DAT As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")
                    TxtYear.Text = GetDateN(DAT, "Y")
                    If Val(TxtDay.Text) <= Cl.GetAnyDays(DAT, CalT) Then
                    Else
                        TxtDay.Text = Cl.GetAnyDays(DAT, CalT)
                    End If
                    TxtYear.Focus()
                    TxtYear.SelectAll()
                Else
                    If Val(TxtMonth.Text) > 12 Then
                        TxtMonth.Text = "12"
                    Else
                        TxtMonth.Text = "01"
                    End If

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Function NoOfDays(ByVal MyYear As Integer, _
    ByVal MyMonth As Integer) As Integer
        ' Uses the Gregorian calendar whatever the setting; DaysInMonth throws
        ' ArgumentOutOfRangeException for a month outside 1..12 or a year outside 1..9999.
        Return System.DateTime.DaysInMonth(MyYear, MyMonth)
    End Function

    ''' <summary>
    ''' The popup is shown modally, so this handler waits until it closes. Because Close on a modal
    ''' form only hides it, the same Calendar instance can be shown again. A popup that is already
    ''' visible is not reopened.
    ''' </summary>
    Private Sub BtnShow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnShow.MouseDown
        If Cal Is Nothing Then Cal = New Calendar(Me)
        If Cal.Visible Then Exit Sub
        If IsDate(MaskedTextBox1.Text) Then
            Cal.SelectedDate = Convert.ToDateTime(MaskedTextBox1.Text)
        Else
            ' Nothing makes the popup preselect today; see SelectedDate.
            Cal.SelectedDate = Nothing
        End If

        ' Places the popup 26 pixels below the button's top-left corner, converted to screen
        ' coordinates because the popup is a separate form.
        Cal.Location = BtnShow.PointToScreen(New Point(0, 26))
        Cal.ShowDialog()
        TxtDay.Focus()
    End Sub

    Private Sub MaskedTextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MaskedTextBox1.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                Me.TxtDay.Focus()
        End Select

    End Sub

    Private Sub TxtMonth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMonth.TextChanged
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    ''' <summary>
    ''' Only the day box changes here; the masked text follows when the day box later loses focus.
    ''' </summary>
    Private Sub StartMounth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartMounth.Click
        Me.TxtDay.Text = "01"
        Me.TxtDay.Focus()
    End Sub

    ''' <summary>
    ''' Moves to the first day of the first month of the shown year; the masked text follows on the
    ''' next Leave.
    ''' </summary>
    Private Sub StartYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartYear.Click
        Me.TxtDay.Text = "01"
        Me.TxtMonth.Text = "01"
        Me.TxtDay.Focus()
    End Sub

    Private Sub Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Day.Click
        NullableDateTimePicker_Load(sender, e)
    End Sub
    Private Sub StartPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartPeriod.Click
        ' Loads BGINDATE into the boxes, then commits it to the masked text through TxtYear_Leave;
        ' a value CDate cannot parse is caught here and leaves the date unchanged.
        Try
            GetDatPeriod(BGINDATE)
            TxtYear_Leave(sender, e)
            Me.TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Splits a date string into the three boxes in the configured culture, re-reading the setting
    ''' rather than using CalT. It throws when DR does not parse, which the callers catch.
    ''' </summary>
    Sub GetDatPeriod(ByVal DR As String)
        Dim d As Date = CDate(DR)
        If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
            TxtDay.Text = d.ToString("dd", New CultureInfo("en-US"))
            TxtMonth.Text = d.ToString("MM", New CultureInfo("en-US"))
            TxtYear.Text = d.ToString("yyyy", New CultureInfo("en-US"))
        Else
            TxtDay.Text = d.ToString("dd", New CultureInfo("ar-SA"))
            TxtMonth.Text = d.ToString("MM", New CultureInfo("ar-SA"))
            TxtYear.Text = d.ToString("yyyy", New CultureInfo("ar-SA"))

        End If

    End Sub

    Private Sub EndPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndPeriod.Click
        Try
            GetDatPeriod(ENDDATE)
            TxtYear_Leave(sender, e)
            Me.TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the day to the value Cl.GetAnyDays returns for the first of the shown month, then
    ''' commits the date.
    ''' </summary>
    Private Sub EndMounth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndMounth.Click
        Try
            Dim DAT As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")
            Me.TxtDay.Text = Cl.GetAnyDays(DAT, CalT)
            TxtYear_Leave(sender, e)
            Me.TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Forces month 12 before building the first of that month, so the day becomes the top value
    ''' for the twelfth month.
    ''' </summary>
    Private Sub EndYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndYear.Click
        Try
            Me.TxtMonth.Text = "12"
            Dim DAT As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")
            Me.TxtDay.Text = Cl.GetAnyDays(DAT, CalT)
            TxtYear_Leave(sender, e)
            Me.TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub
End Class

Partial Public Class NullableDateTimePicker2
    ''' <summary>
    ''' A small tool-window form holding a MonthCalendar and two clickable labels; it writes its
    ''' result back into the owning picker through MyPicker.
    ''' </summary>
    Protected Class Calendar
        Inherits Form

        Private MyPicker As NullableDateTimePicker2

        ''' <summary>
        ''' Builds the controls between SuspendLayout and ResumeLayout so layout runs once. The Cl
        ''' field initializer has already run when this body executes, so the setting can be read
        ''' here; a non-zero setting gives a wider form and moves the Close label right to match.
        ''' </summary>
        Public Sub New(ByRef Picker As NullableDateTimePicker2)
            MyPicker = Picker
            MonthCalendar1 = New MonthCalendar
            Label1 = New Label
            label2 = New Label
            SuspendLayout()
            'POpUP CALENDAR
            MonthCalendar1.Location = New Point(0, 0)
            MonthCalendar1.Margin = New Padding(0)
            MonthCalendar1.MaxSelectionCount = 1

            MonthCalendar1.Name = "MonthCalendar1"

            MonthCalendar1.ShowTodayCircle = False
            MonthCalendar1.TabIndex = 0
            ' Label1

            Label1.AutoSize = True
            Label1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            Label1.ForeColor = SystemColors.HotTrack
            Label1.Location = New Point(2, 163)
            Label1.Name = "Label1"
            Label1.Size = New Size(55, 13)
            Label1.TabIndex = 1
            Label1.Text = "Clear date"
            Label1.Cursor = Cursors.Hand
            ' label2

            label2.AutoSize = True
            label2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            label2.ForeColor = SystemColors.HotTrack
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                label2.Location = New Point(192, 163)
            Else
                label2.Location = New Point(253, 163)
            End If

            label2.Name = "Label2"
            label2.Size = New Size(33, 13)
            label2.TabIndex = 2
            label2.Text = "Close"
            label2.Cursor = Cursors.Hand
            'POPUP FORM
            Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = AutoScaleMode.Font
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                Me.ClientSize = New Size(227, 180)
            Else
                Me.ClientSize = New Size(290, 180)
            End If

            ControlBox = False
            Controls.Add(Label1)
            Controls.Add(label2)
            Controls.Add(MonthCalendar1)
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            MaximizeBox = False
            MinimizeBox = False
            Name = "CalendarPopup"
            ShowIcon = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            ResumeLayout(False)

        End Sub


        ''' <summary>
        ''' Get/Set selected date
        ''' </summary>

        Public Property SelectedDate() As Date?
            Get
                If IsDate(MonthCalendar1.SelectionStart) Then
                    Return MonthCalendar1.SelectionStart
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Date?)
                ' MonthCalendar always needs a date, so a cleared value falls back to today's
                ' date.
                If IsDate(value) Then
                    MonthCalendar1.SetDate(value)
                Else
                    MonthCalendar1.SetDate(Date.Now)
                End If
            End Set
        End Property

        Private WithEvents Label1 As Label
        Private WithEvents label2 As Label
        Private WithEvents MonthCalendar1 As MonthCalendar
        Public Cl As New ClsClasses

        ''' <summary>
        ''' Clear date
        ''' </summary>

        Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.Click
            ' Clearing the picker's Text empties the masked box, whose TextChanged handler then
            ' empties the three boxes and makes Value return Nothing.
            MyPicker.Text = ""
            Close()
        End Sub

        Private Sub Label2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles label2.Click
            Close()
        End Sub

        Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            ' Writing Value puts the chosen day into the masked text, which refreshes the boxes;
            ' Close then returns control to BtnShow_MouseDown.
            MyPicker.Value = e.Start
            Close()
        End Sub

    End Class
End Class
