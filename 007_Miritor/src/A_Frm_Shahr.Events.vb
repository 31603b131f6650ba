''' <summary>
''' The designer builds this form's text boxes as TextboxX_fensaroAll1..13; part of the form's code
''' (the field-to-field keys, the code checks of the country, province and city tabs) reaches the
''' same boxes as TextboxX_chekadAll1..13. Each pair is one control: the constructor points the
''' second name at it, so the code and the handlers written under either name act on the box the
''' user sees.
''' </summary>
Partial Public Class A_Frm_Shahr

    Public Sub New()
        InitializeComponent()
        JoinTwinNames()
    End Sub

    Private Sub JoinTwinNames()
        TextboxX_chekadAll1 = TextboxX_fensaroAll1
        TextboxX_chekadAll2 = TextboxX_fensaroAll2
        TextboxX_chekadAll3 = TextboxX_fensaroAll3
        TextboxX_chekadAll4 = TextboxX_fensaroAll4
        TextboxX_chekadAll5 = TextboxX_fensaroAll5
        TextboxX_chekadAll6 = TextboxX_fensaroAll6
        TextboxX_chekadAll7 = TextboxX_fensaroAll7
        TextboxX_chekadAll8 = TextboxX_fensaroAll8
        TextboxX_chekadAll9 = TextboxX_fensaroAll9
        TextboxX_chekadAll10 = TextboxX_fensaroAll10
        TextboxX_chekadAll11 = TextboxX_fensaroAll11
        TextboxX_chekadAll12 = TextboxX_fensaroAll12
        TextboxX_chekadAll13 = TextboxX_fensaroAll13
    End Sub
End Class
