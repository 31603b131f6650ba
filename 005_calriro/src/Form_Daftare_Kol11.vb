' Holds public form fields and builds its designer controls on construction; string comparisons
' here ignore case.
Option Compare Text
Imports System.Data.OleDb
Partial Public Class Form_Daftare_Kol11
    Public g, k, noe As Integer
    Public chapmostagim As Boolean = False
    Public dtxeil As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
