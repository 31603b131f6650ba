Partial Class Form_Budget_Motamem_Hazine_Jari
    Inherits System.Windows.Forms.Form

End Class
