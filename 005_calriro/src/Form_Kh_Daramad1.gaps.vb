Option Compare Text
Imports System.Data.SqlClient
' Routines of Form_Kh_Daramad1 whose bodies were missing, written after their twins on
' Form_Kh_Daryaft2 (db_show, sabt2, set_sabt), Form_Kh_Darkhast1 (insert, max_code) and
' Form_Kh_Pardakht1 (enter_moshkhat), on the income-slip tables daramad1 (header) and daramad2
' (slip lines; the grid keeps the line number r in column 38 and the id in column 33).
Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    Private Const DaramadKeys As String = " code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>
    ''' Next free slip number: the highest daramad1 code_d of the fiscal year and company + 1.
    ''' </summary>
    Private Function max_code() As Integer
        Dim cmd As New SqlCommand("SELECT max(code_d) FROM daramad1 where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddFormParameters(cmd, "")
        Dim v As Object = cmd.ExecuteScalar()
        Return CInt(Val(If(v Is Nothing OrElse IsDBNull(v), "0", v.ToString))) + 1
    End Function

    ''' <summary>
    ''' Creates the daramad1 header of slip t1 (numbered by max_code when t1 is empty) when it
    ''' does not exist yet, and marks it open in TextBox22.
    ''' </summary>
    Private Sub insert()
        If Trim(t1.Text) <> "" Then
            Dim chk As New SqlCommand("SELECT count(*) FROM daramad1 where " & DaramadKeys, ClsFunction.setcon())
            AddFormParameters(chk, CStr(Val(t1.Text)))
            If Val(chk.ExecuteScalar().ToString) > 0 Then Exit Sub
        End If
        Dim code_d As Integer = If(Trim(t1.Text) = "", max_code(), CInt(Val(t1.Text)))
        Dim com As New SqlCommand("insert into daramad1(salmali, code_d, sanad, falag, code_g_daryaftkonande, code_k_daryaftkonande, code_m_daryaftkonande, code_t_daryaftkonande, code_t2_daryaftkonande, code_gv_daryaftkonande, code_zv_daryaftkonande, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_gv_daramad, code_zv_daramad, code_a, code_sh, code_b, code_da, code_dy) values(@salmali, @code_d, '0', '1', @g1, @k1, @m1, @t1, @t21, @gv1, @zv1, @g2, @k2, @m2, @t2, @t22, @gv2, @zv2, @code_a, @code_sh, @code_b, @code_da, @code_dy)", ClsFunction.setcon())
        AddFormParameters(com, CStr(code_d))
        com.Parameters.AddWithValue("@g1", code_g_daryaftkonande)
        com.Parameters.AddWithValue("@k1", code_k_daryaftkonande)
        com.Parameters.AddWithValue("@m1", code_m_daryaftkonande)
        com.Parameters.AddWithValue("@t1", code_t_daryaftkonande)
        com.Parameters.AddWithValue("@t21", code_t2_daryaftkonande)
        com.Parameters.AddWithValue("@gv1", code_gv_daryaftkonande)
        com.Parameters.AddWithValue("@zv1", code_zv_daryaftkonande)
        com.Parameters.AddWithValue("@g2", code_g_daramad)
        com.Parameters.AddWithValue("@k2", code_k_daramad)
        com.Parameters.AddWithValue("@m2", code_m_daramad)
        com.Parameters.AddWithValue("@t2", code_t_daramad)
        com.Parameters.AddWithValue("@t22", code_t2_daramad)
        com.Parameters.AddWithValue("@gv2", code_gv_daramad)
        com.Parameters.AddWithValue("@zv2", code_zv_daramad)
        Try
            com.ExecuteNonQuery()
            If Trim(t1.Text) = "" Then t1.Text = code_d
            TextBox22.Text = t1.Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Save (F4), as the twins' sabt without their voucher dialog (the slip's voucher is issued from
    ''' the revenue review, Form_Kh_moro_Daramad1, which gives it t4): refused once the year's books
    ''' are closed or with no valid date; writes the slip's header (made first when it is new) with
    ''' its date (t2) and narration (t15), and turns Save off and its reversal on.
    ''' </summary>
    Private Sub sabt()
        If Not SaveToolStripButton.Enabled Then Exit Sub
        Dim closed As New SqlCommand("select top(1) noe from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddFormParameters(closed, "")
        If closed.ExecuteScalar() IsNot Nothing Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Not IsDate(shamsi_to_miliadi.tabdil(t2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Exit Sub
        End If
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' Numbering a new slip reloads it (t1_TextChanged), so the typed date and narration are kept first.
        Dim d As String = Trim(t2.Text), sharh As String = Trim(t15.Text)
        insert()
        Dim cmd As New SqlCommand("update daramad1 set [date]=@date, sharh=@sharh where " & DaramadKeys, ClsFunction.setcon())
        AddFormParameters(cmd, CStr(Val(t1.Text)))
        cmd.Parameters.AddWithValue("@date", d)
        cmd.Parameters.AddWithValue("@sharh", sharh)
        cmd.ExecuteNonQuery()
        t2.Text = d
        t15.Text = sharh
        SaveToolStripButton.Enabled = False
        ToolStripButton3.Enabled = True
        ToolStripButton1.Enabled = False
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    ''' <summary>
    ''' Reloads the lines of slip t1 from daramad2, renumbers them 1..n in r order, binds them
    ''' and shows their total in t16.
    ''' </summary>
    Private Sub db_show()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView1.DataSource = Nothing
        Dim sel As New SqlCommand("SELECT * FROM daramad2 where " & DaramadKeys & " order by r", ClsFunction.setcon())
        AddFormParameters(sel, CStr(Val(t1.Text)))
        Dim dt As New DataTable
        Call New SqlDataAdapter(sel).Fill(dt)
        For i As Integer = 0 To dt.Rows.Count - 1
            If Val(dt.Rows(i)("r").ToString) <> i + 1 Then
                Dim up As New SqlCommand("update daramad2 set r=@r where id=@id", ClsFunction.setcon())
                up.Parameters.AddWithValue("@r", i + 1)
                up.Parameters.AddWithValue("@id", dt.Rows(i)("id"))
                up.ExecuteNonQuery()
                dt.Rows(i)("r") = i + 1
            End If
        Next
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = New DataView(dt)
        Dim names() As String = {"r", "noe_chek", "mablag_chek", "sh_chek", "date_chek", "sh_jari", "name_bank_shobe", "code_h_daramad_r", "code_h_h_a", "code_h_zv_h_a", "code_h_t_a", "code_h_zv_t_a", "shomare_parvand",
                                 "code_g_daramad_r", "code_k_daramad_r", "code_m_daramad_r", "code_t_daramad_r", "code_t2_daramad_r",
                                 "code_g_h_a", "code_k_h_a", "code_m_h_a", "code_t_h_a", "code_t2_h_a", "code_gv_h_a", "code_zv_h_a",
                                 "code_g_t_a", "code_k_t_a", "code_m_t_a", "code_t_t_a", "code_t2_t_a", "code_gv_t_a", "code_zv_t_a",
                                 "code_bank_shobe", "id", "saheb_chek", "code_gv_daramad", "code_zv_daramad", "name_h_daramad_r", "r", "SharhChek"}
        For c As Integer = 0 To Math.Min(names.Length, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(c).DataPropertyName = names(c)
        Next
        If DataGridView1.RowCount > 0 Then DataGridView1.Rows(0).Cells(0).Selected = False
        Dim total As Decimal = 0
        For Each row As DataRow In dt.Rows
            total += Val(row("mablag_chek").ToString)
        Next
        t16.Text = total
        set_sabt()
    End Sub

    ''' <summary>
    ''' Saves the current grid line to its daramad2 row (found by id, column 33).
    ''' </summary>
    Public Sub sabt2()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If row Is Nothing Then Exit Sub
            Dim cmd As New SqlCommand(" update daramad2 set mablag_chek=@mablag_chek, sh_chek=@sh_chek, shomare_parvand=@shomare_parvand, code_bank_shobe=@code_bank_shobe, code_g_h_a=@code_g_h_a, code_k_h_a=@code_k_h_a, code_m_h_a=@code_m_h_a, code_t_h_a=@code_t_h_a, code_t2_h_a=@code_t2_h_a, code_gv_h_a=@code_gv_h_a, code_zv_h_a=@code_zv_h_a, code_g_t_a=@code_g_t_a, code_k_t_a=@code_k_t_a, code_m_t_a=@code_m_t_a, code_t_t_a=@code_t_t_a, code_t2_t_a=@code_t2_t_a, code_gv_t_a=@code_gv_t_a, code_zv_t_a=@code_zv_t_a where id=@id and " & DaramadKeys, ClsFunction.setcon())
            AddFormParameters(cmd, CStr(Val(t1.Text)))
            cmd.Parameters.AddWithValue("@id", Val(row.Cells(33).Value & ""))
            cmd.Parameters.AddWithValue("@mablag_chek", Val(Replace(row.Cells(2).Value & "", ",", "")))
            cmd.Parameters.AddWithValue("@sh_chek", Trim(row.Cells(3).Value & ""))
            cmd.Parameters.AddWithValue("@shomare_parvand", Trim(row.Cells(12).Value & ""))
            cmd.Parameters.AddWithValue("@code_bank_shobe", Val(row.Cells(32).Value & ""))
            Dim names() As String = {"code_g_h_a", "code_k_h_a", "code_m_h_a", "code_t_h_a", "code_t2_h_a", "code_gv_h_a", "code_zv_h_a", "code_g_t_a", "code_k_t_a", "code_m_t_a", "code_t_t_a", "code_t2_t_a", "code_gv_t_a", "code_zv_t_a"}
            For i As Integer = 0 To names.Length - 1
                cmd.Parameters.AddWithValue("@" & names(i), Val(row.Cells(18 + i).Value & ""))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A slip with a voucher number (t4, kept in ControlSabt) is read-only with Save off; an
    ''' unsaved one with a positive total (t17) keeps New, the moves and t1 off until it is saved.
    ''' </summary>
    Private Sub set_sabt()
        ControlSabt = If(Val(t4.Text) <> 0, Trim(t4.Text), "")
        Dim saved As Boolean = ControlSabt <> ""
        Dim pending As Boolean = Not saved AndAlso Val(Replace(t17.Text, ",", "")) > 0
        DataGridView1.ReadOnly = saved
        t2.Enabled = Not saved
        t15.Enabled = Not saved
        t1.Enabled = Not pending
        ToolStripButton5.Enabled = Not pending
        ToolStripButton6.Enabled = Not pending
        ToolStripButton7.Enabled = Not pending
        ToolStripButton8.Enabled = Not pending
        SaveToolStripButton.Enabled = Not saved
        ToolStripButton3.Enabled = saved
        ToolStripButton1.Enabled = Not saved
        NewToolStripButton.Enabled = Not pending
        PrintToolStripButton.Enabled = saved
        ToolStripButton4.Enabled = saved
    End Sub

    ''' <summary>
    ''' Shows, under the grid, the names of the current line's two accounts (columns 18-22 and
    ''' 25-29) and of their linked sub-accounts (columns 23-24 and 30-31).
    ''' </summary>
    Public Sub enter_moshkhat()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If row Is Nothing Then Exit Sub
            ListBox1.Text = AccountName(row, 18)
            ListBox2.Text = LinkedName(row, 23)
            ListBox3.Text = AccountName(row, 25)
            ListBox4.Text = LinkedName(row, 30)
        Catch ex As Exception
        End Try
    End Sub

    Private Function AccountName(ByVal row As DataGridViewRow, ByVal first As Integer) As String
        Dim cmd As New SqlCommand("select name_h from hasab_kol where salmali=@salmali and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddFormParameters(cmd, "")
        cmd.Parameters.AddWithValue("@g", Val(row.Cells(first).Value & ""))
        cmd.Parameters.AddWithValue("@k", Val(row.Cells(first + 1).Value & ""))
        cmd.Parameters.AddWithValue("@m", Val(row.Cells(first + 2).Value & ""))
        cmd.Parameters.AddWithValue("@t", Val(row.Cells(first + 3).Value & ""))
        cmd.Parameters.AddWithValue("@t2", Val(row.Cells(first + 4).Value & ""))
        Dim v As Object = cmd.ExecuteScalar()
        Return If(v Is Nothing OrElse IsDBNull(v), "", Trim(v.ToString))
    End Function

    Private Function LinkedName(ByVal row As DataGridViewRow, ByVal first As Integer) As String
        Dim cmd As New SqlCommand("select name_m from zirgroh_vabaste where salmali=@salmali and code_groh=@groh and code_m=@m and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddFormParameters(cmd, "")
        cmd.Parameters.AddWithValue("@groh", Val(row.Cells(first).Value & ""))
        cmd.Parameters.AddWithValue("@m", Val(row.Cells(first + 1).Value & ""))
        Dim v As Object = cmd.ExecuteScalar()
        Return If(v Is Nothing OrElse IsDBNull(v), "", Trim(v.ToString))
    End Function

End Class
