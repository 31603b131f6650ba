Partial Class Form_SoratjalaseTahvil
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
End Class
