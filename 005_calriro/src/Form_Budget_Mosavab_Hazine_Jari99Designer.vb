Partial Class Form_Budget_Mosavab_Hazine_Jari99
    Inherits System.Windows.Forms.Form

End Class
