Partial Class Form_Tarif_Deh
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public Bravara As String = ""
    Public JsonConvert As String = ""
    Public Miritor As String = ""
    Public mivirel As String = ""
End Class
