Partial Class Form_gozaresh_Anbardaria
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
End Class
