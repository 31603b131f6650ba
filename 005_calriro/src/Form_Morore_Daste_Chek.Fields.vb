Partial Class Form_Morore_Daste_Chek
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
End Class
