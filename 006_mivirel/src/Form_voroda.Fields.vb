Partial Class Form_voroda
    ' Values the form's code keeps between its routines (filter bounds, chosen codes, flags).
    Public DatabaseNameAnbar As String = ""

    ''' <summary>
    ''' The sign-in form every part of the program reads (Form_voroda.con, .TextBox3): its default
    ''' instance. Fensaro's warehouse button shows this one, as the program's own start does.
    ''' </summary>
    Public Shared ReadOnly Property Instance As Form_voroda
        Get
            Return My.Forms.Form_voroda
        End Get
    End Property
End Class
