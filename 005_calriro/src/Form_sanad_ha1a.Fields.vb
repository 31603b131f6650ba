Partial Class Form_sanad_ha1a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public con_Sys As String = ""
    Public rid As Integer
    Public rindex As Integer
End Class
