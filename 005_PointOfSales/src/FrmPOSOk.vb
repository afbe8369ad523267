' Shows one button for each employee returned for the current branch, lets the user pick one, and
' then closes with a chosen printer or a cancel flag. Loading the form fills Panel1 through
' EmpPlan. Clicking a name stores its employee code in EmpID and enables the printer buttons
' allowed by the "TypePrint" registry setting. A printer button sets PrinterBar and Undo "1"
' before closing, while Escape or BtnUndo set Undo "0".
Imports System.Data.SqlClient
Imports Classes
Public Class FrmPOSOk
    Dim Clsmain As New ClsClasses

    Dim TbS As New DataTable
    Dim AdS As SqlDataAdapter
    Dim cmdS As SqlCommandBuilder
    
    Private Sub FrmPOSOk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EmpPlan()
       
    End Sub
    Private Sub EmpPlan()
        Dim TopBtn As Int16 = 65
        Dim LeftBtn As Int16 = 120
        Dim i As Int16
        Dim x As Integer
        Dim Top As Integer
        Dim Left As Integer
        Dim StrText$ = ""

        ' Only rows with Active=0 and a matching BranchID are loaded; TbS is cleared first so that
        ' each call starts with an empty table.
        AdS = New SqlDataAdapter("SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus where Active=0 and BranchID=@BranchID", SqlConstring)
        AdS.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        cmdS = New SqlCommandBuilder(AdS)
        TbS.Clear()
        AdS.Fill(TbS)
        Top = 2
        Left = 2
        Dim Ti As Integer = 2
        i = 0
        For x = 0 To TbS.Rows.Count - 1
            ' Three buttons fit in each row. For example, the fourth row (x=3) starts at Left 2
            ' with Ti 72, and the buttons in a row sit at Left 2, 127 and 252 (120 wide plus a 5
            ' gap).
            If i = 3 Then
                Ti += 70
                Left = 2
                i = 0
            End If
            Dim btn As New Button
            btn.AutoSize = False
            btn.Size = New Point(LeftBtn, TopBtn)
            ' The button name carries the employee code, which ClickEmployee later reads into
            ' EmpID.
            btn.Name = TbS.Rows(x).Item("EmployeeCode").ToString
            ' If the language is neither "ar-Sa" nor "en-Us", the button keeps an empty caption.
            If currentLanguage = "ar-Sa" Then
                btn.Text = TbS.Rows(x).Item("EmployeeNameA").ToString
            Else
                If currentLanguage = "en-Us" Then
                    btn.Text = TbS.Rows(x).Item("EmployeeNameE").ToString
                End If
            End If
            btn.ForeColor = Color.Navy
            btn.Font = New Font("Helvetica Neue W23 for SKY Bd", 12, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            btn.TextAlign = ContentAlignment.MiddleCenter
            btn.RightToLeft = Windows.Forms.RightToLeft.No

            btn.Location = New Point(Left, Ti)
            Left += LeftBtn + 5
            btn.BackColor = Color.Wheat
            btn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
            btn.Cursor = Cursors.Hand
            AddHandler btn.Click, AddressOf ClickEmployee
            Panel1.Controls.Add(btn)
            i += 1
        Next
    End Sub
    ''' <summary>
    ''' Only controls directly on the form are scanned, so the reset reaches Panel1 only while it
    ''' sits at the top level.
    ''' </summary>
    Sub ColorButton()
        For Each Co As Control In Me.Controls
            If TypeOf Co Is Panel Then
                If Co.Name = "Panel1" Then
                    For Each b As Control In Co.Controls
                        With b
                            .BackColor = Color.Wheat
                        End With
                    Next
                End If
            End If
        Next
    End Sub
    Private Sub ClickEmployee(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' All buttons are reset first so that only the clicked one stays highlighted.
            ColorButton()

            Dim EmployeeName$ = ""


            Dim btn As New Button
            btn = sender
            EmployeeName = btn.Name
            EmpID = EmployeeName
            btn.BackColor = Color.GreenYellow
            Dim Printing As String = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "TypePrint"))

            ' A registry value other than 0, 1 or 2 leaves both printer buttons as they were.
            If Val(Printing) = 0 Then
                BtnPrinter1.Enabled = True
                BtnPrinter2.Enabled = True
            ElseIf Val(Printing) = 1 Then
                BtnPrinter1.Enabled = True
                BtnPrinter2.Enabled = False
            ElseIf Val(Printing) = 2 Then
                BtnPrinter1.Enabled = False
                BtnPrinter2.Enabled = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape closes the form as a cancel, the same as BtnUndo.
        If keyData = Keys.Escape Then
            Undo = "0"
            Me.Close()
        End If
    End Function

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Undo = "0"
        Me.Close()
    End Sub

    Private Sub BtnPrinter1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrinter1.Click
        ' Undo "1" marks a confirmed choice, and PrinterBar names the printer setting to use.
        PrinterBar = "PrintName"
        
        Undo = "1"
        Me.Close()
    End Sub

    Private Sub BtnPrinter2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrinter2.Click
        PrinterBar = "PrintName1"

        Undo = "1"
        Me.Close()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
