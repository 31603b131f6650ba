Partial Class Form_GozareshTajmi
    Inherits System.Windows.Forms.Form

End Class
