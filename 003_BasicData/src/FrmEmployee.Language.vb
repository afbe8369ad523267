Partial Class FrmEmployee
    ''' <summary>
    ''' The designer writes the Arabic texts; in English, FrmEmployee.en.resx gives the English
    ''' texts and the left-to-right layout before the window loads.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Classes.ClsClasses.ApplyLanguage(Me)
        MyBase.OnLoad(e)
    End Sub
End Class
