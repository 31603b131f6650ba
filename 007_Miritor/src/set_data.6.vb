' Adds to the partial class set_data a shared procedure taking five strings, whose empty body does
' nothing when called.
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class set_data
    Public Shared Sub SabtPhishfarzPayDehE5(ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String)
    End Sub
End Class
