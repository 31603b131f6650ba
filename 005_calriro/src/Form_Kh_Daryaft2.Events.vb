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
        If Trim(t1.Text) <> "" Then insert1()
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt2()
    End Sub
End Class
