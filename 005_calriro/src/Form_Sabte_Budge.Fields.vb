Partial Class Form_Sabte_Budge
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
End Class
