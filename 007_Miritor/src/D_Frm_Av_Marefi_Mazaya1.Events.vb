''' <summary>
''' The designer builds this form's boxes as TextboxX_fensaroAll1..3 and the drop-down list as
''' Combobox_fensaro1; part of the form's code reaches the same controls as TextboxX_chekadAll1..3 and
''' Combobox_chekad1. Each pair is one control: the constructor points the second name at it, so the
''' code and the handlers under either name act on it.
''' </summary>
Partial Public Class D_Frm_Av_Marefi_Mazaya1

    Private Sub JoinTwinNames()
        Combobox_chekad1 = Combobox_fensaro1
        TextboxX_chekadAll1 = TextboxX_fensaroAll1
        TextboxX_chekadAll2 = TextboxX_fensaroAll2
        TextboxX_chekadAll3 = TextboxX_fensaroAll3
    End Sub
End Class
