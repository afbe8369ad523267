Imports SettingSystem.ModSetting
Imports System.Data.SqlClient
Imports SystemInfo.ClsSystemInfo
Imports System.Web
Imports System.Web.HttpUtility
Imports Classes.Encr_Descr_Class
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
''' <summary>
''' Registration form that checks at load whether this machine is already activated and otherwise
''' offers three paths: online activation through a web service, a demo extension, or a printed
''' registration form. Activation state is kept through Clsmain's SetCommCurrentUserVarDemo and
''' GetRegValueDemo pair, keyed by the ApplicationDemo names.
''' </summary>
Public Class FrmRegisteration
    ''' <summary>
    ''' Shared by every PRINTFAX call; each call loads the report file into it again before filling
    ''' parameters.
    ''' </summary>
    Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    Dim Reg As New ClsSetting
    Dim Cls As New ClsInternet
    Dim SysInformation As New ClsSystemInfo
    ''' <summary>
    ''' Filled in Load. CPUMaT is the processor serial, then the motherboard serial, then a fixed
    ''' suffix. Its encrypted form is stored on activation and compared at startup, which ties
    ''' activation to this machine's hardware.
    ''' </summary>
    Dim CPU As String = "", MaT As String = "", CPUMaT As String = ""
    Dim Clsmain As New Classes.ClsClasses
    Private WithEvents SmtpServer As New System.Net.Mail.SmtpClient
    Private Sub FrmRegisteration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' CPUMaT must be built before GetRegValueDemo runs, because that check compares
            ' against it. If reading a serial throws, the empty Catch skips the check and leaves
            ' the status label unset.
            CPU = SysInformation.GetProcessorSerialNumber()
            MaT = SysInformation.GetMotherboardSerialNumber()
            CPUMaT = CPU + MaT + "INVPOSERP"
            GetRegValueDemo()
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab so the user moves through the fields; Escape closes the form.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Mirrors the form for right-to-left use. Each top-level control gets RightToLeft, and each
    ''' control inside a TabPage one level below it gets a mirrored Left of tab width minus (Left +
    ''' Width). For example, tab width 400, Left 20 and Width 100 gives a new Left of 280. Controls
    ''' at other depths keep their position.
    ''' </summary>
    Public Sub flipflop()
        For Each ctrContainer As Control In Me.Controls
            With ctrContainer
                .RightToLeft = Windows.Forms.RightToLeft.Yes
            End With
            For Each objtab As Control In ctrContainer.Controls
                If TypeOf objtab Is TabPage Then
                    For Each objctr As Control In objtab.Controls
                        With objctr
                            .Location = New Point(Val(objtab.Width - (objctr.Left + objctr.Width)), objctr.Top)
                            .RightToLeft = Windows.Forms.RightToLeft.Yes
                        End With
                    Next
                End If
            Next
        Next
    End Sub

    Private Sub Btnlater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlater.Click
        Me.Close()
    End Sub

    Private Sub NetConn()
        ' Full activation path. The service is queried with the product key, invoice date, invoice
        ' number and 15. A result of "1" continues, "0" shows a message, and any other result
        ' shows nothing.
        If Cls.ConnectToInternet Then
            Dim ManagerWeb As New SettingSystem.LanmeBexReg.Service
            Dim res As String = ManagerWeb.SelectInformation(MaskProductNo.Text, _
                                                             DateInvoice.Text, _
                                                             TxtInvoiceNo.Text, 15)
            If res = "1" Then
                ' A fresh random code is made on each attempt. It is sent with the company name,
                ' machine serials, computer name, user, database name and several record counts.
                ' The user is prompted only if the send call returns the string "True".
                Dim Gaid As String = Clsmain.RandProduct
                If ManagerWeb.SendEmailsActivetion(Clsmain.GetEnter2("CompanyInformation", "CINameArb"), _
                                                          TxtInvoiceNo.Text, _
                                                          DateInvoice.Text, _
                                                          MaskProductNo.Text, _
                                                          TxtVersion.Text, _
                                                          TxtProgramName.Text, _
                                                          CPU, _
                                                          MaT, _
                                                          My.Computer.Name, _
                                                          UserLoginID, _
                                                          Gaid, _
                                                          DBName, _
                                                          Clsmain.MaxAccount("Select Count(*) from Items"), _
                                                          Clsmain.MaxAccount("Select Count(*) from AllInvoices where FrmValue=9"), _
                                                          Clsmain.MaxAccount("Select Count(*) from AllInvoices where FrmValue=12"), _
                                                          Clsmain.MaxAccount("Select Count(*) from AllVouchers where FrmValueVoucher=0"), _
                                                          Clsmain.MaxAccount("Select Count(*) from AllVouchers where FrmValueVoucher=1"), _
                                                          Clsmain.MaxAccount("Select Count(*) from MoveGaid"), "N") = "True" Then
                    Dim Pass As String = ""
                    Pass = InputBox("الرجاء ادخال الرقم السري التشغيلي.. ؟", "تفعيل النظام")
                    ' Typed input must equal the code from this attempt exactly. A retry goes
                    ' through the service again and makes a new code.
                    If Pass = Gaid Then
                        ' The stored values are written only after the service record is updated.
                        ' KeySTrSC receives the encrypted CPUMaT, which is what GetRegValueDemo
                        ' decrypts on the next load.
                        ManagerWeb.UpdateInformation(CPU, MaT, MaskProductNo.Text, DateInvoice.Text, TxtInvoiceNo.Text, 15)
                        MessageBox.Show(Clsmain.GetMsg("ActivedN"), Clsmain.GetMsg("HeaderRepN"))
                        Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo, KeySTr, MaskProductNo.Text)
                        Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo, KeySTrSC, Encrypt(CPUMaT))
                        Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo, DateIn, DateInvoice.Text)
                        Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo, NumberIn, TxtInvoiceNo.Text)
                        ' Unlike the lines above, this passes ApplicationDemo1.ToString as the
                        ' first argument and writes Active under the ApplicationDemo1 name.
                        Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo1.ToString, ApplicationDemo1, Active)
                        Me.Close()
                    Else
                        ' On a mismatch nothing is stored, so the form stays unactivated.
                        MessageBox.Show(Clsmain.GetMsg("PassEnterKeyN"), Clsmain.GetMsg("HeaderRepN"))
                    End If
                End If
            ElseIf res = "0" Then
                MessageBox.Show(Clsmain.GetMsg("EnterKeyN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("InterntNotfoundN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    ''' <summary>
    ''' Declared as a Function but returns no value and is called only for its effects. An empty
    ''' stored KeySTrSC, or one that decrypts to a different serial string, leaves the form
    ''' unactivated with online activation enabled. A match disables all four action buttons and
    ''' reloads the key, date and invoice number from storage.
    ''' </summary>
    Public Function GetRegValueDemo()
        If Clsmain.GetRegValueDemo(ApplicationDemo, KeySTrSC) <> "" Then
            If CPUMaT = Decrypt(Clsmain.GetRegValueDemo(ApplicationDemo, KeySTrSC).ToString) Then
                LblPActive.Text = Clsmain.GetMsg("VerActiveN")
                BtnReOnline.Enabled = False
                Btnlater.Enabled = False
                BtnFax.Enabled = False
                BtnDemo.Enabled = False
                MaskProductNo.Text = Clsmain.GetRegValueDemo(ApplicationDemo, KeySTr)
                DateInvoice.Text = Clsmain.GetRegValueDemo(ApplicationDemo, DateIn)
                TxtInvoiceNo.Text = Clsmain.GetRegValueDemo(ApplicationDemo, NumberIn)
            Else
                LblPActive.Text = Clsmain.GetMsg("VerNotActiveN")
                BtnReOnline.Enabled = True
            End If
        Else
            LblPActive.Text = Clsmain.GetMsg("VerNotActiveN")
            BtnReOnline.Enabled = True
        End If
    End Function
    Private Sub BtnFax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFax.Click
        ' Print path, gated by the same validation as online activation.
        If Valdetion() = True Then
            PRINTFAX()
        End If
    End Sub
    Private Sub BtnReOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReOnline.Click
        ' Online path runs only after validation passes.
        If Valdetion() = True Then
            NetConn()
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which gets focus and a message. Exit
    ''' Function returns the function's default False, not a. The checks are: invoice number not
    ''' blank; date not the empty mask "/  /" and exactly 10 characters after trimming; trimmed
    ''' product key exactly 23 characters.
    ''' </summary>
    Function Valdetion() As Boolean
        Dim a As Boolean = True
        If TxtInvoiceNo.Text.Trim = "" Then
            TxtInvoiceNo.Focus()
            MessageBox.Show(Clsmain.GetMsg("EnterInvoiceNo"), Clsmain.GetMsg("HeaderRepN"))
            a = False
            Exit Function
        ElseIf DateInvoice.Text.Trim <> "/  /" Then
            ' Only the length is checked here, not whether the text is a real date.
            If Len(DateInvoice.Text.Trim) <> 10 Then
                DateInvoice.Focus()
                MessageBox.Show(Clsmain.GetMsg("EnterDate"), Clsmain.GetMsg("HeaderRepN"))
                a = False
                Exit Function
            End If
        Else
            DateInvoice.Focus()
            MessageBox.Show(Clsmain.GetMsg("EnterDate"), Clsmain.GetMsg("HeaderRepN"))
            a = False
            Exit Function
        End If
        ' This last check does not exit early, but nothing follows it, so the result is the same.
        If Len(MaskProductNo.Text.Trim) <> 23 Then
            MaskProductNo.Focus()
            MessageBox.Show(Clsmain.GetMsg("EnterKey"), Clsmain.GetMsg("HeaderRepN"))
            a = False
        End If
        Return a
    End Function
    ''' <summary>
    ''' Loads the registration report from the startup folder and sets every parameter by name.
    ''' Customer and store fields are left blank, and invoice and product fields come from the form.
    ''' It then prints one copy to the default printer. A missing file or parameter is swallowed by
    ''' the empty Catch, so the user sees nothing.
    ''' </summary>
    Function PRINTFAX()
        Try
            Dim ReportPath As String = Application.StartupPath & "\Registreration.rpt"
            Report.Load(ReportPath)
            Dim ParaOption As New ParameterDiscreteValue, _
        paramDef As ParameterFieldDefinitions
            paramDef = Report.DataDefinition.ParameterFields
            SetParameter(paramDef, "ComDataA", "")
            SetParameter(paramDef, "CustmNameA", "")
            SetParameter(paramDef, "Phone", "")
            SetParameter(paramDef, "Fax", "")
            SetParameter(paramDef, "Mobile", "")
            SetParameter(paramDef, "Email", "")
            SetParameter(paramDef, "City", "")
            SetParameter(paramDef, "Country", "")
            SetParameter(paramDef, "POBox", "")
            SetParameter(paramDef, "ZipCode", "")
            SetParameter(paramDef, "StorNameA", "")
            SetParameter(paramDef, "CityStore", "")
            SetParameter(paramDef, "PhoneStore", "")
            SetParameter(paramDef, "AddressStore", "")
            SetParameter(paramDef, "BillNo", TxtInvoiceNo.Text)
            SetParameter(paramDef, "BillDate", DateInvoice.Text)
            SetParameter(paramDef, "ProcType", "-")
            SetParameter(paramDef, "ManProc", "-")
            ' The serials are read again here instead of taken from the CPU and MaT fields.
            SetParameter(paramDef, "SerialNo", SysInformation.GetProcessorSerialNumber)
            SetParameter(paramDef, "MainB", SysInformation.GetMotherboardSerialNumber)
            SetParameter(paramDef, "ManBord", "-")
            SetParameter(paramDef, "ProgName", TxtProgramName.Text)
            SetParameter(paramDef, "Version", TxtVersion.Text)
            SetParameter(paramDef, "ProductNo", MaskProductNo.Text)
            SetParameter(paramDef, "SerialnNoProduct", "Demo")
            Report.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Looks up the parameter by name, appends one discrete value to its current values and applies
    ''' them. Because it appends, setting the same name twice on one loaded report adds a second
    ''' value instead of replacing the first.
    ''' </summary>
    Public Sub SetParameter( _
            ByVal paramDef As ParameterFieldDefinitions, _
            ByVal paramName As String, _
            ByVal paramValue As Object)
        Dim paramField As ParameterFieldDefinition = _
            paramDef(paramName)
        Dim paramValues As ParameterValues = _
            paramField.CurrentValues
        Dim discreteParam As New ParameterDiscreteValue()
        discreteParam.Value = paramValue
        paramValues.Add(discreteParam)
        paramField.ApplyCurrentValues(paramValues)
    End Sub
    ''' <summary>
    ''' Checks only the untrimmed product key length of 23, so leading or trailing spaces count
    ''' toward it.
    ''' </summary>
    Function ValdReg() As Boolean
        Dim a As Boolean = True
        If Len(MaskProductNo.Text) <> 23 Then
            a = False
            MessageBox.Show(Clsmain.GetMsg("EnterKeyN"), Clsmain.GetMsg("HeaderRepN"))
        End If
        Return a
    End Function

    ''' <summary>
    ''' Demo extension path. It follows the same service sequence as NetConn but passes 13 and "D",
    ''' and it runs without the internet check or Valdetion. Any result other than 1 shows the
    ''' KeyProduc message.
    ''' </summary>
    Private Sub BtnDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDemo.Click
        Dim ManagerWeb As New SettingSystem.LanmeBexReg.Service
        Dim res As String = ManagerWeb.SelectInformation(MaskProductNo.Text, _
                                                         DateInvoice.Text, _
                                                         TxtInvoiceNo.Text, 13)
        If res = 1 Then
            Dim Gaid As String = Clsmain.RandProduct
            If ManagerWeb.SendEmailsActivetion(Clsmain.GetEnter2("CompanyInformation", "CINameArb"), _
                                               TxtInvoiceNo.Text, _
                                               DateInvoice.Text, _
                                               MaskProductNo.Text, _
                                               TxtVersion.Text, _
                                               TxtProgramName.Text, _
                                               CPU, MaT, My.Computer.Name, _
                                               UserLoginID, _
                                               Gaid, _
                                               DBName, _
                                               Clsmain.MaxAccount("Select Count(*) from Items"), _
                                               Clsmain.MaxAccount("Select Count(*) from AllInvoices where FrmValue=9"), _
                                               Clsmain.MaxAccount("Select Count(*) from AllInvoices where FrmValue=12"), _
                                               Clsmain.MaxAccount("Select Count(*) from AllVouchers where FrmValueVoucher=0"), _
                                               Clsmain.MaxAccount("Select Count(*) from AllVouchers where FrmValueVoucher=1"), _
                                               Clsmain.MaxAccount("Select Count(*) from MoveGaid"), "D") = "True" Then
                Dim Pass As String = ""
                Pass = InputBox("الرجاء ادخال الرقم السري المؤقت.. ؟", "تمديد النظام")
                ' The typed value must match the code made in this click.
                If Pass = Gaid Then
                    ' On a match the service record is updated, Encrypt(50) is stored under the
                    ' ApplicationDemo name, and ApplicationDemo1 is cleared. No key or serials are
                    ' written, so GetRegValueDemo still reports the version as not active.
                    ManagerWeb.UpdateInformation(CPU, MaT, MaskProductNo.Text, DateInvoice.Text, TxtInvoiceNo.Text, 13)
                    Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo, ApplicationDemo, Encrypt(50))
                    Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo1.ToString, ApplicationDemo1, "")
                    MessageBox.Show(Clsmain.GetMsg("DemoExt"), Clsmain.GetMsg("HeaderRepN"))
                    Me.Close()
                Else
                    MessageBox.Show(Clsmain.GetMsg("PassEnterKeyN"), Clsmain.GetMsg("HeaderRepN"))
                End If
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("KeyProduc"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        ' Opens the fixed address in the system's default browser.
        Dim FullUrl As String = "http://www.vendor-site.example"
        Process.Start(FullUrl)
    End Sub
End Class
