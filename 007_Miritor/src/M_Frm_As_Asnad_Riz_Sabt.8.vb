' Posts the accounting voucher for paying out an individual loan, using values the loan form
' D_Frm_Av_Vam_Fardi holds and the company, branch and period scope in set_data. It first deletes
' the loan's earlier voucher lines and their orphaned cost-centre rows, and resets the loan's
' cheque record if one exists. It then inserts a debit line to the loan account, an optional
' cost-centre row, and a credit line to the bank account carrying either cheque or slip details.
' Finally it marks the cheque as issued, stamps the loan with the voucher number and closes the
' form. FunQryParam adds the five scope parameters to every query routed through it.
Imports Fensaro
Imports calriro
Imports System.Data.SqlClient

Partial Public Class M_Frm_As_Asnad_Riz_Sabt
    Inherits Form


    ''' <summary>
    ''' Writes the payment lines into voucher code_s. Reruns for the same loan replace its lines
    ''' rather than adding more, because the first delete matches on the noe_atf tag that both
    ''' inserts below write. The steps must run in this order: delete old lines, drop orphaned
    ''' cost-centre rows, reset the cheque, insert debit, insert credit, then mark the cheque.
    ''' </summary>
    Private Sub insert_sanad2_Form_As_Pardakht_Vam(ByVal code_s As Integer)

        ' حذف اسناد قبلی 
        FunQryParam("delete from   sanad2  where  noe_atf=@noe_atf  and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy     ", New SqlParameter("@noe_atf", CStr(set_data.code_dy & "Vam" & D_Frm_Av_Vam_Fardi.shomareasli)), New SqlParameter("@salmali", Val(set_data.id_salmali)))
        ' The statement above removes every sanad2 line tagged code_dy & "Vam" & the loan number,
        ' whatever voucher it sits in. This statement then drops cost-centre rows of voucher
        ' Val(tt10.Text) whose row number r no longer matches a sanad2 line. It must run after the
        ' first delete, or the rows just removed would still count as present.
        FunQryParam("delete  from      sanad2markazhazine  where code_s =@code_s   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and salmali=@salmali and r not in (select r from sanad2  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and code_s=@code_s )", New SqlParameter("@code_s", Val(D_Frm_Av_Vam_Fardi.tt10.Text)), New SqlParameter("@salmali", Val(set_data.id_salmali)))

        ' ----------------ijad sanad--------------------
        If Val(D_Frm_Av_Vam_Fardi.tt11.Text) > 0 Then
            ' بررسی عدم تعریف چک از قبل 
            Dim dt_chek As New DataTable
            ' Only whether a row comes back matters here. The cheque is looked up by bank account
            ' (g2, k2, m2, t12, t22) and cheque number tt11.
            dt_chek = SelectChek()
            ' Resets an existing cheque to zero amount, blank date, no payee and vazeat "0" before
            ' it is issued again below. This reset runs whenever tt11 is positive, even when
            ' control_shomare_chek is False.
            If dt_chek.Rows.Count > 0 Then
                ' update chek
                Dim cmd_chek As New SqlCommand

                ' ExecuteNonQuery needs an open connection, so this relies on setcon handing one
                ' back ready to use.
                cmd_chek.Connection = ClsFunction.setcon()

                cmd_chek.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat ,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d  where code_gb =@w_code_gb  and  code_kb =@w_code_kb and code_mb =@w_code_mb and  code_tb =@w_code_tb and  code_t2b =@w_code_t2b and sh_chek=@w_sh_chek       and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy "
                cmd_chek.CommandType = CommandType.Text

                cmd_chek.Parameters.AddWithValue("@mablag", 0)
                cmd_chek.Parameters.AddWithValue("@date_ch", "")
                cmd_chek.Parameters.AddWithValue("@code_dar", 0)
                cmd_chek.Parameters.AddWithValue("@name_dar", "")
                cmd_chek.Parameters.AddWithValue("@code_g_dar", 0)
                cmd_chek.Parameters.AddWithValue("@code_k_dar", 0)
                cmd_chek.Parameters.AddWithValue("@code_m_dar", 0)
                cmd_chek.Parameters.AddWithValue("@code_t_dar", 0)
                cmd_chek.Parameters.AddWithValue("@vazeat", "0")
                cmd_chek.Parameters.AddWithValue("@code_t2_dar", 0)
                cmd_chek.Parameters.AddWithValue("@code_goroh_d", 0)
                cmd_chek.Parameters.AddWithValue("@code_zirgoroh_d", 0)
                ' The WHERE values here use CStr only, while SelectChek and the later update pass
                ' them through CStr(Val(...)).
                cmd_chek.Parameters.AddWithValue("@w_code_gb", CStr(D_Frm_Av_Vam_Fardi.g2))
                cmd_chek.Parameters.AddWithValue("@w_code_kb", CStr(D_Frm_Av_Vam_Fardi.k2))
                cmd_chek.Parameters.AddWithValue("@w_code_mb", CStr(D_Frm_Av_Vam_Fardi.m2))
                cmd_chek.Parameters.AddWithValue("@w_code_tb", CStr(D_Frm_Av_Vam_Fardi.t12))
                cmd_chek.Parameters.AddWithValue("@w_code_t2b", CStr(D_Frm_Av_Vam_Fardi.t22))
                cmd_chek.Parameters.AddWithValue("@w_sh_chek", CStr(Val(D_Frm_Av_Vam_Fardi.tt11.Text)))
                cmd_chek.Parameters.AddWithValue("@w_code_a", CStr(set_data.code_a))
                cmd_chek.Parameters.AddWithValue("@w_code_sh", CStr(set_data.code_sh))
                cmd_chek.Parameters.AddWithValue("@w_code_b", CStr(set_data.code_b))
                cmd_chek.Parameters.AddWithValue("@w_code_da", CStr(set_data.code_da))
                cmd_chek.Parameters.AddWithValue("@w_code_dy", CStr(set_data.code_dy))
                cmd_chek.ExecuteNonQuery()
            End If
        End If
        ' پرداخت وام از کاربر
        Dim cmd_sanad2_aval As New SqlCommand
        ' Debit line: the loan account receives the full amount in mab_bad.
        cmd_sanad2_aval.Connection = ClsFunction.setcon()
        cmd_sanad2_aval.CommandText = "insert into sanad2(  salmali, code_s, r, code_h, code_g, code_k, code_m, code_t,sharh_articl, mab_bad, mab_bas,noe_atf,shomare,code_h_m,name_h_m,code_t2,code_goroh,code_zirgoroh,code_mh ,  code_a, code_sh, code_b, code_da, code_dy,  code_m1,  code_m2,  code_m3)values(  @salmali, @code_s, @r, @code_h, @code_g, @code_k, @code_m, @code_t,@sharh_articl, @mab_bad, @mab_bas,@noe_atf,@shomare,@code_h_m,@name_h_m,@code_t2,@code_goroh,@code_zirgoroh,@code_mh ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,  @code_m1,  @code_m2,  @code_m3)"
        cmd_sanad2_aval.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        cmd_sanad2_aval.Parameters.AddWithValue("@code_s", code_s)
        ' The debit line takes r and the bank credit line takes r + 1. Both lines therefore sit
        ' next to each other in voucher code_s.
        Dim r As Integer = max_row(code_s)
        cmd_sanad2_aval.Parameters.AddWithValue("@r", r)
        Dim hesab As New Form_tarif_hasab
        ' code_hasab builds the account code from the five loan-account parts g1, k1, m1, t11 and
        ' t21, and the result is reused for code_h_m below.
        cmd_sanad2_aval.Parameters.AddWithValue("@code_h", hesab.code_hasab(D_Frm_Av_Vam_Fardi.g1, D_Frm_Av_Vam_Fardi.k1, D_Frm_Av_Vam_Fardi.m1, D_Frm_Av_Vam_Fardi.t11, D_Frm_Av_Vam_Fardi.t21))
        cmd_sanad2_aval.Parameters.AddWithValue("@code_g", D_Frm_Av_Vam_Fardi.g1)
        cmd_sanad2_aval.Parameters.AddWithValue("@code_k", D_Frm_Av_Vam_Fardi.k1)
        cmd_sanad2_aval.Parameters.AddWithValue("@code_m", D_Frm_Av_Vam_Fardi.m1)
        cmd_sanad2_aval.Parameters.AddWithValue("@code_t", D_Frm_Av_Vam_Fardi.t11)
        cmd_sanad2_aval.Parameters.AddWithValue("@sharh_articl", "پرداخت وام " & D_Frm_Av_Vam_Fardi.t3.Text & " شماره وام " & D_Frm_Av_Vam_Fardi.shomareasli & "  " & D_Frm_Av_Vam_Fardi.t4.Text)
        ' Thousands separators are stripped before Val, because Val stops at the first comma.
        ' "1,250,000" becomes 1250000, whereas Val("1,250,000") alone would give 1.
        cmd_sanad2_aval.Parameters.AddWithValue("@mab_bad", Val(Replace(D_Frm_Av_Vam_Fardi.t5.Text, ",", "")))
        cmd_sanad2_aval.Parameters.AddWithValue("@mab_bas", 0)
        ' This tag is the key the opening delete uses to find and replace this loan's lines.
        cmd_sanad2_aval.Parameters.AddWithValue("@noe_atf", set_data.code_dy & "Vam" & D_Frm_Av_Vam_Fardi.shomareasli)
        cmd_sanad2_aval.Parameters.AddWithValue("@shomare", 0)
        Dim dt_h_m As New DataTable
        ' Looks up the linked sub-group for group gv1, sub-group zv1 and the three m codes. Column
        ' 0 is name_m and column 1 is code_boje.
        dt_h_m = FunQryParam(" select name_m,code_boje from zirgroh_vabaste where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and  salmali=@salmali  and  code_groh=@code_groh and  code_m=@code_m and   code_m1=@code_m1  and   code_m2=@code_m2  and   code_m3=@code_m3", New SqlParameter("@salmali", CStr(set_data.id_salmali)), New SqlParameter("@code_groh", CStr(D_Frm_Av_Vam_Fardi.gv1)), New SqlParameter("@code_m", CStr(D_Frm_Av_Vam_Fardi.zv1)), New SqlParameter("@code_m1", CStr(D_Frm_Av_Vam_Fardi.m11)), New SqlParameter("@code_m2", CStr(D_Frm_Av_Vam_Fardi.m21)), New SqlParameter("@code_m3", CStr(D_Frm_Av_Vam_Fardi.m31)))
        ' code_h_m extends the account code only when a group is set and a sub-group row exists.
        ' Otherwise it is the bare account code with an empty name.
        If D_Frm_Av_Vam_Fardi.gv1 > 0 Then
            If dt_h_m.Rows.Count > 0 Then
                ' A nonblank code_boje is appended to the account code. For example, a code_boje
                ' of "12" turns the account code into that code followed by "12".
                If Not dt_h_m.Rows(0).Item(1).ToString.Trim = "" Then
                    cmd_sanad2_aval.Parameters.AddWithValue("@code_h_m", hesab.code_hasab(D_Frm_Av_Vam_Fardi.g1, D_Frm_Av_Vam_Fardi.k1, D_Frm_Av_Vam_Fardi.m1, D_Frm_Av_Vam_Fardi.t11, D_Frm_Av_Vam_Fardi.t21) & dt_h_m.Rows(0).Item(1).ToString.Trim)
                Else
                    ' With a blank code_boje, the group and sub-group numbers are appended
                    ' instead. For example, gv1 = 3 and zv1 = 5 append "35".
                    cmd_sanad2_aval.Parameters.AddWithValue("@code_h_m", hesab.code_hasab(D_Frm_Av_Vam_Fardi.g1, D_Frm_Av_Vam_Fardi.k1, D_Frm_Av_Vam_Fardi.m1, D_Frm_Av_Vam_Fardi.t11, D_Frm_Av_Vam_Fardi.t21) & D_Frm_Av_Vam_Fardi.gv1.ToString.Trim & D_Frm_Av_Vam_Fardi.zv1.ToString.Trim)

                End If
                cmd_sanad2_aval.Parameters.AddWithValue("@name_h_m", Trim(dt_h_m.Rows(0).Item(0).ToString))

            Else
                cmd_sanad2_aval.Parameters.AddWithValue("@code_h_m", hesab.code_hasab(D_Frm_Av_Vam_Fardi.g1, D_Frm_Av_Vam_Fardi.k1, D_Frm_Av_Vam_Fardi.m1, D_Frm_Av_Vam_Fardi.t11, D_Frm_Av_Vam_Fardi.t21))
                cmd_sanad2_aval.Parameters.AddWithValue("@name_h_m", "")
            End If
        Else
            cmd_sanad2_aval.Parameters.AddWithValue("@code_h_m", hesab.code_hasab(D_Frm_Av_Vam_Fardi.g1, D_Frm_Av_Vam_Fardi.k1, D_Frm_Av_Vam_Fardi.m1, D_Frm_Av_Vam_Fardi.t11, D_Frm_Av_Vam_Fardi.t21))
            cmd_sanad2_aval.Parameters.AddWithValue("@name_h_m", "")

        End If

        cmd_sanad2_aval.Parameters.AddWithValue("@code_t2", D_Frm_Av_Vam_Fardi.t21)
        cmd_sanad2_aval.Parameters.AddWithValue("@code_goroh", Val(D_Frm_Av_Vam_Fardi.gv1))
        cmd_sanad2_aval.Parameters.AddWithValue("@code_zirgoroh", Val(D_Frm_Av_Vam_Fardi.zv1))
        Try
            ' code_mh is chosen from the same lookup but without the gv1 > 0 test. A found row
            ' sets it even when no group is set, and no row gives 0.
            If dt_h_m.Rows.Count > 0 Then
                If Not dt_h_m.Rows(0).Item(1).ToString.Trim = "" Then
                    cmd_sanad2_aval.Parameters.AddWithValue("@code_mh", dt_h_m.Rows(0).Item(1).ToString.Trim)

                Else
                    cmd_sanad2_aval.Parameters.AddWithValue("@code_mh", D_Frm_Av_Vam_Fardi.gv1.ToString.Trim & D_Frm_Av_Vam_Fardi.zv1.ToString.Trim)

                End If
            Else
                cmd_sanad2_aval.Parameters.AddWithValue("@code_mh", 0)
            End If
        Catch ex As Exception
            cmd_sanad2_aval.Parameters.AddWithValue("@code_mh", 0)
        End Try
        cmd_sanad2_aval.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd_sanad2_aval.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd_sanad2_aval.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd_sanad2_aval.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd_sanad2_aval.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Try
            ' Val never throws on ordinary text, so these Catch branches only supply 0 if reading
            ' the form field itself fails.
            cmd_sanad2_aval.Parameters.AddWithValue("@code_m1", Val(D_Frm_Av_Vam_Fardi.m11))
        Catch ex As Exception
            cmd_sanad2_aval.Parameters.AddWithValue("@code_m1", 0)
        End Try
        Try
            cmd_sanad2_aval.Parameters.AddWithValue("@code_m2", Val(D_Frm_Av_Vam_Fardi.m21))
        Catch ex As Exception
            cmd_sanad2_aval.Parameters.AddWithValue("@code_m2", 0)
        End Try
        Try
            cmd_sanad2_aval.Parameters.AddWithValue("@code_m3", Val(D_Frm_Av_Vam_Fardi.m31))
        Catch ex As Exception
            cmd_sanad2_aval.Parameters.AddWithValue("@code_m3", 0)
        End Try
        cmd_sanad2_aval.ExecuteNonQuery()
        ' ذخیره بدهکار مرکز هزینه اوليه
        If set_data.salsalmali > 1398 And set_narmafzar.NoeMali = 1 And Val(D_Frm_Av_Vam_Fardi.g1) = 8 And Val(D_Frm_Av_Vam_Fardi.k1) > 0 Then
            ' The cost-centre debit row is written only for fiscal years after 1398, NoeMali 1, g1
            ' equal to 8 and a nonzero k1. Errors are discarded, and the debit line inserted above
            ' stays.
            Try
                ' The cost-centre amount is the same comma-stripped amount as the debit line.
                Dim mab As Double = Val(Replace(D_Frm_Av_Vam_Fardi.t5.Text, ",", ""))
                ' The row reuses the debit line's r. That link is what the opening orphan delete
                ' checks when it compares r against sanad2. Scope parameters come from
                ' FunQryParam.
                FunQryParam("insert into sanad2markazhazine select @salmali as  salmali,  @code_s as  code_s, @r as r, @code_a as code_a,@code_sh as  code_sh, @code_b as  code_b, @code_da as code_da, @code_dy as code_dy, @code_goroh as code_goroh, @code_zirgoroh as code_zirgoroh, @mab as  mab, @code_m1 as code_m1, @code_m2 as code_m2,@code_m3  as  code_m3 ", New SqlParameter("@salmali", Val(set_data.id_salmali)), New SqlParameter("@code_s", code_s), New SqlParameter("@r", CStr(r)), New SqlParameter("@code_goroh", CStr(Val(D_Frm_Av_Vam_Fardi.gv1))), New SqlParameter("@code_zirgoroh", CStr(Val(D_Frm_Av_Vam_Fardi.zv1))), New SqlParameter("@mab", CStr(mab)), New SqlParameter("@code_m1", CStr(Val(D_Frm_Av_Vam_Fardi.m11))), New SqlParameter("@code_m2", CStr(Val(D_Frm_Av_Vam_Fardi.m21))), New SqlParameter("@code_m3", CStr(Val(D_Frm_Av_Vam_Fardi.m31))))

            Catch ex As Exception

            End Try

        End If
        ' ذخیره اول بس انکاری چک
        r = r + 1
        ' Credit line: the bank account (g2, k2, m2, t12, t22) receives the same amount in mab_bas
        ' at row r + 1.
        Dim cmd_sanad2_BAnk As New SqlCommand
        cmd_sanad2_BAnk.Connection = ClsFunction.setcon()
        cmd_sanad2_BAnk.CommandText = "insert into sanad2(  salmali, code_s, r, code_h, code_g, code_k, code_m, code_t,sharh_articl, mab_bad, mab_bas,noe_atf,sh_fish,shomare,dae_ch,code_hd,code_gd,code_kd,code_md,code_td,code_t2d,code_goroh_d,code_zirgoroh_d,vagh,chek,code_h_m,name_h_m,code_t2,code_goroh,code_zirgoroh ,  code_a, code_sh, code_b, code_da, code_dy)values(  @salmali, @code_s, @r, @code_h, @code_g, @code_k, @code_m, @code_t,@sharh_articl, @mab_bad, @mab_bas,@noe_atf,@sh_fish,@shomare,@dae_ch,@code_hd,@code_gd,@code_kd,@code_md,@code_td,@code_t2d,@code_goroh_d,@code_zirgoroh_d,@vagh,@chek,@code_h_m,@name_h_m,@code_t2,@code_goroh,@code_zirgoroh ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
        cmd_sanad2_BAnk.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_s", code_s)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@r", r)
        Dim ob_hesab As New Form_tarif_hasab
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_h", ob_hesab.code_hasab(D_Frm_Av_Vam_Fardi.g2, D_Frm_Av_Vam_Fardi.k2, D_Frm_Av_Vam_Fardi.m2, D_Frm_Av_Vam_Fardi.t12, D_Frm_Av_Vam_Fardi.t22))
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_g", D_Frm_Av_Vam_Fardi.g2)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_k", D_Frm_Av_Vam_Fardi.k2)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_m", D_Frm_Av_Vam_Fardi.m2)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_t", D_Frm_Av_Vam_Fardi.t12)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@sharh_articl", "پرداخت وام " & D_Frm_Av_Vam_Fardi.t3.Text & " شماره وام " & D_Frm_Av_Vam_Fardi.shomareasli & "  " & D_Frm_Av_Vam_Fardi.t4.Text)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@mab_bad", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@mab_bas", Val(Replace(D_Frm_Av_Vam_Fardi.t5.Text, ",", "")))
        cmd_sanad2_BAnk.Parameters.AddWithValue("@noe_atf", set_data.code_dy & "Vam" & D_Frm_Av_Vam_Fardi.shomareasli)
        ' Cheque details are written only when a cheque number is entered, the form's
        ' cheque-control flag is set, and the cheque record already exists.
        If Val(D_Frm_Av_Vam_Fardi.tt11.Text) > 0 And D_Frm_Av_Vam_Fardi.control_shomare_chek = True Then
            Dim dt_chek As New DataTable
            dt_chek = SelectChek()
            ' With no matching cheque record, the number is posted as a slip number instead. For
            ' example, tt11 = 4521 gives sh_fish 4521 and chek 0.
            If dt_chek.Rows.Count < 1 Then
                GoTo a
            Else

                ' The cheque number goes into shomare and sh_fish stays 0. The counter-account
                ' fields (code_gd through code_zirgoroh_d) record the loan account as the payee
                ' side.
                cmd_sanad2_BAnk.Parameters.AddWithValue("@shomare", Val(D_Frm_Av_Vam_Fardi.tt11.Text))
                cmd_sanad2_BAnk.Parameters.AddWithValue("@sh_fish", 0)

                cmd_sanad2_BAnk.Parameters.AddWithValue("@dae_ch", Trim(D_Frm_Av_Vam_Fardi.tt12.Text))
                cmd_sanad2_BAnk.Parameters.AddWithValue("@code_hd", "")
                cmd_sanad2_BAnk.Parameters.AddWithValue("@code_gd", D_Frm_Av_Vam_Fardi.g1)
                cmd_sanad2_BAnk.Parameters.AddWithValue("@code_kd", D_Frm_Av_Vam_Fardi.k1)
                cmd_sanad2_BAnk.Parameters.AddWithValue("@code_md", D_Frm_Av_Vam_Fardi.m1)
                cmd_sanad2_BAnk.Parameters.AddWithValue("@code_td", D_Frm_Av_Vam_Fardi.t11)

                cmd_sanad2_BAnk.Parameters.AddWithValue("@code_t2d", D_Frm_Av_Vam_Fardi.t21)
                cmd_sanad2_BAnk.Parameters.AddWithValue("@code_goroh_d", D_Frm_Av_Vam_Fardi.gv1)
                cmd_sanad2_BAnk.Parameters.AddWithValue("@code_zirgoroh_d", D_Frm_Av_Vam_Fardi.zv1)
                cmd_sanad2_BAnk.Parameters.AddWithValue("@vagh", Trim(D_Frm_Av_Vam_Fardi.tt15.Text))
                cmd_sanad2_BAnk.Parameters.AddWithValue("@chek", 1)
                ' Jumping past label a keeps the slip values from being added a second time, so
                ' each parameter name appears once on either route.
                GoTo b
            End If
        End If
' Reached by falling through when no cheque applies (tt11 is 0 or the flag is False) or by the
' jump above. sh_fish takes Val(tt11), which is 0 when no number was entered.
a:      cmd_sanad2_BAnk.Parameters.AddWithValue("@shomare", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@sh_fish", Val(D_Frm_Av_Vam_Fardi.tt11.Text))
        cmd_sanad2_BAnk.Parameters.AddWithValue("@dae_ch", "")
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_hd", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_gd", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_kd", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_md", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_td", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_t2d", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_goroh_d", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_zirgoroh_d", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@vagh", "")
        cmd_sanad2_BAnk.Parameters.AddWithValue("@chek", 0)
' Both routes meet here. The bank line carries no sub-group naming and no group codes, unlike the
' debit line.
b:      cmd_sanad2_BAnk.Parameters.AddWithValue("@code_h_m", "")
        cmd_sanad2_BAnk.Parameters.AddWithValue("@name_h_m", "")
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_t2", D_Frm_Av_Vam_Fardi.t22)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_goroh", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_zirgoroh", 0)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd_sanad2_BAnk.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ' An exception from this insert is passed on, so the cheque update and the loan tag below
        ' do not run.
        Try
            ' Catching and rethrowing leaves the exception unchanged. The debit line and any
            ' cost-centre row inserted above remain in place.
            cmd_sanad2_BAnk.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try

        ' update chek
        If Val(D_Frm_Av_Vam_Fardi.tt11.Text) > 0 And D_Frm_Av_Vam_Fardi.control_shomare_chek = True Then

            ' Marks the cheque as issued: amount, date from tt12, payee account from the loan
            ' account, and vazeat "1". When the slip route was taken because no cheque record
            ' exists, this UPDATE matches no rows.
            Dim cmd_chek As New SqlCommand

            cmd_chek.Connection = ClsFunction.setcon()

            cmd_chek.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d,vazeat=@vazeat   where code_gb =@w_code_gb  and  code_kb =@w_code_kb and code_mb =@w_code_mb and  code_tb =@w_code_tb and  code_t2b =@w_code_t2b   and sh_chek=@w_sh_chek and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy   "
            cmd_chek.CommandType = CommandType.Text

            cmd_chek.Parameters.AddWithValue("@mablag", Val(Replace(D_Frm_Av_Vam_Fardi.t5.Text, ",", "")))
            cmd_chek.Parameters.AddWithValue("@date_ch", Trim(D_Frm_Av_Vam_Fardi.tt12.Text))
            cmd_chek.Parameters.AddWithValue("@code_dar", "")
            cmd_chek.Parameters.AddWithValue("@name_dar", "")
            cmd_chek.Parameters.AddWithValue("@code_g_dar", D_Frm_Av_Vam_Fardi.g1)
            cmd_chek.Parameters.AddWithValue("@code_k_dar", D_Frm_Av_Vam_Fardi.k1)
            cmd_chek.Parameters.AddWithValue("@code_m_dar", D_Frm_Av_Vam_Fardi.m1)
            cmd_chek.Parameters.AddWithValue("@code_t_dar", D_Frm_Av_Vam_Fardi.t11)
            cmd_chek.Parameters.AddWithValue("@code_t2_dar", D_Frm_Av_Vam_Fardi.t21)
            cmd_chek.Parameters.AddWithValue("@code_goroh_d", D_Frm_Av_Vam_Fardi.gv1)
            cmd_chek.Parameters.AddWithValue("@code_zirgoroh_d", D_Frm_Av_Vam_Fardi.zv1)
            cmd_chek.Parameters.AddWithValue("@vazeat", "1")
            ' CStr(Val(x)) turns each value into its plain number text, the same form SelectChek
            ' matches on.
            cmd_chek.Parameters.AddWithValue("@w_code_gb", CStr(Val(D_Frm_Av_Vam_Fardi.g2)))
            cmd_chek.Parameters.AddWithValue("@w_code_kb", CStr(Val(D_Frm_Av_Vam_Fardi.k2)))
            cmd_chek.Parameters.AddWithValue("@w_code_mb", CStr(Val(D_Frm_Av_Vam_Fardi.m2)))
            cmd_chek.Parameters.AddWithValue("@w_code_tb", CStr(Val(D_Frm_Av_Vam_Fardi.t12)))
            cmd_chek.Parameters.AddWithValue("@w_code_t2b", CStr(Val(D_Frm_Av_Vam_Fardi.t22)))
            cmd_chek.Parameters.AddWithValue("@w_sh_chek", CStr(Val(D_Frm_Av_Vam_Fardi.tt11.Text)))
            cmd_chek.Parameters.AddWithValue("@w_code_a", CStr(set_data.code_a))
            cmd_chek.Parameters.AddWithValue("@w_code_sh", CStr(set_data.code_sh))
            cmd_chek.Parameters.AddWithValue("@w_code_b", CStr(set_data.code_b))
            cmd_chek.Parameters.AddWithValue("@w_code_da", CStr(set_data.code_da))
            cmd_chek.Parameters.AddWithValue("@w_code_dy", CStr(set_data.code_dy))
            Try
                cmd_chek.ExecuteNonQuery()
            Catch ex As Exception
                Throw
            End Try

        End If


        ' Records voucher code_s on the loan row numbered shomareasli within the current scope,
        ' supplied by FunQryParam.
        FunQryParam("update  p_av_vam_fardiA set sanad=@sanad  where shomare =@shomare  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy     ", New SqlParameter("@sanad", CStr(code_s)), New SqlParameter("@shomare", CStr(Val(D_Frm_Av_Vam_Fardi.shomareasli))))
        ' Shows the new voucher number on the loan form, which is how the caller sees the result.
        D_Frm_Av_Vam_Fardi.t10.Text = code_s

        ' Reached only when nothing above threw, so a failed insert or update leaves this form
        ' open.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the cheque rows whose bank-account parts and number match the loan form, within the
    ''' current scope. Callers use only the row count. Each value passes through CStr(Val(...)), so
    ''' a field holding "007" is matched as "7".
    ''' </summary>
    Private Function SelectChek() As DataTable
        Return FunQryParam(" select mablag from moror_dasta_chek    where code_gb =@code_gb  and  code_kb =@code_kb and code_mb =@code_mb and  code_tb =@code_tb and  code_t2b =@code_t2b   and sh_chek=@sh_chek and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", New SqlParameter("@code_gb", CStr(Val(D_Frm_Av_Vam_Fardi.g2))), New SqlParameter("@code_kb", CStr(Val(D_Frm_Av_Vam_Fardi.k2))), New SqlParameter("@code_mb", CStr(Val(D_Frm_Av_Vam_Fardi.m2))), New SqlParameter("@code_tb", CStr(Val(D_Frm_Av_Vam_Fardi.t12))), New SqlParameter("@code_t2b", CStr(Val(D_Frm_Av_Vam_Fardi.t22))), New SqlParameter("@sh_chek", CStr(Val(D_Frm_Av_Vam_Fardi.tt11.Text))))
    End Function

    Private Function FunQryParam(ByVal sql As String, ByVal ParamArray values() As SqlParameter) As DataTable
        Dim dt As New DataTable
        Using cmd As New SqlCommand(sql, ClsFunction.setcon())
            ' The five scope values are always added first, so every query and statement here is
            ' limited to the current set_data scope.
            cmd.Parameters.AddWithValue("@code_a", CStr(set_data.code_a))
            cmd.Parameters.AddWithValue("@code_sh", CStr(set_data.code_sh))
            cmd.Parameters.AddWithValue("@code_b", CStr(set_data.code_b))
            cmd.Parameters.AddWithValue("@code_da", CStr(set_data.code_da))
            cmd.Parameters.AddWithValue("@code_dy", CStr(set_data.code_dy))
            ' Caller parameters are appended after the scope parameters. A caller passing one of
            ' the five scope names again would send that name twice.
            cmd.Parameters.AddRange(values)
            Using da As New SqlDataAdapter(cmd)
                ' Fill runs the command even when it returns no result set, so deletes and updates
                ' execute here too.
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

End Class
