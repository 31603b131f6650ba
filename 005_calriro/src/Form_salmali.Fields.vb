Partial Class Form_salmali
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public Encryptor As New Encrypt
    Public TestSabt As Boolean
End Class
