Option Compare Text
Imports System.Data.SqlClient
' Routines of Form_Kh_Pardakht1 whose bodies were missing, written after their twins on
' Form_Kh_Daryaft2 (db_show, sabt1, sabt2), Form_Kh_Darkhast1 (insert) and Form_Kh_Daramad1
' (delelet), on the payment tables pardakht1 (header), pardakht2 (cheques, noe = noepay) and
' pardakht3 (cash rows), with the cheque grid's columns as insert1 and the cheque-book routines
' of this form read them.
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the org keys of the current company and fiscal year and the payment number to cmd.
    ''' </summary>
    Private Sub AddPardakhtKeys(ByVal cmd As SqlCommand, ByVal code_d As String)
        cmd.Parameters.AddWithValue("@w_code_d", Val(code_d))
        cmd.Parameters.AddWithValue("@w_salmali", CStr(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@w_code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@w_code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@w_code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@w_code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@w_code_dy", If(set_data.code_dy, ""))
    End Sub

    Private Const PardakhtKeys As String = " code_d=@w_code_d and salmali=@w_salmali and code_a=@w_code_a and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy "

    ''' <summary>
    ''' Reloads the cheque rows (pardakht2, noe = noepay) of payment t1, renumbers them 1..n in r
    ''' order, binds them to DataGridView1 and shows their total in t16.
    ''' </summary>
    Private Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView1.DataSource = Nothing

        Dim cmd As New SqlCommand("SELECT DISTINCT r FROM pardakht2 where " & PardakhtKeys & " and noe=@noe order by r", ClsFunction.setcon())
        AddPardakhtKeys(cmd, t1.Text)
        cmd.Parameters.AddWithValue("@noe", noepay)
        Dim dtr As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dtr)
        ' Rows are renumbered to their position, as on Form_Kh_Daryaft2; ascending order keeps a
        ' renumbered row from being matched again while the old numbers are distinct.
        For i As Integer = 0 To dtr.Rows.Count - 1
            If Val(dtr.Rows(i)(0).ToString) <> i + 1 Then
                Dim up As New SqlCommand("update pardakht2 set r=@r where " & PardakhtKeys & " and noe=@noe and r=@r_old", ClsFunction.setcon())
                AddPardakhtKeys(up, t1.Text)
                up.Parameters.AddWithValue("@noe", noepay)
                up.Parameters.AddWithValue("@r", i + 1)
                up.Parameters.AddWithValue("@r_old", Val(dtr.Rows(i)(0).ToString))
                up.ExecuteNonQuery()
            End If
        Next

        Dim sel As New SqlCommand("SELECT * FROM pardakht_show where " & PardakhtKeys & " and noe=@noe order by r", ClsFunction.setcon())
        AddPardakhtKeys(sel, t1.Text)
        sel.Parameters.AddWithValue("@noe", noepay)
        Dim dt As New DataTable
        Call New SqlDataAdapter(sel).Fill(dt)

        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = New DataView(dt)
        Dim names() As String = {"r", "noe_chek", "code_h_h_a", "mablag_chek", "sh_chek", "date_chek", "code_h_t_a", "name_h_t_a", "code_h_zv_t_a", "name_h_zv_t_a", "saheb_chek",
                                 "code_g_h_a", "code_k_h_a", "code_m_h_a", "code_t_h_a", "code_t2_h_a", "code_gv_h_a", "code_zv_h_a",
                                 "code_g_daramad_r", "code_k_daramad_r", "code_m_daramad_r", "code_t_daramad_r", "code_t2_daramad_r", "code_gv_daramad_r", "code_zv_daramad_r", "namedaramad_r",
                                 "code_g_bank", "code_k_bank", "code_m_bank", "code_t_bank", "code_t2_bank", "code_bank_shobe",
                                 "code_g_t_a", "code_k_t_a", "code_m_t_a", "code_t_t_a", "code_t2_t_a", "code_gv_t_a", "code_zv_t_a",
                                 "code_m1_t_a", "code_m2_t_a", "code_m3_t_a", "id", "SharhChek"}
        For c As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(c).DataPropertyName = names(c)
        Next
        If DataGridView1.RowCount > 0 Then DataGridView1.Rows(0).Cells(0).Selected = False

        Dim sum As New SqlCommand("SELECT sum(mablag_chek) FROM pardakht2 where " & PardakhtKeys & " and noe=@noe", ClsFunction.setcon())
        AddPardakhtKeys(sum, t1.Text)
        sum.Parameters.AddWithValue("@noe", noepay)
        Dim total As Object = sum.ExecuteScalar()
        t16.Text = Val(If(total Is Nothing OrElse IsDBNull(total), "0", total.ToString))
    End Sub

    ''' <summary>
    ''' Reloads the cash rows (pardakht3) of payment t1 into DataGridView3 and shows their total in
    ''' tf.
    ''' </summary>
    Private Sub db_show3()
        Try
            DataGridView3.EndEdit()
        Catch ex As Exception
        End Try
        Dim sel As New SqlCommand("SELECT r, mablag_nagd, sh_phish, date_fish, babat, id FROM pardakht3 where " & PardakhtKeys & " order by r", ClsFunction.setcon())
        AddPardakhtKeys(sel, t1.Text)
        Dim dt As New DataTable
        Call New SqlDataAdapter(sel).Fill(dt)
        DataGridView3.DataSource = Nothing
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = New DataView(dt)
        Dim names() As String = {"r", "mablag_nagd", "sh_phish", "date_fish", "babat", "id"}
        For c As Integer = 0 To Math.Min(names.Length, DataGridView3.Columns.Count) - 1
            DataGridView3.Columns(c).DataPropertyName = names(c)
        Next
        Dim total As Decimal = 0
        For Each row As DataRow In dt.Rows
            total += Val(row("mablag_nagd").ToString)
        Next
        tf.Text = total
    End Sub

    ''' <summary>
    ''' Creates the pardakht1 header of payment t1 when it does not exist yet (numbering it with
    ''' max_code when t1 is empty) and marks it open (falag 1) in TextBox22.
    ''' </summary>
    Private Sub insert()
        If Trim(t1.Text) <> "" Then
            Dim chk As New SqlCommand("SELECT count(*) FROM pardakht1 where " & PardakhtKeys, ClsFunction.setcon())
            AddPardakhtKeys(chk, t1.Text)
            If Val(chk.ExecuteScalar().ToString) > 0 Then Exit Sub
        End If
        Dim code_d As Integer = If(Trim(t1.Text) = "", max_code(), CInt(Val(t1.Text)))
        Dim com As New SqlCommand("insert into pardakht1(salmali, code_d, date, sharh, sanad, falag, nagde, mablag_nagd, code_a, code_sh, code_b, code_da, code_dy) values(@salmali, @code_d, @date, @sharh, @sanad, @falag, @nagde, @mablag_nagd, @code_a, @code_sh, @code_b, @code_da, @code_dy)", ClsFunction.setcon())
        com.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        com.Parameters.AddWithValue("@code_d", code_d)
        com.Parameters.AddWithValue("@date", Trim(t2.Text))
        com.Parameters.AddWithValue("@sharh", Trim(t15.Text))
        com.Parameters.AddWithValue("@sanad", "0")
        com.Parameters.AddWithValue("@falag", "1")
        com.Parameters.AddWithValue("@nagde", Val(ch1.Checked))
        com.Parameters.AddWithValue("@mablag_nagd", Val(Replace(t13.Text, ",", "")))
        com.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        com.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        com.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        com.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        com.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        Try
            com.ExecuteNonQuery()
            If Trim(t1.Text) = "" Then t1.Text = code_d
            TextBox22.Text = t1.Text
            ' The new payment is held, as one that t1_TextChanged loads is.
            ClsFunction.FlagQuery("insert into FrmFlag(CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy) values(@karbar, @frm, @code, @salmali, @code_a, @code_sh, @code_b, @code_da, @code_dy)", Me.Name.Trim, t1.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the payment header of t1 (loaded in TextBox22) to pardakht1.
    ''' </summary>
    Public Sub sabt1()
        Try
            If Trim(t1.Text) = Trim(TextBox22.Text) And Trim(TextBox22.Text) <> "" Then
                Dim cmd As New SqlCommand(" update pardakht1 set date=@date, sharh=@sharh, nagde=@nagde, code_g_daryaftkonande=@code_g_daryaftkonande, code_k_daryaftkonande=@code_k_daryaftkonande, code_m_daryaftkonande=@code_m_daryaftkonande, code_t_daryaftkonande=@code_t_daryaftkonande, code_t2_daryaftkonande=@code_t2_daryaftkonande, code_gv_daryaftkonande=@code_gv_daryaftkonande, code_zv_daryaftkonande=@code_zv_daryaftkonande, code_g_daramad=@code_g_daramad, code_k_daramad=@code_k_daramad, code_m_daramad=@code_m_daramad, code_t_daramad=@code_t_daramad, code_t2_daramad=@code_t2_daramad, code_gv_daramad=@code_gv_daramad, code_zv_daramad=@code_zv_daramad, mablag_nagd=@mablag_nagd, sh_phish=@sh_phish, date_fish=@date_fish where " & PardakhtKeys, ClsFunction.setcon())
                AddPardakhtKeys(cmd, t1.Text)
                cmd.Parameters.AddWithValue("@date", Trim(t2.Text))
                cmd.Parameters.AddWithValue("@sharh", Trim(t15.Text))
                cmd.Parameters.AddWithValue("@nagde", Val(ch1.Checked))
                cmd.Parameters.AddWithValue("@code_g_daryaftkonande", code_g_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_k_daryaftkonande", code_k_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_m_daryaftkonande", code_m_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_t_daryaftkonande", code_t_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_t2_daryaftkonande", code_t2_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_gv_daryaftkonande", code_gv_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_zv_daryaftkonande", code_zv_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_g_daramad", code_g_daramad)
                cmd.Parameters.AddWithValue("@code_k_daramad", code_k_daramad)
                cmd.Parameters.AddWithValue("@code_m_daramad", code_m_daramad)
                cmd.Parameters.AddWithValue("@code_t_daramad", code_t_daramad)
                cmd.Parameters.AddWithValue("@code_t2_daramad", code_t2_daramad)
                cmd.Parameters.AddWithValue("@code_gv_daramad", code_gv_daramad)
                cmd.Parameters.AddWithValue("@code_zv_daramad", code_zv_daramad)
                cmd.Parameters.AddWithValue("@mablag_nagd", Val(Replace(t13.Text, ",", "")))
                cmd.Parameters.AddWithValue("@sh_phish", Trim(t14.Text))
                cmd.Parameters.AddWithValue("@date_fish", Trim(t24.Text))
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current cheque row of DataGridView1 to its pardakht2 row (found by id, cell 42).
    ''' </summary>
    Public Sub sabt2()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If row Is Nothing Then Exit Sub
            Dim cmd As New SqlCommand(" update pardakht2 set noe_chek=@noe_chek, mablag_chek=@mablag_chek, sh_chek=@sh_chek, date_chek=@date_chek, saheb_chek=@saheb_chek, code_g_h_a=@code_g_h_a, code_k_h_a=@code_k_h_a, code_m_h_a=@code_m_h_a, code_t_h_a=@code_t_h_a, code_t2_h_a=@code_t2_h_a, code_gv_h_a=@code_gv_h_a, code_zv_h_a=@code_zv_h_a, code_g_t_a=@code_g_t_a, code_k_t_a=@code_k_t_a, code_m_t_a=@code_m_t_a, code_t_t_a=@code_t_t_a, code_t2_t_a=@code_t2_t_a, code_gv_t_a=@code_gv_t_a, code_zv_t_a=@code_zv_t_a, code_m1_t_a=@code_m1_t_a, code_m2_t_a=@code_m2_t_a, code_m3_t_a=@code_m3_t_a, SharhChek=@SharhChek where id=@id and " & PardakhtKeys, ClsFunction.setcon())
            AddPardakhtKeys(cmd, t1.Text)
            cmd.Parameters.AddWithValue("@id", Val(row.Cells(42).Value & ""))
            cmd.Parameters.AddWithValue("@noe_chek", Trim(row.Cells(1).Value & ""))
            cmd.Parameters.AddWithValue("@mablag_chek", Val(Replace(row.Cells(3).Value & "", ",", "")))
            cmd.Parameters.AddWithValue("@sh_chek", Trim(row.Cells(4).Value & ""))
            cmd.Parameters.AddWithValue("@date_chek", Trim(row.Cells(5).Value & ""))
            cmd.Parameters.AddWithValue("@saheb_chek", Trim(row.Cells(10).Value & ""))
            Dim names() As String = {"code_g_h_a", "code_k_h_a", "code_m_h_a", "code_t_h_a", "code_t2_h_a", "code_gv_h_a", "code_zv_h_a"}
            For i As Integer = 0 To 6
                cmd.Parameters.AddWithValue("@" & names(i), Val(row.Cells(11 + i).Value & ""))
            Next
            Dim names_t() As String = {"code_g_t_a", "code_k_t_a", "code_m_t_a", "code_t_t_a", "code_t2_t_a", "code_gv_t_a", "code_zv_t_a", "code_m1_t_a", "code_m2_t_a", "code_m3_t_a"}
            For i As Integer = 0 To 9
                cmd.Parameters.AddWithValue("@" & names_t(i), Val(row.Cells(32 + i).Value & ""))
            Next
            cmd.Parameters.AddWithValue("@SharhChek", Trim(row.Cells(43).Value & ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes payment t1 with its cheque, cash, split and date-change rows after the user agrees;
    ''' refused while Delete is off, while another user holds it, once it has a voucher (t4) or
    ''' while a cashbox operation uses one of its cheques.
    ''' </summary>
    Private Sub delelet()
        If ToolStripButton1.Enabled = False Then Exit Sub
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Val(t4.Text) <> 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            If chek_in_sandog(i, 2) = False Then Exit Sub
        Next
        Dim chk As New SqlCommand("SELECT count(*) FROM pardakht1 where " & PardakhtKeys, ClsFunction.setcon())
        AddPardakhtKeys(chk, t1.Text)
        If Val(chk.ExecuteScalar().ToString) = 0 Then
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" + t1.Text + "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        ' The cheques leave their cheque book first (sabt_chek2 frees each number).
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            sabt_chek2(Val(DataGridView1.Rows(i).Cells(4).Value & ""), i)
        Next
        For Each sql As String In {"delete from pardakht_daramad where id in (select id from pardakht2 where " & PardakhtKeys & " and noe=@noe)",
                                   "delete from pardakht2tarikhtagir where " & PardakhtKeys & " and noe=@noe",
                                   "delete from pardakht2 where " & PardakhtKeys & " and noe=@noe",
                                   "delete from pardakht3 where " & PardakhtKeys,
                                   "delete from pardakht1 where " & PardakhtKeys}
            Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
            AddPardakhtKeys(cmd, t1.Text)
            cmd.Parameters.AddWithValue("@noe", noepay)
            cmd.ExecuteNonQuery()
        Next
        objDbfunctions.FunQry("DBCC CHECKIDENT (pardakht2, RESEED, " & max_id_daryaft() & ")", ClsFunction.DataType.DataTable)
        t1.Text = ""
        reset()
    End Sub

End Class
