Namespace Inventory_Account
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInformationSystem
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInformationSystem))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblEndYear = New System.Windows.Forms.Label()
        Me.LBLYearName = New System.Windows.Forms.Label()
        Me.LblBeginYear = New System.Windows.Forms.Label()
        Me.LBLBeginSupport = New System.Windows.Forms.Label()
        Me.LBLEndSupport = New System.Windows.Forms.Label()
        Me.LBLSupport = New System.Windows.Forms.Label()
        Me.LBLMP = New System.Windows.Forms.Label()
        Me.LBLFileName = New System.Windows.Forms.Label()
        Me.LblLoction = New System.Windows.Forms.Label()
        Me.LBLFileStatus = New System.Windows.Forms.Label()
        Me.LBLVisienNo = New System.Windows.Forms.Label()
        Me.LBLCPU = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.LightGray
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.LightGray
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.LightGray
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.LightGray
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.LightGray
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.LightGray
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.LightGray
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Name = "Label18"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.LightGray
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.LightGray
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.LightGray
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.LightGray
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Name = "Label24"
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'LblEndYear
        '
        resources.ApplyResources(Me.LblEndYear, "LblEndYear")
        Me.LblEndYear.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEndYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEndYear.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LblEndYear.Name = "LblEndYear"
        '
        'LBLYearName
        '
        resources.ApplyResources(Me.LBLYearName, "LBLYearName")
        Me.LBLYearName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBLYearName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLYearName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LBLYearName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLYearName.Name = "LBLYearName"
        '
        'LblBeginYear
        '
        resources.ApplyResources(Me.LblBeginYear, "LblBeginYear")
        Me.LblBeginYear.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBeginYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBeginYear.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LblBeginYear.Name = "LblBeginYear"
        '
        'LBLBeginSupport
        '
        resources.ApplyResources(Me.LBLBeginSupport, "LBLBeginSupport")
        Me.LBLBeginSupport.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBLBeginSupport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLBeginSupport.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLBeginSupport.Name = "LBLBeginSupport"
        '
        'LBLEndSupport
        '
        resources.ApplyResources(Me.LBLEndSupport, "LBLEndSupport")
        Me.LBLEndSupport.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBLEndSupport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLEndSupport.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLEndSupport.Name = "LBLEndSupport"
        '
        'LBLSupport
        '
        resources.ApplyResources(Me.LBLSupport, "LBLSupport")
        Me.LBLSupport.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBLSupport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLSupport.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLSupport.Name = "LBLSupport"
        '
        'LBLMP
        '
        resources.ApplyResources(Me.LBLMP, "LBLMP")
        Me.LBLMP.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBLMP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLMP.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLMP.Name = "LBLMP"
        '
        'LBLFileName
        '
        resources.ApplyResources(Me.LBLFileName, "LBLFileName")
        Me.LBLFileName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBLFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLFileName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLFileName.Name = "LBLFileName"
        '
        'LblLoction
        '
        resources.ApplyResources(Me.LblLoction, "LblLoction")
        Me.LblLoction.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblLoction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLoction.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LblLoction.Name = "LblLoction"
        '
        'LBLFileStatus
        '
        resources.ApplyResources(Me.LBLFileStatus, "LBLFileStatus")
        Me.LBLFileStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBLFileStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLFileStatus.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLFileStatus.Name = "LBLFileStatus"
        '
        'LBLVisienNo
        '
        resources.ApplyResources(Me.LBLVisienNo, "LBLVisienNo")
        Me.LBLVisienNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBLVisienNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLVisienNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLVisienNo.Name = "LBLVisienNo"
        '
        'LBLCPU
        '
        resources.ApplyResources(Me.LBLCPU, "LBLCPU")
        Me.LBLCPU.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBLCPU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLCPU.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLCPU.Name = "LBLCPU"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'Me
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblEndYear)
        Me.Controls.Add(Me.LBLYearName)
        Me.Controls.Add(Me.LblBeginYear)
        Me.Controls.Add(Me.LBLBeginSupport)
        Me.Controls.Add(Me.LBLEndSupport)
        Me.Controls.Add(Me.LBLSupport)
        Me.Controls.Add(Me.LBLMP)
        Me.Controls.Add(Me.LBLFileName)
        Me.Controls.Add(Me.LblLoction)
        Me.Controls.Add(Me.LBLFileStatus)
        Me.Controls.Add(Me.LBLVisienNo)
        Me.Controls.Add(Me.LBLCPU)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInformationSystem"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblEndYear As System.Windows.Forms.Label
    Friend WithEvents LBLYearName As System.Windows.Forms.Label
    Friend WithEvents LblBeginYear As System.Windows.Forms.Label
    Friend WithEvents LBLBeginSupport As System.Windows.Forms.Label
    Friend WithEvents LBLEndSupport As System.Windows.Forms.Label
    Friend WithEvents LBLSupport As System.Windows.Forms.Label
    Friend WithEvents LBLMP As System.Windows.Forms.Label
    Friend WithEvents LBLFileName As System.Windows.Forms.Label
    Friend WithEvents LblLoction As System.Windows.Forms.Label
    Friend WithEvents LBLFileStatus As System.Windows.Forms.Label
    Friend WithEvents LBLVisienNo As System.Windows.Forms.Label
    Friend WithEvents LBLCPU As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
End Namespace
