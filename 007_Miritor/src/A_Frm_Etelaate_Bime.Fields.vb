' Controls that A_Frm_Etelaate_Bime's designer code creates or its Handles clauses name, declared nowhere else.
Partial Public Class A_Frm_Etelaate_Bime
    Friend WithEvents TextboxX_chekadAll1 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll10 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll11 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll12 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll13 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll2 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll24 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll3 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll4 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll6 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll7 As Fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll9 As Fensaro.TextboxX_chekadAll
End Class
