Imports System.Globalization
Imports System.Reflection
Imports System.Resources

Partial Public Class ClsClasses
    ''' <summary>
    ''' For a window whose designer writes its Arabic texts itself (no ApplyResources): puts on it
    ''' the entries of its satellite Form.en.resx for the program's language (texts, combo items,
    ''' left-to-right layout). A language without one leaves the window as it is.
    ''' </summary>
    Public Shared Sub ApplyLanguage(ByVal Frm As Form)
        Dim Res As New ResourceManager(Frm.GetType)
        Dim Culture As CultureInfo = CultureInfo.CurrentUICulture
        Dim Entries As ResourceSet = Nothing
        Do Until Entries IsNot Nothing OrElse Culture.Equals(CultureInfo.InvariantCulture)
            Entries = Res.GetResourceSet(Culture, True, False)
            Culture = Culture.Parent
        Loop
        If Entries Is Nothing Then Exit Sub
        Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        For Each Entry As DictionaryEntry In Entries
            Dim Name() As String = CStr(Entry.Key).Split("."c)
            Dim Target As Object = If(Name(0) = "$this", Frm, Frm.GetType.GetProperty(Name(0), Members)?.GetValue(Frm))
            If Target Is Nothing Then Continue For
            If Name(1).StartsWith("Items") Then
                CType(Target, ComboBox).Items(CInt(Val(Name(1).Substring(5)))) = Entry.Value
            Else
                Target.GetType.GetProperty(Name(1)).SetValue(Target, Entry.Value)
            End If
        Next
    End Sub
End Class
