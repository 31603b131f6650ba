Partial Class Form_soratvazyat
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
End Class
