Partial Class Form_DaramadTax
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public bastab_hasab As String = ""
    Public ClassFunction As String = ""
    Public copynamekaladasharh As Boolean
    Public formatDarkhastKharid As String = ""
    Public set_report As String = ""
End Class
