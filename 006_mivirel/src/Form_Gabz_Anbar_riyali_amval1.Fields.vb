Partial Class Form_Gabz_Anbar_riyali_amval1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
End Class
