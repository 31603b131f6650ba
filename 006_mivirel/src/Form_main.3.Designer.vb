Partial Class Form_main
    Inherits System.Windows.Forms.Form

    Protected WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
