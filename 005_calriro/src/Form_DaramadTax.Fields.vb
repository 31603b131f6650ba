Partial Class Form_DaramadTax
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public copynamekaladasharh As Boolean
    Public formatDarkhastKharid As String = ""
End Class
