Partial Class Form_bastan_hasab_a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Friend WithEvents dtab6 As New DataGridView
    Public s As String = ""
End Class
