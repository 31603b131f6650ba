''' <summary>
''' Evaluates the payroll's formulas once their element names are replaced by amounts: arithmetic
''' (+ - * / %, parentheses), comparisons and and/or/not, as DataColumn expressions read them.
''' </summary>
Public Class Evaluator
    Public Shared Function EvalToString(ByVal expression As String) As String
        Dim text As String = Trim(expression & "")
        If text = "" Then Return ""
        Dim dt As New DataTable
        Dim value As Object = dt.Compute(text.Replace("<>", "<>").Replace(" Mod ", " % ").Replace("AndAlso", "and").Replace("OrElse", "or"), "")
        If TypeOf value Is Double OrElse TypeOf value Is Decimal OrElse TypeOf value Is Single Then
            Return Convert.ToDecimal(value).ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
    End Function
End Class

''' <summary>
''' Runs the condition test_abarat_sharti builds ("If condition Then Return "True" Else Return
''' "False" End If") by evaluating its condition as Evaluator does; a condition that does not parse
''' is reported in CompilerErrors.
''' </summary>
Public Class cVBEvalProvider
    Public CompilerErrors As New List(Of String)

    Public Function Eval(ByVal code As String) As Object
        CompilerErrors.Clear()
        Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(code, "^\s*If\s+(.*?)\s+Then\s", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
        If Not m.Success Then
            CompilerErrors.Add("no condition")
            Return Nothing
        End If
        Try
            Dim result As String = Evaluator.EvalToString(m.Groups(1).Value)
            Return If(String.Equals(result, "True", StringComparison.OrdinalIgnoreCase), "True", "False")
        Catch ex As Exception
            CompilerErrors.Add(ex.Message)
            Return Nothing
        End Try
    End Function
End Class

''' <summary>
''' Text for the social-security disk (DSKKAR00/DSKWOR00 DBF files): trimmed and cut or padded to
''' the field's width. The characters are left as they are (no DOS Iran System code page).
''' </summary>
Public Class ConvertBimeh
    Public Shared Function ConvertToDos(ByVal text As String, ByVal width As Integer) As String
        Dim s As String = Trim(text & "")
        If s.Length > width Then s = s.Substring(0, width)
        Return s.PadRight(width)
    End Function
End Class
