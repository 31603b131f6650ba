Partial Class Form_salmalia
    ''' <summary>A Shamsi date "yyyy/mm/dd" as the Gregorian "yyyy/MM/dd"; "" when it is no date.</summary>
    Public Function ShamsiToMiladi(ByVal shamsi As String) As String
        Return Global.fensaro.shamsi_to_miliadi.tabdil(shamsi)
    End Function
End Class
