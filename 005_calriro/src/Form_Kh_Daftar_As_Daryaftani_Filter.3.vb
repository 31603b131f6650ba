' Drives keyboard entry on a filter form built from pairs of from/to text boxes. Up, Down and
' Enter move focus through a fixed chain: t9, t11, t13, t15, t17, t19, t70, t72, t58, t59, t21,
' t23. F1 on most of these boxes opens a modal account picker and passes it a numeric mode through
' a noe field. TextChanged handlers reformat dates and amounts in place and copy each start box
' into its end box, so filling only the start gives a one-value range. Editing t9 or t11 clears
' the boxes that depend on it and zeroes their gv and zv values, so no stale selection is kept.
Option Compare Text

Partial Public Class Form_Kh_Daftar_As_Daryaftani_Filter
    Inherits System.Windows.Forms.Form

    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyDown
        If e.KeyCode = Keys.Up Then t9.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t13.Focus()
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            ' The mode is set on the picker itself (2 here, 3 to 6 below), after
            ' Form_sanad_ha1a.s3 is blanked. The dependent-account boxes instead set this form's
            ' own noe.
            Form_entakhab_hasab_asli.noe = 2
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    Private Sub t13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyDown
        If e.KeyCode = Keys.Up Then t11.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t15.Focus()
        If e.KeyCode = Keys.F1 Then
            ' noe holds 1 only while the picker is open and goes back to 0 when ShowDialog
            ' returns. The t15, t70 and t72 handlers repeat this with modes 2, 11 and 12.
            noe = 1
            ' When g1 is positive, the picker gets a clause that limits it to rows matching all
            ' five codes. For example, g1=3 and k1=10 start the clause as "and (code_g='3' and
            ' code_k='10' ...". When g1 is 0 or less, the picker opens without this restriction.
            If g1 > 0 Then Form_entakhab_hasab_vabaste11.shart = "and (code_g='" & g1 & "' and code_k='" & k1 & "' and  code_m='" & m1 & "' and  code_t='" & tr1 & "' and code_t2='" & tr12 & "' )"
            Form_entakhab_hasab_vabaste11.ShowDialog()
            ' The clause is cleared after the dialog closes. Without this, a later F1 whose own g
            ' value is zero would still be filtered by this one.
            Form_entakhab_hasab_vabaste11.shart = ""
            noe = 0
        End If
    End Sub

    Private Sub t15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t15.KeyDown
        If e.KeyCode = Keys.Up Then t13.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t17.Focus()
        If e.KeyCode = Keys.F1 Then
            noe = 2
            ' Same as t13, but with mode 2 and the g2/k2/m2/tr2/tr22 codes.
            If g2 > 0 Then Form_entakhab_hasab_vabaste11.shart = "and (code_g='" & g2 & "' and code_k='" & k2 & "' and  code_m='" & m2 & "' and  code_t='" & tr2 & "' and code_t2='" & tr22 & "' )"
            Form_entakhab_hasab_vabaste11.ShowDialog()
            Form_entakhab_hasab_vabaste11.shart = ""
            noe = 0
        End If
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
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t70.Focus()
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 4
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    Private Sub t70_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t70.KeyDown
        If e.KeyCode = Keys.Up Then t19.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t72.Focus()
        If e.KeyCode = Keys.F1 Then
            noe = 11
            ' Uses mode 11 and the gd1 set of codes.
            If gd1 > 0 Then Form_entakhab_hasab_vabaste11.shart = "and (code_g='" & gd1 & "' and code_k='" & kd1 & "' and  code_m='" & md1 & "' and  code_t='" & td1 & "' and code_t2='" & td12 & "' )"
            Form_entakhab_hasab_vabaste11.ShowDialog()
            Form_entakhab_hasab_vabaste11.shart = ""
            noe = 0
        End If
    End Sub

    Private Sub t72_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t72.KeyDown
        If e.KeyCode = Keys.Up Then t70.Focus()
        ' t58 and t59 come next; they only move focus and open no picker.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t58.Focus()

        If e.KeyCode = Keys.F1 Then
            noe = 12
            If gd2 > 0 Then Form_entakhab_hasab_vabaste11.shart = "and (code_g='" & gd2 & "' and code_k='" & kd2 & "' and  code_m='" & md2 & "' and  code_t='" & td2 & "' and code_t2='" & td22 & "' )"
            Form_entakhab_hasab_vabaste11.ShowDialog()
            Form_entakhab_hasab_vabaste11.shart = ""
            noe = 0
        End If
    End Sub

    Private Sub t58_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t58.KeyDown
        If e.KeyCode = Keys.Up Then t72.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t59.Focus()
    End Sub

    Private Sub t59_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t59.KeyDown
        If e.KeyCode = Keys.Up Then t58.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t21.Focus()
    End Sub

    Private Sub t21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t21.KeyDown
        If e.KeyCode = Keys.Up Then t59.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t23.Focus()
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 5
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    Private Sub t23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t23.KeyDown
        If e.KeyCode = Keys.Up Then t21.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t25.Focus()
        If e.KeyCode = Keys.F1 Then
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 6
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        ' Removes any slashes, takes the numeric value and regroups it as year/month/day, so
        ' typing 14020115 becomes 1402/01/15. The caret is then moved to the end of the new text
        ' so typing continues after the last digit.
        t1.Text = Format(Val(Replace(t1.Text, "/", "")), "####/##/##")
        t1.SelectionStart = Len(t1.Text)
        ' Copying into t2 runs t2's handler, which applies the same format. The text is already in
        ' that shape, so it comes back unchanged.
        t2.Text = t1.Text
    End Sub

    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")
        t2.SelectionStart = Len(t2.Text)
    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        t4.Text = t3.Text
    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        Dim amount As Decimal = 0
        ' Thousands separators from the previous pass are removed before parsing, and text that
        ' does not parse leaves amount at 0. The format groups digits by thousands, so 1234567
        ' shows as 1,234,567. It has no decimal part, so any fraction is rounded off. Zero formats
        ' as an empty string because every digit placeholder is optional.
        Decimal.TryParse(Replace(t5.Text, ",", ""), amount)
        t5.Text = Format(amount, "###,###,###,###,###,###,###,###")
        t5.SelectionStart = Len(t5.Text)
        ' t6 reformats the copied amount the same way, so the end of the range starts equal to the
        ' start.
        t6.Text = t5.Text
    End Sub

    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        Dim amount As Decimal = 0
        Decimal.TryParse(Replace(t6.Text, ",", ""), amount)
        t6.Text = Format(amount, "###,###,###,###,###,###,###,###")
        t6.SelectionStart = Len(t6.Text)
    End Sub
    Private Sub t7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged

    End Sub
    Private Sub t9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t9.TextChanged
        ' Setting t11 here raises t11_TextChanged first, which clears t15 and t16. The lines below
        ' then clear t13 through t16 and zero all four gv/zv values.
        t11.Text = t9.Text
        t13.Clear()
        t14.Clear()
        t15.Clear()
        t16.Clear()
        gv1 = 0
        gv2 = 0
        zv1 = 0
        zv2 = 0
    End Sub

    Private Sub t11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t11.TextChanged

        ' Only the t15/t16 pair and its gv2/zv2 values are reset here; t13 and t14 keep their
        ' contents.
        t15.Clear()
        t16.Clear()
        gv2 = 0
        zv2 = 0
    End Sub

    Private Sub t17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t17.TextChanged
        ' Start-to-end copy, as with t3/t4 and t21/t23.
        t19.Text = t17.Text
    End Sub

    Private Sub t21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t21.TextChanged
        t23.Text = t21.Text
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        reset()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

End Class
