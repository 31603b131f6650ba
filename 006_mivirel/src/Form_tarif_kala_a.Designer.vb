Partial Class Form_tarif_kala_a
    Friend WithEvents Button9 As System.Windows.Forms.Button
End Class
