Partial Class Form_salmali
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public Bravara As String = ""
    Public Encryptor As String = ""
End Class
