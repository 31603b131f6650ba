Imports System.Globalization

''' <summary>Gregorian year, month, day to the Shamsi date "yyyy/mm/dd".</summary>
Public Class MiladiToShamsi
    Public Shared Function tabdil(ByVal sal As Integer, ByVal mah As Integer, ByVal rooz As Integer) As String
        Dim pc As New PersianCalendar
        Dim d As New DateTime(sal, mah, rooz)
        Return pc.GetYear(d).ToString("0000") & "/" & pc.GetMonth(d).ToString("00") & "/" & pc.GetDayOfMonth(d).ToString("00")
    End Function
End Class

Partial Class Form_Main_mali_a1
    Public Function MiladiToShamsi(ByVal sal As Integer, ByVal mah As Integer, ByVal rooz As Integer) As String
        Return Global.calriro.MiladiToShamsi.tabdil(sal, mah, rooz)
    End Function
End Class
