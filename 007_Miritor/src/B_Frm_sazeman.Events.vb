''' <summary>
''' The designer builds this form's boxes as TextboxX_fensaroAll1..9 and the drop-down list as
''' Combobox_fensaro1; part of the form's code (field-to-field keys, the list filter) reaches the same
''' controls as TextboxX_chekadAll1..9 and Combobox_chekad1. Each pair is one control: the constructor
''' points the second name at it, so the code and the handlers under either name act on it.
''' </summary>
Partial Public Class B_Frm_sazeman

    Private Sub JoinTwinNames()
        Combobox_chekad1 = Combobox_fensaro1
        TextboxX_chekadAll1 = TextboxX_fensaroAll1
        TextboxX_chekadAll2 = TextboxX_fensaroAll2
        TextboxX_chekadAll3 = TextboxX_fensaroAll3
        TextboxX_chekadAll4 = TextboxX_fensaroAll4
        TextboxX_chekadAll5 = TextboxX_fensaroAll5
        TextboxX_chekadAll6 = TextboxX_fensaroAll6
        TextboxX_chekadAll7 = TextboxX_fensaroAll7
        TextboxX_chekadAll8 = TextboxX_fensaroAll8
        TextboxX_chekadAll9 = TextboxX_fensaroAll9
    End Sub
End Class
