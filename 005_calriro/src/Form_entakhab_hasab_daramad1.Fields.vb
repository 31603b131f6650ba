Partial Class Form_entakhab_hasab_daramad1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public id_chek As String = ""
End Class
