Partial Class Form_entakhab_hasab_pardakht
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public s3 As String = ""
    Public s4 As String = ""
End Class
