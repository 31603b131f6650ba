''' <summary>
''' The designer builds this form's text boxes as TextboxX_fensaroAll1..27; the form's code also
''' reaches the same boxes as TextboxX_chekadAll1..27 (the group, tax-table and issue-date code and
''' handlers). Each pair is one control: the constructor points the second name at it, so the code
''' and the handlers written under either name act on the box the user sees.
''' </summary>
Partial Public Class A_Frm_Etelaate_Maliat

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
        TextboxX_chekadAll14 = TextboxX_fensaroAll14
        TextboxX_chekadAll15 = TextboxX_fensaroAll15
        TextboxX_chekadAll16 = TextboxX_fensaroAll16
        TextboxX_chekadAll17 = TextboxX_fensaroAll17
        TextboxX_chekadAll18 = TextboxX_fensaroAll18
        TextboxX_chekadAll19 = TextboxX_fensaroAll19
        TextboxX_chekadAll20 = TextboxX_fensaroAll20
        TextboxX_chekadAll21 = TextboxX_fensaroAll21
        TextboxX_chekadAll22 = TextboxX_fensaroAll22
        TextboxX_chekadAll23 = TextboxX_fensaroAll23
        TextboxX_chekadAll24 = TextboxX_fensaroAll24
        TextboxX_chekadAll25 = TextboxX_fensaroAll25
        TextboxX_chekadAll26 = TextboxX_fensaroAll26
        TextboxX_chekadAll27 = TextboxX_fensaroAll27
    End Sub
End Class
