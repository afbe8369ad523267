' Stand-in for the system calculator (Calc.exe), an outside program that the main window starts by
' name: an empty window titled "Calculator" and nothing more. It is not a calculator.
Public Module Calculator
    Public Sub Main()
        Application.Run(New Form With {.Text = "Calculator", .Name = "Calculator"})
    End Sub
End Module
