' Stand-in for the Crystal Reports runtime, not the real renderer: a report document keeps its
' file name, data and parameter values, and "prints" them as plain text to a folder beside the
' program (one file per print). The report layouts (.rpt) are not read.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private FileName As String = ""
        Private Data As Object
        Private Shared PrintCount As Integer

        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ReportDefinition As New ReportDefinition

        ''' <summary>Opens a report file: its data and parameter values start again empty.</summary>
        Public Sub Load(ByVal filename As String)
            Me.FileName = If(filename, "")
            Data = Nothing
            DataDefinition.ParameterFields.Clear()
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            Data = dataSet
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            Data = dataTable
        End Sub

        ''' <summary>Writes the rendering to the Printed folder beside the program, one file per call.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim Folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Printed")
            Directory.CreateDirectory(Folder)
            Dim Name As String = Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Interlocked.Increment(PrintCount) & "-" & Path.GetFileNameWithoutExtension(ReportFileName) & ".txt"
            File.WriteAllText(Path.Combine(Folder, Name), Render(If(PrintOptions.PrinterName = "", "(default printer)", PrintOptions.PrinterName) & ", copies: " & nCopies), Encoding.UTF8)
        End Sub

        Private ReadOnly Property ReportFileName As String
            Get
                Return FileName.Substring(FileName.LastIndexOfAny({"\"c, "/"c}) + 1)
            End Get
        End Property

        ''' <summary>The plain-text rendering: what it is, report file, printer, parameters, then the rows.</summary>
        Friend Function Render(ByVal Printer As String) As String
            Dim Text As New StringBuilder
            Text.AppendLine("Stand-in for the Crystal Reports runtime (not the real renderer): plain-text rendering.")
            Text.AppendLine("Report: " & ReportFileName)
            Text.AppendLine("Printer: " & Printer)
            Text.AppendLine("Parameters:")
            For Each Field As ParameterFieldDefinition In DataDefinition.ParameterFields
                Text.AppendLine("  " & Field.Name & " = " & String.Join(", ", Field.CurrentValues.Select(Function(V) Convert.ToString(V.Value))))
            Next
            Dim Tables As New List(Of DataTable)
            If TypeOf Data Is DataSet Then Tables.AddRange(CType(Data, DataSet).Tables.Cast(Of DataTable))
            If TypeOf Data Is DataTable Then Tables.Add(CType(Data, DataTable))
            For Each Table As DataTable In Tables.Where(Function(T) T.Columns.Count > 0)
                Text.AppendLine("[" & Table.TableName & "]")
                Text.AppendLine(String.Join(" | ", Table.Columns.Cast(Of DataColumn).Select(Function(C) C.ColumnName)))
                For Each Row As DataRow In Table.Rows
                    If Row.RowState <> DataRowState.Deleted Then Text.AppendLine(String.Join(" | ", Row.ItemArray.Select(Function(V) Convert.ToString(V))))
                Next
            Next
            Return Text.ToString
        End Function
    End Class

    ''' <summary>A report compiled into the program: it opens under its resource name.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Sub New()
            Load(FullResourceName)
        End Sub

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    ''' <summary>The report's parameters; with no layout to declare them, a name met first creates its field.</summary>
    Public Class ParameterFieldDefinitions
        Inherits System.Collections.ObjectModel.Collection(Of ParameterFieldDefinition)

        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As ParameterFieldDefinition
            Get
                Dim Field As ParameterFieldDefinition = Me.FirstOrDefault(Function(F) F.Name = fieldName)
                If Field Is Nothing Then
                    Field = New ParameterFieldDefinition(fieldName)
                    Add(Field)
                End If
                Return Field
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Private Values As New ParameterValues

        Friend Sub New(ByVal Name As String)
            Me.Name = Name
        End Sub

        Friend ReadOnly Property Name As String

        ''' <summary>A copy of the values in force; ApplyCurrentValues puts a changed copy in force.</summary>
        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Dim Copy As New ParameterValues
                For Each V As ParameterDiscreteValue In Values
                    Copy.Add(V)
                Next
                Return Copy
            End Get
        End Property

        Public Sub ApplyCurrentValues(ByVal currentValues As ParameterValues)
            Values = currentValues
        End Sub
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    Public Class Section
    End Class
End Namespace
