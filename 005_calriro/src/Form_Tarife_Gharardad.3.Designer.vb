Partial Class Form_Tarife_Gharardad
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX10 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX5 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX17 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX16 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX15 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX14 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX13 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX8 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX7 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX6 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX11 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX12 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX18 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextboxX110 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX112 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX116 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX115 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX114 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX113 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX109 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX104 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX102 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX101 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX111 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX108 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX107 As calriro.fensaroTexbox.TextboxX_fensaro
End Class
