<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEmployee
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnPrintCard = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtEmployeeCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtEmployeeNameA = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtEmployeeNameE = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbBranchName = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.CmbGender = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DtpDOB = New System.Windows.Forms.DateTimePicker()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.CmbMaritalStatus = New System.Windows.Forms.ComboBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.CmbNationality = New System.Windows.Forms.ComboBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.CmbQualification = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtMajor = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.CmbProfessions = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtPassportNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtResidenceNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtPhone = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtAddressA = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtAddressE = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PCBLog = New System.Windows.Forms.PictureBox()
        Me.BtnAddImage = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.BtnCamra = New System.Windows.Forms.Button()
        Me.TxtImageLog = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CmbJobID = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CmbJobDepartment = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CmbJobManager = New System.Windows.Forms.ComboBox()
        Me.LabelCostCenter = New System.Windows.Forms.Label()
        Me.CmbCostCenter = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DTWork = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DTWorkJob = New System.Windows.Forms.DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.BtnAllDays = New System.Windows.Forms.Button()
        Me.ChAddStock = New System.Windows.Forms.CheckBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtBounsNo = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtAbsenNo = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtLeatNo = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtLeatMNo = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtHouersNo = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lBLlETTER = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TxtConNo = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CmbEmpPayment = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtBasicSalary = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TxtHousAllow = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtTransAllow = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TxtHostP = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtOtherAllow = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtSocialInsurance = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtNet = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtAccountNo = New System.Windows.Forms.TextBox()
        Me.BtnBrowse2 = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtAccountNoSD = New System.Windows.Forms.TextBox()
        Me.BtnBrowse3 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtAccountNoOh = New System.Windows.Forms.TextBox()
        Me.BtnBrowse4 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtAccountNoLoans = New System.Windows.Forms.TextBox()
        Me.BtnBrowse5 = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CmbBank = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtAccNo = New System.Windows.Forms.TextBox()
        Me.DayID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDayArb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDayEng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromTime1 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.ToTime1 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.FromTime2 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.ToTime2 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.Hourse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DayValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PCBLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.ImageList = Me.ImageList2
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(884, 522)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TxtEmployeeCode)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtEmployeeNameA)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtEmployeeNameE)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.CmbBranchName)
        Me.TabPage1.Controls.Add(Me.Label90)
        Me.TabPage1.Controls.Add(Me.CmbGender)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.DtpDOB)
        Me.TabPage1.Controls.Add(Me.Label92)
        Me.TabPage1.Controls.Add(Me.CmbMaritalStatus)
        Me.TabPage1.Controls.Add(Me.Label89)
        Me.TabPage1.Controls.Add(Me.CmbNationality)
        Me.TabPage1.Controls.Add(Me.Label93)
        Me.TabPage1.Controls.Add(Me.CmbQualification)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TxtMajor)
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.TabPage1.Controls.Add(Me.CmbProfessions)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtPassportNo)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtResidenceNo)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TxtMobile)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TxtPhone)
        Me.TabPage1.Controls.Add(Me.Label106)
        Me.TabPage1.Controls.Add(Me.TxtEmail)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.TxtAddressA)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtAddressE)
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.TabPage1.Controls.Add(Me.TxtPassword)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.BtnAddImage)
        Me.TabPage1.Controls.Add(Me.BtnClear)
        Me.TabPage1.Controls.Add(Me.BtnCamra)
        Me.TabPage1.Controls.Add(Me.TxtImageLog)
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Text = "البيانات الشخصية"
        Me.TabPage1.Name = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.CmbType)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.CmbStatus)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.CmbJobID)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.CmbJobDepartment)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.CmbJobManager)
        Me.TabPage2.Controls.Add(Me.LabelCostCenter)
        Me.TabPage2.Controls.Add(Me.CmbCostCenter)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.DTWork)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.DTWorkJob)
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Text = "بيانات الوظيفة"
        Me.TabPage2.Name = "TabPage2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.DataGridView2)
        Me.TabPage3.Controls.Add(Me.BtnAllDays)
        Me.TabPage3.Controls.Add(Me.ChAddStock)
        Me.TabPage3.Controls.Add(Me.Panel8)
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Text = "الدوام"
        Me.TabPage3.Name = "TabPage3"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Controls.Add(Me.Panel3)
        Me.TabPage4.Controls.Add(Me.Panel7)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.CmbBank)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.TxtAccNo)
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Text = "الراتب والحسابات"
        Me.TabPage4.Name = "TabPage4"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnNew)
        Me.Panel1.Controls.Add(Me.BtnEdit)
        Me.Panel1.Controls.Add(Me.BtnSave)
        Me.Panel1.Controls.Add(Me.BtnUndo)
        Me.Panel1.Controls.Add(Me.BtnDelete)
        Me.Panel1.Controls.Add(Me.BtnFind)
        Me.Panel1.Controls.Add(Me.BtnPrint)
        Me.Panel1.Controls.Add(Me.BtnPrintCard)
        Me.Panel1.Controls.Add(Me.BtnExit)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(8, 536)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(884, 66)
        Me.Panel1.TabIndex = 1
        '
        'BtnNew
        '
        Me.BtnNew.BackColor = System.Drawing.Color.Transparent
        Me.BtnNew.ForeColor = System.Drawing.Color.Black
        Me.BtnNew.Image = My.Resources.Resources.add_32x32
        Me.BtnNew.Text = "جديد"
        Me.BtnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnNew.UseVisualStyleBackColor = False
        Me.BtnNew.Location = New System.Drawing.Point(786, 4)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(90, 56)
        Me.BtnNew.TabIndex = 0
        '
        'BtnEdit
        '
        Me.BtnEdit.BackColor = System.Drawing.Color.Transparent
        Me.BtnEdit.ForeColor = System.Drawing.Color.Black
        Me.BtnEdit.Image = My.Resources.Resources.edit_32x32
        Me.BtnEdit.Text = "تعديل"
        Me.BtnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnEdit.UseVisualStyleBackColor = False
        Me.BtnEdit.Location = New System.Drawing.Point(690, 4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(90, 56)
        Me.BtnEdit.TabIndex = 1
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = My.Resources.Resources.save_32x32
        Me.BtnSave.Text = "حفظ"
        Me.BtnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnSave.UseVisualStyleBackColor = False
        Me.BtnSave.Location = New System.Drawing.Point(594, 4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 56)
        Me.BtnSave.TabIndex = 2
        '
        'BtnUndo
        '
        Me.BtnUndo.BackColor = System.Drawing.Color.Transparent
        Me.BtnUndo.ForeColor = System.Drawing.Color.Black
        Me.BtnUndo.Image = My.Resources.Resources.undo_32x32
        Me.BtnUndo.Text = "تراجع"
        Me.BtnUndo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnUndo.UseVisualStyleBackColor = False
        Me.BtnUndo.Location = New System.Drawing.Point(498, 4)
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.Size = New System.Drawing.Size(90, 56)
        Me.BtnUndo.TabIndex = 3
        '
        'BtnDelete
        '
        Me.BtnDelete.BackColor = System.Drawing.Color.Transparent
        Me.BtnDelete.ForeColor = System.Drawing.Color.Black
        Me.BtnDelete.Image = My.Resources.Resources.delete_32x32
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnDelete.UseVisualStyleBackColor = False
        Me.BtnDelete.Location = New System.Drawing.Point(402, 4)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(90, 56)
        Me.BtnDelete.TabIndex = 4
        '
        'BtnFind
        '
        Me.BtnFind.BackColor = System.Drawing.Color.Transparent
        Me.BtnFind.ForeColor = System.Drawing.Color.Black
        Me.BtnFind.Text = "بحث"
        Me.BtnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnFind.UseVisualStyleBackColor = False
        Me.BtnFind.Location = New System.Drawing.Point(306, 4)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(90, 56)
        Me.BtnFind.TabIndex = 5
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrint.ForeColor = System.Drawing.Color.Black
        Me.BtnPrint.Image = My.Resources.Resources.print_32x32
        Me.BtnPrint.Text = "طباعة"
        Me.BtnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnPrint.UseVisualStyleBackColor = False
        Me.BtnPrint.Location = New System.Drawing.Point(210, 4)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(90, 56)
        Me.BtnPrint.TabIndex = 6
        '
        'BtnPrintCard
        '
        Me.BtnPrintCard.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrintCard.ForeColor = System.Drawing.Color.Black
        Me.BtnPrintCard.Image = My.Resources.Resources.print_32x32
        Me.BtnPrintCard.Text = "طباعة البطاقة"
        Me.BtnPrintCard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnPrintCard.UseVisualStyleBackColor = False
        Me.BtnPrintCard.Location = New System.Drawing.Point(114, 4)
        Me.BtnPrintCard.Name = "BtnPrintCard"
        Me.BtnPrintCard.Size = New System.Drawing.Size(90, 56)
        Me.BtnPrintCard.TabIndex = 7
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnExit.UseVisualStyleBackColor = False
        Me.BtnExit.Location = New System.Drawing.Point(18, 4)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 56)
        Me.BtnExit.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Text = "رقم الموظف"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Location = New System.Drawing.Point(748, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 26)
        '
        'TxtEmployeeCode
        '
        Me.TxtEmployeeCode.BackColor = System.Drawing.Color.White
        Me.TxtEmployeeCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEmployeeCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtEmployeeCode.Location = New System.Drawing.Point(552, 14)
        Me.TxtEmployeeCode.Name = "TxtEmployeeCode"
        Me.TxtEmployeeCode.Size = New System.Drawing.Size(192, 26)
        Me.TxtEmployeeCode.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Text = "الاسم العربي"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label6.Location = New System.Drawing.Point(748, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 26)
        '
        'TxtEmployeeNameA
        '
        Me.TxtEmployeeNameA.BackColor = System.Drawing.Color.White
        Me.TxtEmployeeNameA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEmployeeNameA.Location = New System.Drawing.Point(552, 48)
        Me.TxtEmployeeNameA.Name = "TxtEmployeeNameA"
        Me.TxtEmployeeNameA.Size = New System.Drawing.Size(192, 26)
        Me.TxtEmployeeNameA.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Text = "الاسم الإنجليزي"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Location = New System.Drawing.Point(748, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 26)
        '
        'TxtEmployeeNameE
        '
        Me.TxtEmployeeNameE.BackColor = System.Drawing.Color.White
        Me.TxtEmployeeNameE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEmployeeNameE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEmployeeNameE.Location = New System.Drawing.Point(552, 82)
        Me.TxtEmployeeNameE.Name = "TxtEmployeeNameE"
        Me.TxtEmployeeNameE.Size = New System.Drawing.Size(192, 26)
        Me.TxtEmployeeNameE.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Text = "الفرع"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Location = New System.Drawing.Point(748, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 26)
        '
        'CmbBranchName
        '
        Me.CmbBranchName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBranchName.FormattingEnabled = True
        Me.CmbBranchName.Location = New System.Drawing.Point(552, 116)
        Me.CmbBranchName.Name = "CmbBranchName"
        Me.CmbBranchName.Size = New System.Drawing.Size(192, 26)
        Me.CmbBranchName.TabIndex = 3
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.Transparent
        Me.Label90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label90.Text = "الجنس"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label90.Location = New System.Drawing.Point(748, 150)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(120, 26)
        '
        'CmbGender
        '
        Me.CmbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGender.FormattingEnabled = True
        Me.CmbGender.Items.AddRange(New Object() {"ذكر", "أنثى"})
        Me.CmbGender.Location = New System.Drawing.Point(552, 150)
        Me.CmbGender.Name = "CmbGender"
        Me.CmbGender.Size = New System.Drawing.Size(192, 26)
        Me.CmbGender.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Text = "تاريخ الميلاد"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.Location = New System.Drawing.Point(748, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 26)
        '
        'DtpDOB
        '
        Me.DtpDOB.CustomFormat = "yyyy/MM/dd"
        Me.DtpDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDOB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpDOB.Location = New System.Drawing.Point(552, 184)
        Me.DtpDOB.Name = "DtpDOB"
        Me.DtpDOB.Size = New System.Drawing.Size(192, 26)
        Me.DtpDOB.TabIndex = 5
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.Transparent
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label92.Text = "الحالة الاجتماعية"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label92.Location = New System.Drawing.Point(748, 218)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(120, 26)
        '
        'CmbMaritalStatus
        '
        Me.CmbMaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMaritalStatus.FormattingEnabled = True
        Me.CmbMaritalStatus.Location = New System.Drawing.Point(552, 218)
        Me.CmbMaritalStatus.Name = "CmbMaritalStatus"
        Me.CmbMaritalStatus.Size = New System.Drawing.Size(192, 26)
        Me.CmbMaritalStatus.TabIndex = 6
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label89.Text = "الجنسية"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label89.Location = New System.Drawing.Point(748, 252)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(120, 26)
        '
        'CmbNationality
        '
        Me.CmbNationality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNationality.FormattingEnabled = True
        Me.CmbNationality.Location = New System.Drawing.Point(552, 252)
        Me.CmbNationality.Name = "CmbNationality"
        Me.CmbNationality.Size = New System.Drawing.Size(192, 26)
        Me.CmbNationality.TabIndex = 7
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label93.Text = "المؤهل"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label93.Location = New System.Drawing.Point(748, 286)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(120, 26)
        '
        'CmbQualification
        '
        Me.CmbQualification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbQualification.FormattingEnabled = True
        Me.CmbQualification.Location = New System.Drawing.Point(552, 286)
        Me.CmbQualification.Name = "CmbQualification"
        Me.CmbQualification.Size = New System.Drawing.Size(192, 26)
        Me.CmbQualification.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Text = "التخصص"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Location = New System.Drawing.Point(748, 320)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 26)
        '
        'TxtMajor
        '
        Me.TxtMajor.BackColor = System.Drawing.Color.White
        Me.TxtMajor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMajor.Location = New System.Drawing.Point(552, 320)
        Me.TxtMajor.Name = "TxtMajor"
        Me.TxtMajor.Size = New System.Drawing.Size(192, 26)
        Me.TxtMajor.TabIndex = 9
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label58.Text = "المهنة"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label58.Location = New System.Drawing.Point(422, 14)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 26)
        '
        'CmbProfessions
        '
        Me.CmbProfessions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbProfessions.FormattingEnabled = True
        Me.CmbProfessions.Location = New System.Drawing.Point(226, 14)
        Me.CmbProfessions.Name = "CmbProfessions"
        Me.CmbProfessions.Size = New System.Drawing.Size(192, 26)
        Me.CmbProfessions.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Text = "رقم الجواز"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Location = New System.Drawing.Point(422, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 26)
        '
        'TxtPassportNo
        '
        Me.TxtPassportNo.BackColor = System.Drawing.Color.White
        Me.TxtPassportNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPassportNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPassportNo.Location = New System.Drawing.Point(226, 48)
        Me.TxtPassportNo.Name = "TxtPassportNo"
        Me.TxtPassportNo.Size = New System.Drawing.Size(192, 26)
        Me.TxtPassportNo.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Text = "رقم الإقامة"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.Location = New System.Drawing.Point(422, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 26)
        '
        'TxtResidenceNo
        '
        Me.TxtResidenceNo.BackColor = System.Drawing.Color.White
        Me.TxtResidenceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtResidenceNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtResidenceNo.Location = New System.Drawing.Point(226, 82)
        Me.TxtResidenceNo.Name = "TxtResidenceNo"
        Me.TxtResidenceNo.Size = New System.Drawing.Size(192, 26)
        Me.TxtResidenceNo.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Text = "الجوال"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Location = New System.Drawing.Point(422, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 26)
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMobile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMobile.Location = New System.Drawing.Point(226, 116)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(192, 26)
        Me.TxtMobile.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Text = "الهاتف"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label16.Location = New System.Drawing.Point(422, 150)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 26)
        '
        'TxtPhone
        '
        Me.TxtPhone.BackColor = System.Drawing.Color.White
        Me.TxtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPhone.Location = New System.Drawing.Point(226, 150)
        Me.TxtPhone.Name = "TxtPhone"
        Me.TxtPhone.Size = New System.Drawing.Size(192, 26)
        Me.TxtPhone.TabIndex = 14
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.Transparent
        Me.Label106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label106.Text = "البريد الإلكتروني"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label106.Location = New System.Drawing.Point(422, 184)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(120, 26)
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.White
        Me.TxtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEmail.Location = New System.Drawing.Point(226, 184)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(192, 26)
        Me.TxtEmail.TabIndex = 15
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Text = "العنوان العربي"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label28.Location = New System.Drawing.Point(422, 218)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 26)
        '
        'TxtAddressA
        '
        Me.TxtAddressA.BackColor = System.Drawing.Color.White
        Me.TxtAddressA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAddressA.Location = New System.Drawing.Point(226, 218)
        Me.TxtAddressA.Name = "TxtAddressA"
        Me.TxtAddressA.Size = New System.Drawing.Size(192, 26)
        Me.TxtAddressA.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Text = "العنوان الإنجليزي"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Location = New System.Drawing.Point(422, 252)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 26)
        '
        'TxtAddressE
        '
        Me.TxtAddressE.BackColor = System.Drawing.Color.White
        Me.TxtAddressE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAddressE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtAddressE.Location = New System.Drawing.Point(226, 252)
        Me.TxtAddressE.Name = "TxtAddressE"
        Me.TxtAddressE.Size = New System.Drawing.Size(192, 26)
        Me.TxtAddressE.TabIndex = 17
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label87.Text = "كلمة المرور"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label87.Location = New System.Drawing.Point(422, 286)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(120, 26)
        '
        'TxtPassword
        '
        Me.TxtPassword.BackColor = System.Drawing.Color.White
        Me.TxtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPassword.UseSystemPasswordChar = True
        Me.TxtPassword.Location = New System.Drawing.Point(226, 286)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.Size = New System.Drawing.Size(192, 26)
        Me.TxtPassword.TabIndex = 18
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PCBLog)
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(12, 14)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 196)
        Me.Panel2.TabIndex = 19
        '
        'PCBLog
        '
        Me.PCBLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PCBLog.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PCBLog.TabStop = False
        Me.PCBLog.Name = "PCBLog"
        '
        'BtnAddImage
        '
        Me.BtnAddImage.Text = "استعراض"
        Me.BtnAddImage.UseVisualStyleBackColor = True
        Me.BtnAddImage.Location = New System.Drawing.Point(146, 216)
        Me.BtnAddImage.Name = "BtnAddImage"
        Me.BtnAddImage.Size = New System.Drawing.Size(66, 28)
        Me.BtnAddImage.TabIndex = 20
        '
        'BtnClear
        '
        Me.BtnClear.Text = "مسح"
        Me.BtnClear.UseVisualStyleBackColor = True
        Me.BtnClear.Location = New System.Drawing.Point(79, 216)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(63, 28)
        Me.BtnClear.TabIndex = 21
        '
        'BtnCamra
        '
        Me.BtnCamra.Text = "كاميرا"
        Me.BtnCamra.UseVisualStyleBackColor = True
        Me.BtnCamra.Location = New System.Drawing.Point(12, 216)
        Me.BtnCamra.Name = "BtnCamra"
        Me.BtnCamra.Size = New System.Drawing.Size(63, 28)
        Me.BtnCamra.TabIndex = 22
        '
        'TxtImageLog
        '
        Me.TxtImageLog.BackColor = System.Drawing.Color.White
        Me.TxtImageLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtImageLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtImageLog.ReadOnly = True
        Me.TxtImageLog.Location = New System.Drawing.Point(12, 250)
        Me.TxtImageLog.Name = "TxtImageLog"
        Me.TxtImageLog.Size = New System.Drawing.Size(200, 26)
        Me.TxtImageLog.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Text = "نوع الدوام"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.Location = New System.Drawing.Point(748, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 26)
        '
        'CmbType
        '
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {"دوام جزئي", "دوام كامل"})
        Me.CmbType.Location = New System.Drawing.Point(552, 14)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(192, 26)
        Me.CmbType.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Text = "حالة الموظف"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label13.Location = New System.Drawing.Point(748, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 26)
        '
        'CmbStatus
        '
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStatus.FormattingEnabled = True
        Me.CmbStatus.Items.AddRange(New Object() {"على رأس العمل", "إجازة", "منتهي الخدمة"})
        Me.CmbStatus.Location = New System.Drawing.Point(552, 48)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(192, 26)
        Me.CmbStatus.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Text = "الوظيفة"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label17.Location = New System.Drawing.Point(748, 82)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 26)
        '
        'CmbJobID
        '
        Me.CmbJobID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJobID.FormattingEnabled = True
        Me.CmbJobID.Location = New System.Drawing.Point(552, 82)
        Me.CmbJobID.Name = "CmbJobID"
        Me.CmbJobID.Size = New System.Drawing.Size(192, 26)
        Me.CmbJobID.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Text = "القسم"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label15.Location = New System.Drawing.Point(748, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 26)
        '
        'CmbJobDepartment
        '
        Me.CmbJobDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJobDepartment.FormattingEnabled = True
        Me.CmbJobDepartment.Location = New System.Drawing.Point(552, 116)
        Me.CmbJobDepartment.Name = "CmbJobDepartment"
        Me.CmbJobDepartment.Size = New System.Drawing.Size(192, 26)
        Me.CmbJobDepartment.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Text = "المدير المباشر"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label14.Location = New System.Drawing.Point(748, 150)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 26)
        '
        'CmbJobManager
        '
        Me.CmbJobManager.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJobManager.FormattingEnabled = True
        Me.CmbJobManager.Location = New System.Drawing.Point(552, 150)
        Me.CmbJobManager.Name = "CmbJobManager"
        Me.CmbJobManager.Size = New System.Drawing.Size(192, 26)
        Me.CmbJobManager.TabIndex = 4
        '
        'LabelCostCenter
        '
        Me.LabelCostCenter.BackColor = System.Drawing.Color.Transparent
        Me.LabelCostCenter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCostCenter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCostCenter.Text = "مركز التكلفة"
        Me.LabelCostCenter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelCostCenter.Location = New System.Drawing.Point(748, 184)
        Me.LabelCostCenter.Name = "LabelCostCenter"
        Me.LabelCostCenter.Size = New System.Drawing.Size(120, 26)
        '
        'CmbCostCenter
        '
        Me.CmbCostCenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCostCenter.FormattingEnabled = True
        Me.CmbCostCenter.Location = New System.Drawing.Point(552, 184)
        Me.CmbCostCenter.Name = "CmbCostCenter"
        Me.CmbCostCenter.Size = New System.Drawing.Size(192, 26)
        Me.CmbCostCenter.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Text = "تاريخ التعيين"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label19.Location = New System.Drawing.Point(748, 218)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 26)
        '
        'DTWork
        '
        Me.DTWork.CustomFormat = "yyyy/MM/dd"
        Me.DTWork.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTWork.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DTWork.Location = New System.Drawing.Point(552, 218)
        Me.DTWork.Name = "DTWork"
        Me.DTWork.Size = New System.Drawing.Size(192, 26)
        Me.DTWork.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Text = "تاريخ المباشرة"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Location = New System.Drawing.Point(748, 252)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 26)
        '
        'DTWorkJob
        '
        Me.DTWorkJob.CustomFormat = "yyyy/MM/dd"
        Me.DTWorkJob.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTWorkJob.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DTWorkJob.Location = New System.Drawing.Point(552, 252)
        Me.DTWorkJob.Name = "DTWorkJob"
        Me.DTWorkJob.Size = New System.Drawing.Size(192, 26)
        Me.DTWorkJob.TabIndex = 7
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Text = "جدول الدوام الأسبوعي"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label30.Location = New System.Drawing.Point(668, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(200, 26)
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Text = "الوقت بصيغة 00:00 (24 ساعة)"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label32.Location = New System.Drawing.Point(8, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(300, 26)
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.ColumnHeadersHeight = 44
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DayID, Me.NameDayArb, Me.NameDayEng, Me.FromTime1, Me.ToTime1, Me.FromTime2, Me.ToTime2, Me.Hourse, Me.DayValue})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.RowTemplate.Height = 24
        Me.DataGridView2.Location = New System.Drawing.Point(8, 38)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(860, 218)
        Me.DataGridView2.TabIndex = 0
        '
        'BtnAllDays
        '
        Me.BtnAllDays.Text = "تطبيق اليوم المحدد على كل الأيام"
        Me.BtnAllDays.UseVisualStyleBackColor = True
        Me.BtnAllDays.Location = New System.Drawing.Point(628, 262)
        Me.BtnAllDays.Name = "BtnAllDays"
        Me.BtnAllDays.Size = New System.Drawing.Size(240, 30)
        Me.BtnAllDays.TabIndex = 1
        '
        'ChAddStock
        '
        Me.ChAddStock.Text = "تطبيق الجدول على جميع الموظفين عند الحفظ"
        Me.ChAddStock.Location = New System.Drawing.Point(248, 266)
        Me.ChAddStock.Name = "ChAddStock"
        Me.ChAddStock.Size = New System.Drawing.Size(372, 24)
        Me.ChAddStock.TabIndex = 2
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label31)
        Me.Panel8.Controls.Add(Me.Label21)
        Me.Panel8.Controls.Add(Me.TxtBounsNo)
        Me.Panel8.Controls.Add(Me.Label24)
        Me.Panel8.Controls.Add(Me.Label23)
        Me.Panel8.Controls.Add(Me.TxtAbsenNo)
        Me.Panel8.Controls.Add(Me.Label25)
        Me.Panel8.Controls.Add(Me.Label22)
        Me.Panel8.Controls.Add(Me.TxtLeatNo)
        Me.Panel8.Controls.Add(Me.Label26)
        Me.Panel8.Controls.Add(Me.Label20)
        Me.Panel8.Controls.Add(Me.TxtLeatMNo)
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Controls.Add(Me.Label18)
        Me.Panel8.Controls.Add(Me.TxtHouersNo)
        Me.Panel8.Controls.Add(Me.Label29)
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(8, 300)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(860, 150)
        Me.Panel8.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Text = "معدلات الدوام"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label31.Location = New System.Drawing.Point(644, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(210, 26)
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Text = "معدل الإضافي"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label21.Location = New System.Drawing.Point(744, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 26)
        '
        'TxtBounsNo
        '
        Me.TxtBounsNo.BackColor = System.Drawing.Color.White
        Me.TxtBounsNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBounsNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtBounsNo.Location = New System.Drawing.Point(634, 40)
        Me.TxtBounsNo.Name = "TxtBounsNo"
        Me.TxtBounsNo.Size = New System.Drawing.Size(106, 26)
        Me.TxtBounsNo.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Text = "× أجر الساعة"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.Location = New System.Drawing.Point(520, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 26)
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Text = "معدل الغياب"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label23.Location = New System.Drawing.Point(396, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 26)
        '
        'TxtAbsenNo
        '
        Me.TxtAbsenNo.BackColor = System.Drawing.Color.White
        Me.TxtAbsenNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAbsenNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAbsenNo.Location = New System.Drawing.Point(286, 40)
        Me.TxtAbsenNo.Name = "TxtAbsenNo"
        Me.TxtAbsenNo.Size = New System.Drawing.Size(106, 26)
        Me.TxtAbsenNo.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Text = "× أجر اليوم"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Location = New System.Drawing.Point(172, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 26)
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Text = "معدل التأخير"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label22.Location = New System.Drawing.Point(744, 74)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 26)
        '
        'TxtLeatNo
        '
        Me.TxtLeatNo.BackColor = System.Drawing.Color.White
        Me.TxtLeatNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLeatNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtLeatNo.Location = New System.Drawing.Point(634, 74)
        Me.TxtLeatNo.Name = "TxtLeatNo"
        Me.TxtLeatNo.Size = New System.Drawing.Size(106, 26)
        Me.TxtLeatNo.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Text = "× أجر الساعة"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label26.Location = New System.Drawing.Point(520, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 26)
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Text = "مضاعف التأخير"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label20.Location = New System.Drawing.Point(396, 74)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 26)
        '
        'TxtLeatMNo
        '
        Me.TxtLeatMNo.BackColor = System.Drawing.Color.White
        Me.TxtLeatMNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLeatMNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtLeatMNo.Location = New System.Drawing.Point(286, 74)
        Me.TxtLeatMNo.Name = "TxtLeatMNo"
        Me.TxtLeatMNo.Size = New System.Drawing.Size(106, 26)
        Me.TxtLeatMNo.TabIndex = 3
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Text = "مرة"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Location = New System.Drawing.Point(172, 74)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 26)
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Text = "ساعات العمل"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label18.Location = New System.Drawing.Point(744, 108)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 26)
        '
        'TxtHouersNo
        '
        Me.TxtHouersNo.BackColor = System.Drawing.Color.White
        Me.TxtHouersNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtHouersNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtHouersNo.Location = New System.Drawing.Point(634, 108)
        Me.TxtHouersNo.Name = "TxtHouersNo"
        Me.TxtHouersNo.Size = New System.Drawing.Size(106, 26)
        Me.TxtHouersNo.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Text = "ساعة يومياً"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Location = New System.Drawing.Point(520, 108)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 26)
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.TxtConNo)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.CmbEmpPayment)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.TxtBasicSalary)
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.TxtHousAllow)
        Me.Panel4.Controls.Add(Me.Label42)
        Me.Panel4.Controls.Add(Me.TxtTransAllow)
        Me.Panel4.Controls.Add(Me.Label43)
        Me.Panel4.Controls.Add(Me.TxtHostP)
        Me.Panel4.Controls.Add(Me.Label44)
        Me.Panel4.Controls.Add(Me.TxtOtherAllow)
        Me.Panel4.Controls.Add(Me.Label45)
        Me.Panel4.Controls.Add(Me.TxtSocialInsurance)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Label46)
        Me.Panel4.Controls.Add(Me.TxtNet)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(448, 8)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(420, 340)
        Me.Panel4.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lBLlETTER)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Size = New System.Drawing.Size(418, 30)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.TabIndex = 0
        '
        'lBLlETTER
        '
        Me.lBLlETTER.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lBLlETTER.ForeColor = System.Drawing.Color.White
        Me.lBLlETTER.Text = "العقد والراتب"
        Me.lBLlETTER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lBLlETTER.Name = "lBLlETTER"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label47.Text = "رقم العقد"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label47.Location = New System.Drawing.Point(290, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 26)
        '
        'TxtConNo
        '
        Me.TxtConNo.BackColor = System.Drawing.Color.White
        Me.TxtConNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtConNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtConNo.ReadOnly = True
        Me.TxtConNo.Location = New System.Drawing.Point(136, 40)
        Me.TxtConNo.Name = "TxtConNo"
        Me.TxtConNo.Size = New System.Drawing.Size(150, 26)
        Me.TxtConNo.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label40.Text = "طريقة الدفع"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label40.Location = New System.Drawing.Point(290, 72)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 26)
        '
        'CmbEmpPayment
        '
        Me.CmbEmpPayment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEmpPayment.FormattingEnabled = True
        Me.CmbEmpPayment.Items.AddRange(New Object() {"نقداً", "تحويل بنكي"})
        Me.CmbEmpPayment.Location = New System.Drawing.Point(136, 72)
        Me.CmbEmpPayment.Name = "CmbEmpPayment"
        Me.CmbEmpPayment.Size = New System.Drawing.Size(150, 26)
        Me.CmbEmpPayment.TabIndex = 2
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label33.Text = "الراتب الأساسي"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label33.Location = New System.Drawing.Point(290, 104)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 26)
        '
        'TxtBasicSalary
        '
        Me.TxtBasicSalary.BackColor = System.Drawing.Color.White
        Me.TxtBasicSalary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBasicSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtBasicSalary.Location = New System.Drawing.Point(136, 104)
        Me.TxtBasicSalary.Name = "TxtBasicSalary"
        Me.TxtBasicSalary.Size = New System.Drawing.Size(150, 26)
        Me.TxtBasicSalary.TabIndex = 3
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Text = "بدل السكن"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label41.Location = New System.Drawing.Point(290, 136)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 26)
        '
        'TxtHousAllow
        '
        Me.TxtHousAllow.BackColor = System.Drawing.Color.White
        Me.TxtHousAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtHousAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtHousAllow.Location = New System.Drawing.Point(136, 136)
        Me.TxtHousAllow.Name = "TxtHousAllow"
        Me.TxtHousAllow.Size = New System.Drawing.Size(150, 26)
        Me.TxtHousAllow.TabIndex = 4
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label42.Text = "بدل النقل"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label42.Location = New System.Drawing.Point(290, 168)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 26)
        '
        'TxtTransAllow
        '
        Me.TxtTransAllow.BackColor = System.Drawing.Color.White
        Me.TxtTransAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTransAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtTransAllow.Location = New System.Drawing.Point(136, 168)
        Me.TxtTransAllow.Name = "TxtTransAllow"
        Me.TxtTransAllow.Size = New System.Drawing.Size(150, 26)
        Me.TxtTransAllow.TabIndex = 5
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label43.Text = "التأمين الطبي"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label43.Location = New System.Drawing.Point(290, 200)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 26)
        '
        'TxtHostP
        '
        Me.TxtHostP.BackColor = System.Drawing.Color.White
        Me.TxtHostP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtHostP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtHostP.Location = New System.Drawing.Point(136, 200)
        Me.TxtHostP.Name = "TxtHostP"
        Me.TxtHostP.Size = New System.Drawing.Size(150, 26)
        Me.TxtHostP.TabIndex = 6
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label44.Text = "بدلات أخرى"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label44.Location = New System.Drawing.Point(290, 232)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 26)
        '
        'TxtOtherAllow
        '
        Me.TxtOtherAllow.BackColor = System.Drawing.Color.White
        Me.TxtOtherAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOtherAllow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtOtherAllow.Location = New System.Drawing.Point(136, 232)
        Me.TxtOtherAllow.Name = "TxtOtherAllow"
        Me.TxtOtherAllow.Size = New System.Drawing.Size(150, 26)
        Me.TxtOtherAllow.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Text = "التأمينات"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label45.Location = New System.Drawing.Point(290, 264)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 26)
        '
        'TxtSocialInsurance
        '
        Me.TxtSocialInsurance.BackColor = System.Drawing.Color.White
        Me.TxtSocialInsurance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSocialInsurance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtSocialInsurance.Location = New System.Drawing.Point(136, 264)
        Me.TxtSocialInsurance.Name = "TxtSocialInsurance"
        Me.TxtSocialInsurance.Size = New System.Drawing.Size(150, 26)
        Me.TxtSocialInsurance.TabIndex = 8
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Location = New System.Drawing.Point(8, 298)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(402, 2)
        Me.Panel6.TabIndex = 9
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Text = "صافي الراتب"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label46.Location = New System.Drawing.Point(290, 306)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 26)
        '
        'TxtNet
        '
        Me.TxtNet.BackColor = System.Drawing.Color.White
        Me.TxtNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNet.ForeColor = System.Drawing.Color.Maroon
        Me.TxtNet.Text = "0"
        Me.TxtNet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TxtNet.Location = New System.Drawing.Point(136, 306)
        Me.TxtNet.Name = "TxtNet"
        Me.TxtNet.Size = New System.Drawing.Size(150, 26)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.TxtAccountNo)
        Me.Panel3.Controls.Add(Me.BtnBrowse2)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.TxtAccountNoSD)
        Me.Panel3.Controls.Add(Me.BtnBrowse3)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.TxtAccountNoOh)
        Me.Panel3.Controls.Add(Me.BtnBrowse4)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.TxtAccountNoLoans)
        Me.Panel3.Controls.Add(Me.BtnBrowse5)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(8, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(432, 152)
        Me.Panel3.TabIndex = 1
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label39.Text = "حساب الموظف"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label39.Location = New System.Drawing.Point(270, 12)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(154, 26)
        '
        'TxtAccountNo
        '
        Me.TxtAccountNo.BackColor = System.Drawing.Color.White
        Me.TxtAccountNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAccountNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAccountNo.Location = New System.Drawing.Point(116, 12)
        Me.TxtAccountNo.Name = "TxtAccountNo"
        Me.TxtAccountNo.Size = New System.Drawing.Size(150, 26)
        Me.TxtAccountNo.TabIndex = 0
        '
        'BtnBrowse2
        '
        Me.BtnBrowse2.Text = "..."
        Me.BtnBrowse2.UseVisualStyleBackColor = True
        Me.BtnBrowse2.Location = New System.Drawing.Point(82, 12)
        Me.BtnBrowse2.Name = "BtnBrowse2"
        Me.BtnBrowse2.Size = New System.Drawing.Size(30, 26)
        Me.BtnBrowse2.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label38.Text = "الرواتب المستحقة"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label38.Location = New System.Drawing.Point(270, 46)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(154, 26)
        '
        'TxtAccountNoSD
        '
        Me.TxtAccountNoSD.BackColor = System.Drawing.Color.White
        Me.TxtAccountNoSD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAccountNoSD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAccountNoSD.Location = New System.Drawing.Point(116, 46)
        Me.TxtAccountNoSD.Name = "TxtAccountNoSD"
        Me.TxtAccountNoSD.Size = New System.Drawing.Size(150, 26)
        Me.TxtAccountNoSD.TabIndex = 2
        '
        'BtnBrowse3
        '
        Me.BtnBrowse3.Text = "..."
        Me.BtnBrowse3.UseVisualStyleBackColor = True
        Me.BtnBrowse3.Location = New System.Drawing.Point(82, 46)
        Me.BtnBrowse3.Name = "BtnBrowse3"
        Me.BtnBrowse3.Size = New System.Drawing.Size(30, 26)
        Me.BtnBrowse3.TabIndex = 3
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label37.Text = "حساب العهد"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label37.Location = New System.Drawing.Point(270, 80)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(154, 26)
        '
        'TxtAccountNoOh
        '
        Me.TxtAccountNoOh.BackColor = System.Drawing.Color.White
        Me.TxtAccountNoOh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAccountNoOh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAccountNoOh.Location = New System.Drawing.Point(116, 80)
        Me.TxtAccountNoOh.Name = "TxtAccountNoOh"
        Me.TxtAccountNoOh.Size = New System.Drawing.Size(150, 26)
        Me.TxtAccountNoOh.TabIndex = 4
        '
        'BtnBrowse4
        '
        Me.BtnBrowse4.Text = "..."
        Me.BtnBrowse4.UseVisualStyleBackColor = True
        Me.BtnBrowse4.Location = New System.Drawing.Point(82, 80)
        Me.BtnBrowse4.Name = "BtnBrowse4"
        Me.BtnBrowse4.Size = New System.Drawing.Size(30, 26)
        Me.BtnBrowse4.TabIndex = 5
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label34.Text = "حساب السلف"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label34.Location = New System.Drawing.Point(270, 114)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(154, 26)
        '
        'TxtAccountNoLoans
        '
        Me.TxtAccountNoLoans.BackColor = System.Drawing.Color.White
        Me.TxtAccountNoLoans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAccountNoLoans.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAccountNoLoans.Location = New System.Drawing.Point(116, 114)
        Me.TxtAccountNoLoans.Name = "TxtAccountNoLoans"
        Me.TxtAccountNoLoans.Size = New System.Drawing.Size(150, 26)
        Me.TxtAccountNoLoans.TabIndex = 6
        '
        'BtnBrowse5
        '
        Me.BtnBrowse5.Text = "..."
        Me.BtnBrowse5.UseVisualStyleBackColor = True
        Me.BtnBrowse5.Location = New System.Drawing.Point(82, 114)
        Me.BtnBrowse5.Name = "BtnBrowse5"
        Me.BtnBrowse5.Size = New System.Drawing.Size(30, 26)
        Me.BtnBrowse5.TabIndex = 7
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Location = New System.Drawing.Point(8, 168)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(432, 2)
        Me.Panel7.TabIndex = 2
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label36.Text = "البنك"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label36.Location = New System.Drawing.Point(278, 178)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(162, 26)
        '
        'CmbBank
        '
        Me.CmbBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBank.FormattingEnabled = True
        Me.CmbBank.Location = New System.Drawing.Point(124, 178)
        Me.CmbBank.Name = "CmbBank"
        Me.CmbBank.Size = New System.Drawing.Size(150, 26)
        Me.CmbBank.TabIndex = 3
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.Text = "رقم الحساب البنكي"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label35.Location = New System.Drawing.Point(278, 212)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(162, 26)
        '
        'TxtAccNo
        '
        Me.TxtAccNo.BackColor = System.Drawing.Color.White
        Me.TxtAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAccNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtAccNo.Location = New System.Drawing.Point(8, 212)
        Me.TxtAccNo.Name = "TxtAccNo"
        Me.TxtAccNo.Size = New System.Drawing.Size(266, 26)
        Me.TxtAccNo.TabIndex = 4
        '
        'DayID
        '
        Me.DayID.DataPropertyName = "DayID"
        Me.DayID.HeaderText = "DayID"
        Me.DayID.Name = "DayID"
        Me.DayID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DayID.Visible = False
        Me.DayID.Width = 60
        '
        'NameDayArb
        '
        Me.NameDayArb.DataPropertyName = "NameDayArb"
        Me.NameDayArb.HeaderText = "اليوم"
        Me.NameDayArb.Name = "NameDayArb"
        Me.NameDayArb.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NameDayArb.Width = 150
        '
        'NameDayEng
        '
        Me.NameDayEng.DataPropertyName = "NameDayEng"
        Me.NameDayEng.HeaderText = "Day"
        Me.NameDayEng.Name = "NameDayEng"
        Me.NameDayEng.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NameDayEng.Width = 130
        '
        'FromTime1
        '
        Me.FromTime1.DataPropertyName = "FromTime1"
        Me.FromTime1.HeaderText = "بداية الفترة الأولى"
        Me.FromTime1.Mask = "00:00"
        Me.FromTime1.Name = "FromTime1"
        Me.FromTime1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FromTime1.Width = 110
        '
        'ToTime1
        '
        Me.ToTime1.DataPropertyName = "ToTime1"
        Me.ToTime1.HeaderText = "نهاية الفترة الأولى"
        Me.ToTime1.Mask = "00:00"
        Me.ToTime1.Name = "ToTime1"
        Me.ToTime1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ToTime1.Width = 110
        '
        'FromTime2
        '
        Me.FromTime2.DataPropertyName = "FromTime2"
        Me.FromTime2.HeaderText = "بداية الفترة الثانية"
        Me.FromTime2.Mask = "00:00"
        Me.FromTime2.Name = "FromTime2"
        Me.FromTime2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FromTime2.Width = 110
        '
        'ToTime2
        '
        Me.ToTime2.DataPropertyName = "ToTime2"
        Me.ToTime2.HeaderText = "نهاية الفترة الثانية"
        Me.ToTime2.Mask = "00:00"
        Me.ToTime2.Name = "ToTime2"
        Me.ToTime2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ToTime2.Width = 110
        '
        'Hourse
        '
        Me.Hourse.DataPropertyName = "Hourse"
        Me.Hourse.HeaderText = "عدد الساعات"
        Me.Hourse.Name = "Hourse"
        Me.Hourse.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Hourse.Width = 100
        '
        'DayValue
        '
        Me.DayValue.DataPropertyName = "DayValue"
        Me.DayValue.HeaderText = "DayValue"
        Me.DayValue.Name = "DayValue"
        Me.DayValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DayValue.Visible = False
        Me.DayValue.Width = 60
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        '
        'FrmEmployee
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 608)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmEmployee"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "بيانات الموظفين"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.PCBLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtEmployeeNameE As System.Windows.Forms.TextBox
    Friend WithEvents TxtEmployeeNameA As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbQualification As System.Windows.Forms.ComboBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents CmbMaritalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents CmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents CmbNationality As System.Windows.Forms.ComboBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PCBLog As System.Windows.Forms.PictureBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtMobile As System.Windows.Forms.TextBox
    Friend WithEvents TxtPhone As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddressE As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddressA As System.Windows.Forms.TextBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnAddImage As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TxtImageLog As System.Windows.Forms.TextBox
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents miniToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents CmbBranchName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbProfessions As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtPassportNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtResidenceNo As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
End Class
