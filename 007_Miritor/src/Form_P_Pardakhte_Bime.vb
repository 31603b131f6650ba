''' <summary>
''' Declares a public class whose body here adds no members or behavior.
''' </summary>
Public Class Form_P_Pardakhte_Bime

End Class
