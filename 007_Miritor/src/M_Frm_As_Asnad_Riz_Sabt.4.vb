' Records a salary tax payment as accounting rows in sanad2 under document number code_s, reading
' every amount and account code from the open Form_P_Pardakhte_Maliat. One debit row is always
' written from t16, up to two more debit rows follow when t17+t18 or t19 are positive, and one
' credit row is written last from t20. When t10 holds a positive number and control_shomare_chek
' is set, that credit row carries cheque details and a matching moror_dasta_chek row is updated.
' Finally the payment record in P_SanadPardakhtMaliyat is linked to code_s, the number is shown in
' t3, and this form closes.
Imports System.Data.SqlClient
Partial Public Class M_Frm_As_Asnad_Riz_Sabt
    Inherits System.Windows.Forms.Form

#Region "sanad pardakhte maliat"

    ''' <summary>
    ''' Runs its steps strictly in order on the current form values, and each ExecuteNonQuery stands
    ''' alone, so a failure part way leaves the rows written before it in place and skips everything
    ''' after it. All rows share the same description, noe_atf tag, fiscal year id_salmali and the
    ''' code_a through code_dy fields, which also filter the final update.
    ''' </summary>
    Private Sub insert_sanad2_Form_p_pardakhtmaliat(ByVal code_s As Integer)

        Dim com_sanad2_insert As New SqlCommand


        ' Every command in this method gets its connection from its own ClsFunction.setcon call
        ' instead of sharing one.
        com_sanad2_insert.Connection = ClsFunction.setcon()
        com_sanad2_insert.CommandText = com_sanad2_insert_text
        com_sanad2_insert.Parameters.AddWithValue("@salmali", id_salmali)
        com_sanad2_insert.Parameters.AddWithValue("@code_s", code_s)
        ' max_row is called just before each row is built, after the previous row's insert has
        ' run, so each row's @r is computed with the earlier rows already stored.
        com_sanad2_insert.Parameters.AddWithValue("@r", max_row(code_s))
        ' The first debit row posts to the code in t4 with the MaliyatPay account levels; the same
        ' t4 and MaliyatPay values reappear in the t19 row, the cheque columns and the
        ' moror_dasta_chek update.
        com_sanad2_insert.Parameters.AddWithValue("@code_h", Trim(Form_P_Pardakhte_Maliat.t4.Text.Trim))
        com_sanad2_insert.Parameters.AddWithValue("@code_g", Form_P_Pardakhte_Maliat.gMaliyatPay)
        com_sanad2_insert.Parameters.AddWithValue("@code_k", Form_P_Pardakhte_Maliat.kMaliyatPay)
        com_sanad2_insert.Parameters.AddWithValue("@code_m", Form_P_Pardakhte_Maliat.mMaliyatPay)
        com_sanad2_insert.Parameters.AddWithValue("@code_t", Form_P_Pardakhte_Maliat.tMaliyatPay)

        ' The description is a fixed Persian phrase followed by the month name from set_name_mah.
        ' SelectedIndex is zero based, so the first item in c2 passes 1.
        com_sanad2_insert.Parameters.AddWithValue("@sharh_articl", "پرداخت مالیات حقوق کارکنان " & ClsFunction.set_name_mah(Form_P_Pardakhte_Maliat.c2.SelectedIndex + 1) & " ماه")
        ' Commas are stripped before Val, so "1,250,000" becomes 1250000. Val returns 0 for empty
        ' text, so an empty t16 still writes this row with a zero amount.
        com_sanad2_insert.Parameters.AddWithValue("@mab_bad", Val(Form_P_Pardakhte_Maliat.t16.Text.Trim.Replace(",", "")))
        com_sanad2_insert.Parameters.AddWithValue("@mab_bas", 0)
        ' The tag joins "spm_", c1's text, "/", the set_mah value, "/31" and t1's text. With c1 =
        ' "A", set_mah = "M" and t1 = "7" it becomes "spm_A/M/317". The same t1 value selects the
        ' P_SanadPardakhtMaliyat row at the end.
        com_sanad2_insert.Parameters.AddWithValue("@noe_atf", "spm_" & Trim(Form_P_Pardakhte_Maliat.c1.Text) & "/" & Trim(G_Frm_M_gozaresh_Hogog_M0A.set_mah(Form_P_Pardakhte_Maliat.c2.SelectedIndex + 1).ToString()) & "/31" & Trim(Form_P_Pardakhte_Maliat.t1.Text))
        com_sanad2_insert.Parameters.AddWithValue("@shomare", 0)

        ' Only this row fills the extra coding columns. code_h_m joins the t4 text with
        ' gvMaliyatPay and zvMaliyatPay as strings, so "101", 2 and 5 give "10125", and code_mh
        ' gives "25".
        com_sanad2_insert.Parameters.AddWithValue("@code_h_m", Trim(Form_P_Pardakhte_Maliat.t4.Text.Trim) + Form_P_Pardakhte_Maliat.gvMaliyatPay.ToString.Trim + Form_P_Pardakhte_Maliat.zvMaliyatPay.ToString.Trim)
        com_sanad2_insert.Parameters.AddWithValue("@name_h_m", "")
        com_sanad2_insert.Parameters.AddWithValue("@code_t2", Form_P_Pardakhte_Maliat.t2MaliyatPay)
        com_sanad2_insert.Parameters.AddWithValue("@code_goroh", Form_P_Pardakhte_Maliat.gvMaliyatPay)
        com_sanad2_insert.Parameters.AddWithValue("@code_zirgoroh", Form_P_Pardakhte_Maliat.zvMaliyatPay)
        com_sanad2_insert.Parameters.AddWithValue("@code_mh", Form_P_Pardakhte_Maliat.gvMaliyatPay.ToString.Trim + Form_P_Pardakhte_Maliat.zvMaliyatPay.ToString.Trim)

        ' The code_a through code_dy fields are filled outside this method and are copied
        ' unchanged onto every row and every filter below.
        com_sanad2_insert.Parameters.AddWithValue("@code_a", code_a)
        com_sanad2_insert.Parameters.AddWithValue("@code_sh", code_sh)
        com_sanad2_insert.Parameters.AddWithValue("@code_b", code_b)
        com_sanad2_insert.Parameters.AddWithValue("@code_da", code_da)
        com_sanad2_insert.Parameters.AddWithValue("@code_dy", code_dy)

        com_sanad2_insert.ExecuteNonQuery()
        ' The second debit row is written only when the combined value of t17 and t18 is above
        ' zero, for example "1,000" and "500" give 1500. It posts to t6 with the Bedjareme account
        ' levels.
        If Val(Form_P_Pardakhte_Maliat.t17.Text.Trim.Replace(",", "")) + Val(Form_P_Pardakhte_Maliat.t18.Text.Trim.Replace(",", "")) > 0 Then

            Dim com_sanad2_insert_k As New SqlCommand


            com_sanad2_insert_k.Connection = ClsFunction.setcon()
            com_sanad2_insert_k.CommandText = com_sanad2_insert_text
            com_sanad2_insert_k.Parameters.AddWithValue("@salmali", id_salmali)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_s", code_s)
            com_sanad2_insert_k.Parameters.AddWithValue("@r", max_row(code_s))
            com_sanad2_insert_k.Parameters.AddWithValue("@code_h", Trim(Form_P_Pardakhte_Maliat.t6.Text.Trim))
            com_sanad2_insert_k.Parameters.AddWithValue("@code_g", Form_P_Pardakhte_Maliat.gBedjareme)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_k", Form_P_Pardakhte_Maliat.kBedjareme)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_m", Form_P_Pardakhte_Maliat.mBedjareme)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_t", Form_P_Pardakhte_Maliat.tBedjareme)

            com_sanad2_insert_k.Parameters.AddWithValue("@sharh_articl", "پرداخت مالیات حقوق کارکنان " & ClsFunction.set_name_mah(Form_P_Pardakhte_Maliat.c2.SelectedIndex + 1) & " ماه")

            ' The amount is the same sum that the condition above tested, so it is always positive
            ' when this row is written.
            com_sanad2_insert_k.Parameters.AddWithValue("@mab_bad", Val(Form_P_Pardakhte_Maliat.t17.Text.Trim.Replace(",", "")) + Val(Form_P_Pardakhte_Maliat.t18.Text.Trim.Replace(",", "")))
            com_sanad2_insert_k.Parameters.AddWithValue("@mab_bas", 0)
            com_sanad2_insert_k.Parameters.AddWithValue("@noe_atf", "spm_" & Trim(Form_P_Pardakhte_Maliat.c1.Text) & "/" & Trim(G_Frm_M_gozaresh_Hogog_M0A.set_mah(Form_P_Pardakhte_Maliat.c2.SelectedIndex + 1).ToString()) & "/31" & Trim(Form_P_Pardakhte_Maliat.t1.Text))
            com_sanad2_insert_k.Parameters.AddWithValue("@shomare", 0)

            ' The group, subgroup and combined coding columns are set to empty or zero for this
            ' row.
            com_sanad2_insert_k.Parameters.AddWithValue("@code_h_m", "")
            com_sanad2_insert_k.Parameters.AddWithValue("@name_h_m", "")
            com_sanad2_insert_k.Parameters.AddWithValue("@code_t2", Form_P_Pardakhte_Maliat.t2Bedjareme)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_goroh", 0)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_zirgoroh", 0)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_mh", 0)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_a", code_a)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_sh", code_sh)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_b", code_b)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_da", code_da)
            com_sanad2_insert_k.Parameters.AddWithValue("@code_dy", code_dy)

            com_sanad2_insert_k.ExecuteNonQuery()

        End If
        ' The third debit row is written only when t19 is positive. It posts to the same t4 and
        ' MaliyatPay accounts as the first row, but without the group and subgroup codes.
        If Val(Form_P_Pardakhte_Maliat.t19.Text.Trim.Replace(",", "")) > 0 Then

            Dim com_sanad2_insert_m As New SqlCommand


            com_sanad2_insert_m.Connection = ClsFunction.setcon()
            com_sanad2_insert_m.CommandText = com_sanad2_insert_text
            com_sanad2_insert_m.Parameters.AddWithValue("@salmali", id_salmali)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_s", code_s)
            com_sanad2_insert_m.Parameters.AddWithValue("@r", max_row(code_s))
            com_sanad2_insert_m.Parameters.AddWithValue("@code_h", Trim(Form_P_Pardakhte_Maliat.t4.Text.Trim))
            com_sanad2_insert_m.Parameters.AddWithValue("@code_g", Form_P_Pardakhte_Maliat.gMaliyatPay)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_k", Form_P_Pardakhte_Maliat.kMaliyatPay)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_m", Form_P_Pardakhte_Maliat.mMaliyatPay)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_t", Form_P_Pardakhte_Maliat.tMaliyatPay)

            com_sanad2_insert_m.Parameters.AddWithValue("@sharh_articl", "پرداخت مالیات حقوق کارکنان " & ClsFunction.set_name_mah(Form_P_Pardakhte_Maliat.c2.SelectedIndex + 1) & " ماه")
            com_sanad2_insert_m.Parameters.AddWithValue("@mab_bad", Val(Form_P_Pardakhte_Maliat.t19.Text.Trim.Replace(",", "")))
            com_sanad2_insert_m.Parameters.AddWithValue("@mab_bas", 0)
            com_sanad2_insert_m.Parameters.AddWithValue("@noe_atf", "spm_" & Trim(Form_P_Pardakhte_Maliat.c1.Text) & "/" & Trim(G_Frm_M_gozaresh_Hogog_M0A.set_mah(Form_P_Pardakhte_Maliat.c2.SelectedIndex + 1).ToString()) & "/31" & Trim(Form_P_Pardakhte_Maliat.t1.Text))
            com_sanad2_insert_m.Parameters.AddWithValue("@shomare", 0)

            com_sanad2_insert_m.Parameters.AddWithValue("@code_h_m", "")
            com_sanad2_insert_m.Parameters.AddWithValue("@name_h_m", "")
            com_sanad2_insert_m.Parameters.AddWithValue("@code_t2", Form_P_Pardakhte_Maliat.t2MaliyatPay)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_goroh", 0)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_zirgoroh", 0)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_mh", 0)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_a", code_a)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_sh", code_sh)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_b", code_b)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_da", code_da)
            com_sanad2_insert_m.Parameters.AddWithValue("@code_dy", code_dy)

            com_sanad2_insert_m.ExecuteNonQuery()

        End If

        'mahalie
        Dim com_sanad2_insert_mahalie As New SqlCommand
        ' The credit row carries its own column list, which adds the sh_fish, dae_ch, *_d, vagh
        ' and chek columns that the debit rows do not fill.
        com_sanad2_insert_mahalie.Connection = ClsFunction.setcon()
        com_sanad2_insert_mahalie.CommandText = "insert into sanad2(  salmali, code_s, r, code_h, code_g, code_k, code_m, code_t,sharh_articl, mab_bad, mab_bas,noe_atf,sh_fish,shomare,dae_ch,code_hd,code_gd,code_kd,code_md,code_td,code_t2d,code_goroh_d,code_zirgoroh_d,vagh,chek,code_h_m,name_h_m,code_t2,code_goroh,code_zirgoroh ,  code_a, code_sh, code_b, code_da, code_dy)values(  @salmali, @code_s, @r, @code_h, @code_g, @code_k, @code_m, @code_t,@sharh_articl, @mab_bad, @mab_bas,@noe_atf,@sh_fish,@shomare,@dae_ch,@code_hd,@code_gd,@code_kd,@code_md,@code_td,@code_t2d,@code_goroh_d,@code_zirgoroh_d,@vagh,@chek,@code_h_m,@name_h_m,@code_t2,@code_goroh,@code_zirgoroh ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@salmali", id_salmali)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_s", code_s)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@r", max_row(code_s))
        ' The credit side posts to the code in t8 with the MahalPay account levels, and its amount
        ' from t20 goes into mab_bas while mab_bad is zero.
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_h", Trim(Form_P_Pardakhte_Maliat.t8.Text))
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_g", Form_P_Pardakhte_Maliat.gMahalPay)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_k", Form_P_Pardakhte_Maliat.kMahalPay)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_m", Form_P_Pardakhte_Maliat.mMahalPay)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_t", Form_P_Pardakhte_Maliat.tMahalPay)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@sharh_articl", "پرداخت مالیات حقوق کارکنان " & ClsFunction.set_name_mah(Form_P_Pardakhte_Maliat.c2.SelectedIndex + 1) & " ماه")
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@mab_bad", 0)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@mab_bas", Val(Form_P_Pardakhte_Maliat.t20.Text.Trim.Replace(",", "")))
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@noe_atf", "spm_" & Trim(Form_P_Pardakhte_Maliat.c1.Text) & "/" & Trim(G_Frm_M_gozaresh_Hogog_M0A.set_mah(Form_P_Pardakhte_Maliat.c2.SelectedIndex + 1).ToString()) & "/31" & Trim(Form_P_Pardakhte_Maliat.t1.Text))

        ' VB's And evaluates both operands, and neither has side effects here. When t10 is
        ' positive and control_shomare_chek is True, t10 is stored as the cheque number and the
        ' row takes cheque fields. Otherwise t10 is stored as sh_fish with chek = 0.
        If Val(Form_P_Pardakhte_Maliat.t10.Text) > 0 And Form_P_Pardakhte_Maliat.control_shomare_chek = True Then
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@shomare", Val(Form_P_Pardakhte_Maliat.t10.Text))
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@sh_fish", 0)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@dae_ch", Trim(Form_P_Pardakhte_Maliat.t11.Text))
            ' In the cheque case the *_d columns repeat the t4 and MaliyatPay coding of the first
            ' debit row, with t11 in dae_ch and t15 in vagh.
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_hd", Trim(Form_P_Pardakhte_Maliat.t4.Text))
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_gd", Form_P_Pardakhte_Maliat.gMaliyatPay)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_kd", Form_P_Pardakhte_Maliat.kMaliyatPay)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_md", Form_P_Pardakhte_Maliat.mMaliyatPay)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_td", Form_P_Pardakhte_Maliat.tMaliyatPay)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_t2d", Form_P_Pardakhte_Maliat.t2MaliyatPay)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_goroh_d", Form_P_Pardakhte_Maliat.gvMaliyatPay)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_zirgoroh_d", Form_P_Pardakhte_Maliat.zvMaliyatPay)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@vagh", Trim(Form_P_Pardakhte_Maliat.t15.Text))
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@chek", 1)
        Else
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@shomare", 0)
            ' Without a cheque, t10 goes into sh_fish through Val, so empty text stores 0. All the
            ' cheque columns get zero or empty values.
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@sh_fish", Val(Form_P_Pardakhte_Maliat.t10.Text))
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@dae_ch", "")
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_hd", 0)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_gd", 0)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_kd", 0)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_md", 0)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_td", 0)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_t2d", 0)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_goroh_d", 0)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@vagh", "")
            com_sanad2_insert_mahalie.Parameters.AddWithValue("@chek", 0)
        End If

        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_h_m", "")
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@name_h_m", "")
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_t2", Form_P_Pardakhte_Maliat.t2MahalPay)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_goroh", 0)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_zirgoroh", 0)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_a", code_a)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_sh", code_sh)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_b", code_b)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_da", code_da)
        com_sanad2_insert_mahalie.Parameters.AddWithValue("@code_dy", code_dy)
        ' Catch followed by a bare Throw rethrows the same exception with its stack intact. The
        ' caller sees the failure, and the cheque update, the back link and the form close below
        ' do not run.
        Try
            com_sanad2_insert_mahalie.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try
        ' This repeats the condition used for the credit row, and the form values have not changed
        ' in between, so the moror_dasta_chek update runs exactly when that row was written with
        ' chek = 1.
        If Val(Form_P_Pardakhte_Maliat.t10.Text) > 0 And Form_P_Pardakhte_Maliat.control_shomare_chek = True Then
            Dim com_moror_dasta_Chek As New System.Data.SqlClient.SqlCommand
            com_moror_dasta_Chek.Connection = ClsFunction.setcon()
            ' The update sets the amount, the date from t11, the t4/t5 code and name, the
            ' MaliyatPay coding and vazeat "1" on the row matched by the MahalPay accounts, the
            ' cheque number and the code_a through code_dy fields. If no row matches, zero rows
            ' change and no error is raised.
            com_moror_dasta_Chek.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d,vazeat=@vazeat   where code_gb =@code_gb  and  code_kb =@code_kb and code_mb =@code_mb and  code_tb =@code_tb and  code_t2b =@code_t2b   and sh_chek=@sh_chek and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            com_moror_dasta_Chek.CommandType = System.Data.CommandType.Text
            com_moror_dasta_Chek.Parameters.AddWithValue("@mablag", Val(Form_P_Pardakhte_Maliat.t20.Text.Trim.Replace(",", "")))
            com_moror_dasta_Chek.Parameters.AddWithValue("@date_ch", Trim(Form_P_Pardakhte_Maliat.t11.Text))
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_dar", Trim(Form_P_Pardakhte_Maliat.t4.Text))
            com_moror_dasta_Chek.Parameters.AddWithValue("@name_dar", Trim(Form_P_Pardakhte_Maliat.t5.Text))
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_g_dar", Form_P_Pardakhte_Maliat.gMaliyatPay)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_k_dar", Form_P_Pardakhte_Maliat.kMaliyatPay)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_m_dar", Form_P_Pardakhte_Maliat.mMaliyatPay)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_t_dar", Form_P_Pardakhte_Maliat.tMaliyatPay)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_t2_dar", Form_P_Pardakhte_Maliat.t2MaliyatPay)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_goroh_d", Form_P_Pardakhte_Maliat.gvMaliyatPay)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_zirgoroh_d", Form_P_Pardakhte_Maliat.zvMaliyatPay)
            com_moror_dasta_Chek.Parameters.AddWithValue("@vazeat", "1")
            ' The match values pass through Val and then CStr, so leading zeros and any text after
            ' the first non-numeric character are dropped. For example, "0012" is compared as
            ' "12".
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_gb", CStr(Val(Form_P_Pardakhte_Maliat.gMahalPay)))
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_kb", CStr(Val(Form_P_Pardakhte_Maliat.kMahalPay)))
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_mb", CStr(Val(Form_P_Pardakhte_Maliat.mMahalPay)))
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_tb", CStr(Val(Form_P_Pardakhte_Maliat.tMahalPay)))
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_t2b", CStr(Val(Form_P_Pardakhte_Maliat.t2MahalPay)))
            ' The cheque number is normalised the same way, so " 045" in t10 matches a stored
            ' sh_chek of "45".
            com_moror_dasta_Chek.Parameters.AddWithValue("@sh_chek", CStr(Val(Form_P_Pardakhte_Maliat.t10.Text)))
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_a", code_a)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_sh", code_sh)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_b", code_b)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_da", code_da)
            com_moror_dasta_Chek.Parameters.AddWithValue("@code_dy", code_dy)
            Try
                com_moror_dasta_Chek.ExecuteNonQuery()
            Catch ex As Exception
                Throw
            End Try
        End If
        ' FunQry stores code_s as IdSanad on the P_SanadPardakhtMaliyat row whose Id equals
        ' Val(t1) within the same fiscal year and code_a through code_dy. The values are placed
        ' into the SQL text as quoted literals.
        objDbfunctions.FunQry("update P_SanadPardakhtMaliyat set IdSanad='" & code_s & "' where Id='" & Val(Form_P_Pardakhte_Maliat.t1.Text) & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' t3 on the payment form is set only after all rows and updates are written. Closing this
        ' form then hands control back with that number visible.
        Form_P_Pardakhte_Maliat.t3.Text = code_s
        Me.Close()

    End Sub
#End Region

End Class
