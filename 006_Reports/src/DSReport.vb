''' <summary>
''' The data set the report files read: one table for each name the forms fill and print. The
''' tables take their columns from the fill.
''' </summary>
Public Class DSReport
    Inherits DataSet

    Public Sub New()
        DataSetName = "DSReport"
        For Each Name As String In {"ViewAllInvoice_InvoiceDetails", "ViewCompanyData", "CostProduction", "DistributionExpenses", "StatisticsPos"}
            Tables.Add(Name)
        Next
    End Sub
End Class
