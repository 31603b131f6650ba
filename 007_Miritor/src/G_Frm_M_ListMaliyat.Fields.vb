' Controls that G_Frm_M_ListMaliyat's designer code creates or its Handles clauses name, declared nowhere else.
Partial Public Class G_Frm_M_ListMaliyat
    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro
End Class
