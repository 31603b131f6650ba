' Controls that F_Frm_Ev_Etelaate_Eide's designer code creates or its Handles clauses name, declared nowhere else.
Partial Public Class F_Frm_Ev_Etelaate_Eide
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll
End Class
