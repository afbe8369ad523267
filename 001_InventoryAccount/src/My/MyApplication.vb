' Applies a stored UI language at startup, then maintains encrypted values saved through the
' ClsClasses demo helpers. The "Lang" value stored under the application name sets both the UI
' culture and currentLanguage. Numbers go through Encr_Descr_Class.Encrypt before storing and
' through Decrypt before arithmetic.
Imports System.Runtime.CompilerServices
Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim Cls As Classes.ClsClasses
            Dim EncrDescr As Classes.Encr_Descr_Class
            Try
                Cls = New Classes.ClsClasses
                EncrDescr = New Classes.Encr_Descr_Class
                ' An empty "Lang" means no language was saved yet, so "ar-Sa" is stored and used,
                ' and later startups take the Else branch.
                If CStr(Cls.GetRegValue(Cls.GetApplicationName, "Lang")) = "" Then
                    Cls.SetCommCurrentUserVar(Cls.GetApplicationName, "Lang", "ar-Sa")
                    My.Application.ChangeUICulture("ar-Sa")
                    currentLanguage = "ar-Sa"
                Else
                    My.Application.ChangeUICulture("" & CStr(Cls.GetRegValue(Cls.GetApplicationName, "Lang")) & "")
                    currentLanguage = CStr(Cls.GetRegValue(Cls.GetApplicationName, "Lang"))
                End If

                ' When this value equals Active, the ApplicationDemo value becomes encrypted 100
                ' before the counter step below.
                If CStr(Cls.GetRegValueDemo(ApplicationDemo1, ApplicationDemo1)) = Active Then
                    Cls.SetCommCurrentUserVarDemo(ApplicationDemo.ToString(), ApplicationDemo, Classes.Encr_Descr_Class.Encrypt(CStr(100)))

                End If
                If CStr(Cls.GetRegValueDemo(ApplicationDemo, KeySTr)) = "" Then
                    If CStr(Cls.GetRegValueDemo(ApplicationDemo, ApplicationDemo)) = "" Then
                        Cls.SetCommCurrentUserVarDemo(ApplicationDemo.ToString(), ApplicationDemo, Classes.Encr_Descr_Class.Encrypt(CStr(1)))

                    Else
                        ' Example: a stored value that decrypts to "4" becomes 5, is encrypted
                        ' again and saved.
                        Cls.SetCommCurrentUserVarDemo(ApplicationDemo.ToString(), ApplicationDemo, Classes.Encr_Descr_Class.Encrypt(CStr(CDbl(Classes.Encr_Descr_Class.Decrypt(CStr(Cls.GetRegValueDemo(ApplicationDemo, ApplicationDemo)))) + 1)))

                    End If
                    ' KeySTr and KeySTrSC are cleared only on this empty-KeySTr path.
                    Cls.SetCommCurrentUserVarDemo(ApplicationDemo.ToString(), KeySTr, "")
                    Cls.SetCommCurrentUserVarDemo(ApplicationDemo.ToString(), KeySTrSC, "")


                End If
            Catch ex As Exception

            End Try
        End Sub
    End Class
End Namespace
