Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms

''' <summary>
''' The report window: shows the report that ClsReport.SetvaluesForReport prepared, with the
''' parameters its caller passes. Parameter names: Per, Per1, … in the order the caller gives
''' them, ShowPrice (False when the user may not see prices), CopyNo, and User and Branch from
''' ClsReport.Setvalues.
''' </summary>
Public Class FrmMainReport
    Inherits Form

    Friend WithEvents CrystalReportViewer1 As CrystalReportViewer
    Private ReadOnly Report As New ReportDocument

    ''' <summary>The copy number printed on the report (the invoice's print count).</summary>
    Public CopyNo As Integer

    Public Sub New()
        CrystalReportViewer1 = New CrystalReportViewer With {.Dock = DockStyle.Fill, .Name = "CrystalReportViewer1"}
        Controls.Add(CrystalReportViewer1)
        Name = "FrmMainReport"
        Size = New Size(900, 650)
        Report.Load(ReportPath)
        Text = ReportPath.Substring(ReportPath.LastIndexOfAny({"\"c, "/"c}) + 1)
        If ReportDataSet IsNot Nothing Then
            If ReportDataSet.Tables.Contains(ReportTableName) Then
                Report.SetDataSource(ReportDataSet.Tables(ReportTableName))
            Else
                Report.SetDataSource(ReportDataSet)
            End If
        End If
        SetParameter("User", UserName)
        SetParameter("Branch", BranchName)
    End Sub

    ''' <summary>Per: the report's kind; Per1: the amount in words; ShowPrice: whether prices show.</summary>
    Public Sub GetValueHi(ByVal Per As Integer, ByVal Per1 As String, ByVal ShowPrice As Boolean)
        SetParameter("Per", Per)
        SetParameter("Per1", Per1)
        SetParameter("ShowPrice", ShowPrice)
    End Sub

    ''' <summary>As GetValueHi, with Per2 (the order's code), Per3 and Per4.</summary>
    Public Sub GetValueHi5(ByVal Per As Integer, ByVal Per1 As String, ByVal Per2 As String, ByVal Per3 As String, ByVal ShowPrice As Boolean, ByVal Per4 As String)
        GetValueHi(Per, Per1, ShowPrice)
        SetParameter("Per2", Per2)
        SetParameter("Per3", Per3)
        SetParameter("Per4", Per4)
    End Sub

    ''' <summary>Per: the report's kind; Per1: the header (company and branch); Per2: the title or footer.</summary>
    Public Sub GetValue3(ByVal Per As Integer, ByVal Per1 As String, ByVal Per2 As String)
        SetParameter("Per", Per)
        SetParameter("Per1", Per1)
        SetParameter("Per2", Per2)
    End Sub

    Private Sub SetParameter(ByVal Name As String, ByVal Value As Object)
        Dim Field As ParameterFieldDefinition = Report.DataDefinition.ParameterFields(Name)
        Dim Values As New CrystalDecisions.Shared.ParameterValues
        Values.Add(New CrystalDecisions.Shared.ParameterDiscreteValue With {.Value = Value})
        Field.ApplyCurrentValues(Values)
    End Sub

    Private Sub FrmMainReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        SetParameter("CopyNo", CopyNo)
        CrystalReportViewer1.ReportSource = Report
    End Sub
End Class
