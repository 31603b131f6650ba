Option Compare Text

Partial Public Class Form_Daftare_Kol11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the ledger of each account ticked in Form_entakhab_hasab_kol (or, with none ticked,
    ''' the account on the form) to Excel, as Form_Daftare_Moen.ErsalExcil does for ledgers.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim anjam_shode As Boolean = False
        For i As Integer = 0 To Form_entakhab_hasab_kol.DataGridView1.RowCount - 1
            If Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(6).Value = True Then
                g = Val(Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(4).Value.ToString)
                k = Val(Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(5).Value.ToString)
                If Not KolAccess() Then Exit Sub
                TextBox5.Text = Trim(Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(0).Value.ToString)
                TextBox6.Text = Trim(Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(1).Value.ToString)
                Form_Show_Dafater.db_show()
                ClsFunction.ExportToExceDaftar(dtxeil, "", TextBox6.Text.Trim, TextBox5.Text.Trim)
                anjam_shode = True
            End If
        Next
        If anjam_shode = False And Trim(TextBox6.Text) <> "" And g > 0 Then
            If Not KolAccess() Then Exit Sub
            Form_Show_Dafater.db_show()
            ClsFunction.ExportToExceDaftar(dtxeil, "", TextBox6.Text.Trim, TextBox5.Text.Trim)
            anjam_shode = True
        End If
        If anjam_shode = False Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            Pmsgbox.ShowMessage(1, "ارسال به اکسل به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    ''' <summary>The access check print and ToolStripButton4 make for account g/k.</summary>
    Private Function KolAccess() As Boolean
        Dim dtable As DataTable = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(code, "'", "''") & "' and  '" & g & "'=code_g and '" & k & "'=code_k and code_m=0", DataType.DataTable)
        If dtable.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Return False
        End If
        Return True
    End Function

    ''' <summary>"چاپ حسابهای انتخابی": prints the ticked accounts together.</summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Form_Show_Dafater.printKoleHame(False, False, "")
    End Sub

    ''' <summary>
    ''' Switching between voucher number and reference number reloads the number range, as
    ''' Form_Daftare_Moen's ComboBox7 does.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        RadioButton2.Checked = True
        RadioButton1.Checked = True
    End Sub

    ''' <summary>
    ''' In monthly mode, the opening, temporary-closing and closing vouchers become choices of their
    ''' own in ComboBox4 (Form_Show_Dafater filters on these texts), as Form_chape_sanad2.ch1 does.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If ComboBox3.SelectedIndex <> 2 Then Exit Sub
        ComboBox4.Items.Clear()
        If CheckBox1.Checked Then ComboBox4.Items.Add("افتتاحیه")
        For i As Integer = 1 To 12
            ComboBox4.Items.Add(i)
        Next
        If CheckBox1.Checked Then
            ComboBox4.Items.Add("بستن حسابهای موقت")
            ComboBox4.Items.Add("اختتامیه")
        End If
        ComboBox4.Items.Add("کل سال")
        ComboBox4.Text = ""
        ComboBox4.Text = Trim(ComboBox4.Items(0))
    End Sub

    ''' <summary>
    ''' In monthly mode the chosen month sets the date range (TextBox3/TextBox4) from the fiscal
    ''' year's start, as Form_chape_sanad2.ComboBox6_TextChanged does; the whole year and the
    ''' special vouchers take the whole year.
    ''' </summary>
    Private Sub ComboBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.TextChanged
        If ComboBox3.SelectedIndex <> 2 Or Trim(ComboBox4.Text) = "" Then Exit Sub
        Dim dt As DataTable = objDbfunctions.FunQry("SELECT shoro FROM sal_mali where code='" & set_data.id_salmali & "'    and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then Exit Sub
        Dim sal As String = RTrim(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4))
        Dim akhar As String = If(IsDate(tabdil(sal & "/12/30")), "/30", "/29")
        RadioButton2.Checked = True
        Dim mah As Integer = CInt(Val(ComboBox4.Text))
        If IsNumeric(Trim(ComboBox4.Text)) And mah >= 1 And mah <= 12 Then
            TextBox3.Text = sal & "/" & Format(mah, "00") & "/01"
            TextBox4.Text = sal & "/" & Format(mah, "00") & If(mah <= 6, "/31", If(mah <= 11, "/30", akhar))
        Else
            TextBox3.Text = sal & "/01/01"
            TextBox4.Text = sal & "/12" & akhar
        End If
    End Sub

End Class
