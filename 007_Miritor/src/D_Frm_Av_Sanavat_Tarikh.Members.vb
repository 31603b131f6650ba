Partial Class D_Frm_Av_Sanavat_Tarikh
    ''' <summary>The grid's amount columns take digits only (Enter and Backspace still pass).</summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then e.Handled = True
    End Sub
End Class
