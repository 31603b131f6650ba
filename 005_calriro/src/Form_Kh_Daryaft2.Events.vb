Option Compare Text
' Print-menu, F1, total and cheque-grid handlers of Form_Kh_Daryaft2.
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "Contract with penalty, format 2": asks for the register number, date and name
    ''' (Form_Kh_Daryaft2PrintSotodeh, read by printsotodeh2_1), then prints the receipt t1.
    ''' </summary>
    Private Sub چاپقراردادباجریمهفرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپقراردادباجریمهفرمت2ToolStripMenuItem.Click
        Form_Kh_Daryaft2PrintSotodeh.code_d = Val(t1.Text)
        Form_Kh_Daryaft2PrintSotodeh.Noeprintsotodeh2 = 3
        Form_Kh_Daryaft2PrintSotodeh.ShowDialog()
        printsotodeh2_1()
    End Sub

    ''' <summary>
    ''' F1 in the payer box (t5) or the income box (t9), "انتخاب با F1": the account picker, which
    ''' fills the box with the account's code, name and levels and saves the header
    ''' (Form_entakhab_hasab_asli, noe 1 and 2), as Form_Kh_Pardakht1's payer box opens it; not once
    ''' the receipt has its voucher (t4).
    ''' </summary>
    Private Sub t5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyUp, t9.KeyUp
        If e.KeyCode <> Keys.F1 Or Val(t4.Text) <> 0 Then Exit Sub
        Form_sanad_ha1a.s3 = ""
        Form_entakhab_hasab_asli.noe = If(sender Is t5, 1, 2)
        Form_entakhab_hasab_asli.ShowDialog()
        Form_entakhab_hasab_asli.noe = 0
    End Sub

    ''' <summary>
    ''' F1 in the payer's (t7) or the income's (t11) related-party box, which Save asks for when the
    ''' account has related parties: the parties of that account (Form_entakhab_hasab_vabaste11,
    ''' noe 1 or 2), which fills the box and its name and saves the header; not once the receipt
    ''' has its voucher (t4).
    ''' </summary>
    Private Sub t7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyUp, t11.KeyUp
        If e.KeyCode <> Keys.F1 Or Val(t4.Text) <> 0 Then Exit Sub
        Dim payer As Boolean = sender Is t7
        If payer Then
            Form_entakhab_hasab_vabaste11.PickFor(1, code_g_daryaftkonande, code_k_daryaftkonande, code_m_daryaftkonande, code_t_daryaftkonande, code_t2_daryaftkonande)
        Else
            Form_entakhab_hasab_vabaste11.PickFor(2, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad)
        End If
    End Sub

    ''' <summary>
    ''' The cash (t13) and cheque (t16) amounts are grouped by thousands and the total t17 (which
    ''' the user cannot type) follows them with the cash rows tf, as on its twin Form_Kh_Pardakht1.
    ''' </summary>
    Private Sub t13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t13.TextChanged, t16.TextChanged
        Dim t As Control = CType(sender, Control)
        t.Text = Format(Val(Replace(t.Text, ",", "")), "###,###,###,###,###,###")
        CType(sender, DevComponents.DotNetBar.Controls.TextBoxX).SelectionStart = Len(t.Text)
        t17.Text = Val(Replace(t13.Text, ",", "")) + Val(Replace(t16.Text, ",", "")) + Val(Replace(tf.Text, ",", ""))
    End Sub

    ''' <summary>
    ''' The cheque grid's row menu "ایجاد سطر" adds a received cheque to the receipt t1 (insert1), and
    ''' a cheque cell typed in is saved (sabt2), as the cheque grid of its twin Form_Kh_Pardakht1 does.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' A new receipt (a cheque is its first line) gets its header first, as typing its cash
        ' amount makes it (insert), so the cheque is kept with a receipt number.
        If Trim(t1.Text) = "" And Val(t4.Text) = 0 Then insert()
        If Trim(t1.Text) <> "" Then insert1()
    End Sub

    ''' <summary>
    ''' F1 in the cheque grid, as in the grids of Form_Kh_Pardakht1 and Form_Kh_Aval_Bank_Bargashti_Sandog1:
    ''' the bank and branch (column 6, Form_Tarif_Bank's list, into cell 32) or the income account
    ''' (column 7, Form_entakhab_hasab_asli noe 3, into cells 13 to 17), whose share of the cheque is
    ''' then kept as a typed account code is (test_code_hasab_1), or the off-balance account's related
    ''' party (column 9); not once the receipt has its voucher.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode <> Keys.F1 OrElse DataGridView1.CurrentCell Is Nothing OrElse Val(t4.Text) <> 0 Then Exit Sub
        If DataGridView1.CurrentCell.ColumnIndex = 6 Then
            e.Handled = True
            Form_Tarif_Bank.noe = 1
            Form_Tarif_Bank.ShowDialog()
            Form_Tarif_Bank.noe = 0
        ElseIf DataGridView1.CurrentCell.ColumnIndex = 7 And Trim(DataGridView1.CurrentRow.Cells(1).Value & "") = "چک عادی" Then
            e.Handled = True
            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 3
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.noe = 0
            If Trim(DataGridView1.CurrentRow.Cells(7).Value & "") <> "" Then test_code_hasab_1(True)
        ElseIf DataGridView1.CurrentCell.ColumnIndex = 9 Then
            ' The off-balance account's related party, which Save asks for: the parties related
            ' to the account of cells 18 to 22 (Form_entakhab_hasab_vabaste11, which hands it back).
            e.Handled = True
            Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(18).Value & "") & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(19).Value & "") & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value & "") & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(21).Value & "") & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(22).Value & "") & "' ) "
            Form_entakhab_hasab_vabaste11.ShowDialog()
            Form_entakhab_hasab_vabaste11.shart = ""
        End If
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt2()
        ' As on its twin Form_Kh_Daramad1, the cheque total t16 (and with it t17) follows the saved
        ' cheques, so a receipt of cheques alone has its total for Save.
        t16.Text = Val(ParamValue("select sum(mablag_chek) from daryaft2 where code_d=@code_d and noe='1' and salmali=@salmali and " & UnitWhere, "@code_d", Val(t1.Text)) & "")
    End Sub
End Class
