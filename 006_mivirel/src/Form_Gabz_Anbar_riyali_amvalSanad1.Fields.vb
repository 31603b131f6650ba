Partial Class Form_Gabz_Anbar_riyali_amvalSanad1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    ' con_Sys, databaseName and DatabaseNameAnbar are Fensaro.set_data's, which the voucher
    ' routines import.
End Class
