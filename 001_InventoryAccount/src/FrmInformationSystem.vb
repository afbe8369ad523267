' Shows details of the open data file in a window: the active financial year read from the
' database, the file name and location, the processor and motherboard serial numbers, and the
' licence and support status. Load calls ShowYear first and ShowFile second. ShowFile therefore
' replaces the year's archive status whenever Tdemo reads 0, 1 or 2. Any exception from ShowFile
' lands in Load's empty catch, and the labels it has not reached keep their earlier text.
Namespace Inventory_Account
Public Class FrmInformationSystem
    Private Clsmain As New Classes.ClsClasses
    Private SysInformation As New SystemInfo.ClsSystemInfo
    Private Sub FrmInformationSystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ShowYear()
            ShowFile()
        Catch ex As Exception

        End Try
    End Sub
    Function ShowYear()
        Try
            Using conn As New SqlClient.SqlConnection
            conn.ConnectionString = Sqlconstring()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = "Select * from FinancialYear where Status='True'"
            Dim Dr As SqlClient.SqlDataReader
            Dr = cmd.ExecuteReader()
            ' Only the first row whose Status is 'True' is shown; with no such row the labels keep
            ' their earlier text.
            If Dr.Read Then
                LBLYearName.Text = Dr("FinancialName").ToString
                LblBeginYear.Text = Dr("BeginingFYGr").ToString
                LblEndYear.Text = Dr("EndingFYGr").ToString
                ' Archive text goes through CBool, so an unarchived year gets the first label;
                ' text CBool cannot parse goes to the catch, which dashes all four labels.
                If Not CBool(Dr("Archive").ToString) Then
                    LBLFileStatus.Text = ("نشط")
                Else
                    LBLFileStatus.Text = ("غير نشط")
                End If
            End If
            Dr.Close()
            conn.Close()
            End Using
        Catch ex As Exception
            LBLYearName.Text = "-"
            LblBeginYear.Text = "-"
            LblEndYear.Text = "-"
            LBLFileStatus.Text = "-"
        End Try
    End Function
    Function ShowFile()

        LBLFileName.Text = DBName
        LblLoction.Text = DbPath
        LBLCPU.Text = SysInformation.GetProcessorSerialNumber
        LBLMP.Text = SysInformation.GetMotherboardSerialNumber

        If Val(Tdemo) = 0 Then
            LBLFileStatus.Text = (Clsmain.GetMsg("DemoN"))
            LBLBeginSupport.Text = ""
        ElseIf Val(Tdemo) = 1 Then
            LBLFileStatus.Text = (Clsmain.GetMsg("OriginalCopy"))
            LBLBeginSupport.Text = (Clsmain.GetRegValueDemo("INErpVD", "DateInvoice"))
        ElseIf Val(Tdemo) = 2 Then
            LBLFileStatus.Text = (Clsmain.GetMsg("DemoFinished"))
            LBLBeginSupport.Text = ""
        End If
        ' Only case 1 fills this label, so Tdemo values 0 and 2 fall through to the dashes below.
        If LBLBeginSupport.Text <> "" Then
            Dim StardDateD As Date = CDate(LBLBeginSupport.Text)

            ' Support lasts one calendar year from its start date.
            Dim EndDateD As Date = DateAdd(DateInterval.Year, 1, StardDateD)

            ' Formatting and reparsing drops the time of day, so whole dates are compared: if
            ' support began exactly one year before today, TRDC equals EndDateD and support shows
            ' as finished.
            Dim TRDC As Date = CDate(Format(Now, "yyyy/MM/dd"))
            LBLEndSupport.Text = Format(EndDateD, "yyyy/MM/dd")

            If TRDC >= EndDateD Then
                LBLSupport.Text = (Clsmain.GetMsg("SupportFinished"))
            Else
                LBLSupport.Text = (Clsmain.GetMsg("SupportCon"))
            End If
        Else
            LBLBeginSupport.Text = "-"
            LBLEndSupport.Text = "-"
            LBLSupport.Text = "-"

        End If
    End Function
    ''' <summary>
    ''' Escape closes the window. Every key then goes on to the base, so the main window's
    ''' shortcuts work here too.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class
End Namespace
