' Controls that D_Frm_Av_mazaya_Mohasebat's designer code creates or its Handles clauses name, declared nowhere else.
Partial Public Class D_Frm_Av_mazaya_Mohasebat
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_chekadAll
End Class
