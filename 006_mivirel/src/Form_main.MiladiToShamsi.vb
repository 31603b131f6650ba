Imports System.Globalization

Partial Public Class Form_main
    ''' <summary>Gregorian year, month, day to the Shamsi date "yyyy/mm/dd".</summary>
    Public Function MiladiToShamsi(ByVal sal As Integer, ByVal mah As Integer, ByVal rooz As Integer) As String
        Return Global.calriro.MiladiToShamsi.tabdil(sal, mah, rooz)
    End Function
End Class
