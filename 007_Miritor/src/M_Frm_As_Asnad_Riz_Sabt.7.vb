' Builds the sanad2 rows of document code_s from one record on M_Frm_As_Pardakht_alalhasab, then
' links that record to the document and closes this form. Each detail row of the record becomes
' one sanad2 row carrying its rounded amount in mab_bad. A single closing row then carries their
' total in mab_bas, using the account codes held on the form. When the form's t11 number is above
' zero and control_shomare_chek is True, the closing row also gets the fields from t12, t15 and
' the first detail row, and the matching moror_dasta_chek row is updated. The order matters: the
' detail rows must be written first, because they produce the total that the closing row and the
' moror_dasta_chek update both use.
Imports System.Data.SqlClient
Partial Public Class M_Frm_As_Asnad_Riz_Sabt
    Inherits Form

#Region "insert_sanad2_form_pardakht_alalhasab"

    ''' <summary>
    ''' Reads the current scope (code_a, code_sh, code_b, code_da, code_dy, id_salmali) from
    ''' set_data and every other input from the default instance of M_Frm_As_Pardakht_alalhasab, so
    ''' that form must be filled in before this is called.
    ''' </summary>
    Private Sub insert_sanad2_Form_As_Pardakht_alalhasab(ByVal code_s As Integer)

        Dim chek_name_h_ch1 As Boolean
        Dim dt_copy_name As New DataTable
        ' The flag is True when samat has a row with CopyNameHesab='1' in the current scope. When
        ' it is False, every row gets t7 as sharh_articl. When it is True, each detail row gets
        ' its own account or sub-group name and the closing row gets t10.
        dt_copy_name = objDbfunctions.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        chek_name_h_ch1 = False
        If dt_copy_name.Rows.Count > 0 Then
            chek_name_h_ch1 = True
        End If


        ' Holds the rounded amount of the current detail row only and is overwritten on each pass
        ' of the loop.
        Dim mabalgh_j As Double
        Dim dtbdc As New DataTable
        ' Selects the detail rows of the record whose code is Val(t1.Text). Each row is joined
        ' through p_ep_hasab on code_p and the scope codes, and then to hasab_kol on the
        ' code_galalhasabh, code_kalalhasabh, code_malalhasabh, code_talalhasabh and
        ' code_t2alalhasabh columns. The query returns the amount, the account codes, name_h, and
        ' the p_ep_hasab values renamed code_t2, code_v1 and code_v2.
        dtbdc = objDbfunctions.FunQry("SELECT        p_As_Pardakht_alalhasab.mabalg_joze, hasab_kol.code_g, hasab_kol.code_k, hasab_kol.code_m, hasab_kol.code_t, hasab_kol.code_h, hasab_kol.name_h,  hasab_kol.salmali, p_ep_hasab.code_t2alalhasabh AS code_t2, p_ep_hasab.code_v1alalhasabh AS code_v1, p_ep_hasab.code_v2alalhasabh AS code_v2   FROM            p_As_Pardakht_alalhasab INNER JOIN  p_ep_hasab ON p_As_Pardakht_alalhasab.code_p = p_ep_hasab.code_p AND p_As_Pardakht_alalhasab.code_a = p_ep_hasab.code_a AND    p_As_Pardakht_alalhasab.code_sh = p_ep_hasab.code_sh AND p_As_Pardakht_alalhasab.code_b = p_ep_hasab.code_b AND   p_As_Pardakht_alalhasab.code_da = p_ep_hasab.code_da AND p_As_Pardakht_alalhasab.code_dy = p_ep_hasab.code_dy INNER JOIN  hasab_kol ON p_ep_hasab.code_galalhasabh = hasab_kol.code_g AND p_ep_hasab.code_kalalhasabh = hasab_kol.code_k AND   p_ep_hasab.code_malalhasabh = hasab_kol.code_m AND p_ep_hasab.code_talalhasabh = hasab_kol.code_t AND p_ep_hasab.code_t2alalhasabh = hasab_kol.code_t2 AND   p_ep_hasab.code_a = hasab_kol.code_a AND p_ep_hasab.code_sh = hasab_kol.code_sh AND p_ep_hasab.code_b = hasab_kol.code_b AND    p_ep_hasab.code_da = hasab_kol.code_da AND p_ep_hasab.code_dy = hasab_kol.code_dy and p_As_Pardakht_alalhasab.salmali='" & set_data.id_salmali & "' where p_As_Pardakht_alalhasab.code='" & Val(M_Frm_As_Pardakht_alalhasab.t1.Text) & "' and p_As_Pardakht_alalhasab.salmali='" & set_data.id_salmali & "' and hasab_kol.salmali='" & set_data.id_salmali & "'  and p_As_Pardakht_alalhasab.code_a='" & set_data.code_a & "'  and p_As_Pardakht_alalhasab.code_sh='" & set_data.code_sh & "' and p_As_Pardakht_alalhasab.code_b='" & set_data.code_b & "' and p_As_Pardakht_alalhasab.code_da='" & set_data.code_da & "' and p_As_Pardakht_alalhasab.code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' With no detail rows the method returns before any write, so no sanad2 row is added,
        ' sh_sanad stays unchanged and the form stays open.
        If dtbdc.Rows.Count < 1 Then
            Exit Sub
        End If
        ' Running total of the rounded detail amounts, later written as mab_bas of the closing row
        ' and as mablag in moror_dasta_chek. For example, amounts 1200.4 and 799.6 round to 1200
        ' and 800, giving 2000.
        Dim Sume_dar As Double = 0
        For a As Integer = 0 To dtbdc.Rows.Count - 1
            Dim naam_h_m As String = ""
            ' A code_v1 above zero means the row has a sub-group. In that case the name comes from
            ' zirgroh_vabaste, matched on code_groh = code_v1 and code_m = code_v2. If no such row
            ' exists, or there is no sub-group, hasab_kol's name_h is used instead.
            If Val(dtbdc.Rows(a).Item("code_v1").ToString) > 0 Then
                Dim dtbname_m As New DataTable
                dtbname_m = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  salmali='" & set_data.id_salmali & "' and  code_groh='" & Val(dtbdc.Rows(a).Item("code_v1").ToString) & "' and  code_m='" & Val(dtbdc.Rows(a).Item("code_v2").ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dtbname_m.Rows.Count > 0 Then
                    naam_h_m = Trim(dtbname_m.Rows(0).Item(0).ToString)
                Else
                    naam_h_m = Trim(dtbdc.Rows(a).Item("name_h").ToString)
                End If
            Else
                naam_h_m = Trim(dtbdc.Rows(a).Item("name_h").ToString)
            End If

            ' Each detail row gets a new command on a connection from ClsFunction.setcon(). The
            ' shared com_sanad2_insert_text must use exactly the parameter names added below.
            Dim command_save_sanad2 As New SqlClient.SqlCommand
            command_save_sanad2.Connection = ClsFunction.setcon()
            command_save_sanad2.CommandText = com_sanad2_insert_text
            command_save_sanad2.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            command_save_sanad2.Parameters.AddWithValue("@code_s", code_s)
            ' max_row(code_s) is called again for every insert, so each row takes whatever value
            ' it returns at that moment.
            command_save_sanad2.Parameters.AddWithValue("@r", max_row(code_s))
            command_save_sanad2.Parameters.AddWithValue("@code_h", Trim(dtbdc.Rows(a).Item("code_h").ToString))
            command_save_sanad2.Parameters.AddWithValue("@code_g", Val(dtbdc.Rows(a).Item("code_g").ToString))
            command_save_sanad2.Parameters.AddWithValue("@code_k", Val(dtbdc.Rows(a).Item("code_k").ToString))
            command_save_sanad2.Parameters.AddWithValue("@code_m", Val(dtbdc.Rows(a).Item("code_m").ToString))
            command_save_sanad2.Parameters.AddWithValue("@code_t", Val(dtbdc.Rows(a).Item("code_t").ToString))
            If chek_name_h_ch1 = False Then
                command_save_sanad2.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_alalhasab.t7.Text))
            Else
                command_save_sanad2.Parameters.AddWithValue("@sharh_articl", naam_h_m)
            End If
            mabalgh_j = Math.Round(Val(dtbdc.Rows(a).Item("mabalg_joze").ToString), 0)
            command_save_sanad2.Parameters.AddWithValue("@mab_bad", mabalgh_j)
            command_save_sanad2.Parameters.AddWithValue("@mab_bas", 0)

            ' noe_atf and the zero shomare are the same for every detail row. Only the closing row
            ' can carry a non-zero shomare.
            command_save_sanad2.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_alalhasab.noe_atf)
            command_save_sanad2.Parameters.AddWithValue("@shomare", 0)
            If Val(dtbdc.Rows(a).Item("code_v1").ToString) > 0 Then
                ' code_h_m is the plain string join of code_h, code_v1 and code_v2. For example,
                ' "1101", "3" and "12" become "1101312".
                command_save_sanad2.Parameters.AddWithValue("@code_h_m", Trim(dtbdc.Rows(a).Item("code_h").ToString & dtbdc.Rows(a).Item("code_v1").ToString & dtbdc.Rows(a).Item("code_v2").ToString))
                Dim dt_name_h_m As New DataTable
                dt_name_h_m = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  salmali='" & set_data.id_salmali & "' and  code_groh='" & Val(dtbdc.Rows(a).Item("code_v1").ToString) & "' and  code_m='" & Val(dtbdc.Rows(a).Item("code_v2").ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt_name_h_m.Rows.Count > 0 Then
                    command_save_sanad2.Parameters.AddWithValue("@name_h_m", Trim(dt_name_h_m.Rows(0).Item(0).ToString))
                Else
                    command_save_sanad2.Parameters.AddWithValue("@name_h_m", Trim(dtbdc.Rows(a).Item("name_h").ToString))
                End If

            Else
                command_save_sanad2.Parameters.AddWithValue("@code_h_m", Trim(dtbdc.Rows(a).Item("code_h").ToString))
                command_save_sanad2.Parameters.AddWithValue("@name_h_m", Trim(dtbdc.Rows(a).Item("name_h").ToString))
            End If
            ' The raw p_ep_hasab values go into code_t2, code_goroh and code_zirgoroh. These are
            ' zero when no sub-group is set.
            command_save_sanad2.Parameters.AddWithValue("@code_t2", Val(dtbdc.Rows(a).Item("code_t2").ToString))
            command_save_sanad2.Parameters.AddWithValue("@code_goroh", Val(dtbdc.Rows(a).Item("code_v1").ToString))
            command_save_sanad2.Parameters.AddWithValue("@code_zirgoroh", Val(dtbdc.Rows(a).Item("code_v2").ToString))
            ' code_mh is the number parsed from the joined digits. For example, "3" and "12" give
            ' 312, and "0" and "0" give 0.
            command_save_sanad2.Parameters.AddWithValue("@code_mh", Val(dtbdc.Rows(a).Item("code_v1").ToString & dtbdc.Rows(a).Item("code_v2").ToString))

            command_save_sanad2.Parameters.AddWithValue("@code_a", set_data.code_a)
            command_save_sanad2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            command_save_sanad2.Parameters.AddWithValue("@code_b", set_data.code_b)
            command_save_sanad2.Parameters.AddWithValue("@code_da", set_data.code_da)
            command_save_sanad2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            command_save_sanad2.ExecuteNonQuery()
            ' The total is updated only after ExecuteNonQuery returns. If one insert throws, the
            ' loop stops and no closing row is written.
            Sume_dar = Sume_dar + Math.Round(Val(dtbdc.Rows(a).Item("mabalg_joze").ToString), 0)
        Next

        ' The closing row uses its own insert text because it also fills columns the detail rows
        ' leave out: dae_ch, the *d account codes, code_goroh_d, code_zirgoroh_d, vagh and chek.
        Dim command_save_sanad_bass As New SqlClient.SqlCommand
        command_save_sanad_bass.Connection = ClsFunction.setcon()
        command_save_sanad_bass.CommandText = "insert into sanad2(  salmali, code_s, r, code_h, code_g, code_k, code_m, code_t,sharh_articl, mab_bad, mab_bas,noe_atf,shomare,dae_ch,code_hd,code_gd,code_kd,code_md,code_td,code_t2d,code_goroh_d,code_zirgoroh_d,vagh,chek,code_h_m,name_h_m,code_t2,code_goroh,code_zirgoroh ,  code_a, code_sh, code_b, code_da, code_dy)values(  @salmali, @code_s, @r, @code_h, @code_g, @code_k, @code_m, @code_t,@sharh_articl, @mab_bad, @mab_bas,@noe_atf,@shomare,@dae_ch,@code_hd,@code_gd,@code_kd,@code_md,@code_td,@code_t2d,@code_goroh_d,@code_zirgoroh_d,@vagh,@chek,@code_h_m,@name_h_m,@code_t2,@code_goroh,@code_zirgoroh ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
        command_save_sanad_bass.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        command_save_sanad_bass.Parameters.AddWithValue("@code_s", code_s)
        command_save_sanad_bass.Parameters.AddWithValue("@r", max_row(code_s))
        ' The account of the closing row comes from the form: t9 and its code_g, code_k, code_m,
        ' code_t and code_t2 fields.
        command_save_sanad_bass.Parameters.AddWithValue("@code_h", Trim(M_Frm_As_Pardakht_alalhasab.t9.Text))
        command_save_sanad_bass.Parameters.AddWithValue("@code_g", M_Frm_As_Pardakht_alalhasab.code_g)
        command_save_sanad_bass.Parameters.AddWithValue("@code_k", M_Frm_As_Pardakht_alalhasab.code_k)

        command_save_sanad_bass.Parameters.AddWithValue("@code_m", M_Frm_As_Pardakht_alalhasab.code_m)
        command_save_sanad_bass.Parameters.AddWithValue("@code_t", M_Frm_As_Pardakht_alalhasab.code_t)
        If chek_name_h_ch1 = False Then
            command_save_sanad_bass.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_alalhasab.t7.Text))
        Else
            command_save_sanad_bass.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_alalhasab.t10.Text))
        End If
        command_save_sanad_bass.Parameters.AddWithValue("@mab_bad", 0)
        ' Placing Sume_dar in mab_bas, with mab_bad set to zero, makes the closing row equal the
        ' sum of the detail rows' mab_bad.
        command_save_sanad_bass.Parameters.AddWithValue("@mab_bas", Sume_dar)
        command_save_sanad_bass.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_alalhasab.noe_atf)
        command_save_sanad_bass.Parameters.AddWithValue("@shomare", Val(M_Frm_As_Pardakht_alalhasab.t11.Text))
        ' Both conditions are evaluated, because this uses And rather than AndAlso. When both
        ' hold, the *d columns are copied from the first detail row only (Rows(0)), even when
        ' there are several detail rows. t12 goes to dae_ch, t15 goes to vagh, and chek is set to
        ' 1.
        If Val(M_Frm_As_Pardakht_alalhasab.t11.Text) > 0 And M_Frm_As_Pardakht_alalhasab.control_shomare_chek = True Then
            command_save_sanad_bass.Parameters.AddWithValue("@dae_ch", Trim(M_Frm_As_Pardakht_alalhasab.t12.Text))
            command_save_sanad_bass.Parameters.AddWithValue("@code_hd", Trim(dtbdc.Rows(0).Item("code_h").ToString))
            command_save_sanad_bass.Parameters.AddWithValue("@code_gd", Trim(dtbdc.Rows(0).Item("code_g").ToString))
            command_save_sanad_bass.Parameters.AddWithValue("@code_kd", Trim(dtbdc.Rows(0).Item("code_k").ToString))
            command_save_sanad_bass.Parameters.AddWithValue("@code_md", Trim(dtbdc.Rows(0).Item("code_m").ToString))
            command_save_sanad_bass.Parameters.AddWithValue("@code_td", Trim(dtbdc.Rows(0).Item("code_t").ToString))

            command_save_sanad_bass.Parameters.AddWithValue("@code_t2d", Val(dtbdc.Rows(0).Item("code_t2").ToString))
            command_save_sanad_bass.Parameters.AddWithValue("@code_goroh_d", Val(dtbdc.Rows(0).Item("code_v1").ToString))
            command_save_sanad_bass.Parameters.AddWithValue("@code_zirgoroh_d", Val(dtbdc.Rows(0).Item("code_v2").ToString))
            command_save_sanad_bass.Parameters.AddWithValue("@vagh", Trim(M_Frm_As_Pardakht_alalhasab.t15.Text))
            command_save_sanad_bass.Parameters.AddWithValue("@chek", 1)
        Else
            ' Otherwise these columns get empty strings or zeros and chek is 0, so a closing row
            ' without a t11 number still supplies every parameter in the insert text.
            command_save_sanad_bass.Parameters.AddWithValue("@dae_ch", "")
            command_save_sanad_bass.Parameters.AddWithValue("@code_hd", 0)
            command_save_sanad_bass.Parameters.AddWithValue("@code_gd", 0)
            command_save_sanad_bass.Parameters.AddWithValue("@code_kd", 0)
            command_save_sanad_bass.Parameters.AddWithValue("@code_md", 0)
            command_save_sanad_bass.Parameters.AddWithValue("@code_td", 0)
            command_save_sanad_bass.Parameters.AddWithValue("@code_t2d", 0)
            command_save_sanad_bass.Parameters.AddWithValue("@code_goroh_d", 0)
            command_save_sanad_bass.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            command_save_sanad_bass.Parameters.AddWithValue("@vagh", "")
            command_save_sanad_bass.Parameters.AddWithValue("@chek", 0)
        End If
        ' Unlike the detail rows, the closing row takes code_h_m and name_h_m straight from t9 and
        ' t10 and stores zero for group and sub-group.
        command_save_sanad_bass.Parameters.AddWithValue("@code_h_m", Trim(M_Frm_As_Pardakht_alalhasab.t9.Text))
        command_save_sanad_bass.Parameters.AddWithValue("@name_h_m", Trim(M_Frm_As_Pardakht_alalhasab.t10.Text))
        command_save_sanad_bass.Parameters.AddWithValue("@code_t2", M_Frm_As_Pardakht_alalhasab.code_t2)
        command_save_sanad_bass.Parameters.AddWithValue("@code_goroh", 0)
        command_save_sanad_bass.Parameters.AddWithValue("@code_zirgoroh", 0)
        command_save_sanad_bass.Parameters.AddWithValue("@code_a", set_data.code_a)
        command_save_sanad_bass.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        command_save_sanad_bass.Parameters.AddWithValue("@code_b", set_data.code_b)
        command_save_sanad_bass.Parameters.AddWithValue("@code_da", set_data.code_da)
        command_save_sanad_bass.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ' Throw rethrows the original exception, so the caller sees the failure. The
        ' moror_dasta_chek update, the sh_sanad update and the form close are then skipped.
        Try
            command_save_sanad_bass.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try
        If Val(M_Frm_As_Pardakht_alalhasab.t11.Text) > 0 And M_Frm_As_Pardakht_alalhasab.control_shomare_chek = True Then
            Dim com_chek As New SqlClient.SqlCommand
            com_chek.Connection = ClsFunction.setcon()

            ' The target row is found by the form's code_g, code_k, code_m, code_t and code_t2,
            ' with sh_chek equal to Val(t11.Text), all placed directly into the text. The scope
            ' codes are passed as parameters. If no row matches, nothing changes and no error is
            ' raised.
            com_chek.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d,vazeat=@vazeat   where code_gb ='" & Val(M_Frm_As_Pardakht_alalhasab.code_g) & "'  and  code_kb ='" & Val(M_Frm_As_Pardakht_alalhasab.code_k) & "'and code_mb ='" & Val(M_Frm_As_Pardakht_alalhasab.code_m) & "' and  code_tb ='" & Val(M_Frm_As_Pardakht_alalhasab.code_t) & "' and  code_t2b ='" & Val(M_Frm_As_Pardakht_alalhasab.code_t2) & "' and sh_chek='" & Val(M_Frm_As_Pardakht_alalhasab.t11.Text) & "'       and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "

            com_chek.CommandType = CommandType.Text
            ' mablag receives the same rounded total as the closing row. date_ch receives the t12
            ' text that was also stored in dae_ch.
            com_chek.Parameters.AddWithValue("@mablag", Sume_dar)
            com_chek.Parameters.AddWithValue("@date_ch", Trim(M_Frm_As_Pardakht_alalhasab.t12.Text))

            ' The *_dar fields describe the first detail row's account only, the same row used for
            ' the *d columns of the closing row.
            com_chek.Parameters.AddWithValue("@code_dar", Trim(dtbdc.Rows(0).Item("code_h").ToString))
            com_chek.Parameters.AddWithValue("@name_dar", Trim(dtbdc.Rows(0).Item("name_h").ToString))

            com_chek.Parameters.AddWithValue("@code_g_dar", Trim(dtbdc.Rows(0).Item("code_g").ToString))
            com_chek.Parameters.AddWithValue("@code_k_dar", Trim(dtbdc.Rows(0).Item("code_k").ToString))
            com_chek.Parameters.AddWithValue("@code_m_dar", Trim(dtbdc.Rows(0).Item("code_m").ToString))
            com_chek.Parameters.AddWithValue("@code_t_dar", Trim(dtbdc.Rows(0).Item("code_t").ToString))
            com_chek.Parameters.AddWithValue("@code_t2_dar", Trim(dtbdc.Rows(0).Item("code_t2").ToString))

            com_chek.Parameters.AddWithValue("@code_goroh_d", Val(dtbdc.Rows(0).Item("code_v1").ToString))
            com_chek.Parameters.AddWithValue("@code_zirgoroh_d", Val(dtbdc.Rows(0).Item("code_v2").ToString))

            ' vazeat is set to "1" on every update made here.
            com_chek.Parameters.AddWithValue("@vazeat", "1")
            com_chek.Parameters.AddWithValue("@code_a", set_data.code_a)
            com_chek.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            com_chek.Parameters.AddWithValue("@code_b", set_data.code_b)
            com_chek.Parameters.AddWithValue("@code_da", set_data.code_da)
            com_chek.Parameters.AddWithValue("@code_dy", set_data.code_dy)


            com_chek.ExecuteNonQuery()
        End If

        ' Writes code_s into sh_sanad of the source record, which links that record to the
        ' document just built. This runs only after all the inserts above have succeeded.
        objDbfunctions.FunQry("update p_As_Pardakht_alalhasab set sh_sanad='" & code_s & "' where code='" & Val(M_Frm_As_Pardakht_alalhasab.t1.Text) & "' and salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        ' Passes the document number back to the other form through t3 before this form closes.
        M_Frm_As_Pardakht_alalhasab.t3.Text = code_s

        Me.Close()
    End Sub
#End Region

End Class
