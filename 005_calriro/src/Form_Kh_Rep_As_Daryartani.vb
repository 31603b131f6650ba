' Declares a memberless class; Option Compare Text makes this file's string comparisons
' case-insensitive.
Option Compare Text
Public Class Form_Kh_Rep_As_Daryartani

End Class
