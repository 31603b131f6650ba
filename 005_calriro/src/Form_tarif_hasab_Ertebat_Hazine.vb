''' <summary>
''' Declares the class with an empty body, adding no members or behavior of its own.
''' </summary>
Public Class Form_tarif_hasab_Ertebat_Hazine


End Class
