''' <summary>
''' Works out an arithmetic expression written as text (numbers, + - * / %, parentheses, comparisons)
''' and gives its value as text; the payroll and levy formulas are checked and computed through it.
''' A malformed expression throws, as the callers expect.
''' </summary>
Public Class Evaluator
    Public Shared Function EvalToString(ByVal expression As String) As String
        Using t As New DataTable()
            Return Convert.ToString(t.Compute(expression, ""), Globalization.CultureInfo.InvariantCulture)
        End Using
    End Function
End Class
