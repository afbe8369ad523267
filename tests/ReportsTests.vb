Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Reports
Imports Xunit

''' <summary>
''' Both tests read report output as text: the first from the viewer's page, the second from a file
''' in the Printed folder under the base directory. Each test then checks that page or file for
''' substrings.
''' </summary>
Public Class ReportsTests
    <Fact>
    Public Sub ReportWindowShowsTheFormsRowsAndParameters()
        Dim Cls As New ClsReport
        ' The last of the seven values reaches the page as "User = admin", as the final assertion
        ' shows.
        Cls.Setvalues("", "1", "1", "1", "False", "Main branch", "admin")
        Dim Ds As New DSReport
        ' Rows are expected on the page in the order they were added. Columns are joined by " | "
        ' and rows by CRLF.
        Dim Table As DataTable = Ds.Tables("ViewAllInvoice_InvoiceDetails")
        Table.Columns.Add("ItemName")
        Table.Columns.Add("Quantity", GetType(Integer))
        Table.Rows.Add("Flour", 12)
        Table.Rows.Add("Sugar", 3)
        ' The page's "Report:" line carries only the file name, not the StartupPath folder.
        Cls.SetvaluesForReport("", Ds, Application.StartupPath & "\ProductionOrderEng.rpt", "ViewAllInvoice_InvoiceDetails")
        Using Frm As New FrmMainReport
            Frm.CopyNo = 4
            ' The second argument appears on the page as Per1 and the third as ShowPrice. CopyNo
            ' is set before Show, so it is already there when the page is drawn.
            Frm.GetValueHi(2, "Only Fifteen Riyal", False)
            Frm.Show()
            ' The first child control of the viewer holds the drawn page text.
            Dim Page As String = Frm.CrystalReportViewer1.Controls(0).Text
            Assert.Contains("Report: ProductionOrderEng.rpt", Page)
            Assert.Contains("ItemName | Quantity" & vbCrLf & "Flour | 12" & vbCrLf & "Sugar | 3", Page)
            Assert.Contains("Per1 = Only Fifteen Riyal", Page)
            Assert.Contains("ShowPrice = False", Page)
            Assert.Contains("CopyNo = 4", Page)
            Assert.Contains("User = admin", Page)
        End Using
    End Sub

    <Fact>
    Public Sub PrintToPrinterWritesTheRowsToThePrintedFolder()
        Dim Ds As New DSReport
        Dim Table As DataTable = Ds.Tables("ViewAllInvoice_InvoiceDetails")
        Table.Columns.Add("ItemName")
        Table.Rows.Add("Burger")
        Dim Report As New ReportDocument
        Report.Load(Application.StartupPath & "\SalesInvoicesCash.rpt")
        Report.SetDataSource(Ds)
        Dim Field As ParameterFieldDefinition = Report.DataDefinition.ParameterFields("Per2")
        Dim Values As ParameterValues = Field.CurrentValues
        Values.Add(New ParameterDiscreteValue With {.Value = "Thank you"})
        ' The value added to CurrentValues takes effect only once ApplyCurrentValues writes the
        ' collection back to the field.
        Field.ApplyCurrentValues(Values)
        ' A new GUID in the printer name lets Single below pick out this run's file. Single throws
        ' if no file, or more than one, contains the name.
        Dim Printer As String = "Kitchen " & Guid.NewGuid.ToString("N")
        Report.PrintOptions.PrinterName = Printer
        ' One copy, collated; start and end page 0 print every page.
        Report.PrintToPrinter(1, True, 0, 0)
        Dim Printed As String = Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printed")).Select(Function(F) File.ReadAllText(F)).Single(Function(T) T.Contains(Printer))
        Assert.Contains("Report: SalesInvoicesCash.rpt", Printed)
        Assert.Contains("Per2 = Thank you", Printed)
        ' A single-column table has no " | " separator, and its rows break with
        ' Environment.NewLine.
        Assert.Contains("ItemName" & Environment.NewLine & "Burger", Printed)
    End Sub
End Class
