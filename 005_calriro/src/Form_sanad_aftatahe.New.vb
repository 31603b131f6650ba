Partial Public Class Form_sanad_aftatahe

    ''' <summary>Builds the form's controls (the designer code).</summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
