<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPaymentInvoicePosSub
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPaymentInvoicePosSub))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtAmoutBank = New System.Windows.Forms.TextBox()
        Me.TxtAmountCash = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtRemain = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtPayment = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNet = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.C0 = New System.Windows.Forms.Button()
        Me.CC = New System.Windows.Forms.Button()
        Me.CP = New System.Windows.Forms.Button()
        Me.C1 = New System.Windows.Forms.Button()
        Me.C3 = New System.Windows.Forms.Button()
        Me.C2 = New System.Windows.Forms.Button()
        Me.C4 = New System.Windows.Forms.Button()
        Me.C6 = New System.Windows.Forms.Button()
        Me.C7 = New System.Windows.Forms.Button()
        Me.C8 = New System.Windows.Forms.Button()
        Me.C5 = New System.Windows.Forms.Button()
        Me.C9 = New System.Windows.Forms.Button()
        Me.TxtCommAmount = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtAmountPoint = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnVis = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SalesManCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SalName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtRoundAmount = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BtnQitaf = New System.Windows.Forms.Button()
        Me.BtnFu = New System.Windows.Forms.Button()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.TxtInvoiceID = New System.Windows.Forms.Label()
        Me.TxtInvoiceCode = New System.Windows.Forms.Label()
        Me.TxtSiteNo = New System.Windows.Forms.Label()
        Me.ListFund = New System.Windows.Forms.ListBox()
        Me.ListTypeCard = New System.Windows.Forms.ListBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.BackColor = System.Drawing.Color.Khaki
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Name = "Label27"
        Me.Label27.Tag = ""
        '
        'TxtAmoutBank
        '
        resources.ApplyResources(Me.TxtAmoutBank, "TxtAmoutBank")
        Me.TxtAmoutBank.BackColor = System.Drawing.Color.White
        Me.TxtAmoutBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmoutBank.ForeColor = System.Drawing.Color.Maroon
        Me.TxtAmoutBank.Name = "TxtAmoutBank"
        '
        'TxtAmountCash
        '
        resources.ApplyResources(Me.TxtAmountCash, "TxtAmountCash")
        Me.TxtAmountCash.BackColor = System.Drawing.Color.White
        Me.TxtAmountCash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmountCash.ForeColor = System.Drawing.Color.Maroon
        Me.TxtAmountCash.Name = "TxtAmountCash"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.ForeColor = System.Drawing.Color.Maroon
        Me.Label23.Name = "Label23"
        Me.Label23.Tag = ""
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Label22.Name = "Label22"
        Me.Label22.Tag = ""
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Khaki
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Name = "Label17"
        Me.Label17.Tag = ""
        '
        'TxtRemain
        '
        resources.ApplyResources(Me.TxtRemain, "TxtRemain")
        Me.TxtRemain.BackColor = System.Drawing.Color.White
        Me.TxtRemain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRemain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtRemain.Name = "TxtRemain"
        Me.TxtRemain.ReadOnly = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Name = "Label4"
        Me.Label4.Tag = ""
        '
        'TxtPayment
        '
        resources.ApplyResources(Me.TxtPayment, "TxtPayment")
        Me.TxtPayment.BackColor = System.Drawing.Color.White
        Me.TxtPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtPayment.Name = "TxtPayment"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Name = "Label3"
        Me.Label3.Tag = ""
        '
        'TxtNet
        '
        resources.ApplyResources(Me.TxtNet, "TxtNet")
        Me.TxtNet.BackColor = System.Drawing.Color.White
        Me.TxtNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNet.ForeColor = System.Drawing.Color.Navy
        Me.TxtNet.Name = "TxtNet"
        Me.TxtNet.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Name = "Label2"
        Me.Label2.Tag = ""
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.C0)
        Me.Panel1.Controls.Add(Me.CC)
        Me.Panel1.Controls.Add(Me.CP)
        Me.Panel1.Controls.Add(Me.C1)
        Me.Panel1.Controls.Add(Me.C3)
        Me.Panel1.Controls.Add(Me.C2)
        Me.Panel1.Controls.Add(Me.C4)
        Me.Panel1.Controls.Add(Me.C6)
        Me.Panel1.Controls.Add(Me.C7)
        Me.Panel1.Controls.Add(Me.C8)
        Me.Panel1.Controls.Add(Me.C5)
        Me.Panel1.Controls.Add(Me.C9)
        Me.Panel1.Name = "Panel1"
        '
        'C0
        '
        Me.C0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C0, "C0")
        Me.C0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C0.Name = "C0"
        Me.C0.UseVisualStyleBackColor = False
        '
        'CC
        '
        Me.CC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.CC, "CC")
        Me.CC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CC.Name = "CC"
        Me.CC.UseVisualStyleBackColor = False
        '
        'CP
        '
        Me.CP.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.CP, "CP")
        Me.CP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CP.Name = "CP"
        Me.CP.UseVisualStyleBackColor = False
        '
        'C1
        '
        Me.C1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C1, "C1")
        Me.C1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C1.Name = "C1"
        Me.C1.UseVisualStyleBackColor = False
        '
        'C3
        '
        Me.C3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C3, "C3")
        Me.C3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C3.Name = "C3"
        Me.C3.UseVisualStyleBackColor = False
        '
        'C2
        '
        Me.C2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C2, "C2")
        Me.C2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C2.Name = "C2"
        Me.C2.UseVisualStyleBackColor = False
        '
        'C4
        '
        Me.C4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C4, "C4")
        Me.C4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C4.Name = "C4"
        Me.C4.UseVisualStyleBackColor = False
        '
        'C6
        '
        Me.C6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C6, "C6")
        Me.C6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C6.Name = "C6"
        Me.C6.UseVisualStyleBackColor = False
        '
        'C7
        '
        Me.C7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C7, "C7")
        Me.C7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C7.Name = "C7"
        Me.C7.UseVisualStyleBackColor = False
        '
        'C8
        '
        Me.C8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C8, "C8")
        Me.C8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C8.Name = "C8"
        Me.C8.UseVisualStyleBackColor = False
        '
        'C5
        '
        Me.C5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C5, "C5")
        Me.C5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C5.Name = "C5"
        Me.C5.UseVisualStyleBackColor = False
        '
        'C9
        '
        Me.C9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.C9, "C9")
        Me.C9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C9.Name = "C9"
        Me.C9.UseVisualStyleBackColor = False
        '
        'TxtCommAmount
        '
        resources.ApplyResources(Me.TxtCommAmount, "TxtCommAmount")
        Me.TxtCommAmount.BackColor = System.Drawing.Color.White
        Me.TxtCommAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCommAmount.ForeColor = System.Drawing.Color.Navy
        Me.TxtCommAmount.Name = "TxtCommAmount"
        Me.TxtCommAmount.ReadOnly = True
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Name = "Panel3"
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Name = "Panel4"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Name = "Label6"
        Me.Label6.Tag = ""
        '
        'TxtAmountPoint
        '
        resources.ApplyResources(Me.TxtAmountPoint, "TxtAmountPoint")
        Me.TxtAmountPoint.BackColor = System.Drawing.Color.White
        Me.TxtAmountPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmountPoint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TxtAmountPoint.ForeColor = System.Drawing.Color.Maroon
        Me.TxtAmountPoint.Name = "TxtAmountPoint"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Khaki
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = ""
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'BtnVis
        '
        resources.ApplyResources(Me.BtnVis, "BtnVis")
        Me.BtnVis.BackColor = System.Drawing.Color.Khaki
        Me.BtnVis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnVis.ForeColor = System.Drawing.Color.Black
        Me.BtnVis.Image = My.Resources.Resources.payment_card_icon
        Me.BtnVis.Name = "BtnVis"
        Me.ToolTip1.SetToolTip(Me.BtnVis, resources.GetString("BtnVis.ToolTip"))
        Me.BtnVis.UseVisualStyleBackColor = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Khaki
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        '
        'Panel7
        '
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Name = "Panel7"
        '
        'DGVINVOICE
        '
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToResizeColumns = False
        Me.DGVINVOICE.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LemonChiffon
        Me.DGVINVOICE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
        Me.DGVINVOICE.BackgroundColor = System.Drawing.Color.PapayaWhip
        Me.DGVINVOICE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.ColumnHeadersVisible = False
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.SalesManCode, Me.SalName})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Cairo SemiBold", 16.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVINVOICE.RowHeadersVisible = False
        Me.DGVINVOICE.RowTemplate.Height = 41
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Sr
        '
        Me.Sr.DataPropertyName = "Sr"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.Sr.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Sr, "Sr")
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = True
        Me.Sr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SalesManCode
        '
        Me.SalesManCode.DataPropertyName = "SalesManCode"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Navy
        Me.SalesManCode.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.SalesManCode, "SalesManCode")
        Me.SalesManCode.Name = "SalesManCode"
        Me.SalesManCode.ReadOnly = True
        Me.SalesManCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SalName
        '
        Me.SalName.DataPropertyName = "SalName"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        Me.SalName.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.SalName, "SalName")
        Me.SalName.Name = "SalName"
        Me.SalName.ReadOnly = True
        Me.SalName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TxtRoundAmount
        '
        resources.ApplyResources(Me.TxtRoundAmount, "TxtRoundAmount")
        Me.TxtRoundAmount.BackColor = System.Drawing.Color.White
        Me.TxtRoundAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRoundAmount.ForeColor = System.Drawing.Color.Navy
        Me.TxtRoundAmount.Name = "TxtRoundAmount"
        Me.TxtRoundAmount.ReadOnly = True
        '
        'Panel6
        '
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Name = "Panel6"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Name = "Panel2"
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Name = "Panel5"
        '
        'Panel8
        '
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Name = "Panel8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Khaki
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        Me.Label7.Tag = ""
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Khaki
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Name = "Label10"
        Me.Label10.Tag = ""
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Khaki
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        Me.Label11.Tag = ""
        '
        'BtnQitaf
        '
        resources.ApplyResources(Me.BtnQitaf, "BtnQitaf")
        Me.BtnQitaf.BackColor = System.Drawing.Color.Khaki
        Me.BtnQitaf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQitaf.ForeColor = System.Drawing.Color.Black
        Me.BtnQitaf.Image = My.Resources.Resources.Gift_icon
        Me.BtnQitaf.Name = "BtnQitaf"
        Me.BtnQitaf.UseVisualStyleBackColor = False
        '
        'BtnFu
        '
        resources.ApplyResources(Me.BtnFu, "BtnFu")
        Me.BtnFu.BackColor = System.Drawing.Color.Khaki
        Me.BtnFu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFu.ForeColor = System.Drawing.Color.Black
        Me.BtnFu.Image = My.Resources.Resources.cash_icon
        Me.BtnFu.Name = "BtnFu"
        Me.BtnFu.UseVisualStyleBackColor = False
        '
        'BtnUndo
        '
        resources.ApplyResources(Me.BtnUndo, "BtnUndo")
        Me.BtnUndo.BackColor = System.Drawing.Color.Wheat
        Me.BtnUndo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUndo.ForeColor = System.Drawing.Color.Black
        Me.BtnUndo.Image = My.Resources.Resources.undo_32x32
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.UseVisualStyleBackColor = False
        '
        'BtnOk
        '
        resources.ApplyResources(Me.BtnOk, "BtnOk")
        Me.BtnOk.BackColor = System.Drawing.Color.Wheat
        Me.BtnOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOk.ForeColor = System.Drawing.Color.Black
        Me.BtnOk.Image = My.Resources.Resources.save_32x32
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'TxtInvoiceID
        '
        resources.ApplyResources(Me.TxtInvoiceID, "TxtInvoiceID")
        Me.TxtInvoiceID.BackColor = System.Drawing.Color.Khaki
        Me.TxtInvoiceID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvoiceID.ForeColor = System.Drawing.Color.Black
        Me.TxtInvoiceID.Name = "TxtInvoiceID"
        Me.TxtInvoiceID.Tag = ""
        '
        'TxtInvoiceCode
        '
        resources.ApplyResources(Me.TxtInvoiceCode, "TxtInvoiceCode")
        Me.TxtInvoiceCode.BackColor = System.Drawing.Color.Khaki
        Me.TxtInvoiceCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvoiceCode.ForeColor = System.Drawing.Color.Black
        Me.TxtInvoiceCode.Name = "TxtInvoiceCode"
        Me.TxtInvoiceCode.Tag = ""
        '
        'TxtSiteNo
        '
        resources.ApplyResources(Me.TxtSiteNo, "TxtSiteNo")
        Me.TxtSiteNo.BackColor = System.Drawing.Color.Khaki
        Me.TxtSiteNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSiteNo.ForeColor = System.Drawing.Color.Black
        Me.TxtSiteNo.Name = "TxtSiteNo"
        Me.TxtSiteNo.Tag = ""
        '
        'ListFund
        '
        resources.ApplyResources(Me.ListFund, "ListFund")
        Me.ListFund.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListFund.ForeColor = System.Drawing.Color.Navy
        Me.ListFund.FormattingEnabled = True
        Me.ListFund.Name = "ListFund"
        '
        'ListTypeCard
        '
        resources.ApplyResources(Me.ListTypeCard, "ListTypeCard")
        Me.ListTypeCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListTypeCard.ForeColor = System.Drawing.Color.Maroon
        Me.ListTypeCard.FormattingEnabled = True
        Me.ListTypeCard.Name = "ListTypeCard"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Khaki
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Name = "Label8"
        Me.Label8.Tag = ""
        '
        'FrmPaymentInvoicePosSub
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.ListFund)
        Me.Controls.Add(Me.ListTypeCard)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnQitaf)
        Me.Controls.Add(Me.BtnVis)
        Me.Controls.Add(Me.BtnFu)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtAmountPoint)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.TxtRemain)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtPayment)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtNet)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.TxtAmoutBank)
        Me.Controls.Add(Me.TxtAmountCash)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TxtRoundAmount)
        Me.Controls.Add(Me.TxtCommAmount)
        Me.Controls.Add(Me.TxtInvoiceID)
        Me.Controls.Add(Me.TxtInvoiceCode)
        Me.Controls.Add(Me.TxtSiteNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPaymentInvoicePosSub"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtAmoutBank As System.Windows.Forms.TextBox
    Friend WithEvents TxtAmountCash As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtRemain As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNet As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents TxtPayment As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtAmountPoint As System.Windows.Forms.TextBox
    Friend WithEvents C0 As System.Windows.Forms.Button
    Friend WithEvents CP As System.Windows.Forms.Button
    Friend WithEvents CC As System.Windows.Forms.Button
    Friend WithEvents C1 As System.Windows.Forms.Button
    Friend WithEvents C2 As System.Windows.Forms.Button
    Friend WithEvents C3 As System.Windows.Forms.Button
    Friend WithEvents C4 As System.Windows.Forms.Button
    Friend WithEvents C5 As System.Windows.Forms.Button
    Friend WithEvents C6 As System.Windows.Forms.Button
    Friend WithEvents C7 As System.Windows.Forms.Button
    Friend WithEvents C8 As System.Windows.Forms.Button
    Friend WithEvents C9 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCommAmount As System.Windows.Forms.TextBox
    Friend WithEvents TxtRoundAmount As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents BtnFu As System.Windows.Forms.Button
    Friend WithEvents BtnVis As System.Windows.Forms.Button
    Friend WithEvents BtnQitaf As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtInvoiceID As System.Windows.Forms.Label
    Friend WithEvents TxtInvoiceCode As System.Windows.Forms.Label
    Friend WithEvents TxtSiteNo As System.Windows.Forms.Label
    Friend WithEvents ListFund As System.Windows.Forms.ListBox
    Friend WithEvents ListTypeCard As System.Windows.Forms.ListBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalesManCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
