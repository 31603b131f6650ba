Partial Public Class DateFunction
    ''' <summary>The month number as two digits ("03"), as Shamsi dates "yyyy/mm/dd" write it.</summary>
    Public Shared Function set_mah(ByVal mah As Integer) As String
        Return mah.ToString("00")
    End Function
End Class
