Imports System.Data.SqlClient
Imports Classes

Namespace Inventory_Account
''' <summary>
''' The first-run setup of a company file (SettingSystem.ShowSetup 0): the calendar the file
''' works with and the company's names. Saving sets ShowSetup to 1, so it runs once.
''' </summary>
Public Class FrmSettingSetup
    Inherits Form

    Friend WithEvents RBGregorian As New RadioButton
    Friend WithEvents RBHijri As New RadioButton
    Friend WithEvents LblNameArb As New Label
    Friend WithEvents TxtNameArb As New TextBox
    Friend WithEvents LblNameEng As New Label
    Friend WithEvents TxtNameEng As New TextBox
    Friend WithEvents BtnSave As New Button
    Private Clsmain As New ClsClasses

    Public Sub New()
        ' Only the exact text "en-Us" gives English captions and left-to-right layout; any other
        ' value of currentLanguage keeps the Arabic texts.
        Dim Eng As Boolean = currentLanguage = "en-Us"
        Name = "FrmSettingSetup"
        Text = If(Eng, "First setup of the company file", "الإعداد الأول لملف الشركة")
        RightToLeft = If(Eng, RightToLeft.No, RightToLeft.Yes)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MinimizeBox = False
        MaximizeBox = False
        ClientSize = New Size(400, 190)
        RBGregorian.SetBounds(20, 15, 170, 24)
        RBGregorian.Text = If(Eng, "Gregorian calendar", "التقويم الميلادي")
        RBHijri.SetBounds(210, 15, 170, 24)
        RBHijri.Text = If(Eng, "Hijri calendar", "التقويم الهجري")
        LblNameArb.SetBounds(20, 55, 120, 24)
        LblNameArb.Text = If(Eng, "Name (Arabic)", "اسم الشركة عربي")
        TxtNameArb.SetBounds(150, 55, 230, 24)
        LblNameEng.SetBounds(20, 90, 120, 24)
        LblNameEng.Text = If(Eng, "Name (English)", "اسم الشركة إنجليزي")
        TxtNameEng.SetBounds(150, 90, 230, 24)
        BtnSave.SetBounds(150, 135, 100, 32)
        BtnSave.Text = If(Eng, "Save", "حفظ")
        Controls.AddRange({RBGregorian, RBHijri, LblNameArb, TxtNameArb, LblNameEng, TxtNameEng, BtnSave})
        ' No CancelButton is set. Closing with the title-bar button leaves ShowSetup untouched,
        ' because only BtnSave_Click writes it.
        AcceptButton = BtnSave
    End Sub

    Private Sub FrmSettingSetup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Val turns the stored value into a number. Any nonzero value, such as 1, checks Hijri,
        ' while 0 or non-numeric text reads as 0 and leaves Gregorian checked.
        RBHijri.Checked = Val(Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo")) <> 0
        RBGregorian.Checked = Not RBHijri.Checked
        TxtNameArb.Text = CStr(Clsmain.GetEnter2("CompanyInformation", "CINameArb"))
        TxtNameEng.Text = CStr(Clsmain.GetEnter2("CompanyInformation", "CINameEng"))
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click
        Try
            ' Both updates share one connection with no transaction. If the second fails, the
            ' calendar and ShowSetup stay saved, the error is shown and the form stays open for
            ' another try.
            Using Con As New SqlConnection(Sqlconstring())
                Con.Open()
                ' With no WHERE clause, every row of SettingSystem gets the choice: 1 for Hijri
                ' and 0 for Gregorian, the same values the Load handler reads back.
                Using Cmd As New SqlCommand("UPDATE SettingSystem SET TypeCalendarNo=@Calendar, ShowSetup=1", Con)
                    Cmd.Parameters.AddWithValue("@Calendar", If(RBHijri.Checked, 1, 0))
                    Cmd.ExecuteNonQuery()
                End Using
                ' Both names are trimmed before saving. Like the first update, this one changes
                ' every row of CompanyInformation.
                Using Cmd As New SqlCommand("UPDATE CompanyInformation SET CINameArb=@NameArb, CINameEng=@NameEng", Con)
                    Cmd.Parameters.AddWithValue("@NameArb", TxtNameArb.Text.Trim)
                    Cmd.Parameters.AddWithValue("@NameEng", TxtNameEng.Text.Trim)
                    Cmd.ExecuteNonQuery()
                End Using
            End Using
            ' Reached only when both updates ran without an exception.
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
End Class
End Namespace
