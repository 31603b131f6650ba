Imports System.Globalization

''' <summary>
''' Converts a Shamsi (Persian calendar) date "yyyy/mm/dd" to the Gregorian date "yyyy/MM/dd" (as
''' fensaro's). Text that is no such date gives "", which IsDate rejects.
''' </summary>
Public Class shamsi_to_miliadi
    Public Shared Function tabdil(ByVal shamsi As String) As String
        Dim parts() As String = Trim(shamsi & "").Split("/"c)
        If parts.Length <> 3 Then Return ""
        Dim y, m, d As Integer
        If Not Integer.TryParse(parts(0), y) OrElse Not Integer.TryParse(parts(1), m) OrElse Not Integer.TryParse(parts(2), d) Then Return ""
        Dim pc As New PersianCalendar
        If y < 1 OrElse y > 9378 OrElse m < 1 OrElse m > 12 OrElse d < 1 OrElse d > pc.GetDaysInMonth(y, m) Then Return ""
        Return pc.ToDateTime(y, m, d, 0, 0, 0, 0).ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
    End Function
End Class
