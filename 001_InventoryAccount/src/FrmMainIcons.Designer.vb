Namespace Inventory_Account
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMainIcons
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainIcons))
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.C0 = New System.Windows.Forms.Button
        Me.CB = New System.Windows.Forms.Button
        Me.CC = New System.Windows.Forms.Button
        Me.C1 = New System.Windows.Forms.Button
        Me.C2 = New System.Windows.Forms.Button
        Me.C3 = New System.Windows.Forms.Button
        Me.C4 = New System.Windows.Forms.Button
        Me.C5 = New System.Windows.Forms.Button
        Me.C6 = New System.Windows.Forms.Button
        Me.C7 = New System.Windows.Forms.Button
        Me.C8 = New System.Windows.Forms.Button
        Me.C9 = New System.Windows.Forms.Button
        Me.TxtTableNo = New System.Windows.Forms.TextBox
        Me.LblTritle = New System.Windows.Forms.Label
        Me.BtnReturnSalesInvoice = New System.Windows.Forms.Button
        Me.BtnPaymentSiteNo = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.BtnReportSalesInvoice = New System.Windows.Forms.Button
        Me.BtnDep = New System.Windows.Forms.Button
        Me.BtnSite = New System.Windows.Forms.Button
        Me.BtnNotes = New System.Windows.Forms.Button
        Me.BtnUsers = New System.Windows.Forms.Button
        Me.BtnCompanyInf = New System.Windows.Forms.Button
        Me.BtnEmployee = New System.Windows.Forms.Button
        Me.BtnReportTransferSite = New System.Windows.Forms.Button
        Me.BtnReportNetwork = New System.Windows.Forms.Button
        Me.BtnItems = New System.Windows.Forms.Button
        Me.FrmLocalOrderPos = New System.Windows.Forms.Button
        Me.BtnOrderGroup = New System.Windows.Forms.Button
        Me.BtnExitUser = New System.Windows.Forms.Button
        Me.FrmTransferSites = New System.Windows.Forms.Button
        Me.BtnGroups = New System.Windows.Forms.Button
        Me.BtnExitSystem = New System.Windows.Forms.Button
        Me.FrmReturnSalesInvoicePos = New System.Windows.Forms.Button
        Me.FrmSalesInvoicePos = New System.Windows.Forms.Button
        Me.FrmBookingCustomer = New System.Windows.Forms.Button
        Me.BtnReportOutOrder = New System.Windows.Forms.Button
        Me.BtnUnit = New System.Windows.Forms.Button
        Me.BtnPrinterCashier = New System.Windows.Forms.Button
        Me.BtnDriver = New System.Windows.Forms.Button
        Me.BtnReportSalesStat = New System.Windows.Forms.Button
        Me.BtnReportReturnOrder = New System.Windows.Forms.Button
        Me.BtnOptions = New System.Windows.Forms.Button
        Me.BtnReportCashierTotal = New System.Windows.Forms.Button
        Me.BtnPlanSite = New System.Windows.Forms.Button
        Me.BtnScreenOrder = New System.Windows.Forms.Button
        Me.LblNameUser = New System.Windows.Forms.Label
        Me.LblDateTime = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Name = "Label3"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.C0)
        Me.Panel1.Controls.Add(Me.CB)
        Me.Panel1.Controls.Add(Me.CC)
        Me.Panel1.Controls.Add(Me.C1)
        Me.Panel1.Controls.Add(Me.C2)
        Me.Panel1.Controls.Add(Me.C3)
        Me.Panel1.Controls.Add(Me.C4)
        Me.Panel1.Controls.Add(Me.C5)
        Me.Panel1.Controls.Add(Me.C6)
        Me.Panel1.Controls.Add(Me.C7)
        Me.Panel1.Controls.Add(Me.C8)
        Me.Panel1.Controls.Add(Me.C9)
        Me.Panel1.Controls.Add(Me.TxtTableNo)
        Me.Panel1.Name = "Panel1"
        '
        'C0
        '
        resources.ApplyResources(Me.C0, "C0")
        Me.C0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C0.Name = "C0"
        Me.C0.UseVisualStyleBackColor = False
        '
        'CB
        '
        resources.ApplyResources(Me.CB, "CB")
        Me.CB.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CB.Name = "CB"
        Me.CB.UseVisualStyleBackColor = False
        '
        'CC
        '
        resources.ApplyResources(Me.CC, "CC")
        Me.CC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CC.Name = "CC"
        Me.CC.UseVisualStyleBackColor = False
        '
        'C1
        '
        resources.ApplyResources(Me.C1, "C1")
        Me.C1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C1.Name = "C1"
        Me.C1.UseVisualStyleBackColor = False
        '
        'C2
        '
        resources.ApplyResources(Me.C2, "C2")
        Me.C2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C2.Name = "C2"
        Me.C2.UseVisualStyleBackColor = False
        '
        'C3
        '
        resources.ApplyResources(Me.C3, "C3")
        Me.C3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C3.Name = "C3"
        Me.C3.UseVisualStyleBackColor = False
        '
        'C4
        '
        resources.ApplyResources(Me.C4, "C4")
        Me.C4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C4.Name = "C4"
        Me.C4.UseVisualStyleBackColor = False
        '
        'C5
        '
        resources.ApplyResources(Me.C5, "C5")
        Me.C5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C5.Name = "C5"
        Me.C5.UseVisualStyleBackColor = False
        '
        'C6
        '
        resources.ApplyResources(Me.C6, "C6")
        Me.C6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C6.Name = "C6"
        Me.C6.UseVisualStyleBackColor = False
        '
        'C7
        '
        resources.ApplyResources(Me.C7, "C7")
        Me.C7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C7.Name = "C7"
        Me.C7.UseVisualStyleBackColor = False
        '
        'C8
        '
        resources.ApplyResources(Me.C8, "C8")
        Me.C8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C8.Name = "C8"
        Me.C8.UseVisualStyleBackColor = False
        '
        'C9
        '
        resources.ApplyResources(Me.C9, "C9")
        Me.C9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.C9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C9.Name = "C9"
        Me.C9.UseVisualStyleBackColor = False
        '
        'TxtTableNo
        '
        resources.ApplyResources(Me.TxtTableNo, "TxtTableNo")
        Me.TxtTableNo.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.TxtTableNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTableNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTableNo.Name = "TxtTableNo"
        '
        'LblTritle
        '
        resources.ApplyResources(Me.LblTritle, "LblTritle")
        Me.LblTritle.BackColor = System.Drawing.Color.Transparent
        Me.LblTritle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTritle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblTritle.Name = "LblTritle"
        Me.LblTritle.Tag = ""
        '
        'BtnReturnSalesInvoice
        '
        resources.ApplyResources(Me.BtnReturnSalesInvoice, "BtnReturnSalesInvoice")
        Me.BtnReturnSalesInvoice.BackColor = System.Drawing.SystemColors.Control
        Me.BtnReturnSalesInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReturnSalesInvoice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnReturnSalesInvoice.Image = My.Resources.Resources.POS31
        Me.BtnReturnSalesInvoice.Name = "BtnReturnSalesInvoice"
        Me.BtnReturnSalesInvoice.UseVisualStyleBackColor = False
        '
        'BtnPaymentSiteNo
        '
        resources.ApplyResources(Me.BtnPaymentSiteNo, "BtnPaymentSiteNo")
        Me.BtnPaymentSiteNo.BackColor = System.Drawing.SystemColors.Control
        Me.BtnPaymentSiteNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPaymentSiteNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnPaymentSiteNo.Image = My.Resources.Resources.POS13
        Me.BtnPaymentSiteNo.Name = "BtnPaymentSiteNo"
        Me.BtnPaymentSiteNo.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        resources.ApplyResources(Me.BtnClose, "BtnClose")
        Me.BtnClose.BackColor = System.Drawing.Color.Transparent
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnClose.Image = My.Resources.Resources.delete_32x32
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnReportSalesInvoice
        '
        resources.ApplyResources(Me.BtnReportSalesInvoice, "BtnReportSalesInvoice")
        Me.BtnReportSalesInvoice.BackColor = System.Drawing.SystemColors.Control
        Me.BtnReportSalesInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReportSalesInvoice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnReportSalesInvoice.Image = My.Resources.Resources.POS8
        Me.BtnReportSalesInvoice.Name = "BtnReportSalesInvoice"
        Me.BtnReportSalesInvoice.UseVisualStyleBackColor = False
        '
        'BtnDep
        '
        resources.ApplyResources(Me.BtnDep, "BtnDep")
        Me.BtnDep.BackColor = System.Drawing.SystemColors.Control
        Me.BtnDep.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnDep.Image = My.Resources.Resources.POS29
        Me.BtnDep.Name = "BtnDep"
        Me.BtnDep.UseVisualStyleBackColor = False
        '
        'BtnSite
        '
        resources.ApplyResources(Me.BtnSite, "BtnSite")
        Me.BtnSite.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnSite.Image = My.Resources.Resources.POS25
        Me.BtnSite.Name = "BtnSite"
        Me.BtnSite.UseVisualStyleBackColor = False
        '
        'BtnNotes
        '
        resources.ApplyResources(Me.BtnNotes, "BtnNotes")
        Me.BtnNotes.BackColor = System.Drawing.SystemColors.Control
        Me.BtnNotes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnNotes.Image = My.Resources.Resources.POS12
        Me.BtnNotes.Name = "BtnNotes"
        Me.BtnNotes.UseVisualStyleBackColor = False
        '
        'BtnUsers
        '
        resources.ApplyResources(Me.BtnUsers, "BtnUsers")
        Me.BtnUsers.BackColor = System.Drawing.SystemColors.Control
        Me.BtnUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUsers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnUsers.Image = My.Resources.Resources.POS11
        Me.BtnUsers.Name = "BtnUsers"
        Me.BtnUsers.UseVisualStyleBackColor = False
        '
        'BtnCompanyInf
        '
        resources.ApplyResources(Me.BtnCompanyInf, "BtnCompanyInf")
        Me.BtnCompanyInf.BackColor = System.Drawing.SystemColors.Control
        Me.BtnCompanyInf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCompanyInf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnCompanyInf.Image = My.Resources.Resources.POS14
        Me.BtnCompanyInf.Name = "BtnCompanyInf"
        Me.BtnCompanyInf.UseVisualStyleBackColor = False
        '
        'BtnEmployee
        '
        resources.ApplyResources(Me.BtnEmployee, "BtnEmployee")
        Me.BtnEmployee.BackColor = System.Drawing.SystemColors.Control
        Me.BtnEmployee.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnEmployee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnEmployee.Image = My.Resources.Resources.POS27
        Me.BtnEmployee.Name = "BtnEmployee"
        Me.BtnEmployee.UseVisualStyleBackColor = False
        '
        'BtnReportTransferSite
        '
        resources.ApplyResources(Me.BtnReportTransferSite, "BtnReportTransferSite")
        Me.BtnReportTransferSite.BackColor = System.Drawing.SystemColors.Control
        Me.BtnReportTransferSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReportTransferSite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnReportTransferSite.Image = My.Resources.Resources.POS26
        Me.BtnReportTransferSite.Name = "BtnReportTransferSite"
        Me.BtnReportTransferSite.UseVisualStyleBackColor = False
        '
        'BtnReportNetwork
        '
        resources.ApplyResources(Me.BtnReportNetwork, "BtnReportNetwork")
        Me.BtnReportNetwork.BackColor = System.Drawing.SystemColors.Control
        Me.BtnReportNetwork.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReportNetwork.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnReportNetwork.Image = My.Resources.Resources.POS3
        Me.BtnReportNetwork.Name = "BtnReportNetwork"
        Me.BtnReportNetwork.UseVisualStyleBackColor = False
        '
        'BtnItems
        '
        resources.ApplyResources(Me.BtnItems, "BtnItems")
        Me.BtnItems.BackColor = System.Drawing.SystemColors.Control
        Me.BtnItems.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnItems.Image = My.Resources.Resources.POS7
        Me.BtnItems.Name = "BtnItems"
        Me.BtnItems.UseVisualStyleBackColor = False
        '
        'FrmLocalOrderPos
        '
        resources.ApplyResources(Me.FrmLocalOrderPos, "FrmLocalOrderPos")
        Me.FrmLocalOrderPos.BackColor = System.Drawing.SystemColors.Control
        Me.FrmLocalOrderPos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FrmLocalOrderPos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrmLocalOrderPos.Image = My.Resources.Resources.POS19
        Me.FrmLocalOrderPos.Name = "FrmLocalOrderPos"
        Me.FrmLocalOrderPos.UseVisualStyleBackColor = False
        '
        'BtnOrderGroup
        '
        resources.ApplyResources(Me.BtnOrderGroup, "BtnOrderGroup")
        Me.BtnOrderGroup.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOrderGroup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOrderGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnOrderGroup.Image = My.Resources.Resources.POS9
        Me.BtnOrderGroup.Name = "BtnOrderGroup"
        Me.BtnOrderGroup.UseVisualStyleBackColor = False
        '
        'BtnExitUser
        '
        resources.ApplyResources(Me.BtnExitUser, "BtnExitUser")
        Me.BtnExitUser.BackColor = System.Drawing.SystemColors.Control
        Me.BtnExitUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExitUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnExitUser.Image = My.Resources.Resources.POS5
        Me.BtnExitUser.Name = "BtnExitUser"
        Me.BtnExitUser.UseVisualStyleBackColor = False
        '
        'FrmTransferSites
        '
        resources.ApplyResources(Me.FrmTransferSites, "FrmTransferSites")
        Me.FrmTransferSites.BackColor = System.Drawing.SystemColors.Control
        Me.FrmTransferSites.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FrmTransferSites.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrmTransferSites.Image = My.Resources.Resources.POS18
        Me.FrmTransferSites.Name = "FrmTransferSites"
        Me.FrmTransferSites.UseVisualStyleBackColor = False
        '
        'BtnGroups
        '
        resources.ApplyResources(Me.BtnGroups, "BtnGroups")
        Me.BtnGroups.BackColor = System.Drawing.SystemColors.Control
        Me.BtnGroups.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGroups.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnGroups.Image = My.Resources.Resources.POS30
        Me.BtnGroups.Name = "BtnGroups"
        Me.BtnGroups.UseVisualStyleBackColor = False
        '
        'BtnExitSystem
        '
        resources.ApplyResources(Me.BtnExitSystem, "BtnExitSystem")
        Me.BtnExitSystem.BackColor = System.Drawing.SystemColors.Control
        Me.BtnExitSystem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExitSystem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnExitSystem.Image = My.Resources.Resources.POS22
        Me.BtnExitSystem.Name = "BtnExitSystem"
        Me.BtnExitSystem.UseVisualStyleBackColor = False
        '
        'FrmReturnSalesInvoicePos
        '
        resources.ApplyResources(Me.FrmReturnSalesInvoicePos, "FrmReturnSalesInvoicePos")
        Me.FrmReturnSalesInvoicePos.BackColor = System.Drawing.SystemColors.Control
        Me.FrmReturnSalesInvoicePos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FrmReturnSalesInvoicePos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrmReturnSalesInvoicePos.Image = My.Resources.Resources.POS20
        Me.FrmReturnSalesInvoicePos.Name = "FrmReturnSalesInvoicePos"
        Me.FrmReturnSalesInvoicePos.UseVisualStyleBackColor = False
        '
        'FrmSalesInvoicePos
        '
        resources.ApplyResources(Me.FrmSalesInvoicePos, "FrmSalesInvoicePos")
        Me.FrmSalesInvoicePos.BackColor = System.Drawing.SystemColors.Control
        Me.FrmSalesInvoicePos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FrmSalesInvoicePos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrmSalesInvoicePos.Image = My.Resources.Resources.POS21
        Me.FrmSalesInvoicePos.Name = "FrmSalesInvoicePos"
        Me.FrmSalesInvoicePos.UseVisualStyleBackColor = False
        '
        'FrmBookingCustomer
        '
        resources.ApplyResources(Me.FrmBookingCustomer, "FrmBookingCustomer")
        Me.FrmBookingCustomer.BackColor = System.Drawing.SystemColors.Control
        Me.FrmBookingCustomer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FrmBookingCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrmBookingCustomer.Image = My.Resources.Resources.POS10
        Me.FrmBookingCustomer.Name = "FrmBookingCustomer"
        Me.FrmBookingCustomer.UseVisualStyleBackColor = False
        '
        'BtnReportOutOrder
        '
        resources.ApplyResources(Me.BtnReportOutOrder, "BtnReportOutOrder")
        Me.BtnReportOutOrder.BackColor = System.Drawing.SystemColors.Control
        Me.BtnReportOutOrder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReportOutOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnReportOutOrder.Image = My.Resources.Resources.POS4
        Me.BtnReportOutOrder.Name = "BtnReportOutOrder"
        Me.BtnReportOutOrder.UseVisualStyleBackColor = False
        '
        'BtnUnit
        '
        resources.ApplyResources(Me.BtnUnit, "BtnUnit")
        Me.BtnUnit.BackColor = System.Drawing.SystemColors.Control
        Me.BtnUnit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUnit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnUnit.Image = My.Resources.Resources.POS24
        Me.BtnUnit.Name = "BtnUnit"
        Me.BtnUnit.UseVisualStyleBackColor = False
        '
        'BtnPrinterCashier
        '
        resources.ApplyResources(Me.BtnPrinterCashier, "BtnPrinterCashier")
        Me.BtnPrinterCashier.BackColor = System.Drawing.SystemColors.Control
        Me.BtnPrinterCashier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPrinterCashier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnPrinterCashier.Image = My.Resources.Resources.POS23
        Me.BtnPrinterCashier.Name = "BtnPrinterCashier"
        Me.BtnPrinterCashier.UseVisualStyleBackColor = False
        '
        'BtnDriver
        '
        resources.ApplyResources(Me.BtnDriver, "BtnDriver")
        Me.BtnDriver.BackColor = System.Drawing.SystemColors.Control
        Me.BtnDriver.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDriver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnDriver.Image = My.Resources.Resources.POS1
        Me.BtnDriver.Name = "BtnDriver"
        Me.BtnDriver.UseVisualStyleBackColor = False
        '
        'BtnReportSalesStat
        '
        resources.ApplyResources(Me.BtnReportSalesStat, "BtnReportSalesStat")
        Me.BtnReportSalesStat.BackColor = System.Drawing.SystemColors.Control
        Me.BtnReportSalesStat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReportSalesStat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnReportSalesStat.Image = My.Resources.Resources.POS17
        Me.BtnReportSalesStat.Name = "BtnReportSalesStat"
        Me.BtnReportSalesStat.UseVisualStyleBackColor = False
        '
        'BtnReportReturnOrder
        '
        resources.ApplyResources(Me.BtnReportReturnOrder, "BtnReportReturnOrder")
        Me.BtnReportReturnOrder.BackColor = System.Drawing.SystemColors.Control
        Me.BtnReportReturnOrder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReportReturnOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnReportReturnOrder.Image = My.Resources.Resources.POS28
        Me.BtnReportReturnOrder.Name = "BtnReportReturnOrder"
        Me.BtnReportReturnOrder.UseVisualStyleBackColor = False
        '
        'BtnOptions
        '
        resources.ApplyResources(Me.BtnOptions, "BtnOptions")
        Me.BtnOptions.BackColor = System.Drawing.SystemColors.Control
        Me.BtnOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOptions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnOptions.Image = My.Resources.Resources.POS2
        Me.BtnOptions.Name = "BtnOptions"
        Me.BtnOptions.UseVisualStyleBackColor = False
        '
        'BtnReportCashierTotal
        '
        resources.ApplyResources(Me.BtnReportCashierTotal, "BtnReportCashierTotal")
        Me.BtnReportCashierTotal.BackColor = System.Drawing.SystemColors.Control
        Me.BtnReportCashierTotal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReportCashierTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnReportCashierTotal.Image = My.Resources.Resources.POS15
        Me.BtnReportCashierTotal.Name = "BtnReportCashierTotal"
        Me.BtnReportCashierTotal.UseVisualStyleBackColor = False
        '
        'BtnPlanSite
        '
        resources.ApplyResources(Me.BtnPlanSite, "BtnPlanSite")
        Me.BtnPlanSite.BackColor = System.Drawing.SystemColors.Control
        Me.BtnPlanSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPlanSite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnPlanSite.Image = My.Resources.Resources.POS6
        Me.BtnPlanSite.Name = "BtnPlanSite"
        Me.BtnPlanSite.UseVisualStyleBackColor = False
        '
        'BtnScreenOrder
        '
        resources.ApplyResources(Me.BtnScreenOrder, "BtnScreenOrder")
        Me.BtnScreenOrder.BackColor = System.Drawing.SystemColors.Control
        Me.BtnScreenOrder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnScreenOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnScreenOrder.Image = My.Resources.Resources.POS16
        Me.BtnScreenOrder.Name = "BtnScreenOrder"
        Me.BtnScreenOrder.UseVisualStyleBackColor = False
        '
        'LblNameUser
        '
        resources.ApplyResources(Me.LblNameUser, "LblNameUser")
        Me.LblNameUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblNameUser.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblNameUser.Name = "LblNameUser"
        Me.LblNameUser.Tag = ""
        '
        'LblDateTime
        '
        resources.ApplyResources(Me.LblDateTime, "LblDateTime")
        Me.LblDateTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblDateTime.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblDateTime.Name = "LblDateTime"
        Me.LblDateTime.Tag = ""
        '
        'FrmMainIcons
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.LblDateTime)
        Me.Controls.Add(Me.LblNameUser)
        Me.Controls.Add(Me.BtnPaymentSiteNo)
        Me.Controls.Add(Me.LblTritle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnReturnSalesInvoice)
        Me.Controls.Add(Me.BtnReportSalesInvoice)
        Me.Controls.Add(Me.BtnDep)
        Me.Controls.Add(Me.BtnSite)
        Me.Controls.Add(Me.BtnNotes)
        Me.Controls.Add(Me.BtnUsers)
        Me.Controls.Add(Me.BtnCompanyInf)
        Me.Controls.Add(Me.BtnEmployee)
        Me.Controls.Add(Me.BtnReportTransferSite)
        Me.Controls.Add(Me.BtnReportNetwork)
        Me.Controls.Add(Me.BtnItems)
        Me.Controls.Add(Me.FrmLocalOrderPos)
        Me.Controls.Add(Me.BtnOrderGroup)
        Me.Controls.Add(Me.BtnExitUser)
        Me.Controls.Add(Me.FrmTransferSites)
        Me.Controls.Add(Me.BtnGroups)
        Me.Controls.Add(Me.BtnExitSystem)
        Me.Controls.Add(Me.FrmReturnSalesInvoicePos)
        Me.Controls.Add(Me.FrmSalesInvoicePos)
        Me.Controls.Add(Me.FrmBookingCustomer)
        Me.Controls.Add(Me.BtnReportOutOrder)
        Me.Controls.Add(Me.BtnUnit)
        Me.Controls.Add(Me.BtnPrinterCashier)
        Me.Controls.Add(Me.BtnDriver)
        Me.Controls.Add(Me.BtnReportSalesStat)
        Me.Controls.Add(Me.BtnReportReturnOrder)
        Me.Controls.Add(Me.BtnOptions)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnReportCashierTotal)
        Me.Controls.Add(Me.BtnPlanSite)
        Me.Controls.Add(Me.BtnScreenOrder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmMainIcons"
        Me.ShowIcon = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnReportCashierTotal As System.Windows.Forms.Button
    Friend WithEvents BtnPlanSite As System.Windows.Forms.Button
    Friend WithEvents BtnScreenOrder As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnOptions As System.Windows.Forms.Button
    Friend WithEvents BtnReportReturnOrder As System.Windows.Forms.Button
    Friend WithEvents BtnReportSalesStat As System.Windows.Forms.Button
    Friend WithEvents BtnDriver As System.Windows.Forms.Button
    Friend WithEvents BtnUnit As System.Windows.Forms.Button
    Friend WithEvents BtnPrinterCashier As System.Windows.Forms.Button
    Friend WithEvents BtnExitSystem As System.Windows.Forms.Button
    Friend WithEvents FrmReturnSalesInvoicePos As System.Windows.Forms.Button
    Friend WithEvents FrmSalesInvoicePos As System.Windows.Forms.Button
    Friend WithEvents FrmBookingCustomer As System.Windows.Forms.Button
    Friend WithEvents BtnReportOutOrder As System.Windows.Forms.Button
    Friend WithEvents BtnGroups As System.Windows.Forms.Button
    Friend WithEvents BtnOrderGroup As System.Windows.Forms.Button
    Friend WithEvents BtnExitUser As System.Windows.Forms.Button
    Friend WithEvents FrmTransferSites As System.Windows.Forms.Button
    Friend WithEvents FrmLocalOrderPos As System.Windows.Forms.Button
    Friend WithEvents BtnItems As System.Windows.Forms.Button
    Friend WithEvents BtnReportNetwork As System.Windows.Forms.Button
    Friend WithEvents BtnReportTransferSite As System.Windows.Forms.Button
    Friend WithEvents BtnEmployee As System.Windows.Forms.Button
    Friend WithEvents BtnUsers As System.Windows.Forms.Button
    Friend WithEvents BtnCompanyInf As System.Windows.Forms.Button
    Friend WithEvents BtnNotes As System.Windows.Forms.Button
    Friend WithEvents BtnSite As System.Windows.Forms.Button
    Friend WithEvents BtnDep As System.Windows.Forms.Button
    Friend WithEvents BtnReportSalesInvoice As System.Windows.Forms.Button
    Friend WithEvents BtnReturnSalesInvoice As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C0 As System.Windows.Forms.Button
    Friend WithEvents CB As System.Windows.Forms.Button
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
    Friend WithEvents TxtTableNo As System.Windows.Forms.TextBox
    Friend WithEvents LblTritle As System.Windows.Forms.Label
    Friend WithEvents BtnPaymentSiteNo As System.Windows.Forms.Button
    Friend WithEvents LblNameUser As System.Windows.Forms.Label
    Friend WithEvents LblDateTime As System.Windows.Forms.Label
End Class
End Namespace
