' Handlers of the asset receipt's controls, after its twin the handover minutes
' (Form_SoratjalaseTahvil: t1..t7, ButtonX6, دخواست). The three percent/amount pairs on the total
' (TextBox4) are value added (t1, t2), deduction (t3, t4) and addition (t5, t6); t7 is the sum to
' pay, and sabt1 stores them (DAf..MAz).
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1

    ' The amount box of a percent box and the other way round.
    Private Function joft(ByVal t As TextBox) As TextBox
        Dim pairs() As TextBox = {t1, t2, t3, t4, t5, t6}
        Dim i As Integer = Array.IndexOf(pairs, t)
        Return pairs(i Xor 1)
    End Function

    Private Function mablag_kol() As Double
        Return Val(Replace(TextBox4.Text, ",", ""))
    End Function

    Private Sub darsad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress, t3.KeyPress, t5.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> vbBack And e.KeyChar <> "," Then e.KeyChar = ""
    End Sub

    Private Sub mablag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t2.KeyPress, t4.KeyPress, t6.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack And e.KeyChar <> "," Then e.KeyChar = ""
    End Sub

    ' A percent above 100 is wiped, a lone 0 cleared.
    Private Sub darsad_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged, t3.TextChanged, t5.TextChanged
        Dim t As TextBox = DirectCast(sender, TextBox)
        If Val(t.Text) > 100.0# Or t.Text = "0" Then t.Clear()
        t.SelectionStart = Len(t.Text)
    End Sub

    ' Amounts show with group separators; the sum to pay follows them.
    Private Sub mablag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged, t4.TextChanged, t6.TextChanged
        Dim t As TextBox = DirectCast(sender, TextBox)
        Dim f As String = Format(Val(Replace(t.Text, ",", "")), "###,###,###,###,###,###")
        If f = "0" Then f = ""
        If t.Text <> f Then t.Text = f
        t.SelectionStart = Len(t.Text)
        t7.Text = CStr(mablag_kol() + Val(Replace(t2.Text, ",", "")) + Val(Replace(t6.Text, ",", "")) - Val(Replace(t4.Text, ",", "")))
    End Sub

    Private Sub t7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        Dim f As String = Format(Val(Replace(t7.Text, ",", "")), "###,###,###,###,###,###")
        If t7.Text <> f Then t7.Text = f
        t7.SelectionStart = Len(t7.Text)
    End Sub

    ' A percent gives its amount of the total, rounded to 2 places.
    Private Sub darsad_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyUp, t3.KeyUp, t5.KeyUp
        Dim t As TextBox = DirectCast(sender, TextBox)
        If t.Text = "" Then joft(t).Clear()
        If mablag_kol() > 0 Then
            If Val(t.Text) > 0 Then joft(t).Text = CStr(Math.Round(mablag_kol() * Val(t.Text) / 100.0#, 2))
            sabt1()
        End If
    End Sub

    ' An amount gives its percent of the total; one above the total is wiped.
    Private Sub mablag_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyUp, t4.KeyUp, t6.KeyUp
        Dim t As TextBox = DirectCast(sender, TextBox)
        If t.Text = "" Then joft(t).Clear()
        If mablag_kol() > 0 Then
            If Val(Replace(t.Text, ",", "")) > mablag_kol() Then t.Clear()
            joft(t).Text = If(Trim(t.Text) = "", "", CStr(Math.Round(Val(Replace(t.Text, ",", "")) * 100.0# / mablag_kol(), 2)))
        End If
        sabt1()
    End Sub

    ' Enter goes on to the next box, Up back to the one before.
    Private Sub t_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown, t2.KeyDown, t3.KeyDown, t4.KeyDown, t5.KeyDown, t6.KeyDown
        Dim order() As TextBox = {t1, t2, t3, t4, t5, t6}
        Dim i As Integer = Array.IndexOf(order, sender)
        If e.KeyCode = Keys.Enter And i < 5 Then order(i + 1).Focus()
        If e.KeyCode = Keys.Up And i > 0 Then order(i - 1).Focus()
    End Sub

    ' "سند حسابداری": shows the accounting voucher the receipt was posted to (TextBox9).
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        If Val(TextBox9.Text) <= 0 Then Exit Sub
        calriro.set_data.code_s = Val(TextBox9.Text.Trim)
        calriro.set_data.id_salmali = codesalmali
        calriro.set_data.date_roze = RTrim(Form_main.data1)
        calriro.set_data.code_b = 0
        calriro.set_data.code_a = 0
        calriro.set_data.code_da = 0
        calriro.set_data.code_dy = 0
        calriro.set_data.code_sh = 0
        Dim frm As New calriro.Form_sanad_ha1a
        frm.ShowDialog()
        calriro.set_data.code_s = 0
    End Sub

    ' "درخواست خرید": the purchase request of the current line, in the fiscal year it was made in
    ' (column 32) when that is another one.
    Private Sub دخواستToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دخواستToolStripMenuItem.Click
        Dim sal As String = codesalmali, sal_main As String = Form_main.TextBox5.Text
        Try
            Dim sal_kh As Integer = CInt(Val(DataGridView1.CurrentRow.Cells(32).Value & ""))
            If sal_kh > 0 Then
                codesalmali = CStr(sal_kh)
                Form_main.TextBox5.Text = CStr(sal_kh)
            End If
        Catch ex As Exception
        End Try
        Try
            Form_DarkhastKharid2.ShowDialog()
        Finally
            codesalmali = sal
            Form_main.TextBox5.Text = sal_main
        End Try
    End Sub
End Class
