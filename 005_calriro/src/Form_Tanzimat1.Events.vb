Option Compare Text

' Handlers of the settings window that nothing joined, written after its other settings handlers:
' a check box saves its samat flag when clicked or toggled with Space (the columns db_m_show reads
' them from), a list saves its index when the choice changes, the signer boxes move Enter/Down to
' the next box and Up to the previous one (t1, ComboBox3, t2, t3, t4, t5, as they stand on the form).
Partial Public Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    ' Writes one samat setting of this unit; column is one of the names below, never user text.
    Private Sub SaveSamat(ByVal column As String, ByVal value As Object)
        Dim cmdup As New System.Data.SqlClient.SqlCommand
        cmdup.Connection = ClsFunction.setcon()
        cmdup.CommandText = " update samat set " & column & "=@value where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmdup.Parameters.AddWithValue("@value", value)
        AddSamatKeyParameters(cmdup)
        cmdup.CommandType = CommandType.Text
        Try
            cmdup.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        SaveSamat("new_sanad", CheckBox2.Checked)
    End Sub

    Private Sub CheckBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox2.KeyUp
        If e.KeyCode = Keys.Space Then SaveSamat("new_sanad", CheckBox2.Checked)
    End Sub

    Private Sub CheckBox15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox15.Click
        SaveSamat("CopySharhAsRadifGabl", CheckBox15.Checked)
    End Sub

    Private Sub CheckBox15_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox15.KeyUp
        If e.KeyCode = Keys.Space Then SaveSamat("CopySharhAsRadifGabl", CheckBox15.Checked)
    End Sub

    Private Sub CheckBox16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox16.Click
        SaveSamat("NomayeshShomareSanadDarChap", CheckBox16.Checked)
    End Sub

    Private Sub CheckBox16_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox16.KeyUp
        If e.KeyCode = Keys.Space Then SaveSamat("NomayeshShomareSanadDarChap", CheckBox16.Checked)
    End Sub

    Private Sub CheckBox17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox17.Click
        SaveSamat("NomayeshSotonNameHesabDarSanad", CheckBox17.Checked)
    End Sub

    Private Sub CheckBox17_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox17.KeyUp
        If e.KeyCode = Keys.Space Then SaveSamat("NomayeshSotonNameHesabDarSanad", CheckBox17.Checked)
    End Sub

    Private Sub CheckBox18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18.Click
        SaveSamat("copyradifchek", CheckBox18.Checked)
    End Sub

    Private Sub CheckBox18_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox18.KeyUp
        If e.KeyCode = Keys.Space Then SaveSamat("copyradifchek", CheckBox18.Checked)
    End Sub

    Private Sub CheckBox19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19.Click
        SaveSamat("DateDarGozaresh", CheckBox19.Checked)
    End Sub

    Private Sub CheckBox19_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox19.KeyUp
        If e.KeyCode = Keys.Space Then SaveSamat("DateDarGozaresh", CheckBox19.Checked)
    End Sub

    Private Sub CheckBox20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox20.Click
        SaveSamat("formatjadisabtbodjeOmrani", CheckBox20.Checked)
    End Sub

    Private Sub CheckBox20_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox20.KeyUp
        If e.KeyCode = Keys.Space Then SaveSamat("formatjadisabtbodjeOmrani", CheckBox20.Checked)
    End Sub

    Private Sub CheckBox13_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox13.KeyUp
        If e.KeyCode = Keys.Space Then SaveSamat("sabtdaramad", CheckBox13.Checked)
    End Sub

    ' As CheckBox11 does, this flag is saved whenever it changes.
    Private Sub CheckBox12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        SaveSamat("ChapDarvaghSanadHazine", CheckBox12.Checked)
    End Sub

    Private Sub ComboBox17_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox17.SelectedIndexChanged
        SaveSamat("formatgabzanbar", ComboBox17.SelectedIndex)
    End Sub

    Private Sub ComboBox18_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox18.SelectedIndexChanged
        SaveSamat("formatsoratmajles", ComboBox18.SelectedIndex)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub تعریفحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابToolStripMenuItem.Click
        Form_tarif_hasab.ShowDialog()
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then ComboBox3.Focus()
    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t2.Focus()
        If e.KeyCode = Keys.Up Then t1.Focus()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t3.Focus()
        If e.KeyCode = Keys.Up Then ComboBox3.Focus()
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t4.Focus()
        If e.KeyCode = Keys.Up Then t2.Focus()
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t5.Focus()
        If e.KeyCode = Keys.Up Then t3.Focus()
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Enter Then sabt()
        If e.KeyCode = Keys.Up Then t4.Focus()
    End Sub

    ' The signer code box: as the list's row is entered (DataGridView2_CellEnter) or a code is typed,
    ' the signer with that code is shown in the boxes sabt saves from.
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Val(t1.Text) = 0 Then Exit Sub
        Dim dt As New DataTable
        Try
            Using cmd As New System.Data.SqlClient.SqlCommand("select amzakonade,semat,name,date_as,date_ta,AsKarbar,AsEmza from amzakonadegan where code=@code and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@code", Trim(t1.Text))
                AddCodeParameters(cmd)
                Using da As New System.Data.SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        Catch ex As Exception
        End Try
        If dt.Rows.Count < 1 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        ComboBox3.Text = Trim(r("amzakonade").ToString)
        t2.Text = Trim(r("semat").ToString)
        t3.Text = Trim(r("name").ToString)
        t4.Text = Trim(r("date_as").ToString)
        t5.Text = Trim(r("date_ta").ToString)
        Try
            Ch_1.Checked = CBool(r("AsKarbar"))
        Catch ex As Exception
            Ch_1.Checked = False
        End Try
        Try
            ComboBox16.SelectedIndex = CInt(Val(r("AsEmza").ToString))
        Catch ex As Exception
        End Try
    End Sub

    ' The validity dates are typed as digits and shown as year/month/day, as the other date boxes do.
    Private Sub t4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        If Trim(t4.Text) = "" Then Exit Sub
        t4.Text = Format(Val(Replace(t4.Text, "/", "")), "####/##/##")
        t4.SelectionStart = Len(t4.Text)
    End Sub

    Private Sub t5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        If Trim(t5.Text) = "" Then Exit Sub
        t5.Text = Format(Val(Replace(t5.Text, "/", "")), "####/##/##")
        t5.SelectionStart = Len(t5.Text)
    End Sub

    ' Number boxes (the signer's code, the days before a cheque falls due, the cost-centre count)
    ' take digits and Backspace only; their TextChanged handlers read them with Val.
    Private Sub Number_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress, TextBox9.KeyPress, t11.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = Chr(0)
    End Sub

    ' Lists are chosen from, not typed into, as ComboBox3 is; Delete goes back to the first choice,
    ' as in ComboBox4 and ComboBox5.
    Private Sub List_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress, ComboBox5.KeyPress, ComboBox13.KeyPress
        e.KeyChar = Chr(0)
        e.Handled = True
    End Sub

    Private Sub ComboBox13_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox13.KeyUp
        If e.KeyCode = Keys.Delete And ComboBox13.Items.Count > 0 Then ComboBox13.Text = Trim(ComboBox13.Items(0))
    End Sub

    ''' <summary>"انتخاب امضا": the signature image of the signer in t1 is scanned or loaded in
    ''' Frm_Emza, which stores it on that signer (or, with "اعمال در کلیه دهیاری ها", on every
    ''' signer with the same role and dates).</summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t1.Focus()
            Exit Sub
        End If
        Frm_Emza.cod = Trim(t1.Text)
        Frm_Emza.amzakonade = Trim(ComboBox3.Text)
        Frm_Emza.date_as = Trim(t4.Text)
        Frm_Emza.date_ta = Trim(t5.Text)
        Frm_Emza.alldeh = CheckBox14.Checked
        Frm_Emza.ShowDialog()
    End Sub

    ''' <summary>The form's cancel button (Esc): closes, as the return button does.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
