Partial Class Form_entakhab_hasab_vabaste11
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public noe As String = ""
    Public shart As String = ""
End Class
