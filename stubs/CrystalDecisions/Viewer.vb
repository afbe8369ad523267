' Stand-in for the Crystal Reports runtime, not the real renderer: the report viewer shows the
' report's plain-text rendering in a read-only text box.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly Page As New System.Windows.Forms.TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = System.Windows.Forms.ScrollBars.Both, .WordWrap = False, .Dock = System.Windows.Forms.DockStyle.Fill, .Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 10)}
        Private Source As Object

        Public Sub New()
            Controls.Add(Page)
        End Sub

        ''' <summary>The report shown: a ReportDocument, rendered when it is set.</summary>
        Public Property ReportSource As Object
            Get
                Return Source
            End Get
            Set(ByVal value As Object)
                Source = value
                Page.Text = If(TypeOf value Is ReportDocument, CType(value, ReportDocument).Render("(preview)"), "").Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf)
            End Set
        End Property
    End Class
End Namespace
