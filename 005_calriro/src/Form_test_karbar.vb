''' <summary>
''' Declares an empty public class with no members or event handlers.
''' </summary>
Public Class Form_test_karbar

End Class
