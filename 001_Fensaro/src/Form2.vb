''' <summary>
''' A window that is never shown and lives as long as the program: the sign-in and main windows
''' close it when the program ends.
''' </summary>
Public Class Form2
    Inherits System.Windows.Forms.Form
End Class
