Partial Class Form_entakhab_amval1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
End Class
