Partial Class Form_sanada
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کپیسطرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جایگذاریسطرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
