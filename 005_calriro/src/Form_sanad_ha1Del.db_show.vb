Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a query on the shown deleted voucher: @DelTime (when it was deleted) and, through
    ''' AddSanadParameters, @code_s (TextBox1), @salmali and the five unit codes are added here.
    ''' </summary>
    Private Function DelTable(ByVal sql As String) As DataTable
        Dim dt As New DataTable
        Using cmd As New SqlCommand(sql, ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@DelTime", If(DelTime, ""))
            AddSanadParameters(cmd)
            Try
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            Catch ex As Exception
            End Try
        End Using
        Return dt
    End Function

    Private Const DelKey As String = " code_s=@code_s and DelTime=@DelTime and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

    ''' <summary>
    ''' Lists the lines of the deleted voucher in the grid (columns in the designer's order, as
    ''' Form_sanad_h's db_show binds them) and totals debit and credit.
    ''' </summary>
    Sub db_show()
        dtab_d = DelTable(" select *, ROW_NUMBER() OVER(ORDER BY r) AS Row, case when chek='1' then cast(shomare as nvarchar(50)) else sh_fish end as shomareA from Sanad2Del where" & DelKey & " order by r")
        DataGridView1.DataSource = Nothing
        Dim names() As String = {"Row", "code_h", "code_mh", "sharh_articl", "mab_bad", "mab_bas", "shomareA", "code_g", "code_k", "code_m", "code_t",
                                 "noe_atf", "chek", "code_goroh", "code_zirgoroh", "code_t2", "sh_atf", "r", "", "code_m1", "code_m2", "code_m3"}
        With DataGridView1
            .AutoGenerateColumns = False
            For c As Integer = 0 To Math.Min(names.Length, .Columns.Count) - 1
                .Columns(c).DataPropertyName = names(c)
            Next
            .DataSource = dtab_d
        End With
        If DataGridView1.Rows.Count > 0 Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
        End If
        Dim jam_bad As Decimal = 0, jam_bas As Decimal = 0
        For Each r As DataRow In dtab_d.Rows
            jam_bad += Val(r("mab_bad").ToString)
            jam_bas += Val(r("mab_bas").ToString)
        Next
        TextBox5.Text = jam_bad
        TextBox4.Text = jam_bas
        TextBox11.Text = jam_bad - jam_bas
        Dim styleAlt As New DataGridViewCellStyle
        styleAlt.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = styleAlt
    End Sub

    ''' <summary>
    ''' Frees cheque-book entries that no voucher line uses any more (as Form_sanad_ha1a does).
    ''' </summary>
    Private Sub ChekShomareChek()
        Using cmd As New SqlCommand(" update moror_dasta_chek set mablag='0',date_ch='',vazeat='0',code_dar='',name_dar='',code_g_dar='0',code_k_dar='0',code_m_dar='0',code_t_dar='0',code_t2_dar='0',code_goroh_d='0',code_zirgoroh_d='0'" &
                                    " where vazeat<>'2' and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy" &
                                    " and not exists (select '1' from sanad2 where sanad2.code_a=moror_dasta_chek.code_a and sanad2.code_sh=moror_dasta_chek.code_sh and sanad2.code_b=moror_dasta_chek.code_b and sanad2.code_da=moror_dasta_chek.code_da and sanad2.code_dy=moror_dasta_chek.code_dy" &
                                    " and moror_dasta_chek.code_gb=code_g and moror_dasta_chek.code_kb=code_k and moror_dasta_chek.code_mb=code_m and moror_dasta_chek.code_tb=code_t and moror_dasta_chek.code_t2b=code_t2 and moror_dasta_chek.sh_chek=shomare and moror_dasta_chek.mablag=mab_bas and chek='1')", ClsFunction.setcon())
            AddSanadParameters(cmd)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Clears the form (as Form_sanad_h.ne), after freeing unused cheque-book entries.
    ''' </summary>
    Sub ne()
        Try
            ChekShomareChek()
        Catch ex As Exception
        End Try
        TextBox2.ReadOnly = False
        TextBox1.Clear()
        id = 0
        reset()
        TextboxX_fensaro1.Clear()
        ActiveControl = TextBox2
        TextBox2.SelectAll()
    End Sub

    ''' <summary>
    ''' Removes the shown deleted voucher (header and lines of this deletion) for good, after
    ''' asking.
    ''' </summary>
    Private Sub del()
        If Val(TextBox1.Text) = 0 Then Exit Sub
        If Not set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "حذف") Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید سند شماره " & TextBox1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        DelTable(" delete from Sanad2Del where" & DelKey)
        DelTable(" delete from Sanad1Del where" & DelKey)
        ne()
    End Sub

    ''' <summary>
    ''' Takes the posted mark off the shown voucher (sabt_m back to 0).
    ''' </summary>
    Private Sub b_sabt()
        If Val(TextBox1.Text) = 0 Then Exit Sub
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        DelTable(" update Sanad1Del set sabt_m='0' where" & DelKey)
        CheckBox2.Checked = False
        ComboBox1.Enabled = True
    End Sub

    ''' <summary>
    ''' Frees the cheque of grid row r (when its cheque cell, column 12, is ticked): the cheque-book
    ''' entry of the row's bank account (columns 7 to 10 and 15) and number goes back to unused,
    ''' unless it is cashed (vazeat 2), and the line loses its cheque mark and payee.
    ''' </summary>
    Public Sub sabt_chek2(ByVal sh_chek As String, ByVal r As Integer)
        Dim isChek As Boolean
        Try
            isChek = CBool(DataGridView1.Rows(r).Cells(12).Value)
        Catch ex As Exception
            isChek = False
        End Try
        If Not isChek Then Exit Sub
        Dim row As DataGridViewRow = DataGridView1.Rows(r)
        Using cmd As New SqlCommand(" update moror_dasta_chek set mablag=0,date_ch='',code_dar=0,name_dar='',vazeat=0" &
                                    " where code_gb=@g and code_kb=@k and code_mb=@m and code_tb=@t and code_t2b=@t2 and sh_chek=@sh_chek and vazeat<>2" &
                                    " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
            AddSanadParameters(cmd)
            cmd.Parameters.AddWithValue("@g", Val(row.Cells(7).Value.ToString))
            cmd.Parameters.AddWithValue("@k", Val(row.Cells(8).Value.ToString))
            cmd.Parameters.AddWithValue("@m", Val(row.Cells(9).Value.ToString))
            cmd.Parameters.AddWithValue("@t", Val(row.Cells(10).Value.ToString))
            cmd.Parameters.AddWithValue("@t2", Val(row.Cells(15).Value.ToString))
            cmd.Parameters.AddWithValue("@sh_chek", Val(sh_chek))
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlCommand(" update Sanad2Del set chek=0,dae_ch='',vagh='' where r=@r and" & DelKey, ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@r", Val(row.Cells(17).Value.ToString))
            cmd.Parameters.AddWithValue("@DelTime", If(DelTime, ""))
            AddSanadParameters(cmd)
            cmd.ExecuteNonQuery()
        End Using
        row.Cells(12).Value = False
    End Sub

    ''' <summary>
    ''' Takes the lowest unused cheque number of the current row's bank account (columns 7 to 10
    ''' and 15) and marks it used (vazeat 1), as Form_sanad_h.max_sh_chek. 0 when none is left.
    ''' </summary>
    Public Function max_sh_chek() As Decimal
        max_sh_chek = 0
        Try
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            Dim where As String = " code_gb=@g and code_kb=@k and code_mb=@m and code_tb=@t and code_t2b=@t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Using cmd As New SqlCommand("select min(sh_chek) from moror_dasta_chek where salmali=@salmali and (vazeat=0 or vazeat is null) and" & where, ClsFunction.setcon())
                AddSanadParameters(cmd)
                cmd.Parameters.AddWithValue("@g", Val(row.Cells(7).Value.ToString))
                cmd.Parameters.AddWithValue("@k", Val(row.Cells(8).Value.ToString))
                cmd.Parameters.AddWithValue("@m", Val(row.Cells(9).Value.ToString))
                cmd.Parameters.AddWithValue("@t", Val(row.Cells(10).Value.ToString))
                cmd.Parameters.AddWithValue("@t2", Val(row.Cells(15).Value.ToString))
                Dim v As Object = cmd.ExecuteScalar()
                If v Is Nothing OrElse IsDBNull(v) Then Exit Function
                max_sh_chek = Val(v.ToString)
                cmd.CommandText = "update moror_dasta_chek set vazeat=1 where sh_chek=@sh_chek and" & where
                cmd.Parameters.AddWithValue("@sh_chek", max_sh_chek)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Runs after the voucher is posted, off the UI thread: hands it to the main window's sending
    ''' of village vouchers (ersalsamanekeshvar), found among the open forms because the default
    ''' instance is per thread.
    ''' </summary>
    Private Sub sabt_k(ByVal mysanad As Object)
        Try
            For Each f As Form In Application.OpenForms
                If TypeOf f Is Form_Main_mali_a1 Then
                    CType(f, Form_Main_mali_a1).ersalsamanekeshvar(CType(mysanad, Form_Main_mali_a1.MyDetailSanad), True)
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ' Expense-voucher layouts this form has no routine of its own for are printed with the nearest
    ' one it holds (the report classes carry no layout of their own here).
    Private Sub SanadHazine4Deh(ByVal ChapMostagim As Boolean)
        SanadHazine3Deh(ChapMostagim)
    End Sub

    Private Sub SanadHazine6Deh(ByVal ChapMostagim As Boolean)
        SanadHazine7Deh(ChapMostagim)
    End Sub

    Private Sub SanadHazine3Sh(ByVal ChapMostagim As Boolean)
        SanadHazine4Sh(ChapMostagim)
    End Sub
End Class
