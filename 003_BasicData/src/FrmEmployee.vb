Imports Classes
Imports System.Data.SqlClient

Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form

    ''Start Code Permissions 
    Private Sub SetThisFormPermissions()
        ' Each button stays enabled only if PermissionString grants its number.
        Dim clsPermissions As New ClsPermissions
        BtnNew.Enabled = clsPermissions.HasPermission(PermissionString, 332)
        BtnEdit.Enabled = clsPermissions.HasPermission(PermissionString, 329)
        BtnDelete.Enabled = clsPermissions.HasPermission(PermissionString, 330)
        BtnPrint.Enabled = clsPermissions.HasPermission(PermissionString, 331)
    End Sub
    ''End Code Permissions 

    Private Clsmain As Classes.ClsClasses
    Dim x As Integer
#Region "  COMMAND For gv"

    Dim Tb As DataTable                     ''هيكل الجدول
    Dim Ad As SqlDataAdapter                ''الوسيط
    Dim cmd As SqlCommandBuilder            ''اداة السحب
#End Region
#Region "frmDetails"
    Dim Tb1 As DataTable                     ''هيكل الجدول
    Dim Ad1 As SqlDataAdapter                ''الوسيط
    Dim cmd1 As SqlCommandBuilder            ''اداة السحب

#End Region
    Private Sub CLEARDATA()
        For Each c As Control In Me.Controls
            For Each ctrl As Control In c.Controls
                If TypeOf ctrl Is TabPage Then
                    For Each Text As Control In ctrl.Controls
                        If TypeOf Text Is TextBox Then                                                   ''تفريغ الفورم من اى عناصر داخلية بها
                            With Text
                                .Text = ""
                            End With
                        End If
                    Next
                End If
            Next
        Next
        ' The loop above reaches only text boxes placed directly on a tab page one level below the
        ' form. These fields are set to 0 explicitly, and TxtNet is a Label the loop never
        ' touches. TxtConNo = 0 is what later makes the contract save insert rather than update.
        TxtAccountNo.Text = 0
        TxtAccountNoSD.Text = 0
        TxtAccountNoLoans.Text = 0
        TxtAccountNoOh.Text = 0
        TxtConNo.Text = 0
        TxtBasicSalary.Text = 0
        TxtHousAllow.Text = 0
        TxtTransAllow.Text = 0
        TxtHostP.Text = 0
        TxtOtherAllow.Text = 0
        TxtNet.Text = 0
        TxtSocialInsurance.Text = 0
        TxtHouersNo.Text = 0
    End Sub


    ''Start Attandance Period
    Public Function GetPeriod(ByVal PrNo As String, ByVal Filed1 As String)
        ' Returns a correlated subquery, not a value. It ties each LeaveDays row to its
        ' EmployessPeriod row by DayID = DayValue, the current employee code and the period
        ' number. Quotes in the code are doubled. PrNo and Filed1 go in verbatim, so callers pass
        ' only literal period numbers and column names.
        GetPeriod = " (select " & Filed1 & " from EmployessPeriod where EmployessPeriod.DayID=LeaveDays.DayValue and  EmployessPeriod.EmployeeCode='" & Replace(TxtEmployeeCode.Text, "'", "''") & "' and PeriodNo=" & PrNo & ")   "
        Return GetPeriod
    End Function
    Public Function GetPeriodCount()
        ' Sums HourseAll over every period of that day, rounded to one decimal, so 4.25 + 3.5
        ' gives 7.8. isnull turns a day with no period rows into 0 instead of NULL.
        GetPeriodCount = " isnull((select Round(Sum(HourseAll),1)  from EmployessPeriod where EmployessPeriod.DayID=LeaveDays.DayValue and  EmployessPeriod.EmployeeCode='" & Replace(TxtEmployeeCode.Text, "'", "''") & "' ) ,0) "
        Return GetPeriodCount
    End Function
    Private Sub LoadAttandance()
        Try
            Dim query As String
            If TxtEmployeeCode.Text.Trim() <> "" Then
                ' Only days whose Status is 'False' are listed. The aliases FromTime1 to ToTime2
                ' and Hourse carry the same names as the grid's columns.
                query = "Select DayID,NameDayArb,NameDayEng,DayValue," & GetPeriod("1", "FromTime") & " as FromTime1," & GetPeriod("1", "ToTime") & " as ToTime1," & GetPeriod("2", "FromTime") & " as FromTime2," & GetPeriod("2", "ToTime") & " as ToTime2, " & GetPeriodCount() & " as Hourse from LeaveDays WHERE Status ='False'"
                Ad = New SqlDataAdapter(query, SqlConstring)
            Else

                ' Without an employee code there are no time columns, and Hourse is an empty
                ' string for every day.
                Ad = New SqlDataAdapter("Select DayID,NameDayArb,NameDayEng,DayValue,'' as Hourse from LeaveDays WHERE Status ='False'", SqlConstring)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Fill appends rows, so the table is emptied first or the previous employee's days
            ' would stay in the grid.
            Tb.Clear()
            Ad.Fill(Tb)
            DataGridView2.DataSource = Tb
            ' Runs after the grid fill so the settings boxes are read for the same employee code.
            GetPeriodEmp()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub GetPeriodEmp()
        Try
            Dim SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand()
            cmd.Connection = SqlConn
            SqlConn.Open()
            cmd.CommandText = "SELECT HourseAll,AveBouns,AveAbsen,AveLeat,MuLeat" &
                " FROM  EmployessPeriod" &
                " WHERE EmployeeCode = @EmployeeCode"
            cmd.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' Only the first matching period row is read. Any further rows for the employee are
            ' ignored.
            If dr.Read Then
                ' A NULL column gives an empty string here, and Val turns that into 0.
                TxtBounsNo.Text = Val(dr("AveBouns").ToString)
                TxtAbsenNo.Text = Val(dr("AveAbsen").ToString)
                TxtLeatNo.Text = Val(dr("AveLeat").ToString)
                TxtLeatMNo.Text = Val(dr("MuLeat").ToString)
            Else
                TxtBounsNo.Text = 0

                TxtAbsenNo.Text = 0
                TxtLeatNo.Text = 0
                TxtLeatMNo.Text = 0

            End If
            dr.Close()
            SqlConn.Close()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub BtnBrowse5_Click(sender As Object, e As EventArgs) Handles BtnBrowse5.Click
        Dim frm As New FrmTreeAccount
        frm.ShowDialog()
        ' The picked account comes back through the shared AccNoR. It is reset after reading so
        ' the next browse cannot reuse this pick.
        TxtAccountNoLoans.Text = AccNoR
        AccNoR = 0
    End Sub

    Private Sub BtnBrowse2_Click(sender As Object, e As EventArgs) Handles BtnBrowse2.Click
        Dim frm As New FrmTreeAccount
        frm.ShowDialog()
        TxtAccountNo.Text = AccNoR
        AccNoR = 0
    End Sub

    Private Sub BtnBrowse3_Click(sender As Object, e As EventArgs) Handles BtnBrowse3.Click
        Dim frm As New FrmTreeAccount
        frm.ShowDialog()
        TxtAccountNoSD.Text = AccNoR
        AccNoR = 0
    End Sub

    Private Sub BtnBrowse4_Click(sender As Object, e As EventArgs) Handles BtnBrowse4.Click
        Dim frm As New FrmTreeAccount
        frm.ShowDialog()
        TxtAccountNoOh.Text = AccNoR
        AccNoR = 0
    End Sub

    Sub BTNADDRECORD()
        ' 0 selects insert in BTNSAVEANDUPDATERECORD. -1 selects update, and any other value saves
        ' nothing.
        x = 0
        CLEARDATA()                                             ''قفل المجاميع
        BtnEnableFalse()
        ' The next code is the numeric maximum plus one, so 117 gives 118. Every stored code must
        ' convert to int or this query fails.
        TxtEmployeeCode.Text = Clsmain.MaxAccount("Select max(Convert(int,EmployeeCode)) from EmployeesDetails") + 1
        ' Uses the account of the row that TOP 1 returns. If that account has no parent (0), the
        ' account box keeps the 0 from CLEARDATA. Otherwise it proposes the highest sibling AccID
        ' plus one, so 2301005 gives 2301006.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccIDDe as Max from EmployeesDetails)") = 0 Then
        Else
            TxtAccountNo.Text = Clsmain.MaxAccount("Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccIDDe as Max from EmployeesDetails))") + 1
        End If
        TabControl1.SelectedIndex = 0
        CmbJobDepartment.SelectedValue = 0
        CmbJobManager.SelectedValue = 0
        CmbMaritalStatus.SelectedValue = 0
        CmbNationality.SelectedValue = 0
        CmbProfessions.SelectedValue = 0
        CmbQualification.SelectedValue = 0
        CmbBank.SelectedValue = 0
        CmbType.SelectedIndex = 1
        ChAddStock.Checked = False
        ' Loaded after the new code is set, so the grid shows empty times and the settings read 0.
        LoadAttandance()
        TxtEmployeeCode.ReadOnly = False
        TxtEmployeeCode.Focus()
    End Sub
    Public Sub SAVERECORDCON()
        ' The next ContractID is fetched on every call, even when the branch below updates an
        ' existing contract.
        Dim max As String = Clsmain.MaxRecord2("Contracts", "ContractID")
        Dim SqlConn As New SqlConnection()
        SqlConn.ConnectionString = SqlConstring
        SqlConn.Open()
        Dim cmd As New SqlCommand()
        cmd.Connection = SqlConn
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            ' 0 means the employee has no contract yet, so it is inserted. Any other value is the
            ' ContractID to update.
            If TxtConNo.Text = 0 Then
                cmd.CommandText = "Insert into Contracts " _
                    & "(ContractID,EmployeeCode,ContractType,ContractStatusID,ContractStart,ContractEnd,WorkingDays,WorkingHours,NoOfVacationDay,NoOfTicket,PayType,BasicSalary,HousingAllow," _
                    & "TransAllow,HealthInsurance,OtherAllow,TicketAmount,Net,SocialnsuranceAmount) " _
                    & "Values (@ContractID,@EmployeeCode,@ContractType,@ContractStatusID,@ContractStart,	@ContractEnd,@WorkingDays,@WorkingHours,@NoOfVacationDay,@NoOfTicket,@PayType,@BasicSalary,	@HousingAllow,@TransAllow,@HealthInsurance,@OtherAllow,@TicketAmount,@Net,@SocialnsuranceAmount)"

                cmd.Parameters.Add("@ContractID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ContractType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ContractStatusID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ContractStart", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ContractEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@WorkingDays", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@WorkingHours", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@NoOfVacationDay", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@NoOfTicket", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@PayType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@BasicSalary", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@HousingAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@TransAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@HealthInsurance", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@OtherAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@TicketAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@Net", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@SocialnsuranceAmount", SqlDbType.Float).Direction = ParameterDirection.Input

                ' The new ID is written back before the insert, so a later save updates this
                ' contract instead of adding a second one.
                TxtConNo.Text = max

                ' Values are bound by position and must follow the exact order of the Add calls
                ' above.
                cmd.Parameters(0).Value = TxtConNo.Text
                cmd.Parameters(1).Value = TxtEmployeeCode.Text
                cmd.Parameters(2).Value = 1
                cmd.Parameters(3).Value = 1
                cmd.Parameters(4).Value = DTWork.Text
                ' The contract ends twelve months after the work start date. A 29 February start
                ' ends on 28 February.
                cmd.Parameters(5).Value = Format(DateAdd("m", 12, DTWork.Text), "yyyy/MM/dd")
                cmd.Parameters(6).Value = 0
                cmd.Parameters(7).Value = Val(TxtHouersNo.Text)
                cmd.Parameters(8).Value = 0
                cmd.Parameters(9).Value = 0
                ' The combo's index is stored as PayType, so reordering its items changes the
                ' meaning of saved contracts.
                cmd.Parameters(10).Value = CmbEmpPayment.SelectedIndex
                cmd.Parameters(11).Value = Val(TxtBasicSalary.Text)
                cmd.Parameters(12).Value = Val(TxtHousAllow.Text)
                cmd.Parameters(13).Value = Val(TxtTransAllow.Text)
                cmd.Parameters(14).Value = Val(TxtHostP.Text)
                cmd.Parameters(15).Value = Val(TxtOtherAllow.Text)
                cmd.Parameters(16).Value = 0
                ' Net is saved as shown in the label and is not recomputed here.
                cmd.Parameters(17).Value = Val(TxtNet.Text)
                cmd.Parameters(18).Value = Val(TxtSocialInsurance.Text)


                Dim n As Integer = cmd.ExecuteNonQuery()


                If n > 0 Then
                    ' The transfer log is written only when a row was actually inserted.
                    Clsmain.SaveAllTransfer("إضافة عقد موظف", 104, 0, TxtConNo.Text, 0)
                End If
            Else
                ' An update leaves type, status, start and end dates, working days, vacation days
                ' and tickets unchanged.
                cmd.CommandText = "UPDATE dbo.Contracts SET " _
                                            & " EmployeeCode=@EmployeeCode" _
                                            & ",WorkingHours=@WorkingHours" _
                                            & ",PayType=@PayType" _
                                            & ",BasicSalary=@BasicSalary" _
                                            & ",HousingAllow=@HousingAllow " _
                                            & ",TransAllow=@TransAllow" _
                                            & ",HealthInsurance=@HealthInsurance" _
                                            & ",OtherAllow=@OtherAllow" _
                                            & ",Net=@Net,SocialnsuranceAmount=@SocialnsuranceAmount" _
                                       & " where  ContractID=@ContractID"
                cmd.Parameters.Add("@ContractID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@WorkingHours", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@PayType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@BasicSalary", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@HousingAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@TransAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@HealthInsurance", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@OtherAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@Net", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@SocialnsuranceAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = TxtConNo.Text
                cmd.Parameters(1).Value = TxtEmployeeCode.Text
                cmd.Parameters(2).Value = Val(TxtHouersNo.Text)
                cmd.Parameters(3).Value = CmbEmpPayment.SelectedIndex
                cmd.Parameters(4).Value = Val(TxtBasicSalary.Text)
                cmd.Parameters(5).Value = Val(TxtHousAllow.Text)
                cmd.Parameters(6).Value = Val(TxtTransAllow.Text)
                cmd.Parameters(7).Value = Val(TxtHostP.Text)
                cmd.Parameters(8).Value = Val(TxtOtherAllow.Text)
                cmd.Parameters(9).Value = Val(TxtNet.Text)
                cmd.Parameters(10).Value = Val(TxtSocialInsurance.Text)
                Dim n As Integer = cmd.ExecuteNonQuery()
                If n > 0 Then
                    Clsmain.SaveAllTransfer("تعديل عقد موظف", 104, 1, TxtConNo.Text, 0)
                End If
            End If


        Catch ex As Exception

        End Try
        ' These run after the Try, whether or not the statement succeeded.
        cmd.Dispose()
        SqlConn.Close()
    End Sub

    Sub EnableFalseTextBox(ByVal root As Control)                                        ''غلق ادخال بداخل عناصر الفورم
        ' Recurses before testing the type so controls nested in tab pages and group boxes are
        ' reached. Only text boxes, combo boxes and date pickers are affected. Buttons and the
        ' grid keep their state.
        For Each Control As Control In root.Controls
            EnableFalseTextBox(Control)
            If TypeOf Control Is TextBox Then
                DirectCast(Control, TextBox).Enabled = False
            End If
            If TypeOf Control Is ComboBox Then
                DirectCast(Control, ComboBox).Enabled = False
            End If
            If TypeOf Control Is DateTimePicker Then
                DirectCast(Control, DateTimePicker).Enabled = False
            End If
        Next
    End Sub

    Sub EnableTrueTextBox(ByVal root As Control)                                                          ''تفعيل ادخال بداخل عناصر الفورم
        For Each Control As Control In root.Controls
            EnableTrueTextBox(Control)
            If TypeOf Control Is TextBox Then
                DirectCast(Control, TextBox).Enabled = True
            End If
            If TypeOf Control Is ComboBox Then
                DirectCast(Control, ComboBox).Enabled = True
            End If
            If TypeOf Control Is DateTimePicker Then
                DirectCast(Control, DateTimePicker).Enabled = True
            End If
        Next
    End Sub

    Private Sub BTNENABLEDTRUE()                                            ''غلق وفتح ادخال كامل للفورم
        BtnNew.Enabled = True
        BtnFind.Enabled = True
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnCamra.Enabled = False
        ' Disables every input. SetThisFormPermissions is called last so it can turn off New,
        ' Edit, Delete and Print after they were enabled above.
        EnableFalseTextBox(Me)
        DtpDOB.Enabled = False
        DataGridView2.ReadOnly = True
        SetThisFormPermissions()
    End Sub
    Private Sub BtnEnableFalse()
        BtnNew.Enabled = False
        BtnFind.Enabled = False
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnCamra.Enabled = True
        EnableTrueTextBox(Me)
        DtpDOB.Enabled = True
        DataGridView2.ReadOnly = False
        ' Day names and the computed Hourse stay read-only while the rest of the grid becomes
        ' editable.
        DataGridView2.Columns("NameDayArb").ReadOnly = True
        DataGridView2.Columns("NameDayEng").ReadOnly = True
        DataGridView2.Columns("Hourse").ReadOnly = True
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()                                      ''حفظ وتعديل للفورم
        If Validations() Then
            If x = 0 Then
                SAVERECORD()
            ElseIf x = -1 Then
                UPDATERECORD()
            End If
        End If
    End Sub

    Public Sub SAVEREOCORDPERIODATTANDANCE()
        ' Values below 1, including an empty box, are raised to 1 before saving. TxtBounsNo is not
        ' clamped.
        If Val(TxtAbsenNo.Text) < 1 Then
            TxtAbsenNo.Text = 1
        End If
        If Val(TxtLeatMNo.Text) < 1 Then
            TxtLeatMNo.Text = 1
        End If
        If Val(TxtLeatNo.Text) < 1 Then
            TxtLeatNo.Text = 1
        End If
        ' Period "O" is always saved. "A" is saved only when the box is checked and the user
        ' answers Yes.
        SAVERECORDPERIOD("O")
        If ChAddStock.Checked Then
            Dim rr As String = MessageBox.Show(Clsmain.GetMsg("TimeWeek"), Clsmain.GetMsg("Timeemployees"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If rr = Windows.Forms.DialogResult.Yes Then
                SAVERECORDPERIOD("A")
            End If
        End If
    End Sub

    Private Sub LoadEmployees()
        Try
            Dim WFilter As String = ""
            Dim SectionFilter As String = ""
            Dim DepartmetFilter As String = ""
            Dim GroupFilter As String = ""
            Dim BranchFilter As String = ""

            ' The filter strings are all empty, so every employee with a nonzero BranchID is
            ' loaded, ordered numerically by code.
            Ad1 = New SqlDataAdapter("Select * from ViewEmployees where BranchID<>0 " & WFilter & " Order By Convert(int,EmployeeCode) ", SqlConstring)
            cmd1 = New SqlCommandBuilder(Ad1)
            ' Emptied before Fill so rows are not appended to an earlier load.
            Tb1.Clear()
            Ad1.Fill(Tb1)
        Catch ex As Exception

        End Try


    End Sub


End Class
