Option Compare Text
Imports System.Data.SqlClient
' Form, move, grid and keyboard handlers of Form_Kh_Pardakht1 (payments, pardakht1/pardakht2),
' after its twins Form_Kh_Daryaft2 and Form_Kh_Daramad1 and the grid handlers of
' Form_Kh_Takhsis1, calling the form's own reset, delelet, sabt2, set_ch and enter_moshkhat.
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    Private Sub Form_Kh_Pardakht1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style
    End Sub

    ''' <summary>
    ''' Delete (F5).
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        delelet()
    End Sub

    ''' <summary>
    ''' True when the current payment may be left: it has a voucher (t4), no number or no cheques
    ''' (t17); else the user is told it is not saved.
    ''' </summary>
    Private Function MayLeave() As Boolean
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Trim(t4.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t17.Text) = "" Then Return True
        Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return False
    End Function

    ''' <summary>
    ''' The payment number that agg (min/max) picks among this year's payments with the extra
    ''' condition cond on @w_code_d; Nothing when there is none.
    ''' </summary>
    Private Function PardakhtCode(ByVal agg As String, ByVal cond As String) As Object
        Dim cmd As New SqlCommand("SELECT " & agg & "(code_d) FROM pardakht1 where salmali=@w_salmali and code_a=@w_code_a and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy" & cond, ClsFunction.setcon())
        AddPardakhtKeys(cmd, t1.Text)
        Dim v As Object = cmd.ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
        Return v
    End Function

    ''' <summary>First, previous, next and last payment.</summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = PardakhtCode("min", "")
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = If(Trim(t1.Text) = "", PardakhtCode("max", ""), PardakhtCode("max", " and code_d<@w_code_d"))
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = PardakhtCode("min", " and code_d>@w_code_d")
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Not MayLeave() Then Exit Sub
        Dim v As Object = PardakhtCode("max", "")
        If v IsNot Nothing Then t1.Text = v.ToString
    End Sub

    ''' <summary>
    ''' The current cheque line's accounts are shown under the grid, which is open to edits while
    ''' the payment has no voucher (t4), as on Form_Kh_Daryaft2; an edited line is saved (sabt2),
    ''' as the account picker does after filling it.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter, DataGridView1.CellClick
        If Val(t4.Text) = 0 Then DataGridView1.ReadOnly = False
        enter_moshkhat()
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt2()
    End Sub

    ''' <summary>
    ''' A value the column cannot take (text in an amount) is refused with a message and undone.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError, DataGridView3.DataError
        Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Try
            CType(sender, DataGridView).CancelEdit()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' "Cash" (ch1) clears or opens the payer fields (set_ch).
    ''' </summary>
    Private Sub ch1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged
        set_ch()
    End Sub

    ''' <summary>
    ''' Enter and Down follow the payment fields by their tab order (t1, t2, t15, t24, then t5, t7,
    ''' t9, t11, t14, t13, ch1 and the grid), skipping closed ones; Up goes back.
    ''' </summary>
    Private Sub MoveOn(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal previous As Control, ByVal [next] As Control)
        If e.KeyCode = Keys.Up AndAlso previous IsNot Nothing Then previous.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Dim chain() As Control = {t1, t2, t15, t24, t5, t7, t9, t11, t14, t13, ch1, DataGridView1}
            Dim i As Integer = Array.IndexOf(chain, [next])
            While i >= 0 AndAlso i < chain.Length - 1 AndAlso Not (chain(i).Enabled AndAlso chain(i).Visible)
                i += 1
            End While
            If i >= 0 Then chain(i).Focus()
        End If
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        MoveOn(e, Nothing, t2)
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        MoveOn(e, t1, t15)
    End Sub

    Private Sub t15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t15.KeyDown
        MoveOn(e, t2, t24)
    End Sub

    Private Sub t24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t24.KeyDown
        MoveOn(e, t15, t5)
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        MoveOn(e, t24, t7)
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        MoveOn(e, t5, t9)
    End Sub

    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        MoveOn(e, t7, t11)
    End Sub

    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyDown
        MoveOn(e, t9, t14)
    End Sub

    Private Sub t14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t14.KeyDown
        MoveOn(e, t11, t13)
    End Sub

    Private Sub t13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyDown
        MoveOn(e, t14, ch1)
    End Sub

    Private Sub ch1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch1.KeyDown
        MoveOn(e, t13, DataGridView1)
    End Sub

    ''' <summary>
    ''' A header field typed in is saved at once (sabt1), as on the twin Form_Kh_Daryaft2; the cash
    ''' amount first makes the payment header when there is an amount to pay (t17).
    ''' </summary>
    Private Sub t13_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyUp
        If Val(Replace(t17.Text, ",", "")) > 0 Then insert()
        sabt1()
    End Sub

    Private Sub t14_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t14.KeyUp, t15.KeyUp
        sabt1()
    End Sub

    ''' <summary>
    ''' The voucher number (t4) sets the toolbar and the read-only state (set_sabt); a 0 reads as
    ''' no voucher, as on the twin Form_Kh_Daramad1.
    ''' </summary>
    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        set_sabt()
        If Trim(t4.Text) = "0" Then t4.Text = ""
    End Sub

    ''' <summary>
    ''' F1 in the payer box (t5, "انتخاب با F1") or the recipient box (t9) opens the account picker,
    ''' which fills t5/t6 and the payer codes (noe 1) or t9/t10 and the recipient codes (noe 3) and
    ''' saves the header (Form_entakhab_hasab_asli), as Form_Kh_Daryaft2's payer and income boxes do.
    ''' </summary>
    Private Sub t5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyUp, t9.KeyUp
        If e.KeyCode <> Keys.F1 Then Exit Sub
        If Val(t4.Text) <> 0 Or SaveToolStripButton.Enabled = False Or CType(sender, Control).Enabled = False Then Exit Sub
        Form_sanad_ha1a.s3 = ""
        Form_entakhab_hasab_asli.noe = If(sender Is t5, 1, 3)
        Form_entakhab_hasab_asli.ShowDialog()
        Form_entakhab_hasab_asli.noe = 0
    End Sub

    ''' <summary>
    ''' F1 in the payer's (t7) or the recipient's (t11) related-party box, which Save asks for when
    ''' the account has related parties: the parties of that account, the condition set_sabt builds
    ''' (Form_entakhab_hasab_vabaste11, noe 1 or 3), which fills the box and its name and saves the
    ''' header, as the boxes of Form_Kh_Daryaft2 do.
    ''' </summary>
    Private Sub t7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyUp, t11.KeyUp
        If e.KeyCode <> Keys.F1 Then Exit Sub
        If Val(t4.Text) <> 0 Or SaveToolStripButton.Enabled = False Or CType(sender, Control).Enabled = False Then Exit Sub
        Dim payer As Boolean = sender Is t7
        If payer Then
            Form_entakhab_hasab_vabaste11.PickFor(1, code_g_daryaftkonande, code_k_daryaftkonande, code_m_daryaftkonande, code_t_daryaftkonande, code_t2_daryaftkonande)
        Else
            Form_entakhab_hasab_vabaste11.PickFor(3, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad)
        End If
    End Sub

    ''' <summary>
    ''' "Cash" is part of the header (nagde): ticking it saves the header at once (sabt1), as the
    ''' other header fields do.
    ''' </summary>
    Private Sub ch1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch1.Click
        sabt1()
    End Sub

    ''' <summary>Cheque amount (3) and number (4) take digits only.</summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        BudgetGrid.EditingControl(DataGridView1, e, 3, 4)
    End Sub

    ''' <summary>The cash amount (column 1) takes digits only.</summary>
    Private Sub DataGridView3_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView3.EditingControlShowing
        BudgetGrid.EditingControl(DataGridView3, e, 1)
    End Sub

    ''' <summary>
    ''' An edited cash row (amount, slip number, slip date, purpose; id in column 5) is saved to
    ''' its pardakht3 row, and the cash total tf and the payment total t17 follow.
    ''' </summary>
    Private Sub DataGridView3_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEndEdit
        If e.RowIndex < 0 Or e.RowIndex >= DataGridView3.Rows.Count Then Exit Sub
        Dim row As DataGridViewRow = DataGridView3.Rows(e.RowIndex)
        Try
            Dim cmd As New SqlCommand("update pardakht3 set mablag_nagd=@mablag_nagd, sh_phish=@sh_phish, date_fish=@date_fish, babat=@babat where id=@id and " & PardakhtKeys, ClsFunction.setcon())
            AddPardakhtKeys(cmd, t1.Text)
            cmd.Parameters.AddWithValue("@id", Val(row.Cells(5).Value & ""))
            cmd.Parameters.AddWithValue("@mablag_nagd", Val(Replace(row.Cells(1).Value & "", ",", "")))
            cmd.Parameters.AddWithValue("@sh_phish", Trim(row.Cells(2).Value & ""))
            cmd.Parameters.AddWithValue("@date_fish", Trim(row.Cells(3).Value & ""))
            cmd.Parameters.AddWithValue("@babat", Trim(row.Cells(4).Value & ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Dim total As Decimal = 0
        For Each r As DataGridViewRow In DataGridView3.Rows
            total += Val(Replace(r.Cells(1).Value & "", ",", ""))
        Next
        tf.Text = total
        t17.Text = Val(Replace(t13.Text, ",", "")) + Val(Replace(t16.Text, ",", "")) + Val(Replace(tf.Text, ",", ""))
    End Sub

    ''' <summary>
    ''' Enter in the last column of the last cash row adds a new cash row (insert3), as Enter at
    ''' the end of the cheque grid adds a cheque (insert1).
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode <> Keys.Enter OrElse DataGridView3.CurrentCell Is Nothing Then Exit Sub
        If DataGridView3.CurrentCell.RowIndex = DataGridView3.Rows.Count - 1 And DataGridView3.CurrentCell.ColumnIndex = 4 Then
            e.Handled = True
            insert3()
        End If
    End Sub

End Class
