' Declares an empty class, and makes string comparisons in this file ignore case.
Option Compare Text
Public Class Form_Taeine_Sath

End Class
