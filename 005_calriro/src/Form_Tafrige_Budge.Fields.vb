Partial Class Form_Tafrige_Budge
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public code As Integer
End Class
