Partial Class Form_bastan_hasab_a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Dim dtab6 As DataTable
    Public s As String = ""
End Class
