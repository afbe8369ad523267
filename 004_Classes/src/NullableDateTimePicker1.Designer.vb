<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NullableDateTimePicker1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NullableDateTimePicker1))
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox
        Me.TxtMonth = New System.Windows.Forms.TextBox
        Me.TxtDay = New System.Windows.Forms.TextBox
        Me.TxtYear = New System.Windows.Forms.TextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Day = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.StartMounth = New System.Windows.Forms.ToolStripMenuItem
        Me.EndMounth = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.StartYear = New System.Windows.Forms.ToolStripMenuItem
        Me.EndYear = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.StartPeriod = New System.Windows.Forms.ToolStripMenuItem
        Me.EndPeriod = New System.Windows.Forms.ToolStripMenuItem
        Me.BtnShow = New System.Windows.Forms.Panel
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.AsciiOnly = True
        Me.MaskedTextBox1.BeepOnError = True
        Me.MaskedTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.MaskedTextBox1, "MaskedTextBox1")
        Me.MaskedTextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        '
        'TxtMonth
        '
        Me.TxtMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtMonth, "TxtMonth")
        Me.TxtMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtMonth.Name = "TxtMonth"
        '
        'TxtDay
        '
        Me.TxtDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtDay, "TxtDay")
        Me.TxtDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtDay.Name = "TxtDay"
        '
        'TxtYear
        '
        Me.TxtYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtYear.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TxtYear.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.TxtYear, "TxtYear")
        Me.TxtYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtYear.Name = "TxtYear"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Day, Me.ToolStripSeparator1, Me.StartMounth, Me.EndMounth, Me.ToolStripSeparator2, Me.StartYear, Me.EndYear, Me.ToolStripSeparator3, Me.StartPeriod, Me.EndPeriod})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'Day
        '
        resources.ApplyResources(Me.Day, "Day")
        Me.Day.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Day.Name = "Day"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'StartMounth
        '
        resources.ApplyResources(Me.StartMounth, "StartMounth")
        Me.StartMounth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StartMounth.Name = "StartMounth"
        '
        'EndMounth
        '
        resources.ApplyResources(Me.EndMounth, "EndMounth")
        Me.EndMounth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EndMounth.Name = "EndMounth"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'StartYear
        '
        resources.ApplyResources(Me.StartYear, "StartYear")
        Me.StartYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StartYear.Name = "StartYear"
        '
        'EndYear
        '
        resources.ApplyResources(Me.EndYear, "EndYear")
        Me.EndYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EndYear.Name = "EndYear"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'StartPeriod
        '
        resources.ApplyResources(Me.StartPeriod, "StartPeriod")
        Me.StartPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.StartPeriod.Name = "StartPeriod"
        '
        'EndPeriod
        '
        resources.ApplyResources(Me.EndPeriod, "EndPeriod")
        Me.EndPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EndPeriod.Name = "EndPeriod"
        '
        'BtnShow
        '
        Me.BtnShow.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.BtnShow, "BtnShow")
        Me.BtnShow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BtnShow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnShow.Name = "BtnShow"
        '
        'NullableDateTimePicker1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.TxtMonth)
        Me.Controls.Add(Me.TxtDay)
        Me.Controls.Add(Me.TxtYear)
        Me.Controls.Add(Me.MaskedTextBox1)
        Me.Name = "NullableDateTimePicker1"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox

    Friend WithEvents TxtMonth As System.Windows.Forms.TextBox
    Friend WithEvents TxtDay As System.Windows.Forms.TextBox
    Friend WithEvents TxtYear As System.Windows.Forms.TextBox
    Friend WithEvents BtnShow As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Day As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartMounth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndMounth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartPeriod As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndPeriod As System.Windows.Forms.ToolStripMenuItem

End Class
