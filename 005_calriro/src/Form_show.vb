''' <summary>
''' Opens accounting forms for the other modules: the voucher form showing voucher shomare_sanad
''' (Form_sanad_ha1a reads it on load) and the cheque-book form.
''' </summary>
Public Class Form_show
    ''' <summary>The voucher number the voucher form is to show; 0 for none.</summary>
    Public Shared shomare_sanad As Integer

    Public Shared Sub form_sanad_show()
        Form_sanad_ha1a.ShowDialog()
    End Sub

    Public Shared Sub Form_Tarife_Daste_Chek_show()
        Form_Tarife_Daste_Chek.ShowDialog()
    End Sub
End Class
