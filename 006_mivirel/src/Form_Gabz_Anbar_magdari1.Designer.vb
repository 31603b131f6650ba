Partial Class Form_Gabz_Anbar_magdari1
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفکالاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفانبارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
End Class
