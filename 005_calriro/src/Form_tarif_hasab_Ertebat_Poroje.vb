''' <summary>
''' Declares a public class whose body holds no fields, methods or other members.
''' </summary>
Public Class Form_tarif_hasab_Ertebat_Poroje

End Class
