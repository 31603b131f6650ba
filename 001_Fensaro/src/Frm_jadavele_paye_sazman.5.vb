' Two text boxes rebuild shared SQL filter fragments (s_onvan_b, s_moasese) from their trimmed
' text and then call dg_show2, so the grid refreshes on every keystroke.
Option Compare Text

Partial Public Class Frm_jadavele_paye_sazman
    Inherits System.Windows.Forms.Form

    Private Sub te15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles te15.TextChanged
        s_onvan_b = ""
        If Trim(te15.Text) <> "" Then
            ' Doubling single quotes keeps input like O'Neil inside the N'...' literal, and blank
            ' input leaves the fragment empty so no condition is added.
            s_onvan_b = " and (onvan like N'%" & Replace(Trim(te15.Text), "'", "''") & "%' )"
        End If
        dg_show2()
    End Sub

    Private Sub te13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles te13.TextChanged
        s_moasese = ""
        If Trim(te13.Text) <> "" Then
            s_moasese = " and (moasese like N'%" & Replace(Trim(te13.Text), "'", "''") & "%' )"
        End If
        dg_show2()
    End Sub

    Private Sub te5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles te5.TextChanged
    End Sub
End Class
