Option Compare Text
Imports System.Data.SqlClient
' Routines of Form_Kh_Odat (cheques handed back to their payer, odat_chek_dayafti1/2) that its
' handlers and the filter and voucher forms call but no file held. The grid lists received
' cheques (daryaft_show_kol): 0 r, 1 type, 2 amount, 3 number, 4 due date, 5 account no.,
' 6 bank branch, 7 ticked (in this document), 24-30 debit and 31-37 credit account, 38 id,
' 39-44 account names, 45 the status before this document (the voucher's hogogi/bargashti cases); c1 0 lists the returnable cheques, 1 only this document's.
Partial Public Class Form_Kh_Odat
    Inherits System.Windows.Forms.Form

    Private Sub AddOdatKeys(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code", Val(t1.Text))
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
    End Sub

    ''' <summary>
    ''' Reloads the cheque list of document t1 (see the file head) and shows the ticked total in t5.
    ''' </summary>
    Public Sub db_show()
        Const cols As String = " r, noe_chekA as noe_chek, mablag_chek, sh_chek, date_chek, sh_jari, name_bank_shobe, cast(case when id in (select id_chek from odat_chek_dayafti2 where code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy) then 1 else 0 end as bit) as En, code_h_daramad_r, code_h_h_a, code_h_zv_h_a, code_h_t_a, code_h_zv_t_a, shomare_parvand, saheb_chek, code_g_daramad_r, code_k_daramad_r, code_m_daramad_r, code_t_daramad_r, code_t2_daramad_r, code_gv_daramad_r, code_zv_daramad_r, vaziat, vaziat_farsi, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a, code_g_h_a, code_k_h_a, code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, id, name_h_t_a, name_h_zv_t_a, name_h_h_a, name_h_zv_h_a, name_h_daramad_r, code_h_daramad_r as code_h_d, isnull((select top(1) vaziatgabi from odat_chek_dayafti2 where id_chek=id and code=@code and salmali=@salmali), vaziat) as vaziatgabi FROM daryaft_show_kol where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim cmd As New SqlCommand("", ClsFunction.setcon())
        AddOdatKeys(cmd)
        Dim mine As String = " and id in (select id_chek from odat_chek_dayafti2 where code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy)"
        If c1.SelectedIndex = 1 Or Val(t3.Text) <> 0 Then
            cmd.CommandText = "SELECT" & cols & mine & " order by sh_chek"
        Else
            cmd.CommandText = "SELECT" & cols & " and ((vaziat in ('nazdesandog','bargashti','nazdesandogbargashti'))" & mine.Replace(" and id in", " or id in") & ") order by sh_chek"
        End If
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        Dim total As Double = 0
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("r") = i + 1
            If Trim(dt.Rows(i)("vaziatgabi").ToString) = "bargashti" Then BouncedPair(dt.Rows(i))
            If CBool(dt.Rows(i)("En")) Then total += Val(dt.Rows(i)("mablag_chek").ToString)
        Next
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        For c As Integer = 0 To Math.Min(dt.Columns.Count, DataGridView1.Columns.Count) - 1
            DataGridView1.Columns(c).DataPropertyName = dt.Columns(c).ColumnName
        Next
        t5.Text = total
    End Sub

    ''' <summary>
    ''' A bounced cheque is held on the bounced cheques' pair (the year's defaults), which its return or
    ''' legal action reverses: its row's accounts (the contra side in code_*_t_a, the cheque side in
    ''' code_*_h_a) become that pair; its related parties stay.
    ''' </summary>
    Private Sub BouncedPair(ByVal row As DataRow)
        Dim cmd As New SqlCommand("select code_g, code_k, code_m, code_t, code_t2 from pish_farz where name_h=@name_h and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        AddOdatKeys(cmd)
        cmd.Parameters.AddWithValue("@name_h", "")
        For Each side As String() In {New String() {"t_a", "طرف اسناد دریافتنی برگشتی"}, New String() {"h_a", "اسناد دریافتنی برگشتی"}}
            cmd.Parameters("@name_h").Value = side(1)
            Dim pair As New DataTable
            Call New SqlDataAdapter(cmd).Fill(pair)
            If pair.Rows.Count = 0 Then Continue For
            For Each level As String In {"g", "k", "m", "t", "t2"}
                row("code_" & level & "_" & side(0)) = pair.Rows(0)("code_" & level)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Records the tick of the current row (column 7): a ticked cheque joins document t1 in
    ''' odat_chek_dayafti2 with its accounts and earlier status and becomes 'odati' ('hogogi' under
    ''' legal action, r1 unticked); an unticked
    ''' one leaves it and gets its earlier status back. The document header is made first.
    ''' </summary>
    Private Sub endedie()
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If row Is Nothing OrElse Val(t3.Text) <> 0 Then Exit Sub
            Dim id As Integer = CInt(Val(row.Cells(38).Value & ""))
            Dim ticked As Boolean = Not IsDBNull(row.Cells(7).Value) AndAlso CBool(row.Cells(7).Value)
            Dim acc(13) As Double
            For i As Integer = 0 To 13
                acc(i) = Val(row.Cells(24 + i).Value & "")
            Next
            ' A new document's number reloads the list (t1_TextChanged), which loses the row: its cheque is kept above.
            Dim made As Boolean = Trim(t1.Text) = ""
            If made Then t1.Text = max_code()
            Dim cmd As New SqlCommand("select count(*) from odat_chek_dayafti1 where code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
            AddOdatKeys(cmd)
            cmd.Parameters.AddWithValue("@date", Trim(t2.Text))
            If Val(cmd.ExecuteScalar().ToString) = 0 Then
                cmd.CommandText = "insert into odat_chek_dayafti1(salmali, code, date, code_a, code_sh, code_b, code_da, code_dy) values(@salmali, @code, @date, @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                cmd.ExecuteNonQuery()
            End If
            cmd.Parameters.AddWithValue("@id", id)
            If ticked Then
                cmd.CommandText = "insert into odat_chek_dayafti2(salmali, id_chek, code, code_a, code_sh, code_b, code_da, code_dy, code_g_bad, code_k_bad, code_m_bad, code_t_bad, code_t2_bad, code_gv_bad, code_zv_bad, code_g_bas, code_k_bas, code_m_bas, code_t_bas, code_t2_bas, code_gv_bas, code_zv_bas, vaziatgabi, vaziat_farsi) select @salmali, @id, @code, @code_a, @code_sh, @code_b, @code_da, @code_dy, @b0, @b1, @b2, @b3, @b4, @b5, @b6, @s0, @s1, @s2, @s3, @s4, @s5, @s6, vaziat, vaziat_farsi from daryaft2 where id=@id"
                For i As Integer = 0 To 6
                    cmd.Parameters.AddWithValue("@b" & i, acc(i))
                    cmd.Parameters.AddWithValue("@s" & i, acc(7 + i))
                Next
                cmd.ExecuteNonQuery()
                ' Without "عودت سند" (r1), as the voucher and odat read it, the cheque is under legal action: 'hogogi'.
                cmd.CommandText = If(Not r1.Checked, "update daryaft2 set vaziat='hogogi', vaziat_farsi=N'حقوقی شده' where id=@id", "update daryaft2 set vaziat='odati', vaziat_farsi=N'عودت شده' where id=@id")
                cmd.ExecuteNonQuery()
            Else
                cmd.CommandText = "update daryaft2 set vaziat=(select top(1) vaziatgabi from odat_chek_dayafti2 where id_chek=@id and code=@code and salmali=@salmali), vaziat_farsi=(select top(1) vaziat_farsi from odat_chek_dayafti2 where id_chek=@id and code=@code and salmali=@salmali) where id=@id and exists (select 1 from odat_chek_dayafti2 where id_chek=@id and code=@code and salmali=@salmali)"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "delete from odat_chek_dayafti2 where id_chek=@id and code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                cmd.ExecuteNonQuery()
            End If
            If made Then db_show() : Exit Sub
            Dim total As Double = 0
            For Each r As DataGridViewRow In DataGridView1.Rows
                If Not IsDBNull(r.Cells(7).Value) AndAlso r.Cells(7).Value IsNot Nothing AndAlso CBool(r.Cells(7).Value) Then total += Val(r.Cells(2).Value & "")
            Next
            t5.Text = total
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A document with a voucher (t3) is read-only with Save off and take-back on; an unsaved one
    ''' keeps Save and Delete on.
    ''' </summary>
    Private Sub set_sabt()
        Dim saved As Boolean = Val(t3.Text) <> 0
        DataGridView1.Columns(7).ReadOnly = saved
        t2.Enabled = Not saved
        SaveToolStripButton.Enabled = Not saved
        ToolStripButton3.Enabled = saved
        ToolStripButton1.Enabled = Not saved
        PrintToolStripButton.Enabled = saved Or DataGridView1.Rows.Count > 0
    End Sub

    ''' <summary>
    ''' F6: shows document t1 (its grid rows, number, date and company) in the report viewer;
    ''' nothing while printing is off for it.
    ''' </summary>
    Private Sub print()
        If Not PrintToolStripButton.Enabled Then Exit Sub
        Dim src As Object = DataGridView1.DataSource
        Dim dt As DataTable = Nothing
        If TypeOf src Is DataTable Then dt = DirectCast(src, DataTable)
        If TypeOf src Is DataView Then dt = DirectCast(src, DataView).ToTable()
        If dt Is Nothing Then Exit Sub
        Dim r As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        r.SetDataSource(dt)
        r.SetParameterValue("code_d", Trim(t1.Text))
        r.SetParameterValue("tarikh", Trim(t2.Text))
        r.SetParameterValue("name_sh", set_data.name_shercat)
        Form_gozaresh.CrystalReportViewer1.ReportSource = r
        Form_gozaresh.ShowDialog()
    End Sub

End Class
