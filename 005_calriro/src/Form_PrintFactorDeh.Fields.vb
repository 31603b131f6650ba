Partial Class Form_PrintFactorDeh
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public cone As String = ""
End Class
