Partial Class Form_sanad_ha1a
    ''' <summary>True when the organisation's settings (samat.ControlDateSanad) require voucher dates in order.</summary>
    Public Function TestControlDate() As Boolean
        Return objDbfunctions.SamatFlag("ControlDateSanad")
    End Function
End Class
