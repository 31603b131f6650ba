Partial Class Form_sanad_ha1Del
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public con_Sys As String = ""
End Class
