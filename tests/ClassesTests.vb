Imports Classes
Imports Xunit

Public Class ClassesTests
    <Fact>
    Public Sub EncryptionRoundTripsAndHidesTheText()
        ' Arabic letters with digits make the round trip cover text beyond ASCII.
        Dim Cipher As String = Encr_Descr_Class.Encrypt("كلمة123")
        Assert.NotEqual("كلمة123", Cipher)
        Assert.Equal("كلمة123", Encr_Descr_Class.Decrypt(Cipher))
        ' Text that is not a cipher decrypts to the empty string and raises no error.
        Assert.Equal("", Encr_Descr_Class.Decrypt("not encrypted"))
    End Sub

    <Fact>
    Public Sub GetAnyDaysCountsTheMonthOnBothCalendars()
        Dim Cls As New ClsClasses
        ' Calendar 0 is Gregorian: February 2024 is a leap month of 29 days, and January has 31.
        Assert.Equal(29, Cls.GetAnyDays(New Date(2024, 2, 10), 0))
        Assert.Equal(31, Cls.GetAnyDays(New Date(2024, 1, 10), 0))
        Dim Hijri As New Globalization.HijriCalendar
        Dim Dt As Date = Hijri.ToDateTime(1445, 9, 1, 0, 0, 0, 0)
        ' Calendar 1 counts the days of the Hijri month the date falls in, here month 9 of 1445,
        ' checked against HijriCalendar.
        Assert.Equal(Hijri.GetDaysInMonth(1445, 9), Cls.GetAnyDays(Dt, 1))
    End Sub

    <Fact>
    Public Sub GetDateTurnsHijriNumbersIntoTheGregorianDate()
        Dim Cls As New ClsClasses
        Dim Hijri As New Globalization.HijriCalendar
        ' GetDate reads the year, month and day numbers of a Date as Hijri values and returns the
        ' Gregorian date that HijriCalendar gives for them.
        Assert.Equal(Hijri.ToDateTime(1445, 9, 1, 0, 0, 0, 0), Cls.GetDate(New Date(1445, 9, 1)))
        ' A day past the Hijri month's end throws, so the date pickers step it back.
        Assert.ThrowsAny(Of Exception)(Function() Cls.GetDate(New Date(1445, 1, 31)))
    End Sub

    <Fact>
    Public Sub HasPermissionReadsTheFlagAtTheCodePosition()
        Dim Per As New ClsPermissions
        ' A 582-character string with "1" at positions 1 and 582 and "0" at every position
        ' between; positions count from 1.
        Dim PerString As String = "1" & New String("0"c, 580) & "1"
        Assert.True(Per.HasPermission(PerString, 1))
        Assert.False(Per.HasPermission(PerString, 2))
        Assert.True(Per.HasPermission(PerString, 582))
        ' A position past the end of the string reads as not granted and does not throw.
        Assert.False(Per.HasPermission(PerString, 900))
    End Sub

    <Fact>
    Public Sub GetMsgFollowsTheLanguageOfSetvalues()
        Dim Cls As New ClsClasses
        Cls.Setvalues("", "1", "1", "1", "False", "en-Us", "2026/01/01", "2026/12/31")
        Assert.Equal("Total", Cls.GetMsg("TotalN"))
        Cls.Setvalues("", "1", "1", "1", "False", "ar-Sa", "2026/01/01", "2026/12/31")
        Assert.Equal("الإجمالي", Cls.GetMsg("TotalN"))
        ' A key with no message comes back unchanged.
        Assert.Equal("UnknownKey", Cls.GetMsg("UnknownKey"))
    End Sub

    <Fact>
    Public Sub AmountInWords()
        Dim Cls As New ClsClasses
        ' The .5 fraction is read as fifty of the smaller unit.
        Assert.Equal("Only One Thousand Two Hundred and Thirty Four Riyal and Fifty Halala", Cls.tafketEng(1234.5, "Riyal", "Halala"))
        Assert.Equal("فقط ألف ومائتان وأربعة وثلاثون ريال و خمسون هللة لا غير", Cls.tafketArb(1234.5, "ريال", "هللة"))
    End Sub

    <Fact>
    Public Sub DatePickersOpenLaidOut()
        Using Picker As New NullableDateTimePicker2
            ' The year, month and day boxes run left to right, and each box starts no more than 2
            ' pixels before the previous one ends.
            Assert.True(Picker.TxtMonth.Left > Picker.TxtYear.Right - 2)
            Assert.True(Picker.TxtDay.Left > Picker.TxtMonth.Right - 2)
            Assert.Equal("/", Picker.Label1.Text)
        End Using
        Using Picker As New NullableDateTimePicker1
            Assert.Equal(4, Picker.TxtYear.MaxLength)
        End Using
    End Sub
End Class
