''' <summary>
''' The leave-type code box: the designer makes TextboxX_chekadAll1, the code also names it
''' TextboxX_fensaroAll1 (its TextChanged handler, FormClosing, the grid's double-click), which
''' nothing created. Both names stand for the designer's box, so the change that reset_morakhasi
''' and sabt_morakhasi raise shows the leave type (shared/unhandled-events.md).
''' </summary>
Partial Public Class D_Frm_Av_Morakhasi

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        TextboxX_fensaroAll1 = TextboxX_chekadAll1
        MyBase.OnLoad(e)
    End Sub
End Class
