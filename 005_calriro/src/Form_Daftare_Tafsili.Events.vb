Option Compare Text

Partial Public Class Form_Daftare_Tafsili
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts from the defaults, and when a trial balance view is open, takes the account of its
    ''' current row and shows that ledger, as Form_Daftare_Kol11 does on Shown.
    ''' </summary>
    Private Sub Form_Daftare_Tafsili_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        noe = 0
        reset()
        Try
            If Form_Show_Taraz4.Visible Then FromTaraz(Form_Show_Taraz4.DataGridView1, 7, 13)
            If Form_Show_Taraz6.Visible Then FromTaraz(Form_Show_Taraz6.DataGridView1, 8, 12)
            If Form_Show_Taraz8.Visible Then FromTaraz(Form_Show_Taraz8.DataGridView1, 10, 14)
        Catch ex As Exception
        End Try
        TextBox5.SelectAll()
        ButtonX5.Focus()
    End Sub

    ''' <summary>Code and name from cells 0 and 1, g/k/m/t from gCell on, t2 from t2Cell.</summary>
    Private Sub FromTaraz(ByVal grid As DataGridView, ByVal gCell As Integer, ByVal t2Cell As Integer)
        If grid.CurrentRow Is Nothing Then Exit Sub
        ' The level is chosen first: changing it empties the account fields.
        ComboBox4.SelectedIndex = If(Val(grid.CurrentRow.Cells(t2Cell).Value.ToString) > 0, 1, 0)
        TextBox5.Text = Trim(grid.CurrentRow.Cells(0).Value.ToString)
        TextBox6.Text = Trim(grid.CurrentRow.Cells(1).Value.ToString)
        g = Val(grid.CurrentRow.Cells(gCell).Value.ToString)
        k = Val(grid.CurrentRow.Cells(gCell + 1).Value.ToString)
        m = Val(grid.CurrentRow.Cells(gCell + 2).Value.ToString)
        t = Val(grid.CurrentRow.Cells(gCell + 3).Value.ToString)
        t2 = Val(grid.CurrentRow.Cells(t2Cell).Value.ToString)
        nomayash()
    End Sub

    ''' <summary>
    ''' Picks the account: detail-1 accounts from Form_entakhab_hasab_t, detail-2 accounts from
    ''' Form_entakhab_hasab_t_2 (both fill g..t2 and TextBox5/6 of this form while noe is 1).
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        noe = 1
        If ComboBox4.SelectedIndex = 1 Then
            Form_entakhab_hasab_t_2.ShowDialog()
        Else
            Form_entakhab_hasab_t.ShowDialog()
        End If
        noe = 0
    End Sub

    ''' <summary>The detail level changed: the account picked for the other level is dropped.</summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        TextBox5.Clear()
        TextBox6.Clear()
        g = 0 : k = 0 : m = 0 : t = 0 : t2 = 0
    End Sub

    Private Sub ComboBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonX5.Focus()
    End Sub

    Private Sub ComboBox4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyUp
        If e.KeyCode = Keys.F9 Then nomayash()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    ''' <summary>F9 shows the ledger and F6 prints it, as in the other ledger forms.</summary>
    Private Sub TextBox9_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, ButtonX5.KeyUp, CheckBoxX1.KeyUp, RadioButton1.KeyUp, RadioButton2.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, TextBox4.KeyUp, TextBox5.KeyUp, TextBox6.KeyUp, TextBox7.KeyUp, TextBox8.KeyUp, TextBox9.KeyUp, TextBox10.KeyUp, TextBox11.KeyUp, TextBox12.KeyUp
        If e.KeyCode = Keys.F9 Then nomayash()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    ''' <summary>
    ''' The number and cheque filters (TextBox10..12) are read only by the row-by-row ledger
    ''' (Form_Show_Dafater_t), so they are open only when ComboBox3 asks for it.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged, ComboBox3.TextChanged
        Dim satr As Boolean = ComboBox3.Items.Count > 1 AndAlso Trim(ComboBox3.Text) = Trim(ComboBox3.Items(1).ToString)
        TextBox10.Enabled = satr
        TextBox11.Enabled = satr
        TextBox12.Enabled = satr
        If Not satr Then
            TextBox10.Clear()
            TextBox11.Clear()
            TextBox12.Clear()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox2.Text = TextBox1.Text
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        TextBox11.Text = TextBox10.Text
    End Sub

    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Up Then TextBox8.Focus()
        If e.KeyCode = Keys.Enter Then TextBox11.Focus()
    End Sub
    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then TextBox10.Focus()
        If e.KeyCode = Keys.Enter Then TextBox12.Focus()
    End Sub
    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Up Then TextBox11.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox1.Focus()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>"حذف فیلتر": back to the defaults.</summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        noe = 0
        reset()
    End Sub

    ''' <summary>"چاپ مستقیم": the same checks as print, printed straight to the printer.</summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If Not Dastrasi() Then Exit Sub
        If Trim(ComboBox3.Text) = Trim(ComboBox3.Items(0).ToString) Then
            Form_Show_Dafater.print(True, False, "")
        Else
            Form_Show_Dafater_t.print(True, False, "")
        End If
    End Sub

    ''' <summary>"چاپ حسابهای انتخابی": the detail ledgers under the ledgers ticked in the picker.</summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Form_Show_Dafater.printTafsiliHame(False, False, "")
    End Sub

    ''' <summary>"ارسال به اکسل": the ledger of the picked account, as Form_Daftare_Hesab sends it.</summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If Not Dastrasi() Then Exit Sub
        If Trim(ComboBox3.Text) = Trim(ComboBox3.Items(0).ToString) Then
            Form_Show_Dafater.db_show()
        Else
            Form_Show_Dafater_t.db_show()
        End If
        ClsFunction.ExportToExceDaftar(dtxeil, "", TextBox6.Text.Trim, TextBox5.Text.Trim)
        Pmsgbox.ShowMessage(1, "ارسال به اکسل به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>An account is picked and the user is not barred from it (the check print makes).</summary>
    Private Function Dastrasi() As Boolean
        If Trim(TextBox6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim tb_f As DataTable = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  " & _
           "IdKarbar='" & Replace(set_data.code, "'", "''") & "' and  (('" & g & "'=code_g and '" & k & "'=code_k  and code_m=0 ) or " & _
           "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m and code_t=0 ) or " & _
           "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m  and '" & t & "'=code_t and code_t>0 and code_t2=0 )or " & _
           "('" & g & "'=code_g and '" & k & "'=code_k and '" & m & "'=code_m  and '" & t & "'=code_t and '" & t2 & "'=code_t2 and code_t2>0 ))", ClsFunction.DataType.DataTable)
        If tb_f.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return True
    End Function

    ''' <summary>The detail ledger's help page, the one Form_Show_Dafater opens for this form.</summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page582.htm")
        Catch ex As Exception
        End Try
    End Sub

End Class
