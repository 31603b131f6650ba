Partial Public Class Form_moro_asnad1

    ''' <summary>
    ''' Refreshes the voucher list after a voucher window closes (Form_sanad_ha1a, Form_sanad_ha1Del),
    ''' as Form_moro_asnad.bar does in SelbeTo: the list is shown again through db_show.
    ''' </summary>
    Public Sub bar()
        db_show()
    End Sub
End Class
