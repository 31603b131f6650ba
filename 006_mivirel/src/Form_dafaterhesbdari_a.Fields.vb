Partial Class Form_dafaterhesbdari_a
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public bad As String = ""
    Public bas As String = ""
    Public s As String = ""
    Public st As String = ""
    Public st1 As String = ""
    Public st3 As String = ""
    Public st4 As String = ""
    Public st5 As String = ""
    Public st6 As String = ""
End Class
