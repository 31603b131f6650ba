Partial Class Form_Tarif_Deh
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
End Class
