' Lets the user move through six text boxes, t51 to t56, with Enter or Down going forward and Up
' going back, and opens the Form_Entekhabe_Hesab_koli dialog modally on F1. Before each dialog,
' noe is set to the number of the calling box (1 to 6) and reset to 0 once it closes. From t53 on,
' F1 also sets shart_taraz_jam to an extra SQL condition and clears it afterwards, and it works
' only when the box two above is filled.
Option Compare Text

Partial Class Form_Taraze_Jame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t51 is the first box, so it handles no Up key.
    ''' </summary>
    Private Sub t1a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t51.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t52.Focus()
        If e.KeyCode = Keys.F1 Then noe = 1 : Form_Entekhabe_Hesab_koli.ShowDialog() : noe = 0
    End Sub
    Private Sub t2a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t52.KeyDown
        If e.KeyCode = Keys.Up Then t51.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t53.Focus()
        If e.KeyCode = Keys.F1 Then noe = 2 : Form_Entekhabe_Hesab_koli.ShowDialog() : noe = 0
    End Sub
    Private Sub t3a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t53.KeyDown
        If e.KeyCode = Keys.Up Then t52.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t54.Focus()
        ' The boxes form two chains: t51, t53 and t55 use g1, k1 and m1, while t52, t54 and t56
        ' use g2, k2 and m2. Here F1 needs t51 filled and filters on code_g and code_k.
        If e.KeyCode = Keys.F1 And Trim(t51.Text) <> "" Then noe = 3 : Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g1 & "' and code_k='" & k1 & "'" : Form_Entekhabe_Hesab_koli.ShowDialog() : Form_Entekhabe_Hesab_koli.shart_taraz_jam = "" : noe = 0
    End Sub
    Private Sub t4a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t54.KeyDown
        If e.KeyCode = Keys.Up Then t53.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t55.Focus()
        If e.KeyCode = Keys.F1 And Trim(t52.Text) <> "" Then noe = 4 : Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g2 & "' and code_k='" & k2 & "'" : Form_Entekhabe_Hesab_koli.ShowDialog() : Form_Entekhabe_Hesab_koli.shart_taraz_jam = "" : noe = 0
    End Sub
    Private Sub t5a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t55.KeyDown
        ' Adds code_m to t53's filter, so the pick here depends on both earlier boxes in its
        ' chain.
        If e.KeyCode = Keys.F1 And Trim(t53.Text) <> "" Then noe = 5 : Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g1 & "' and code_k='" & k1 & "'and code_m='" & m1 & "' " : Form_Entekhabe_Hesab_koli.ShowDialog() : Form_Entekhabe_Hesab_koli.shart_taraz_jam = "" : noe = 0
        If e.KeyCode = Keys.Up Then t54.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t56.Focus()
    End Sub
    Private Sub t6a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t56.KeyDown
        ' Enter or Down on this last box moves focus on to t57.
        If e.KeyCode = Keys.F1 And Trim(t54.Text) <> "" Then noe = 6 : Form_Entekhabe_Hesab_koli.shart_taraz_jam = " and code_g='" & g2 & "' and code_k='" & k2 & "'and code_m='" & m2 & "' " : Form_Entekhabe_Hesab_koli.ShowDialog() : Form_Entekhabe_Hesab_koli.shart_taraz_jam = "" : noe = 0
        If e.KeyCode = Keys.Up Then t55.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t57.Focus()
    End Sub
End Class
