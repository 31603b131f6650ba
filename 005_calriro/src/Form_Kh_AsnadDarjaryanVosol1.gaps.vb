Option Compare Text
Imports System.Data.SqlClient
' Handlers of Form_Kh_AsnadDarjaryanVosol1 (cheques sent to the bank for collection, daryaft1kh Noe 1) that its key handler calls but no file held:
' Save posts the document through Form_sabt_sanada, as the other treasury forms do; ToolStripButton3
' takes the posting back as b_sabt does on Form_Kh_Pardakht1; ToolStripButton1 deletes as on Form_Kh_AsnadNekol; ButtonX1 loads the list as on Form_Kh_AsnadVosola.
' Form_Kh_AsnadSarrsidShodeh1 inherits this window and overrides the members marked Overridable here and in Form_Kh_AsnadDarjaryanVosol1.vb.
Partial Public Class Form_Kh_AsnadDarjaryanVosol1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts document TextBoxX1 through the voucher dialog (Form_sabt_sanada, which writes the
    ''' voucher and stores its number on the daryaft1kh header), refused once the year's books
    ''' are closed, when the document already has a voucher (t4) or has no ticked cheque.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If KhBooksClosed() Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(t4.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBoxX1.Text) = "" Or Val(Replace(t2.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات کامل وارد نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_sabt_sanada.ShowDialog()
        DgShowKoli()
    End Sub

    ''' <summary>
    ''' Takes the posting of document TextBoxX1 back: its lines (sh_atf = the document, noe_atf =
    ''' در جریان وصول) leave voucher t4 and the header forgets the voucher. A voucher already made
    ''' permanent (sabt_m) must be taken back on the voucher itself first.
    ''' </summary>
    Protected Overridable Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If ToolStripButton3.Enabled = False Then Exit Sub
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBoxX1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If KhBooksClosed() Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("select sabt_m from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddKhKeys(cmd)
        Dim sabt_m As Object = cmd.ExecuteScalar()
        If sabt_m IsNot Nothing AndAlso Not IsDBNull(sabt_m) AndAlso CBool(sabt_m) Then
            Pmsgbox.ShowMessage(1, "  سند شماره  " & t4.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBoxX1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd.CommandText = "delete from sanad2 where code_s=@code_s and sh_atf=@sh_atf and noe_atf=@noe_atf and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@sh_atf", Val(TextBoxX1.Text))
        cmd.Parameters.AddWithValue("@noe_atf", "در جریان وصول")
        cmd.ExecuteNonQuery()
        cmd.CommandText = "update daryaft1kh set sanad='' where Noe=1 and code_d=@sh_atf and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da"
        cmd.ExecuteNonQuery()
        t4.Text = ""
        SaveToolStripButton.Enabled = True
        ToolStripButton3.Enabled = False
        DgShowKoli()
    End Sub

    ''' <summary>
    ''' Starts the next document (New, F2 and Shown call it), as Reset does on Form_Kh_AsnadVosola:
    ''' the number box is emptied, so the first ticked cheque makes a header numbered one past the
    ''' highest; the list, totals and name boxes are empty and the date is date_roze.
    ''' </summary>
    Private Sub Reset()
        DataGridView1.DataSource = Nothing
        t1.Clear()
        t2.Clear()
        TextBoxX1.Clear()
        TextBoxX2.Text = date_roze
        TextBoxX1.Enabled = True
        TextBoxX2.Enabled = True
        t4.Clear()
        t3.Clear()
        ListBox5.Text = ""
        ListBox1.Text = ""
        ListBox2.Text = ""
        ListBox3.Text = ""
        ListBox4.Text = ""
        tt1.Text = salmali & "/01/01"
        tt2.Text = salmali & "/12/29"
        TextBoxX2.Focus()
        CheckBox2.Enabled = True
        CheckBox2.Checked = False
    End Sub

    Protected Sub AddKhKeys(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_s", Val(t4.Text))
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
    End Sub

    ''' <summary>True once the fiscal year's books are closed (a noe 1 or 2 voucher exists).</summary>
    Protected Function KhBooksClosed() As Boolean
        Dim cmd As New SqlCommand("select count(*) from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddKhKeys(cmd)
        Return Val(cmd.ExecuteScalar().ToString) > 0
    End Function

    ''' <summary>
    ''' Deletes document TextBoxX1 (header in daryaft1kh, Noe 1) after the user agrees and
    ''' releases its cheques (IdDa = 0); refused once the document has a voucher (t4).
    ''' </summary>
    Protected Overridable Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If ToolStripButton1.Enabled = False Then Exit Sub
        If Trim(t4.Text) <> "" And Val(t4.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("select count(*) from daryaft1kh where Noe=1 and code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da", ClsFunction.setcon())
        AddKhKeys(cmd)
        cmd.Parameters.AddWithValue("@code_d", Val(TextBoxX1.Text))
        If Val(cmd.ExecuteScalar().ToString) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBoxX1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBoxX1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd.CommandText = "delete from daryaft1kh where Noe=1 and code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "update daryaft2 set IdDa=0 where IdDa=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da"
        cmd.ExecuteNonQuery()
        TextBoxX1.Text = ""
        NewToolStripButton_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Lists the received cheques that can go to the bank for collection: those at the cashbox that
    ''' no collection, cashing or dishonour document holds, due by the date in TextBoxX2, unticked,
    ''' and the cheques of document TextBoxX1, ticked. A posted document (t4) lists only its own.
    ''' </summary>
    Protected Overridable Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Const cols As String = " r, noe_chekA as noe_chek, mablag_chek, sh_chek, date_chek, sh_jari, name_bank_shobe, code_h_daramad_r, code_h_h_a, code_h_zv_h_a, code_h_t_a, code_h_zv_t_a, shomare_parvand, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r, code_t2_daramad_r, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a, code_bank_shobe, id, saheb_chek, code_gv_daramad, code_zv_daramad, name_h_daramad_r, SharhChek FROM daryaft_show_kol where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy='0' "
        Dim cmd As New SqlCommand("", ClsFunction.setcon())
        AddKhKeys(cmd)
        cmd.Parameters.AddWithValue("@code_d", Val(TextBoxX1.Text))
        cmd.Parameters.AddWithValue("@date", Trim(TextBoxX2.Text))
        Dim mine As String = "SELECT cast(1 as bit) as En," & cols & " and IdDa>0 and IdDa=@code_d"
        If Val(t4.Text) = 0 Then
            cmd.CommandText = "SELECT cast(0 as bit) as En," & cols & " and vaziat='nazdesandog' and IdDa=0 and IdVo=0 and IdNe=0 and date_chek<=@date union " & mine & " order by sh_chek"
            DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.CheckBox
        Else
            cmd.CommandText = mine & " order by sh_chek"
            DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        Dim total As Double = 0, count As Integer = 0
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("r") = i + 1
            If CBool(dt.Rows(i)("En")) Then
                total += Val(dt.Rows(i)("mablag_chek").ToString)
                count += 1
            End If
        Next
        DataGridView1.DataSource = dt
        For c As Integer = 0 To Math.Min(dt.Columns.Count, DataGridView1.RootTable.Columns.Count) - 1
            DataGridView1.RootTable.Columns(c).DataMember = dt.Columns(c).ColumnName
        Next
        t2.Text = count
        t1.Text = total.ToString("N0")
    End Sub

End Class
