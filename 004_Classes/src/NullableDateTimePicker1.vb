''' <summary>
''' A user control for typing a date in three boxes (day, month, year) that it keeps in step with a
''' masked text box holding the whole date as yyyy/MM/dd. The masked box backs Text, Value and
''' HasDate, and a setting read into CalT picks en-US or ar-SA culture for splitting a date into
''' parts. Key handlers step, clamp and wrap the parts. Leaving any part joins them into the masked
''' box, whose TextChanged splits the date back into the parts. A popup Calendar form opened from
''' BtnShow and the context menu items write dates through the same path.
''' </summary>
Public Class NullableDateTimePicker1


    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Depends only on whether IsDate accepts the masked text, so an unfilled mask gives False.
    ''' </summary>
    Public ReadOnly Property HasDate() As Boolean
        Get
            Return IsDate(MaskedTextBox1.Text)
        End Get
    End Property

    Private Const BorderThickness As Integer = 1
    ''' <summary>
    ''' Created on the first button press and reused for every later opening.
    ''' </summary>
    Private Cal As Calendar

    ''' <summary>
    ''' Setting this writes the masked box, which raises MaskedTextBox1_TextChanged and refills the
    ''' three part boxes.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return MaskedTextBox1.Text
        End Get
        Set(ByVal value As String)
            MaskedTextBox1.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The getter gives Nothing unless HasDate holds. The setter writes the date as yyyy/MM/dd and
    ''' clears the masked box for Nothing.
    ''' </summary>
    Public Property Value() As Nullable(Of DateTime)
        Get
            If Me.HasDate Then
                Return Convert.ToDateTime(MaskedTextBox1.Text)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If IsDate(value) Then
                MaskedTextBox1.Text = Convert.ToDateTime(value).ToString("yyyy/MM/dd")
            Else
                MaskedTextBox1.Text = ""
            End If
        End Set
    End Property
    Public Cl As New ClsClasses
    ''' <summary>
    ''' Read once, when the control is created. Val(CalT) = 0 selects en-US formatting and any other
    ''' value selects ar-SA, whose default calendar is Hijri (Um Al Qura), so the same DateTime
    ''' yields different day, month and year numbers.
    ''' </summary>
    Private CalT As Integer = Cl.GetEnter2("SettingSystem", "TypeCalendarNo")

    Public Sub New()
        InitializeComponent()

    End Sub
    Private Sub SetButton()

    End Sub
    ''' <summary>
    ''' Pins the control's height to the masked box so it cannot be stretched vertically.
    ''' </summary>
    Private Sub EVDEVANDateTimePicker_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Me.Height = Me.MaskedTextBox1.Height
    End Sub
    Private Sub MaskedTextBox1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MaskedTextBox1.Resize
        SetButton()
    End Sub
    ''' <summary>
    ''' Splits the masked text back into the part boxes in the CalT culture. A trimmed "/  /" is the
    ''' unfilled mask and leaves the parts untouched. If CDate fails, the catch writes today's date,
    ''' which raises this handler again with parsable text.
    ''' </summary>
    Private Sub MaskedTextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MaskedTextBox1.TextChanged
        Try
            If Not MaskedTextBox1.Text.Trim = "/  /" Then
                ' The Format and CDate round trip turns the masked text into a Date with no time
                ' part before it is split.
                Dim Dt As Date = Format(CDate(MaskedTextBox1.Text), "yyyy/MM/dd")
                If IsDate(Dt) = True Then
                    TxtDay.Text = GetDateN(Dt, "D")
                    TxtMonth.Text = GetDateN(Dt, "M")
                    TxtYear.Text = GetDateN(Dt, "Y")
                Else
                    TxtDay.Text = ""
                    TxtMonth.Text = ""
                    TxtYear.Text = ""
                End If

            Else
            End If

        Catch ex As Exception
            MaskedTextBox1.Text = Format(Now, "yyyy/MM/dd")
        End Try
    End Sub
    ''' <summary>
    ''' Returns one part as text: "Y" gives a four-digit year, and "M" and "D" give two-digit month
    ''' and day, formatted in en-US when CalT is 0 and in ar-SA otherwise. Any other TypeD leaves
    ''' MyDateN unset, so Nothing is returned. With no As clause the result is Object.
    ''' </summary>
    Public Function GetDateN(ByVal DataN As Date, ByVal TypeD As String)
        Dim Dt As Date = DataN
        Dim MyDateN
        If Val(CalT) = 0 Then
            Dim provider As New System.Globalization.CultureInfo("en-US")
            If TypeD = "Y" Then
                MyDateN = Dt.ToString("yyyy", provider)
            ElseIf TypeD = "M" Then
                MyDateN = Dt.ToString("MM", provider)
            ElseIf TypeD = "D" Then
                MyDateN = Dt.ToString("dd", provider)
            End If
        Else
            Dim provider As New System.Globalization.CultureInfo("ar-SA")
            If TypeD = "Y" Then
                MyDateN = Dt.ToString("yyyy", provider)
            ElseIf TypeD = "M" Then
                MyDateN = Dt.ToString("MM", provider)
            ElseIf TypeD = "D" Then
                MyDateN = Dt.ToString("dd", provider)
            End If
        End If
        Return MyDateN
    End Function
    ''' <summary>
    ''' Fills the parts from the current time and then runs the Leave logic to commit them, so the
    ''' control opens showing today. The Day menu item reuses this handler.
    ''' </summary>
    Private Sub NullableDateTimePicker_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim Dt As Date = Now
        If Val(CalT) = 0 Then
            Dim provider As New System.Globalization.CultureInfo("en-US")
            TxtDay.Text = Dt.ToString("dd", provider)
            TxtMonth.Text = Dt.ToString("MM", provider)
            TxtYear.Text = Dt.ToString("yyyy", provider)
        Else
            Dim provider As New System.Globalization.CultureInfo("ar-SA")
            TxtDay.Text = Dt.ToString("dd", provider)
            TxtMonth.Text = Dt.ToString("MM", provider)
            TxtYear.Text = Dt.ToString("yyyy", provider)
        End If
        TxtYear_Leave(sender, e)
    End Sub
    ''' <summary>
    ''' Enter sends two Tabs to move focus out of the year box. Right and Left jump to month and
    ''' day. Up and Down add or subtract 1 through implicit string-to-number conversion; On Error
    ''' Resume Next drops the step when the text is not numeric.
    ''' </summary>
    Private Sub TxtYear_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtYear.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                System.Windows.Forms.SendKeys.Send("{Tab}")
                System.Windows.Forms.SendKeys.Send("{Tab}")
            Case Keys.Right
                TxtMonth.Focus()
                TxtMonth.SelectAll()
            Case Keys.Left
                TxtDay.Focus()
                TxtDay.SelectAll()
            Case Keys.Down
                TxtYear.Text = TxtYear.Text - 1
                TxtYear.SelectAll()
            Case Keys.Up
                TxtYear.Text = TxtYear.Text + 1
                TxtYear.SelectAll()
        End Select
    End Sub
    ''' <summary>
    ''' Shared by all three parts. A month outside 1–12 is replaced by the current month in the CalT
    ''' calendar. The parts are then joined as year/month/day and parsed with CDate. All three empty
    ''' gives "//", which clears the masked box. A parse failure is swallowed and leaves the masked
    ''' text as it was.
    ''' </summary>
    Private Sub TxtYear_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtYear.Leave, TxtMonth.Leave, TxtDay.Leave
        Try
            If Val(TxtMonth.Text) > 12 Or Val(TxtMonth.Text) < 1 Then
                TxtMonth.Text = GetDateN(Now, "M")
            Else

            End If
            Dim Dt As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
            If Not Dt = "//" Then
                MaskedTextBox1.Text = Format(CDate(Dt), "yyyy/MM/dd")
            Else
                MaskedTextBox1.Text = ""
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Acts only once the year has four characters. With CalT 0, years above 1700 exit at once, and
    ''' lower years are parsed exactly as yyyy/M/d and passed through Cl.GetDate. With any other
    ''' CalT, years below 1700 exit, and higher ones are parsed exactly as yyyy/MM/dd with invariant
    ''' (Gregorian) rules and then written in ar-SA form. Any error is ignored.
    ''' </summary>
    Private Sub TxtYear_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtYear.TextChanged
        Try
            If Val(CalT) = 0 Then
                If Len(TxtYear.Text.ToString) = 4 Then
                    Dim Dt As Date
                    If Val(TxtYear.Text) > 1700 Then
                        Exit Sub
                    Else
                        Dim ST As String
                        Try
                            ST = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
                            ' If the day is too large for the month, the nested catches retry with
                            ' the day reduced by 1 and then by 2, and finally fall back to today.
                            Dt = Cl.GetDate(DateTime.ParseExact(ST, "yyyy/M/d", System.Globalization.DateTimeFormatInfo.InvariantInfo))
                        Catch ex As Exception
                            Try
                                ' Subtraction binds tighter than &, so only the day is reduced;
                                ' for example, day 31 becomes 30 before the string is joined.
                                ST = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text - 1
                                Dt = Cl.GetDate(DateTime.ParseExact(ST, "yyyy/M/d", System.Globalization.DateTimeFormatInfo.InvariantInfo))
                            Catch ex1 As Exception
                                Try
                                    ST = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text - 2
                                    Dt = Cl.GetDate(DateTime.ParseExact(ST, "yyyy/M/d", System.Globalization.DateTimeFormatInfo.InvariantInfo))
                                Catch ex2 As Exception
                                    Dim Dt1 As Date = Now
                                    Dim provider As New System.Globalization.CultureInfo("en-US")
                                    Dt = Dt1.ToString("yyyy/MM/dd", provider)
                                End Try
                            End Try
                        End Try
                        MaskedTextBox1.Text = Dt
                    End If

                Else
                    Exit Sub
                End If
            Else
                If Len(TxtYear.Text.ToString) = 4 Then
                    If Val(TxtYear.Text) < 1700 Then
                        Exit Sub
                    Else
                        Dim ST As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
                        ' The exact format needs two-digit month and day, so a one-digit part such
                        ' as 3 throws and is ignored.
                        Dim Dt As Date = DateTime.ParseExact(ST, "yyyy/MM/dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        Dim provider As New System.Globalization.CultureInfo("ar-SA")
                        MaskedTextBox1.Text = Dt.ToString("yyyy/MM/dd", provider)
                    End If
                Else
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter is suppressed on KeyDown so no character reaches the box; the KeyUp handlers do the
    ''' navigation.
    ''' </summary>
    Private Sub TxtDay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDay.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    Private Sub TxtMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMonth.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    Private Sub TxtYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtYear.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    ''' <summary>
    ''' Lets through only Enter (compared via Keys.Enter, 13), NUL, Backspace (8) and characters
    ''' IsNumeric accepts. Every other key press is marked handled and dropped.
    ''' </summary>
    Private Sub TxtDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
Handles TxtDay.KeyPress, TxtYear.KeyPress, TxtMonth.KeyPress
        If Not (Asc(e.KeyChar) = Keys.Enter Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 8 Or IsNumeric(e.KeyChar) = True) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter and Left move to the month box and Right moves to the year box. Up and Down step the
    ''' day with wraparound. Any other key may auto-advance to the month box once two digits are
    ''' typed.
    ''' </summary>
    Private Sub TxtDay_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDay.KeyUp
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

            ' Up and Down do nothing until the year and month form a valid first-of-month date.
            If Not IsDate(TxtYear.Text & "/" & TxtMonth.Text & "/01") Then Exit Sub
            Dim fromDateT As Date
            fromDateT = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")

            ' Stepping below 1 wraps to the month length that Cl.GetAnyDays gives for this month
            ' in the CalT calendar.
            If Val(TxtDay.Text) <= 1 Then
                TxtDay.Text = Val(Cl.GetAnyDays(fromDateT, CalT))

                TxtDay.SelectAll()
            Else
                TxtDay.Text = TxtDay.Text - 1
                ' Pads one digit to two, so 10 minus 1 becomes "09".
                If Len(TxtDay.Text.Trim) = 1 Then
                    TxtDay.Text = "0" & TxtDay.Text
                End If
                TxtDay.SelectAll()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If Not IsDate(TxtYear.Text & "/" & TxtMonth.Text & "/01") Then Exit Sub
            Dim Dtf As Date
            Dtf = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")
            ' At or past the month length the day wraps to 01; otherwise it goes up by one.
            If Val(TxtDay.Text) >= Val(Cl.GetAnyDays(Dtf, CalT)) Then
                TxtDay.Text = "01"
                TxtDay.SelectAll()
            Else
                TxtDay.Text = Val(TxtDay.Text) + 1
                If Len(TxtDay.Text.Trim) = 1 Then
                    TxtDay.Text = "0" & TxtDay.Text
                End If
                TxtDay.SelectAll()
            End If
        Else

            ' Nothing happens until two characters are typed. A day from 1 to the month length
            ' moves focus on to the month box. An out-of-range value such as 00 or 35 is replaced
            ' by the month length. Exceptions, such as from an unparsable year or month, are
            ' ignored.
            Try

                Dim Dtf As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")

                If Len(TxtDay.Text.ToString) = 2 Then
                    If Val(TxtDay.Text) <= Val(Cl.GetAnyDays(Dtf, CalT)) And Val(TxtDay.Text) >= 1 Then

                        If TxtMonth.Text = "" Then
                            TxtMonth.Text = GetDateN(Now, "M")
                        End If
                        If TxtYear.Text = "" Then
                            TxtYear.Text = GetDateN(Now, "Y")
                        End If
                        If Val(TxtDay.Text) <= Cl.GetAnyDays(Dtf, CalT) Then

                        Else
                            TxtDay.Text = Cl.GetAnyDays(Dtf, CalT)
                        End If
                        TxtMonth.Focus()
                        TxtMonth.SelectAll()
                    Else
                        TxtDay.Text = Cl.GetAnyDays(Dtf, CalT)
                    End If
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enter runs TransDay. Right moves to the day box and Left moves to the year box. Up and Down
    ''' wrap between 01 and 12 and pad to two digits, then TransDay clamps the day. Focus is put
    ''' back on the month box because TransDay moves it to the year box. Any other key just runs
    ''' TransDay.
    ''' </summary>
    Private Sub TxtMonth_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtMonth.KeyUp
        If e.KeyCode = Keys.Enter Then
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
                TxtMonth.Text = TxtMonth.Text - 1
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
    ''' Works only when the month has exactly two characters. A month from 01 to 12 re-reads the
    ''' year from the first of that month, clamps the day to the month length and moves focus to the
    ''' year box. A two-character value above 12 becomes "12", and one below 1 becomes "01". Errors
    ''' are ignored.
    ''' </summary>
    Public Sub TransDay()
        Try
            If Len(TxtMonth.Text.ToString) = 2 Then
                If Val(TxtMonth.Text) <= 12 And Val(TxtMonth.Text) >= 1 Then
                    Dim fromDateT As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")

                    ' Writes the year back in the CalT culture's formatting, so it matches the
                    ' calendar used by the part boxes.
                    TxtYear.Text = GetDateN(fromDateT, "Y")
                    If Val(TxtDay.Text) <= Cl.GetAnyDays(fromDateT, CalT) Then

                    Else
                        TxtDay.Text = Cl.GetAnyDays(fromDateT, CalT)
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
    ''' <summary>
    ''' Uses Gregorian month lengths only and throws ArgumentOutOfRangeException for a month outside
    ''' 1–12 or a year outside 1–9999.
    ''' </summary>
    Public Function NoOfDays(ByVal MyYear As Integer, ByVal MyMonth As Integer) As Integer
        'This function returns the no. of days in a particular Month of a Particular Year
        Return Date.DaysInMonth(MyYear, MyMonth)

    End Function
    ''' <summary>
    ''' Acts only when the popup is not already visible. It preselects the masked date, or today
    ''' when the box holds no date, places the popup at screen point (0, 26) relative to the
    ''' button's top-left corner, and shows it modally. Focus goes to the day box after the popup
    ''' closes.
    ''' </summary>
    Private Sub BtnShow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnShow.MouseDown
        If Cal Is Nothing Then
            Cal = New Calendar(Me)
        End If
        If Cal.Visible Then
        Else
            If IsDate(MaskedTextBox1.Text) Then
                Cal.SelectedDate = Convert.ToDateTime(MaskedTextBox1.Text)
            Else
                Cal.SelectedDate = Nothing
            End If
            Cal.Location = BtnShow.PointToScreen(New Point(0, 26)) 'location of the calendar in screen coordinates
            Cal.ShowDialog()
            TxtDay.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the masked box hands focus to the day box.
    ''' </summary>
    Private Sub MaskedTextBox1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MaskedTextBox1.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDay.Focus()

        End Select
    End Sub
#Region "Context Menu"
    ''' <summary>
    ''' Changes only the day box. The masked box catches up when a part box later loses focus.
    ''' </summary>
    Private Sub StartMounth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartMounth.Click
        TxtDay.Text = "01"
        TxtDay.Focus()
    End Sub
    ''' <summary>
    ''' Sets day and month to 01 and keeps the typed year, so the result is the first day of that
    ''' year in the CalT calendar once a part box is left.
    ''' </summary>
    Private Sub StartYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartYear.Click
        TxtDay.Text = "01"
        TxtMonth.Text = "01"
        TxtDay.Focus()
    End Sub
    ''' <summary>
    ''' Resets the parts to today by reusing the Load handler, which also commits them.
    ''' </summary>
    Private Sub Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Day.Click

        NullableDateTimePicker_Load(sender, e)
    End Sub
    ''' <summary>
    ''' Loads the parts from BGINDATE, commits them through the Leave logic and focuses the day box.
    ''' A conversion failure is swallowed.
    ''' </summary>
    Private Sub StartPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartPeriod.Click
        Try
            GetDatPeriod(BGINDATE)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Converts the string to a Date implicitly, which throws when it cannot be parsed, and writes
    ''' day, month and year in the CalT culture, as the Load handler does.
    ''' </summary>
    Public Sub GetDatPeriod(ByVal DR As String)
        Dim DT As Date = DR
        If Val(CalT) = 0 Then
            Dim provider As New System.Globalization.CultureInfo("en-US")
            TxtDay.Text = DT.ToString("dd", provider)
            TxtMonth.Text = DT.ToString("MM", provider)
            TxtYear.Text = DT.ToString("yyyy", provider)
        Else
            Dim provider As New System.Globalization.CultureInfo("ar-SA")
            TxtDay.Text = DT.ToString("dd", provider)
            TxtMonth.Text = DT.ToString("MM", provider)
            TxtYear.Text = DT.ToString("yyyy", provider)
        End If
    End Sub
    Private Sub EndPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndPeriod.Click
        Try
            GetDatPeriod(ENDDATE)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets the day to the month length for the typed year and month and commits. An unparsable
    ''' year or month throws into the empty catch.
    ''' </summary>
    Private Sub EndMounth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndMounth.Click
        Try
            Dim fromDateT As Date

            fromDateT = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")

            TxtDay.Text = Cl.GetAnyDays(fromDateT, CalT)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Forces the month to 12 and the day to that month's length in the CalT calendar, then
    ''' commits.
    ''' </summary>
    Private Sub EndYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndYear.Click
        Try
            TxtMonth.Text = "12"
            Dim fromDateT As Date
            fromDateT = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/01")
            TxtDay.Text = Cl.GetAnyDays(fromDateT, CalT)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub TxtMonth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMonth.TextChanged

    End Sub

    ''' <summary>
    ''' A modal tool window holding a MonthCalendar limited to one day, plus two underlined,
    ''' link-style labels. "Clear date" empties the picker's Text and closes the window, "Close"
    ''' only closes it, and picking a day writes the picker's Value. Its width depends on the
    ''' calendar setting.
    ''' </summary>
    Protected Class Calendar
        Inherits Form
        Private MyPicker As NullableDateTimePicker1
        Private WithEvents Label1 As Label
        Private WithEvents label2 As Label
        Private WithEvents MonthCalendar1 As MonthCalendar
        Public Cl As New ClsClasses

        ''' <summary>
        ''' Builds the controls by hand between SuspendLayout and ResumeLayout. The calendar setting
        ''' is read here on its own, apart from the picker's CalT. Setting 0 gives a 227-pixel-wide
        ''' client area and any other value 290 pixels, with the Close label moved to match.
        ''' </summary>
        Public Sub New(ByRef Picker As NullableDateTimePicker1)
            MyPicker = Picker
            MonthCalendar1 = New MonthCalendar
            Label1 = New Label
            label2 = New Label

            Me.SuspendLayout()
            MonthCalendar1.Location = New System.Drawing.Point(0, 0)
            MonthCalendar1.Margin = New Padding(0)
            MonthCalendar1.MaxSelectionCount = 1
            MonthCalendar1.Name = "MonthCalendar1"
            MonthCalendar1.ShowTodayCircle = False
            MonthCalendar1.TabIndex = 0

            Label1.AutoSize = True
            Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            Label1.ForeColor = System.Drawing.SystemColors.HotTrack
            Label1.Location = New System.Drawing.Point(2, 163)
            Label1.Name = "Label1"
            Label1.Size = New System.Drawing.Size(55, 13)
            Label1.TabIndex = 1
            Label1.Text = "Clear date"
            Label1.Cursor = Cursors.Hand

            label2.AutoSize = True
            label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            label2.ForeColor = System.Drawing.SystemColors.HotTrack
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                label2.Location = New System.Drawing.Point(192, 163)
            Else
                label2.Location = New System.Drawing.Point(253, 163)
            End If
            label2.Name = "Label2"
            label2.Size = New System.Drawing.Size(33, 13)
            label2.TabIndex = 2
            label2.Text = "Close"
            label2.Cursor = Cursors.Hand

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
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.ResumeLayout(False)

        End Sub
        ''' <summary>
        ''' The setter shows today when given Nothing, so an empty picker opens the calendar on the
        ''' current date.
        ''' </summary>
        Public Property SelectedDate() As Nullable(Of DateTime)
            Get
                If IsDate(MonthCalendar1.SelectionStart) Then
                    Return MonthCalendar1.SelectionStart
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Nullable(Of DateTime))
                If IsDate(value) Then
                    MonthCalendar1.SetDate(Convert.ToDateTime(value))
                Else
                    MonthCalendar1.SetDate(Date.Now)
                End If
            End Set
        End Property
        Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.Click
            MyPicker.Text = ""
            Me.Close()
        End Sub

        Private Sub Label2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles label2.Click
            Me.Close()
        End Sub
        ''' <summary>
        ''' Goes through the picker's Value setter, which writes yyyy/MM/dd, raises the masked
        ''' TextChanged handler and refills the parts.
        ''' </summary>
        Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            MyPicker.Value = e.Start
            Me.Close()
        End Sub

    End Class
End Class
