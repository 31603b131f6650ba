Partial Class Form_sanad_ha1a
    ' Amounts in words, as the cheque print spells them (Form_ChapChek1).
    Function Adad(ByVal Number As Double) As String
        Return Form_ChapChek1.Adad(Number)
    End Function

    Function Three(ByVal Number As Integer) As String
        Return Form_ChapChek1.Three(Number)
    End Function
End Class
