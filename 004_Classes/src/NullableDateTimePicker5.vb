' Provides a time-entry control in which an hour box and a minute box feed a masked box that holds
' "HH:mm", and Text, Value and HasDate all read and write that masked box. Leaving either small
' box rebuilds the masked text from both of them. Each parseable change of the masked text is
' split back into the two boxes, so all three stay in step whichever side is edited. Arrow keys
' step hours and minutes with wrap-around, and a nested popup form with a month calendar can clear
' the picker or push a chosen date into Value.
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Partial Public Class NullableDateTimePicker5

#Region " Calendar Popup "
    ''' <summary>
    ''' Popup form holding a single-selection month calendar plus two underlined labels that act as
    ''' "Clear date" and "Close" links; it reports back only through the picker it was built with.
    ''' </summary>
    Protected Class Calendar
        Inherits Form

        Private WithEvents MonthCalendar1 As MonthCalendar
        Private WithEvents Label1 As Label
        Private WithEvents label2 As Label

        ''' <summary>
        ''' Picker that the popup writes into when a date is chosen or cleared.
        ''' </summary>
        Private MyPicker As NullableDateTimePicker5

        Public Cl As New ClsClasses
        Dim CalT As Integer = 0
        Public Sub New(ByRef Picker As NullableDateTimePicker5)
            MyPicker = Picker
            MonthCalendar1 = New MonthCalendar
            Me.Label1 = New System.Windows.Forms.Label
            Me.label2 = New System.Windows.Forms.Label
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
            ' A value from Cl.GetEnter2 that Val reads as 0 (non-numeric text also gives 0) keeps
            ' the narrow layout; any other value moves Close to x=253 and widens the form from 227
            ' to 290 to match.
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
            ' Manual start position means the form opens wherever its Location is set before it is
            ' shown.
            Me.StartPosition = FormStartPosition.Manual
            Me.ResumeLayout(False)

        End Sub



        ''' <summary>
        ''' The getter returns the calendar's selection start. The setter shows the given date, or
        ''' today when the nullable holds no value.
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
                    MonthCalendar1.SetDate(value)
                Else
                    MonthCalendar1.SetDate(DateTime.Now)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Clearing goes through the picker's Text, which empties its masked box, and then the
        ''' popup closes.
        ''' </summary>
        Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
            MyPicker.Text = ""
            Me.Close()
        End Sub
        Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles label2.Click
            Me.Close()
        End Sub
        ''' <summary>
        ''' Value's setter keeps only the hours and minutes of e.Start, so only the time part of the
        ''' chosen day reaches the picker.
        ''' </summary>
        Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            MyPicker.Value = e.Start
            Me.Close()
        End Sub


    End Class
#End Region

    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Private Const BorderThickness As Integer = 1
    ''' <summary>
    ''' True only when the masked text parses as a date or time; an empty box therefore gives False.
    ''' </summary>
    Public ReadOnly Property HasDate() As Boolean
        Get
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
    ''' The getter converts the masked text with CDate, so only the time held in the box is
    ''' returned, or Nothing when HasDate is False.
    ''' </summary>
    Public Property Value() As Nullable(Of DateTime)
        Get
            If HasDate Then
                Return CDate(MaskedTextBox1.Text)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Any date portion is dropped here; for example 5 March at 14:07 becomes "14:07", and
            ' Nothing clears the box.
            If IsDate(value) Then
                MaskedTextBox1.Text = CDate(value).ToString("HH:mm")
            Else

                MaskedTextBox1.Text = ""
            End If
        End Set
    End Property


    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Splits the masked text into the hour and minute boxes, so a value of "7:05" yields "07" and
    ''' "05".
    ''' </summary>
    Private Sub MaskedTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        Try
            ' An empty masked box reads as just its ":" literal, and that case is left alone.
            If MaskedTextBox1.Text.Trim <> ":" Then
                ' Formatting to "HH:mm" and parsing again normalises the text to a time before its
                ' parts are taken.
                Dim DateMa As Date = CDate(Format(CDate(MaskedTextBox1.Text), "HH:mm"))
                If IsDate(DateMa) Then
                    TxtHo.Text = DateMa.ToString("HH")
                    TxtMin.Text = DateMa.ToString("mm")
                Else

                End If
            End If

        Catch ex As Exception
            ' Unparseable text is replaced by the current time. Setting the text raises this
            ' handler again, which then fills both boxes.
            MaskedTextBox1.Text = Format(Now, "HH:mm")
        End Try
    End Sub

    ''' <summary>
    ''' Starts on the current time by filling both boxes and committing them through the hour box's
    ''' Leave logic.
    ''' </summary>
    Private Sub NullableDateTimePicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oDateTime As System.DateTime = System.DateTime.Now
        TxtHo.Text = oDateTime.ToString("HH")
        TxtMin.Text = oDateTime.ToString("mm")
        TxtHo_Leave(sender, e)
    End Sub


    ''' <summary>
    ''' Shared by both boxes: Enter, NUL, Backspace and digits pass through, and every other key is
    ''' swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles TxtHo.KeyPress, TxtMin.KeyPress
        If Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) Then _
        Else : e.Handled = True


    End Sub
    ''' <summary>
    ''' DateTime.DaysInMonth throws for a month outside 1 to 12; for example 2024 and 2 give 29.
    ''' </summary>
    Public Function NoOfDays(ByVal MyYear As Integer, ByVal MyMonth As Integer) As Integer
        Return DateTime.DaysInMonth(MyYear, MyMonth)
    End Function

    Private Sub MaskedTextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MaskedTextBox1.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Return
        End Select

    End Sub

    ''' <summary>
    ''' Enter, Left and Right all jump to the minute box and select it, while Up and Down step the
    ''' hour.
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
            ' Val turns empty text into 0, so Down on an empty box gives "23"; "10" steps to 9 and
            ' is padded to "09".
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
            ' 23 wraps to "00"; values above 23 are not capped here but only on Leave.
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
    ''' <summary>
    ''' Hours above 23 reset to "00". Both boxes are then joined and written to the masked box as
    ''' "HH:mm", which in turn refreshes the two boxes through its TextChanged handler.
    ''' </summary>
    Private Sub TxtHo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtHo.Leave
        If Val(TxtHo.Text) > "23" Then
            TxtHo.Text = "00"
        Else


        End If
        Dim DateHourMin As String = TxtHo.Text + ":" + TxtMin.Text
        Try

            ' Both boxes empty give just ":", which clears the masked box. Text that CDate
            ' rejects, such as "10:75", also clears it through the Catch.
            If DateHourMin <> ":" Then
                Me.MaskedTextBox1.Text = Format(CDate(DateHourMin), "HH:mm")
            Else
                MaskedTextBox1.Text = ""
            End If
        Catch ex As Exception
            MaskedTextBox1.Text = ""

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the hour handler: Enter, Left and Right jump back to hours, and Down and Up wrap
    ''' between 0 and 59.
    ''' </summary>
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
        ' For any key other than Up or Down, a two-character minute moves focus to the hour box.
        ' Typing the second digit therefore triggers TxtMin_Leave, which commits the time.
        If e.KeyCode <> Keys.Up AndAlso e.KeyCode <> Keys.Down AndAlso Len(TxtMin.Text) = 2 Then

            TxtHo.Focus()
            TxtHo.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Minutes above 59 reset to "00", then the time is committed exactly as in TxtHo_Leave.
    ''' </summary>
    Private Sub TxtMin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMin.Leave
        If Val(TxtMin.Text) > "59" Then
            TxtMin.Text = "00"
        Else


        End If
        Dim DateHourMin As String
        Try
            DateHourMin = TxtHo.Text + ":" + TxtMin.Text
            If DateHourMin <> ":" Then
                Me.MaskedTextBox1.Text = Format(CDate(DateHourMin), "HH:mm")
            Else
                MaskedTextBox1.Text = ""
            End If
        Catch ex As Exception
            MaskedTextBox1.Text = ""

        End Try

    End Sub


    Private Sub TxtHo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtHo.TextChanged

    End Sub
    Private Sub TxtMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMin.TextChanged

    End Sub
End Class
