''' <summary>
''' The forms SelbeTo opens that Fensaro (001) holds: the activation form of the licence check,
''' About, users, restore and the password change. SelbeTo opens them as default instances, as it
''' does its own forms: one form at a time, made anew once closed and disposed.
''' </summary>
Public Module FensaroForms
    Private test_karbar As Global.Fensaro.Frm_test_karbar
    Private darbare As Global.Fensaro.Frm_darbare
    Private k_user As Global.Fensaro.Frm_K_User
    Private restore As Global.Fensaro.Frm_Restore
    Private takheir As Global.Fensaro.Frm_takheir_ramze_karbar

    Private Function Instance(Of T As {Form, New})(ByRef f As T) As T
        If f Is Nothing OrElse f.IsDisposed Then f = New T
        Return f
    End Function

    Public ReadOnly Property Frm_test_karbar As Global.Fensaro.Frm_test_karbar
        Get
            Return Instance(test_karbar)
        End Get
    End Property

    Public ReadOnly Property Frm_darbare As Global.Fensaro.Frm_darbare
        Get
            Return Instance(darbare)
        End Get
    End Property

    Public ReadOnly Property Frm_K_User As Global.Fensaro.Frm_K_User
        Get
            Return Instance(k_user)
        End Get
    End Property

    Public ReadOnly Property Frm_Restore As Global.Fensaro.Frm_Restore
        Get
            Return Instance(restore)
        End Get
    End Property

    Public ReadOnly Property Frm_takheir_ramze_karbar As Global.Fensaro.Frm_takheir_ramze_karbar
        Get
            Return Instance(takheir)
        End Get
    End Property
End Module
