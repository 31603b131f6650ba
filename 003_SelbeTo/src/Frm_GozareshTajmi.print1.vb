Partial Public Class Frm_GozareshTajmi

    ''' <summary>
    ''' The budget forms 1 to 8 for fiscal years before 1402. No layout of their own survives, so
    ''' they print through the same forms and parameters as the later years (print11402).
    ''' </summary>
    Private Sub print1()
        print11402()
    End Sub
End Class
