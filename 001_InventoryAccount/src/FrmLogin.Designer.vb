Namespace Inventory_Account
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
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
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogin))
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.CmbBranchName = New System.Windows.Forms.ComboBox
        Me.tabControl1 = New System.Windows.Forms.TabControl
        Me.tabPage1 = New System.Windows.Forms.TabPage
        Me.BtnlLogOut = New System.Windows.Forms.Button
        Me.BtnLogin = New System.Windows.Forms.Button
        Me.CmbUserName = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.BtnShow = New System.Windows.Forms.Button
        Me.TxtNameServer = New System.Windows.Forms.ComboBox
        Me.BtnOK = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtPassword = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtUser = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnCreateRun = New System.Windows.Forms.Button
        Me.RBOldFile = New System.Windows.Forms.RadioButton
        Me.RBNewFile = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.GROldFile = New System.Windows.Forms.GroupBox
        Me.ListBoxNameDataBase = New System.Windows.Forms.ListBox
        Me.GRNewFile = New System.Windows.Forms.GroupBox
        Me.TxtReser = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.LblForgetUser = New System.Windows.Forms.Label
        Me.BtnForgetPass = New System.Windows.Forms.Button
        Me.txtIdentify = New System.Windows.Forms.Label
        Me.BtnMantenFile = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtMin = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboReaders = New System.Windows.Forms.ComboBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabControl1.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GROldFile.SuspendLayout()
        Me.GRNewFile.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'PasswordTextBox
        '
        resources.ApplyResources(Me.PasswordTextBox, "PasswordTextBox")
        Me.PasswordTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PasswordTextBox.Name = "PasswordTextBox"
        '
        'CmbBranchName
        '
        Me.CmbBranchName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbBranchName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbBranchName, "CmbBranchName")
        Me.CmbBranchName.ForeColor = System.Drawing.Color.Navy
        Me.CmbBranchName.FormattingEnabled = True
        Me.CmbBranchName.Name = "CmbBranchName"
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabPage1)
        Me.tabControl1.Controls.Add(Me.TabPage2)
        Me.tabControl1.Controls.Add(Me.TabPage3)
        Me.tabControl1.Controls.Add(Me.TabPage4)
        resources.ApplyResources(Me.tabControl1, "tabControl1")
        Me.tabControl1.ImageList = Me.ImageList1
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        '
        'tabPage1
        '
        Me.tabPage1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.tabPage1, "tabPage1")
        Me.tabPage1.Controls.Add(Me.BtnlLogOut)
        Me.tabPage1.Controls.Add(Me.BtnLogin)
        Me.tabPage1.Controls.Add(Me.CmbUserName)
        Me.tabPage1.Controls.Add(Me.Label8)
        Me.tabPage1.Controls.Add(Me.CmbBranchName)
        Me.tabPage1.Controls.Add(Me.PictureBox2)
        Me.tabPage1.Controls.Add(Me.Label2)
        Me.tabPage1.Controls.Add(Me.Label3)
        Me.tabPage1.Controls.Add(Me.PasswordTextBox)
        Me.tabPage1.Controls.Add(Me.Label4)
        Me.tabPage1.Controls.Add(Me.Panel3)
        Me.tabPage1.Name = "tabPage1"
        '
        'BtnlLogOut
        '
        Me.BtnlLogOut.BackColor = System.Drawing.Color.Wheat
        Me.BtnlLogOut.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnlLogOut, "BtnlLogOut")
        Me.BtnlLogOut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnlLogOut.Name = "BtnlLogOut"
        Me.BtnlLogOut.UseVisualStyleBackColor = False
        '
        'BtnLogin
        '
        Me.BtnLogin.BackColor = System.Drawing.Color.Wheat
        Me.BtnLogin.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnLogin, "BtnLogin")
        Me.BtnLogin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnLogin.Name = "BtnLogin"
        Me.BtnLogin.UseVisualStyleBackColor = False
        '
        'CmbUserName
        '
        Me.CmbUserName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbUserName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbUserName, "CmbUserName")
        Me.CmbUserName.ForeColor = System.Drawing.Color.Navy
        Me.CmbUserName.FormattingEnabled = True
        Me.CmbUserName.Name = "CmbUserName"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gainsboro
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = My.Resources.Resources.Splash
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Name = "Label4"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.BtnShow)
        Me.TabPage2.Controls.Add(Me.TxtNameServer)
        Me.TabPage2.Controls.Add(Me.BtnOK)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.TxtPassword)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.TxtUser)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.RadioButton2)
        Me.TabPage2.Controls.Add(Me.RadioButton1)
        Me.TabPage2.Controls.Add(Me.Panel2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'BtnShow
        '
        Me.BtnShow.BackColor = System.Drawing.Color.Transparent
        Me.BtnShow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnShow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnShow.Image = My.Resources.Resources.database_32x32
        resources.ApplyResources(Me.BtnShow, "BtnShow")
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.UseVisualStyleBackColor = False
        '
        'TxtNameServer
        '
        Me.TxtNameServer.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.TxtNameServer, "TxtNameServer")
        Me.TxtNameServer.ForeColor = System.Drawing.Color.Maroon
        Me.TxtNameServer.FormattingEnabled = True
        Me.TxtNameServer.Name = "TxtNameServer"
        '
        'BtnOK
        '
        Me.BtnOK.BackColor = System.Drawing.Color.Wheat
        Me.BtnOK.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnOK, "BtnOK")
        Me.BtnOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gainsboro
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Name = "Label5"
        '
        'TxtPassword
        '
        Me.TxtPassword.BackColor = System.Drawing.Color.White
        Me.TxtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtPassword, "TxtPassword")
        Me.TxtPassword.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtPassword.Name = "TxtPassword"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Name = "Label1"
        '
        'TxtUser
        '
        Me.TxtUser.BackColor = System.Drawing.Color.White
        Me.TxtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUser, "TxtUser")
        Me.TxtUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtUser.Name = "TxtUser"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Name = "Label6"
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Checked = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.BtnCreateRun)
        Me.TabPage3.Controls.Add(Me.RBOldFile)
        Me.TabPage3.Controls.Add(Me.RBNewFile)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.GROldFile)
        Me.TabPage3.Controls.Add(Me.GRNewFile)
        Me.TabPage3.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'BtnCreateRun
        '
        Me.BtnCreateRun.BackColor = System.Drawing.Color.Wheat
        Me.BtnCreateRun.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnCreateRun, "BtnCreateRun")
        Me.BtnCreateRun.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnCreateRun.Name = "BtnCreateRun"
        Me.BtnCreateRun.UseVisualStyleBackColor = False
        '
        'RBOldFile
        '
        resources.ApplyResources(Me.RBOldFile, "RBOldFile")
        Me.RBOldFile.ForeColor = System.Drawing.Color.Black
        Me.RBOldFile.Name = "RBOldFile"
        Me.RBOldFile.UseVisualStyleBackColor = True
        '
        'RBNewFile
        '
        resources.ApplyResources(Me.RBNewFile, "RBNewFile")
        Me.RBNewFile.Checked = True
        Me.RBNewFile.ForeColor = System.Drawing.Color.Black
        Me.RBNewFile.Name = "RBNewFile"
        Me.RBNewFile.TabStop = True
        Me.RBNewFile.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gainsboro
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'GROldFile
        '
        Me.GROldFile.Controls.Add(Me.ListBoxNameDataBase)
        resources.ApplyResources(Me.GROldFile, "GROldFile")
        Me.GROldFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GROldFile.Name = "GROldFile"
        Me.GROldFile.TabStop = False
        '
        'ListBoxNameDataBase
        '
        Me.ListBoxNameDataBase.BackColor = System.Drawing.Color.White
        Me.ListBoxNameDataBase.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.ListBoxNameDataBase, "ListBoxNameDataBase")
        Me.ListBoxNameDataBase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBoxNameDataBase.FormattingEnabled = True
        Me.ListBoxNameDataBase.Name = "ListBoxNameDataBase"
        Me.ListBoxNameDataBase.Tag = ""
        '
        'GRNewFile
        '
        Me.GRNewFile.Controls.Add(Me.TxtReser)
        Me.GRNewFile.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.GRNewFile, "GRNewFile")
        Me.GRNewFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GRNewFile.Name = "GRNewFile"
        Me.GRNewFile.TabStop = False
        '
        'TxtReser
        '
        Me.TxtReser.BackColor = System.Drawing.Color.White
        Me.TxtReser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtReser, "TxtReser")
        Me.TxtReser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtReser.Name = "TxtReser"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Name = "Label12"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Transparent
        Me.TabPage4.Controls.Add(Me.LblForgetUser)
        Me.TabPage4.Controls.Add(Me.BtnForgetPass)
        Me.TabPage4.Controls.Add(Me.txtIdentify)
        Me.TabPage4.Controls.Add(Me.BtnMantenFile)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.TxtMin)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.cboReaders)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        '
        'LblForgetUser
        '
        Me.LblForgetUser.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LblForgetUser, "LblForgetUser")
        Me.LblForgetUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblForgetUser.Name = "LblForgetUser"
        '
        'BtnForgetPass
        '
        Me.BtnForgetPass.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnForgetPass, "BtnForgetPass")
        Me.BtnForgetPass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnForgetPass.Name = "BtnForgetPass"
        Me.BtnForgetPass.UseVisualStyleBackColor = True
        '
        'txtIdentify
        '
        Me.txtIdentify.BackColor = System.Drawing.Color.Transparent
        Me.txtIdentify.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.txtIdentify, "txtIdentify")
        Me.txtIdentify.Name = "txtIdentify"
        '
        'BtnMantenFile
        '
        Me.BtnMantenFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        resources.ApplyResources(Me.BtnMantenFile, "BtnMantenFile")
        Me.BtnMantenFile.Name = "BtnMantenFile"
        Me.BtnMantenFile.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Name = "Label13"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Name = "Label11"
        '
        'TxtMin
        '
        Me.TxtMin.BackColor = System.Drawing.Color.White
        Me.TxtMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtMin, "TxtMin")
        Me.TxtMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtMin.Name = "TxtMin"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Name = "Label10"
        '
        'cboReaders
        '
        resources.ApplyResources(Me.cboReaders, "cboReaders")
        Me.cboReaders.Name = "cboReaders"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Glyphish-Glyphish-111-user.ico")
        Me.ImageList1.Images.SetKeyName(1, "Glyphish-Glyphish-07-map-marker.ico")
        Me.ImageList1.Images.SetKeyName(2, "Glyphish-Glyphish-68-paperclip.ico")
        Me.ImageList1.Images.SetKeyName(3, "Glyphish-Glyphish-20-gear-2.ico")
        '
        'FrmLogin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmLogin"
        Me.tabControl1.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.tabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GROldFile.ResumeLayout(False)
        Me.GRNewFile.ResumeLayout(False)
        Me.GRNewFile.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmbBranchName As System.Windows.Forms.ComboBox
    Private WithEvents tabControl1 As System.Windows.Forms.TabControl
    Private WithEvents tabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CmbUserName As System.Windows.Forms.ComboBox
    Friend WithEvents BtnlLogOut As System.Windows.Forms.Button
    Friend WithEvents BtnLogin As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnCreateRun As System.Windows.Forms.Button
    Friend WithEvents RBOldFile As System.Windows.Forms.RadioButton
    Friend WithEvents RBNewFile As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GROldFile As System.Windows.Forms.GroupBox
    Friend WithEvents ListBoxNameDataBase As System.Windows.Forms.ListBox
    Friend WithEvents GRNewFile As System.Windows.Forms.GroupBox
    Friend WithEvents TxtReser As System.Windows.Forms.TextBox
    Friend WithEvents TxtNameServer As System.Windows.Forms.ComboBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtMin As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnMantenFile As System.Windows.Forms.Button
    Friend WithEvents cboReaders As System.Windows.Forms.ComboBox
    Friend WithEvents txtIdentify As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BtnForgetPass As System.Windows.Forms.Button
    Friend WithEvents LblForgetUser As System.Windows.Forms.Label
End Class
End Namespace
