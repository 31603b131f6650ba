''' <summary>
''' The designer builds the lists as Combobox_fensaro1/2/4 and the children box as
''' TextboxX_fensaroAll1; the form's locking code (edit, save, new) reaches the same controls as
''' Combobox_chekad1/2/4 and TextboxX_chekadAll1. Each pair is one control: the constructor points
''' the second name at it, so that code no longer meets an empty field.
''' </summary>
Partial Public Class C_Frm_Ep_Bime

    Public Sub New()
        InitializeComponent()
        JoinTwinNames()
    End Sub

    Private Sub JoinTwinNames()
        Combobox_chekad1 = Combobox_fensaro1
        Combobox_chekad2 = Combobox_fensaro2
        Combobox_chekad4 = Combobox_fensaro4
        TextboxX_chekadAll1 = TextboxX_fensaroAll1
    End Sub
End Class
