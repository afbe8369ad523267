' Maintains employee records across three tables: the employee row in EmployeesDetails, his
' contract in Contracts, and a weekly schedule in EmployessPeriod that DataGridView2 shows and
' edits. Loading fills the combos, reads the HR permission string, shows an empty employee and
' locks the form; New and Edit unlock it and set x to 0 or -1, which Save reads to choose insert
' or update. A save runs Validations, writes the employee through the EmployeeFields map, then the
' contract (SAVERECORDCON), then the schedule (SAVEREOCORDPERIODATTANDANCE), logs it through
' SaveAllTransfer and locks the form again. ShowEmployee reads a record back through the same map
' and reloads the schedule with LoadAttandance, which in turn refreshes the four rate boxes
' through GetPeriodEmp. The text boxes carry values between these steps, so the order of calls
' matters.
Imports Classes
Imports System.Data.SqlClient

Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form

    ''Start Code Permissions 
    Private Sub SetThisFormPermissions()
        ' Each button stays enabled only if the HR permission string grants its number.
        Dim clsPermissions As New ClsPermissions
        ' Runs last in BTNENABLEDTRUE, so these results override the True it has just set on the
        ' four buttons; BtnEnableFalse never calls it, so in edit mode they stay off whatever the
        ' permissions say.
        BtnNew.Enabled = clsPermissions.HasPermission(PermissionStringHr, 332)
        BtnEdit.Enabled = clsPermissions.HasPermission(PermissionStringHr, 329)
        BtnDelete.Enabled = clsPermissions.HasPermission(PermissionStringHr, 330)
        BtnPrint.Enabled = clsPermissions.HasPermission(PermissionStringHr, 331)
    End Sub
    ''End Code Permissions 

    Private Clsmain As Classes.ClsClasses
    ''' <summary>
    ''' Mode read by BTNSAVEANDUPDATERECORD: 0 (set by BTNADDRECORD) inserts, -1 (set by BtnEdit and
    ''' by a finished SAVERECORD) updates; any other value makes Save do nothing.
    ''' </summary>
    Dim x As Integer
#Region "  COMMAND For gv"

    ''' <summary>
    ''' Schedule table bound to DataGridView2; created once in FrmEmployee_Load and refilled in
    ''' place by every LoadAttandance, so it must exist before the first ShowEmployee.
    ''' </summary>
    Dim Tb As DataTable                     ''هيكل الجدول
    Dim Ad As SqlDataAdapter                ''الوسيط
    Dim cmd As SqlCommandBuilder            ''اداة السحب
#End Region
#Region "frmDetails"
    ''' <summary>
    ''' Employee list for the Find dialog; LoadEmployees clears and refills it and the dialog grid
    ''' binds to it directly.
    ''' </summary>
    Dim Tb1 As DataTable                     ''هيكل الجدول
    Dim Ad1 As SqlDataAdapter                ''الوسيط
    Dim cmd1 As SqlCommandBuilder            ''اداة السحب

#End Region
    ''' <summary>
    ''' Empties the text boxes that sit directly on a tab page of a control placed on the form
    ''' itself, two levels down; text boxes outside that depth keep their text. The numeric boxes
    ''' are then set to 0 explicitly.
    ''' </summary>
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
        ' An account of 0 means none: SAVERECORD opens an account only when TxtAccountNo is not 0.
        TxtAccountNo.Text = 0
        TxtAccountNoSD.Text = 0
        TxtAccountNoLoans.Text = 0
        TxtAccountNoOh.Text = 0
        ' TxtConNo at 0 is what makes SAVERECORDCON insert a new contract instead of updating one.
        TxtConNo.Text = 0
        ' Each salary assignment fires Salary_TextChanged, which recomputes TxtNet; with every
        ' input 0 or empty it comes out 0 as well.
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
        ' Returns SQL text, not a value: a correlated subquery that LoadAttandance places in its
        ' select list, picking Filed1 from this employee's EmployessPeriod row whose DayID equals
        ' the day's DayValue and whose PeriodNo is PrNo. GetPeriod("2", "ToTime") gives the end of
        ' the second period. Quotes in the code are doubled so the literal stays closed.
        GetPeriod = " (select " & Filed1 & " from EmployessPeriod where EmployessPeriod.DayID=LeaveDays.DayValue and  EmployessPeriod.EmployeeCode='" & Replace(TxtEmployeeCode.Text, "'", "''") & "' and PeriodNo=" & PrNo & ")   "
        Return GetPeriod
    End Function
    Public Function GetPeriodCount()
        ' Also SQL text: the day's HourseAll summed over both periods and rounded to one decimal,
        ' e.g. 4 and 3.5 give 7.5; a day with no period rows gives 0 through isnull.
        GetPeriodCount = " isnull((select Round(Sum(HourseAll),1)  from EmployessPeriod where EmployessPeriod.DayID=LeaveDays.DayValue and  EmployessPeriod.EmployeeCode='" & Replace(TxtEmployeeCode.Text, "'", "''") & "' ) ,0) "
        Return GetPeriodCount
    End Function
    Private Sub LoadAttandance()
        Try
            Dim query As String
            If TxtEmployeeCode.Text.Trim() <> "" Then
                ' Only this branch yields the FromTime1, ToTime1, FromTime2 and ToTime2 columns
                ' that SAVERECORDPERIOD, BtnAllDays and CellEndEdit read by name; the rows are the
                ' LeaveDays rows whose Status is 'False'.
                query = "Select DayID,NameDayArb,NameDayEng,DayValue," & GetPeriod("1", "FromTime") & " as FromTime1," & GetPeriod("1", "ToTime") & " as ToTime1," & GetPeriod("2", "FromTime") & " as FromTime2," & GetPeriod("2", "ToTime") & " as ToTime2, " & GetPeriodCount() & " as Hourse from LeaveDays WHERE Status ='False'"
                Ad = New SqlDataAdapter(query, SqlConstring)
            Else

                ' With no code there is no schedule to read, so only the day columns and an empty
                ' Hourse column come back.
                Ad = New SqlDataAdapter("Select DayID,NameDayArb,NameDayEng,DayValue,'' as Hourse from LeaveDays WHERE Status ='False'", SqlConstring)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Fill appends rows, so the table is emptied first or the previous employee's days
            ' would stay in the grid. The grid lets go of it meanwhile and takes it again after the
            ' fill: Mono's grid loses the rows of a bound table that is cleared and refilled.
            DataGridView2.DataSource = Nothing
            Tb.Clear()
            Ad.Fill(Tb)
            DataGridView2.DataSource = Tb
            ' Runs after the fill so the rate boxes match the employee whose schedule is now
            ' shown.
            GetPeriodEmp()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the four rate boxes from the employee's first EmployessPeriod row; SAVERECORDPERIOD
    ''' writes the same four rates on every row of an employee, so any row carries them. A null rate
    ''' reads as empty text and Val gives 0; with no rows all four show 0.
    ''' </summary>
    Public Sub GetPeriodEmp()
        Dim SqlConn As New SqlConnection
        Try
            SqlConn.ConnectionString = SqlConstring
            ' This local command hides the form's cmd field inside this method.
            Dim cmd As New SqlCommand()
            cmd.Connection = SqlConn
            SqlConn.Open()
            cmd.CommandText = "SELECT HourseAll,AveBouns,AveAbsen,AveLeat,MuLeat" &
                " FROM  EmployessPeriod" &
                " WHERE EmployeeCode = @EmployeeCode"
            cmd.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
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
            MessageBox.Show(ex.Message)
        Finally
            SqlConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' FrmTreeAccount is modal and hands the chosen account back through the shared AccNoR;
    ''' resetting it to 0 keeps one browse's pick from reaching the next browse. The other three
    ''' browse buttons work the same way for their own account box.
    ''' </summary>
    Private Sub BtnBrowse5_Click(sender As Object, e As EventArgs) Handles BtnBrowse5.Click
        Dim frm As New FrmTreeAccount
        frm.ShowDialog()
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

    ''' <summary>
    ''' x = 0 makes the next Save insert; CLEARDATA empties the form before BtnEnableFalse unlocks
    ''' it and the defaults below are filled in.
    ''' </summary>
    Sub BTNADDRECORD()
        x = 0
        CLEARDATA()                                             ''قفل المجاميع
        BtnEnableFalse()
        ' The new code is the largest numeric EmployeeCode plus one, e.g. codes up to 17 give 18;
        ' the box stays editable, so the user can change it.
        TxtEmployeeCode.Text = Clsmain.MaxAccount("Select max(Convert(int,EmployeeCode)) from EmployeesDetails") + 1
        ' The parent account is that of the account held by the first EmployeesDetails row (TOP 1
        ' without ORDER BY); when that lookup gives 0 the account box keeps the 0 that CLEARDATA
        ' put there.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccIDDe as Max from EmployeesDetails)") = 0 Then
        Else
            ' Otherwise the proposed account is the largest AccID under the same parent plus one,
            ' e.g. children 12001 to 12005 give 12006; SAVERECORD opens it in the tree if it is
            ' still missing there.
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
        ' The new code has no EmployessPeriod rows yet, so the schedule loads with empty times and
        ' the rate boxes drop to 0.
        LoadAttandance()
        ' Only a new employee may get a different code; BtnEdit makes it read-only because the
        ' update matches on it.
        TxtEmployeeCode.ReadOnly = False
        TxtEmployeeCode.Focus()
    End Sub
    ''' <summary>
    ''' Inserts a contract when TxtConNo is 0, otherwise updates the contract with that ID; every
    ''' value comes from the form's boxes, so it runs after the employee row has been written.
    ''' </summary>
    Public Sub SAVERECORDCON()
        ' Taken before anything else, but used only on the insert path as the new ContractID.
        Dim max As String = Clsmain.MaxRecord2("Contracts", "ContractID")
        ' Kept so that a failed insert can put the 0 back; the next save then tries the insert
        ' again instead of updating a contract that was never written.
        Dim oldConNo As String = TxtConNo.Text
        Dim SqlConn As New SqlConnection()
        SqlConn.ConnectionString = SqlConstring
        SqlConn.Open()
        Dim cmd As New SqlCommand()
        cmd.Connection = SqlConn
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            ' The text is compared as a number; CLEARDATA leaves 0 and ShowEmployee puts in the
            ' last contract's ID.
            If TxtConNo.Text = 0 Then
                cmd.CommandText = "Insert into Contracts " _
                    & "(ContractID,EmployeeCode,ContractType,ContractStatusID,ContractStart,ContractEnd,WorkingDays,WorkingHours,NoOfVacationDay,NoOfTicket,PayType,BasicSalary,HousingAllow," _
                    & "TransAllow,HealthInsurance,OtherAllow,TicketAmount,Net,SocialnsuranceAmount) " _
                    & "Values (@ContractID,@EmployeeCode,@ContractType,@ContractStatusID,@ContractStart,	@ContractEnd,@WorkingDays,@WorkingHours,@NoOfVacationDay,@NoOfTicket,@PayType,@BasicSalary,	@HousingAllow,@TransAllow,@HealthInsurance,@OtherAllow,@TicketAmount,@Net,@SocialnsuranceAmount)"

                ' The parameters are added in the order of the indexes that the values are
                ' assigned to below; changing one list means changing the other.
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

                ' The new ID goes into the box before the insert, so the insert and the log entry
                ' both use it and a later save of the same screen updates this contract.
                TxtConNo.Text = max

                cmd.Parameters(0).Value = TxtConNo.Text
                cmd.Parameters(1).Value = TxtEmployeeCode.Text
                cmd.Parameters(2).Value = 1
                cmd.Parameters(3).Value = 1
                ' The start date is the picker's text; FrmEmployee_Load creates the picker's
                ' handle so that this text is filled even when the job tab was never shown.
                cmd.Parameters(4).Value = DTWork.Text
                ' The end date is twelve months after the start, formatted yyyy/MM/dd.
                cmd.Parameters(5).Value = Format(DateAdd("m", 12, DTWork.Text), "yyyy/MM/dd")
                cmd.Parameters(6).Value = 0
                cmd.Parameters(7).Value = Val(TxtHouersNo.Text)
                cmd.Parameters(8).Value = 0
                cmd.Parameters(9).Value = 0
                ' The payment type is stored as the combo's index; ShowEmployee sets it back
                ' through SetField, which uses SelectedIndex for a list with no DataSource.
                cmd.Parameters(10).Value = CmbEmpPayment.SelectedIndex
                cmd.Parameters(11).Value = Val(TxtBasicSalary.Text)
                cmd.Parameters(12).Value = Val(TxtHousAllow.Text)
                cmd.Parameters(13).Value = Val(TxtTransAllow.Text)
                cmd.Parameters(14).Value = Val(TxtHostP.Text)
                cmd.Parameters(15).Value = Val(TxtOtherAllow.Text)
                cmd.Parameters(16).Value = 0
                cmd.Parameters(17).Value = Val(TxtNet.Text)
                cmd.Parameters(18).Value = Val(TxtSocialInsurance.Text)


                Dim n As Integer = cmd.ExecuteNonQuery()


                ' The contract is logged only when a row was written.
                If n > 0 Then
                    Clsmain.SaveAllTransfer("إضافة عقد موظف", 104, 0, TxtConNo.Text, 0)
                End If
            Else
                ' The update changes only the pay fields; the type, status, dates, working days,
                ' vacation days and tickets keep the values from the insert.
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
                ' Same rule as the insert: parameter order must match the indexes below.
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
            ' Puts back the ID the box held before, so a failed insert does not leave an ID
            ' pointing at a missing contract.
            TxtConNo.Text = oldConNo
            MessageBox.Show(ex.Message)
        End Try
        ' Runs after the Try, also after an error, once the message has been shown.
        cmd.Dispose()
        SqlConn.Close()
    End Sub

    ''' <summary>
    ''' Walks every descendant depth first; only text boxes, combo boxes and date pickers are
    ''' switched, while containers such as tab pages stay enabled, and the schedule grid is locked
    ''' through ReadOnly by the callers.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)                                        ''غلق ادخال بداخل عناصر الفورم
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

    ''' <summary>
    ''' Same walk as EnableFalseTextBox, switching the same three control types on.
    ''' </summary>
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

    ''' <summary>
    ''' View mode: browsing and file buttons on, Save and Undo off, every input locked.
    ''' </summary>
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
        EnableFalseTextBox(Me)
        DtpDOB.Enabled = False
        DataGridView2.ReadOnly = True
        ' Last, so that missing HR rights turn off buttons that were just enabled.
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Edit mode: only Save, Undo and the camera stay usable, Exit among the disabled buttons.
    ''' </summary>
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
        ' The day names stay read-only, and Hourse too, because DataGridView2_CellEndEdit computes
        ' it from the periods.
        DataGridView2.Columns("NameDayArb").ReadOnly = True
        DataGridView2.Columns("NameDayEng").ReadOnly = True
        DataGridView2.Columns("Hourse").ReadOnly = True
    End Sub
    ''' <summary>
    ''' Nothing is written unless Validations passes.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()                                      ''حفظ وتعديل للفورم
        If Validations() Then
            If x = 0 Then
                SAVERECORD()
            ElseIf x = -1 Then
                UPDATERECORD()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raises the absence and both lateness rates to at least 1 before writing (0.5 or empty become
    ''' 1); the bonus rate is written as it is.
    ''' </summary>
    Public Sub SAVEREOCORDPERIODATTANDANCE()
        If Val(TxtAbsenNo.Text) < 1 Then
            TxtAbsenNo.Text = 1
        End If
        If Val(TxtLeatMNo.Text) < 1 Then
            TxtLeatMNo.Text = 1
        End If
        If Val(TxtLeatNo.Text) < 1 Then
            TxtLeatNo.Text = 1
        End If
        ' Writes this employee's schedule first; with ChAddStock checked and the question answered
        ' Yes, the same grid and rates then replace the schedule of every other employee.
        SAVERECORDPERIOD("O")
        If ChAddStock.Checked Then
            Dim rr As String = MessageBox.Show(Clsmain.GetMsg("TimeWeek"), Clsmain.GetMsg("Timeemployees"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If rr = Windows.Forms.DialogResult.Yes Then
                SAVERECORDPERIOD("A")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The filter strings are all empty here, so the query returns every ViewEmployees row with a
    ''' BranchID other than 0, ordered by numeric code. Errors are swallowed and the Find list shows
    ''' whatever Tb1 then holds.
    ''' </summary>
    Private Sub LoadEmployees()
        Try
            Dim WFilter As String = ""
            Dim SectionFilter As String = ""
            Dim DepartmetFilter As String = ""
            Dim GroupFilter As String = ""
            Dim BranchFilter As String = ""

            Ad1 = New SqlDataAdapter("Select * from ViewEmployees where BranchID<>0 " & WFilter & " Order By Convert(int,EmployeeCode) ", SqlConstring)
            cmd1 = New SqlCommandBuilder(Ad1)
            ' Fill appends, so the old list is removed first.
            Tb1.Clear()
            Ad1.Fill(Tb1)
        Catch ex As Exception

        End Try


    End Sub

#Region "Load, save and show"
    ''' <summary>
    ''' The MainData lists (MFrmValue) that the employee combos read; each list also offers 0,
    ''' "none", which BTNADDRECORD selects.
    ''' </summary>
    Private Const QualificationList As Integer = 20, MaritalStatusList As Integer = 21, NationalityList As Integer = 22,
        ProfessionList As Integer = 23, JobList As Integer = 24, DepartmentList As Integer = 14, BankList As Integer = 25, CostCenterList As Integer = 26
    ''' <summary>
    ''' One DataSet shared by every filldataset call of the load.
    ''' </summary>
    Dim DsCombo As New DataSet

    Private Sub FrmEmployee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The designer writes the Arabic texts; in English, FrmEmployee.en.resx gives the English ones.
        Classes.ClsClasses.ApplyLanguage(Me)
        ' ApplyLanguage is called on the type, so it can run before the instance exists; every
        ' later call needs Clsmain.
        Clsmain = New Classes.ClsClasses
        ' Both tables must exist before ShowEmployee, whose LoadAttandance clears Tb.
        Tb = New DataTable
        Tb1 = New DataTable
        ' The language picks which name column the branch list shows.
        Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", If(currentLanguage = "en-Us", "BWBrWaNameEng", "BWBrWaName"), "BWCode", "BWType", 0, CmbBranchName)
        ' Each combo is filled from MainData rows with its list number; the "0" passed to
        ' filldataset is the same for each.
        For Each L In {New With {.Cmb = CmbQualification, .No = QualificationList}, New With {.Cmb = CmbMaritalStatus, .No = MaritalStatusList},
                       New With {.Cmb = CmbNationality, .No = NationalityList}, New With {.Cmb = CmbProfessions, .No = ProfessionList},
                       New With {.Cmb = CmbJobID, .No = JobList}, New With {.Cmb = CmbJobDepartment, .No = DepartmentList},
                       New With {.Cmb = CmbBank, .No = BankList}, New With {.Cmb = CmbCostCenter, .No = CostCenterList}}
            Clsmain.filldataset(L.Cmb, DsCombo, "Select MDCode,MName,MNameEng from MainData where MFrmValue=" & L.No, "0")
        Next
        ' The manager list holds employees, keyed by EmployeeCode; SetField converts a stored
        ' manager code to the type of that column.
        Clsmain.filldataset(CmbJobManager, DsCombo, "Select EmployeeCode,EmployeeNameA,EmployeeNameE from EmployeesDetails", "0")
        ' The employee buttons are HR rights, held in the user's HR permission string.
        PermissionStringHr = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' The fixed lists start on their first item: male, on duty (Active 0), paid in cash.
        CmbGender.SelectedIndex = 0 : CmbStatus.SelectedIndex = 0 : CmbEmpPayment.SelectedIndex = 0
        ' Mono's date picker reads an empty Text until its window is made, so the pickers of the
        ' job tab get theirs now: the contract and the saved dates read them unseen.
        Dim Made As IntPtr = DTWork.Handle
        Made = DTWorkJob.Handle
        ' Opens on an empty employee in view mode; BTNENABLEDTRUE runs after the permission string
        ' is read, since it applies the rights.
        ShowEmployee("")
        BTNENABLEDTRUE()
    End Sub

    ''' <summary>
    ''' The EmployeesDetails columns and the controls that hold them; SAVERECORD, UPDATERECORD and
    ''' ShowEmployee all go through this list.
    ''' </summary>
    Private Function EmployeeFields() As Dictionary(Of String, Control)
        ' Each key is both an EmployeesDetails column and, with @ in front, a parameter name; the
        ' key order is the column order of the insert. A new dictionary is built on each call, and
        ' a repeated key would throw while it is built.
        Return New Dictionary(Of String, Control) From {
            {"EmployeeCode", TxtEmployeeCode}, {"EmployeeNameA", TxtEmployeeNameA}, {"EmployeeNameE", TxtEmployeeNameE},
            {"BranchID", CmbBranchName}, {"Gender", CmbGender}, {"DOB", DtpDOB}, {"MaritalStatus", CmbMaritalStatus},
            {"Nationality", CmbNationality}, {"Qualification", CmbQualification}, {"Major", TxtMajor}, {"Professions", CmbProfessions},
            {"PassportNo", TxtPassportNo}, {"ResidenceNo", TxtResidenceNo}, {"Mobile", TxtMobile}, {"Phone", TxtPhone},
            {"Email", TxtEmail}, {"AddressA", TxtAddressA}, {"AddressE", TxtAddressE}, {"EmpPassword", TxtPassword},
            {"ImageLog", TxtImageLog}, {"EmpType", CmbType}, {"Active", CmbStatus}, {"JobID", CmbJobID},
            {"JobDepartment", CmbJobDepartment}, {"JobManager", CmbJobManager}, {"CostCenter", CmbCostCenter},
            {"DateWork", DTWork}, {"DateWorkJob", DTWorkJob}, {"Bank", CmbBank}, {"AccNo", TxtAccNo},
            {"AccIDDe", TxtAccountNo}, {"AccIDSD", TxtAccountNoSD}, {"AccIDOh", TxtAccountNoOh}, {"AccIDLoans", TxtAccountNoLoans}}
    End Function

    ''' <summary>
    ''' The value a control holds: a list's code, a fixed list's index, otherwise its text (the
    ''' password encrypted).
    ''' </summary>
    Private Function FieldValue(ByVal Ctl As Control) As Object
        ' A bound list gives Val of its SelectedValue, so "12" gives 12 and no selection gives 0;
        ' a list with no DataSource (gender, status, type) gives its index.
        If TypeOf Ctl Is ComboBox Then
            Dim Cmb As ComboBox = Ctl
            If Cmb.DataSource Is Nothing Then Return Cmb.SelectedIndex
            Return Val(Cmb.SelectedValue & "")
        End If
        ' An empty password is stored as empty text, not encrypted.
        If Ctl Is TxtPassword AndAlso Ctl.Text <> "" Then Return Encr_Descr_Class.Encrypt(Ctl.Text)
        ' Text boxes and date pickers are stored as their Text.
        Return Ctl.Text
    End Function

    ''' <summary>
    ''' The reverse of FieldValue, for ShowEmployee: puts a stored value back into its control.
    ''' </summary>
    Private Sub SetField(ByVal Ctl As Control, ByVal Value As Object)
        ' Any failure, such as a code missing from its list, is swallowed and leaves the control
        ' as CLEARDATA left it.
        Try
            If TypeOf Ctl Is ComboBox Then
                Dim Cmb As ComboBox = Ctl
                If Cmb.DataSource Is Nothing Then
                    ' A null index reads as empty text and Val gives 0, so the first item is
                    ' selected.
                    Cmb.SelectedIndex = Val(Value & "")
                Else
                    ' The list's codes may be text (employee codes) while the stored code is a number.
                    Cmb.SelectedValue = Convert.ChangeType(Value, CType(Cmb.DataSource, DataTable).Columns(Cmb.ValueMember).DataType)
                End If
            ElseIf TypeOf Ctl Is DateTimePicker Then
                ' A null or non-date value leaves the picker showing its previous date.
                If IsDate(Value) Then CType(Ctl, DateTimePicker).Value = CDate(Value)
            ElseIf Ctl Is TxtPassword Then
                ' Only a stored password is decrypted; an empty one gives an empty box.
                Ctl.Text = If(Value & "" = "", "", Encr_Descr_Class.Decrypt(Value))
            Else
                Ctl.Text = Value & ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs one statement with a parameter @Column for each field; gives the rows affected, 0 on
    ''' any error.
    ''' </summary>
    Private Function RunEmployeeSql(ByVal Sql As String, ByVal Fields As Dictionary(Of String, Control)) As Integer
        ' Adds a parameter for every field, each typed by AddWithValue from what FieldValue
        ' returns (number or text), then runs the statement on its own connection.
        Try
            Using SqlConn As New SqlConnection(SqlConstring), cmd As New SqlCommand(Sql, SqlConn)
                For Each F In Fields
                    cmd.Parameters.AddWithValue("@" & F.Key, FieldValue(F.Value))
                Next
                SqlConn.Open()
                Return cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' A failure gives 0, which SAVERECORD and UPDATERECORD read as stop: the contract and
            ' schedule are not written, no message is shown and the form stays in edit mode.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' A name and a branch are required; a name left blank in one language takes the other's.
    ''' </summary>
    Function Validations() As Boolean
        ' The order matters: English is copied from Arabic first, then Arabic from English, so
        ' entering only "Ali" in English fills both, and only two empty names fail.
        If TxtEmployeeNameE.Text.Trim = "" Then TxtEmployeeNameE.Text = TxtEmployeeNameA.Text
        If TxtEmployeeNameA.Text.Trim = "" Then TxtEmployeeNameA.Text = TxtEmployeeNameE.Text
        If TxtEmployeeNameA.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TabControl1.SelectedIndex = 0
            TxtEmployeeNameA.Focus()
            Return False
        End If
        ' An index below 0 means no branch is selected.
        If CmbBranchName.SelectedIndex < 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectBranchN"), Clsmain.GetMsg("HeaderRepN"))
            TabControl1.SelectedIndex = 0
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds the employee, opens the proposed account in the tree when it is new (under the parent
    ''' of the employees' accounts that BTNADDRECORD used), then saves his contract and schedule.
    ''' </summary>
    Sub SAVERECORD()
        ' Same lookup that BTNADDRECORD used to propose the account number, read before the new
        ' employee row is inserted.
        Dim MainAcc As String = Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccIDDe as Max from EmployeesDetails)")
        Dim F As Dictionary(Of String, Control) = EmployeeFields()
        ' The insert lists the keys as columns and parameters, e.g.
        ' "(EmployeeCode,EmployeeNameA,...) Values (@EmployeeCode,@EmployeeNameA,...)"; no row
        ' written means nothing else runs.
        If RunEmployeeSql("Insert into EmployeesDetails (" & String.Join(",", F.Keys) & ") Values (@" & String.Join(",@", F.Keys) & ")", F) = 0 Then Exit Sub
        ' The account is opened only when there is a parent, a non-zero account is proposed and
        ' GetCount3 finds no TreeAccount row with that AccID; an existing account picked through
        ' Browse is used as it is.
        If MainAcc <> "0" AndAlso Val(TxtAccountNo.Text) <> 0 AndAlso Clsmain.GetCount3("TreeAccount", "AccID", TxtAccountNo.Text) = 0 Then
            Clsmain.SaveAcc(TxtAccountNo.Text, TxtEmployeeNameA.Text, MainAcc, 0, "", TxtEmployeeNameE.Text, 0, 0)
        End If
        ' The contract and the schedule both read TxtEmployeeCode, so they follow the employee
        ' insert.
        SAVERECORDCON()
        SAVEREOCORDPERIODATTANDANCE()
        Clsmain.SaveAllTransfer("إضافة موظف", 104, 0, TxtEmployeeCode.Text, 0)
        ' The employee now exists, so any further save of this record is an update.
        x = -1
        BTNENABLEDTRUE()
    End Sub

    Sub UPDATERECORD()
        Dim F As Dictionary(Of String, Control) = EmployeeFields()
        ' Builds "set EmployeeCode=@EmployeeCode,EmployeeNameA=@EmployeeNameA,..." over the same
        ' keys; the code box is read-only in edit mode, so the WHERE key is the code that was
        ' shown.
        If RunEmployeeSql("Update EmployeesDetails set " & String.Join(",", F.Keys.Select(Function(K) K & "=@" & K)) & " where EmployeeCode=@EmployeeCode", F) = 0 Then Exit Sub
        SAVERECORDCON()
        SAVEREOCORDPERIODATTANDANCE()
        Clsmain.SaveAllTransfer("تعديل موظف", 104, 1, TxtEmployeeCode.Text, 0)
        BTNENABLEDTRUE()
    End Sub

    ''' <summary>
    ''' Hours between two "HH:mm" times; a period that ends past midnight counts into the next day.
    ''' </summary>
    Private Function PeriodHours(ByVal FromTime As String, ByVal ToTime As String) As Double
        Dim F, T As TimeSpan
        ' Empty or unreadable text gives 0; a bare number such as "8" parses as eight days, so
        ' times must be written with a colon.
        If Not TimeSpan.TryParse(FromTime, F) OrElse Not TimeSpan.TryParse(ToTime, T) Then Return 0
        ' A period ending past midnight counts into the next day: 22:00 to 06:00 gives 8 hours,
        ' while 08:00 to 12:30 gives 4.5.
        If T < F Then T = T.Add(TimeSpan.FromDays(1))
        Return Math.Round((T - F).TotalHours, 2)
    End Function

    ''' <summary>
    ''' Writes the weekly schedule of DataGridView2 to EmployessPeriod, replacing the old one: a row
    ''' for each day (DayID is the day's DayValue) and period that has both times, with its hours and
    ''' the four rates. "O" writes it for this employee, "A" for every other employee.
    ''' </summary>
    Sub SAVERECORDPERIOD(ByVal Ty As String)
        ' The statements run one by one with no transaction; an error stops the writing at that
        ' point and is swallowed without a message.
        Try
            Using SqlConn As New SqlConnection(SqlConstring), cmd As New SqlCommand("", SqlConn)
                SqlConn.Open()
                Dim Codes As New List(Of String)
                ' The other codes are all read and the reader closed before the loop, because the
                ' same connection runs the deletes and inserts.
                If Ty = "A" Then
                    cmd.CommandText = "Select EmployeeCode from EmployeesDetails where EmployeeCode<>@EmployeeCode"
                    cmd.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)
                    Using dr As SqlDataReader = cmd.ExecuteReader
                        While dr.Read
                            Codes.Add(dr(0).ToString)
                        End While
                    End Using
                Else
                    Codes.Add(TxtEmployeeCode.Text)
                End If
                For Each Code As String In Codes
                    ' The delete and the inserts share one command, so its parameters are cleared
                    ' before each use.
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete from EmployessPeriod where EmployeeCode=@EmployeeCode"
                    cmd.Parameters.AddWithValue("@EmployeeCode", Code)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "Insert into EmployessPeriod (EmployeeCode,DayID,PeriodNo,FromTime,ToTime,HourseAll,AveBouns,AveAbsen,AveLeat,MuLeat) " &
                        "Values (@EmployeeCode,@DayID,@PeriodNo,@FromTime,@ToTime,@HourseAll,@AveBouns,@AveAbsen,@AveLeat,@MuLeat)"
                    For Each row As DataGridViewRow In DataGridView2.Rows
                        For PeriodNo As Integer = 1 To 2
                            Dim FromTime As String = Convert.ToString(row.Cells("FromTime" & PeriodNo).Value)
                            Dim ToTime As String = Convert.ToString(row.Cells("ToTime" & PeriodNo).Value)
                            ' A period missing either time gets no row, so GetPeriod later reads
                            ' null for it.
                            If FromTime.Trim = "" Or ToTime.Trim = "" Then Continue For
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@EmployeeCode", Code)
                            ' DayID holds the grid row's DayValue, the value GetPeriod and
                            ' GetPeriodCount join on.
                            cmd.Parameters.AddWithValue("@DayID", Val(Convert.ToString(row.Cells("DayValue").Value)))
                            cmd.Parameters.AddWithValue("@PeriodNo", PeriodNo)
                            cmd.Parameters.AddWithValue("@FromTime", FromTime)
                            cmd.Parameters.AddWithValue("@ToTime", ToTime)
                            ' The hours are stored per period; GetPeriodCount adds a day's periods
                            ' back together.
                            cmd.Parameters.AddWithValue("@HourseAll", PeriodHours(FromTime, ToTime))
                            ' The four rates are the same on every row written, which GetPeriodEmp
                            ' relies on when it reads only one row.
                            cmd.Parameters.AddWithValue("@AveBouns", Val(TxtBounsNo.Text))
                            cmd.Parameters.AddWithValue("@AveAbsen", Val(TxtAbsenNo.Text))
                            cmd.Parameters.AddWithValue("@AveLeat", Val(TxtLeatNo.Text))
                            cmd.Parameters.AddWithValue("@MuLeat", Val(TxtLeatMNo.Text))
                            cmd.ExecuteNonQuery()
                        Next
                    Next
                Next
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows one employee: his EmployeesDetails row, his last contract and his weekly schedule. An
    ''' unknown or empty code leaves the form empty.
    ''' </summary>
    Private Sub ShowEmployee(ByVal Code As String)
        ' Clears first, so an unknown or empty code leaves the form empty.
        CLEARDATA()
        Try
            ' One connection serves both readers in turn; each is closed before the next command
            ' runs.
            Using SqlConn As New SqlConnection(SqlConstring), cmd As New SqlCommand("Select * from EmployeesDetails where EmployeeCode=@EmployeeCode", SqlConn)
                cmd.Parameters.AddWithValue("@EmployeeCode", Code)
                SqlConn.Open()
                Using dr As SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        For Each F In EmployeeFields()
                            ' Each key must be a column returned by select *, since dr(F.Key)
                            ' reads it by name.
                            SetField(F.Value, dr(F.Key))
                        Next
                    End If
                End Using
                ' The newest contract is the one with the highest ContractID; its ID goes into
                ' TxtConNo, so the next save updates it, while an employee with no contract keeps
                ' 0 and gets a new one.
                cmd.CommandText = "Select * from Contracts where EmployeeCode=@EmployeeCode Order By ContractID Desc"
                Using dr As SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        For Each F In New Dictionary(Of String, Control) From {
                                {"ContractID", TxtConNo}, {"PayType", CmbEmpPayment}, {"WorkingHours", TxtHouersNo}, {"BasicSalary", TxtBasicSalary},
                                {"HousingAllow", TxtHousAllow}, {"TransAllow", TxtTransAllow}, {"HealthInsurance", TxtHostP},
                                {"OtherAllow", TxtOtherAllow}, {"SocialnsuranceAmount", TxtSocialInsurance}, {"Net", TxtNet}}
                            SetField(F.Value, dr(F.Key))
                        Next
                    End If
                End Using
            End Using
        Catch ex As Exception
        End Try
        ' Runs even after an error, with whatever code the box then holds.
        LoadAttandance()
    End Sub
#End Region

#Region "Buttons"
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        ' Edit needs an employee on screen.
        If TxtEmployeeCode.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        ' -1 makes BTNSAVEANDUPDATERECORD update; the code is the key the update matches.
        x = -1
        BtnEnableFalse()
        ' The code is the key the update matches, so it cannot change during the edit.
        TxtEmployeeCode.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Locks the form again and rereads the shown code from the database, dropping the edits; a new
    ''' employee never saved is not found, so the form comes back empty.
    ''' </summary>
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNENABLEDTRUE()
        ShowEmployee(TxtEmployeeCode.Text)
    End Sub

    ''' <summary>Lists the employees that LoadEmployees reads; a double-click or Enter shows one.</summary>
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        ' The list is read again on each opening, so new and deleted employees show up.
        LoadEmployees()
        ' A dialog built in code, taking this form's caption and text direction.
        Dim Frm As New Form With {.Text = Text, .StartPosition = FormStartPosition.CenterParent, .ClientSize = New Size(640, 420),
            .RightToLeft = RightToLeft, .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
        Dim Gv As New DataGridView With {.Dock = DockStyle.Fill, .DataSource = Tb1, .ReadOnly = True, .AllowUserToAddRows = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False}
        ' Row -1 is the header, so a double-click on it does nothing; setting DialogResult closes
        ' the modal dialog.
        AddHandler Gv.CellDoubleClick, Sub(s, ev) If ev.RowIndex >= 0 Then Frm.DialogResult = DialogResult.OK
        AddHandler Gv.KeyDown, Sub(s, ev) If ev.KeyCode = Keys.Enter Then Frm.DialogResult = DialogResult.OK
        Frm.Controls.Add(Gv)
        ' An empty list has no current row, so nothing is shown.
        If Frm.ShowDialog(Me) = DialogResult.OK AndAlso Gv.CurrentRow IsNot Nothing Then
            ShowEmployee(Gv.CurrentRow.Cells("EmployeeCode").Value.ToString)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        Frm.Dispose()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        If TxtEmployeeCode.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            ' The schedule and the contracts go with the employee.
            Using SqlConn As New SqlConnection(SqlConstring)
                SqlConn.Open()
                ' The schedule and the contracts are deleted before the employee row; with no
                ' transaction, an error midway keeps the deletes already done and shows the
                ' failure message.
                For Each Table As String In {"EmployessPeriod", "Contracts", "EmployeesDetails"}
                    Using cmd As New SqlCommand("Delete from " & Table & " where EmployeeCode=@EmployeeCode", SqlConn)
                        cmd.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Clsmain.SaveAllTransfer("حذف موظف", 104, 3, TxtEmployeeCode.Text, 0)
            ' The employee is gone, so the form is emptied.
            ShowEmployee("")
        Catch ex As Exception
            MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        PrintEmployees("", "Employees")
    End Sub

    Private Sub BtnPrintCard_Click(sender As Object, e As EventArgs) Handles BtnPrintCard.Click
        If TxtEmployeeCode.Text.Trim <> "" Then PrintEmployees(TxtEmployeeCode.Text, "EmployeeCard")
    End Sub

    ''' <summary>
    ''' Prints ViewEmployees, every employee or only Code, through the report file
    ''' StartupPath\RptName.rpt (RptNameEng.rpt in English).
    ''' </summary>
    Private Sub PrintEmployees(ByVal Code As String, ByVal RptName As String)
        Try
            Dim DT As New Reports.DSReport
            ' An empty Code matches every row through @EmployeeCode=''; any other code matches
            ' only that employee.
            Using Ad As New SqlDataAdapter("Select * from ViewEmployees where @EmployeeCode='' or EmployeeCode=@EmployeeCode Order By Convert(int,EmployeeCode)", SqlConstring)
                Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", Code)
                ' The table name must be the one the report reads, as the last argument of
                ' SetvaluesForReport repeats it.
                Ad.Fill(DT, "ViewEmployees")
            End Using
            Dim R As New Reports.ClsReport
            ' The file is the report name beside the program, with Eng appended in English, e.g.
            ' EmployeeCard.rpt or EmployeeCardEng.rpt.
            R.SetvaluesForReport("", DT, Application.StartupPath & "\" & RptName & If(currentLanguage = "en-Us", "Eng", "") & ".rpt", "ViewEmployees")
            Dim frmReports As New Reports.FrmMainReport
            frmReports.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnAddImage_Click(sender As Object, e As EventArgs) Handles BtnAddImage.Click
        ' Only the path is stored; TxtImageLog_TextChanged shows the picture.
        If OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then TxtImageLog.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles BtnClear.Click
        TxtImageLog.Text = ""
    End Sub

    ''' <summary>The photo follows its path, so clearing or showing the form clears or shows it.</summary>
    Private Sub TxtImageLog_TextChanged(sender As Object, e As EventArgs) Handles TxtImageLog.TextChanged
        ' ImageLocation loads the picture from the path; an empty path also clears the shown
        ' image.
        PCBLog.ImageLocation = TxtImageLog.Text
        If TxtImageLog.Text = "" Then PCBLog.Image = Nothing
    End Sub

    ''' <summary>Copies the selected day's two periods and hours to every day.</summary>
    Private Sub BtnAllDays_Click(sender As Object, e As EventArgs) Handles BtnAllDays.Click
        ' Works only in edit mode, with a row selected.
        If DataGridView2.ReadOnly OrElse DataGridView2.CurrentRow Is Nothing Then Exit Sub
        ' Commits the cell being typed in, so the copy includes its latest value.
        DataGridView2.EndEdit()
        Dim Source As DataGridViewRow = DataGridView2.CurrentRow
        For Each row As DataGridViewRow In DataGridView2.Rows
            For Each Col As String In {"FromTime1", "ToTime1", "FromTime2", "ToTime2", "Hourse"}
                row.Cells(Col).Value = Source.Cells(Col).Value
            Next
        Next
    End Sub

    ''' <summary>A day's hours are the sum of its two periods.</summary>
    Private Sub DataGridView2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        ' Runs after any cell edit; the sum is rounded to one decimal, e.g. 08:00 to 12:00 and
        ' 13:00 to 17:30 give 8.5.
        Dim row As DataGridViewRow = DataGridView2.Rows(e.RowIndex)
        Dim Cell = Function(Col As String) Convert.ToString(row.Cells(Col).Value)
        row.Cells("Hourse").Value = Math.Round(PeriodHours(Cell("FromTime1"), Cell("ToTime1")) + PeriodHours(Cell("FromTime2"), Cell("ToTime2")), 1)
    End Sub

    ''' <summary>
    ''' Net salary: the basic salary and the allowances (the medical insurance among them, as the
    ''' contract lists it), less social insurance.
    ''' </summary>
    Private Sub Salary_TextChanged(sender As Object, e As EventArgs) Handles TxtBasicSalary.TextChanged, TxtHousAllow.TextChanged,
            TxtTransAllow.TextChanged, TxtHostP.TextChanged, TxtOtherAllow.TextChanged, TxtSocialInsurance.TextChanged
        ' Val reads an empty box as 0, e.g. 3000 + 500 + 200 + 100 + 0 - 300 gives 3500.
        TxtNet.Text = Val(TxtBasicSalary.Text) + Val(TxtHousAllow.Text) + Val(TxtTransAllow.Text) + Val(TxtHostP.Text) + Val(TxtOtherAllow.Text) - Val(TxtSocialInsurance.Text)
    End Sub

    ''' <summary>Codes and numbers take digits only, as the other windows' number boxes do.</summary>
    Private Sub Numbers_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtEmployeeCode.KeyPress, TxtMobile.KeyPress,
            TxtPhone.KeyPress, TxtPassportNo.KeyPress, TxtResidenceNo.KeyPress, TxtPassword.KeyPress
        ' Enter (13), the null character (0), backspace (8) and digits pass; any other key is
        ' dropped, the password box included.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>Amounts, hours and rates take digits, the point and backspace, as the other windows' amounts do.</summary>
    Private Sub Amounts_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBasicSalary.KeyPress, TxtHousAllow.KeyPress,
            TxtTransAllow.KeyPress, TxtHostP.KeyPress, TxtOtherAllow.KeyPress, TxtSocialInsurance.KeyPress, TxtHouersNo.KeyPress,
            TxtBounsNo.KeyPress, TxtAbsenNo.KeyPress, TxtLeatNo.KeyPress, TxtLeatMNo.KeyPress
        ' Digits 0 to 9 pass; the point (46) and backspace (8) pass below. A second point can be
        ' typed, but Val stops before it, so "1.2.3" is read as 1.2.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then Exit Sub
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then Exit Sub
        e.Handled = True
    End Sub

    Private Sub TxtEmployeeNameA_GotFocus(sender As Object, e As EventArgs) Handles TxtEmployeeNameA.GotFocus
        ' The keyboard switches to Arabic for the Arabic name and to English for the English name.
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtEmployeeNameE_GotFocus(sender As Object, e As EventArgs) Handles TxtEmployeeNameE.GotFocus
        SetKeyboardLanguage("en")
    End Sub

    Private Declare Function capCreateCaptureWindowA Lib "avicap32.dll" (ByVal Name As String, ByVal Style As Integer, ByVal X As Integer,
        ByVal Y As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal Parent As IntPtr, ByVal Id As Integer) As IntPtr
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
    Private Declare Function DestroyWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean

    ''' <summary>
    ''' Takes a frame from the first camera into Images\EmployeeCode.bmp beside the program; the file
    ''' becomes the photo as a browsed one does. With no camera the photo stays as it was.
    ''' </summary>
    Private Sub BtnCamra_Click(sender As Object, e As EventArgs) Handles BtnCamra.Click
        Try
            ' The frame is saved under the employee's code, so a new photo of the same employee
            ' overwrites the old file.
            Dim FileName As String = IO.Path.Combine(Application.StartupPath, "Images", TxtEmployeeCode.Text & ".bmp")
            ' A child window (WS_CHILD) of the photo box, joined to the first capture driver.
            Dim Cam As IntPtr = capCreateCaptureWindowA("", &H40000000, 0, 0, PCBLog.Width, PCBLog.Height, PCBLog.Handle, 0)
            Try
                If SendMessage(Cam, &H40A, 0, Nothing) = 0 Then Exit Sub   ' WM_CAP_DRIVER_CONNECT
                ' The folder is created only once a camera driver has connected.
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(FileName))
                SendMessage(Cam, &H43C, 0, Nothing)                        ' WM_CAP_GRAB_FRAME
                SendMessage(Cam, &H419, 0, FileName)                       ' WM_CAP_FILE_SAVEDIB
                SendMessage(Cam, &H40B, 0, Nothing)                        ' WM_CAP_DRIVER_DISCONNECT
            Finally
                ' Runs also on the early Exit Sub, so the capture window never outlives the click;
                ' in that case the photo path is not touched.
                DestroyWindow(Cam)
            End Try
            ' Emptied first so that a new frame under the same name is read again.
            TxtImageLog.Text = ""
            TxtImageLog.Text = FileName
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
