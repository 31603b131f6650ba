Option Compare Text
' Keyboard order, field formatting and the reset of Form_Kh_Nagd_Filter, after its twin
' Form_Kh_Daftar_As_Daryaftani_Filter (same fields t1..t19, c1, c2, same pickers).
Partial Public Class Form_Kh_Nagd_Filter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets every range value and field back to empty or zero. The account bounds are compared
    ''' as numbers by nomayesh, so they are reset to 0 rather than left empty.
    ''' </summary>
    Private Sub reset()
        g1 = 0 : g2 = 0 : k1 = 0 : k2 = 0 : m1 = 0 : m2 = 0
        tr1 = 0 : tr2 = 0 : tr12 = 0 : tr22 = 0
        gv1 = 0 : gv2 = 0 : zv1 = 0 : zv2 = 0
        gd1 = 0 : gd2 = 0 : kd1 = 0 : kd2 = 0 : md1 = 0 : md2 = 0
        td1 = 0 : td2 = 0 : td12 = 0 : td22 = 0
        gvd1 = 0 : gvd2 = 0 : zvd1 = 0 : zvd2 = 0
        gb1 = 0 : gb2 = 0 : kb1 = 0 : kb2 = 0 : mb1 = 0 : mb2 = 0
        tb1 = 0 : tb2 = 0 : tb12 = 0 : tb22 = 0
        For Each t As TextBox In New TextBox() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t30, t31, t32, t33}
            If t IsNot Nothing Then t.Clear()
        Next
        If c1.Items.Count > 2 Then c1.SelectedIndex = 2
        If c2.Items.Count > 0 Then c2.SelectedIndex = 0
        shart = ""
    End Sub

    Private Sub Form_Kh_Nagd_Filter_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        t1.Text = Format(Val(Replace(t1.Text, "/", "")), "####/##/##")
        t1.SelectionStart = Len(t1.Text)
        t2.Text = t1.Text
    End Sub

    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")
        t2.SelectionStart = Len(t2.Text)
    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        t4.Text = t3.Text
    End Sub

    ''' <summary>
    ''' Down and Enter follow t1 to t8, then c1 and c2 (when shown), the payer accounts t9, t11,
    ''' t13, t15, the income accounts t17, t19 and the slip numbers t21; Up walks back.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t2.Focus()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t3.Focus()
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then t2.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t4.Focus()
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then t3.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t5.Focus()
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then t4.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t6.Focus()
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then t5.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t7.Focus()
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then t6.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t8.Focus()
    End Sub

    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Up Then t7.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If c1.Visible = True Then c1.Focus() Else t9.Focus()
        End If
    End Sub

    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            t8.Focus()
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            If c2.Visible = True Then c2.Focus() Else t9.Focus()
        End If
    End Sub

    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            c1.Focus()
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            t9.Focus()
        End If
    End Sub

    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        If e.KeyCode = Keys.Up Then
            If c2.Visible = True Then c2.Focus() Else t8.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t11.Focus()
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 1
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyDown
        If e.KeyCode = Keys.Up Then t9.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t13.Focus()
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 2
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    Private Sub t13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyDown
        If e.KeyCode = Keys.Up Then t11.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t15.Focus()
    End Sub

    Private Sub t15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t15.KeyDown
        If e.KeyCode = Keys.Up Then t13.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t17.Focus()
    End Sub

    Private Sub t17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t17.KeyDown
        If e.KeyCode = Keys.Up Then t15.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t19.Focus()
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 3
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    Private Sub t19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t19.KeyDown
        If e.KeyCode = Keys.Up Then t17.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t21.Focus()
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 4
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    Private Sub t21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t21.KeyDown
        If e.KeyCode = Keys.Up Then t19.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t22.Focus()
    End Sub

End Class
