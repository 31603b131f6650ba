Partial Class Form_Amare_Mahane
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code_t12 As String = ""
    Public code_t22 As String = ""
End Class
