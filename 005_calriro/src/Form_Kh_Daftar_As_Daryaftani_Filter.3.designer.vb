Partial Class Form_Kh_Daftar_As_Daryaftani_Filter
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated members "
    Friend WithEvents t57 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t49 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t41 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t32 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t56 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t48 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t40 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t31 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX32 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents t22 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t24 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t21 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t23 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents t18 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t20 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t17 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t19 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t14 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t16 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t13 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t15 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t10 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t12 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t9 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t11 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents c2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t8 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t6 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t5 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
#End Region
End Class
