Partial Class Form_Gabz_Anbar_riyali_amvalSanad1
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public con_Sys As String = ""
    Public databaseName As String = ""
    Public DatabaseNameAnbar As String = ""
End Class
