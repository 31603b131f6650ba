Imports System.Globalization

''' <summary>A Gregorian date (year, month, day) as the Shamsi date "yyyy/mm/dd".</summary>
Public Class MiladiToShamsi
    Public Shared Function tabdil(ByVal year As Integer, ByVal month As Integer, ByVal day As Integer) As String
        Dim pc As New PersianCalendar
        Dim d As New Date(year, month, day)
        Return pc.GetYear(d).ToString("0000") & "/" & pc.GetMonth(d).ToString("00") & "/" & pc.GetDayOfMonth(d).ToString("00")
    End Function
End Class
