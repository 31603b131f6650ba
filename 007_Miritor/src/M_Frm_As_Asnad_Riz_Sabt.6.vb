Partial Public Class M_Frm_As_Asnad_Riz_Sabt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' code_s is the voucher number that every inserted sanad2 row carries. An error that escapes
    ''' an insert, the cheque update or the code_estakhdam query leaves the method at that point, so
    ''' the later lines, the sh_sanad stamp and Close are not reached.
    ''' </summary>
    Private Sub insert_sanad2_Form_As_Pardakht_HogogM(ByVal code_s As Integer)

        Dim dtTmp As New DataTable
        ' bodActiv is decided once, here. Any samat row with CopyNameHesab='1' for the current
        ' code_a/code_sh/code_b/code_da/code_dy makes it True. Then the per-row lines use the
        ' sub-group or account name as sharh_articl and the balancing line uses t10; when it is
        ' False they all use t7.
        dtTmp = objDbfunctions.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        Dim bodActiv As Boolean
        bodActiv = False

        If dtTmp.Rows.Count > 0 Then bodActiv = True

        Dim dtGnr As New DataTable
        ' Returns one row per payment line of payment Val(t1.Text); Val gives 0 for empty or
        ' non-numeric text. Inner joins to p_ep_hasab (on code_p and the context codes) and to
        ' hasab_kol (on the account parts, code_t2 and salmali) drop any payment line without a
        ' match, so such a line gets no voucher lines at all. code_t2, code_v1 and code_v2 come
        ' from p_ep_hasab's code_t2hp, code_V1hp and code_V2hp.
        dtGnr = objDbfunctions.FunQry("SELECT        p_As_Pardakht_HogogMazya.mabalg_joze, hasab_kol.code_g, hasab_kol.code_k, hasab_kol.code_m, hasab_kol.code_t, hasab_kol.code_h, hasab_kol.name_h, hasab_kol.salmali, " & _
                                      "   p_As_Pardakht_HogogMazya.azafekari, p_As_Pardakht_HogogMazya.mamoriat, p_As_Pardakht_HogogMazya.jime, p_As_Pardakht_HogogMazya.eidi, p_ep_hasab.code_t2hp AS code_t2, " & _
                                      "  p_ep_hasab.code_V1hp AS code_v1, p_ep_hasab.code_V2hp AS code_v2, p_As_Pardakht_HogogMazya.PayanKar, p_As_Pardakht_HogogMazya.refahi, p_As_Pardakht_HogogMazya.code_p " & _
                                      " FROM            p_As_Pardakht_HogogMazya INNER JOIN  " & _
                                      "  p_ep_hasab ON p_As_Pardakht_HogogMazya.code_p = p_ep_hasab.code_p AND p_As_Pardakht_HogogMazya.code_a = p_ep_hasab.code_a AND " & _
                                      "  p_As_Pardakht_HogogMazya.code_sh = p_ep_hasab.code_sh AND p_As_Pardakht_HogogMazya.code_b = p_ep_hasab.code_b AND p_As_Pardakht_HogogMazya.code_da = p_ep_hasab.code_da AND  " & _
                                      " p_As_Pardakht_HogogMazya.code_dy = p_ep_hasab.code_dy INNER JOIN " & _
                                      " hasab_kol ON p_ep_hasab.code_ghp = hasab_kol.code_g AND p_ep_hasab.code_khp = hasab_kol.code_k AND p_ep_hasab.code_mhp = hasab_kol.code_m AND  " & _
                                      " p_ep_hasab.code_thp = hasab_kol.code_t AND p_As_Pardakht_HogogMazya.salmali = hasab_kol.salmali AND p_ep_hasab.code_t2hp = hasab_kol.code_t2 AND  " & _
                                      " p_ep_hasab.code_a = hasab_kol.code_a AND p_ep_hasab.code_sh = hasab_kol.code_sh AND p_ep_hasab.code_b = hasab_kol.code_b AND  " & _
                                      " p_ep_hasab.code_da = hasab_kol.code_da AND p_ep_hasab.code_dy = hasab_kol.code_dy AND p_As_Pardakht_HogogMazya.code_a = hasab_kol.code_a AND  " & _
                                      " p_As_Pardakht_HogogMazya.code_sh = hasab_kol.code_sh AND p_As_Pardakht_HogogMazya.code_b = hasab_kol.code_b AND p_As_Pardakht_HogogMazya.code_da = hasab_kol.code_da AND  " & _
                                      " p_As_Pardakht_HogogMazya.code_dy = hasab_kol.code_dy where p_As_Pardakht_HogogMazya.code='" & Val(M_Frm_As_Pardakht_Hogog1.t1.Text) & "' and hasab_kol.salmali='" & set_data.id_salmali & _
                                      "'      and p_As_Pardakht_HogogMazya.code_a='" & set_data.code_a & "'  and p_As_Pardakht_HogogMazya.code_sh='" & _
                                      set_data.code_sh & "' and p_As_Pardakht_HogogMazya.code_b='" & set_data.code_b & "' and p_As_Pardakht_HogogMazya.code_da='" & set_data.code_da & "' and p_As_Pardakht_HogogMazya.code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

        ' With no payment lines nothing is written, sh_sanad is not stamped and the form stays
        ' open.
        If dtGnr.Rows.Count < 1 Then Exit Sub

        Dim j, i As Integer
        Dim mbg As Double = 0
        ' First pass: one sanad2 line per payment line on its own account. mbg collects the signed
        ' totals of only the lines actually written, so the balancing line below can offset them.
        For j = 0 To dtGnr.Rows.Count - 1
            Dim com As SqlClient.SqlCommand

            Dim sharh As String = ""
            ' sharh is the zirgroh_vabaste name_m for group code_v1 and code_m code_v2 when
            ' code_v1 is positive and that row exists. Otherwise it is hasab_kol's name_h. It
            ' reaches sharh_articl only when bodActiv is True.
            If Val(dtGnr.Rows(j)("code_v1").ToString) > 0 Then
                Dim dt_zir As New DataTable
                dt_zir = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and    salmali='" & set_data.id_salmali & _
                "' and  code_groh='" & Val(dtGnr.Rows(j)("code_v1").ToString) & "' and  code_m='" & Val(dtGnr.Rows(j)("code_v2").ToString) & "' ", ClsFunction.DataType.DataTable)

                If dt_zir.Rows.Count > 0 Then
                    sharh = Trim(dt_zir.Rows(0).Item(0).ToString)
                Else
                    sharh = Trim(dtGnr.Rows(j)("name_h").ToString)
                End If
            Else
                sharh = Trim(dtGnr.Rows(j)("name_h").ToString)
            End If

            Dim mbdGnr As Double = 0


            com = New SqlClient.SqlCommand
            ' Each command gets its connection from ClsFunction.setcon and its SQL from
            ' com_sanad2_insert_text; the parameters added below are the values this command
            ' supplies to that text.
            com.Connection = ClsFunction.setcon()
            com.CommandText = com_sanad2_insert_text
            com.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            com.Parameters.AddWithValue("@code_s", code_s)
            ' max_row(code_s) is called anew for every insert, so each line asks for its r after
            ' the previous line has been written.
            com.Parameters.AddWithValue("@r", max_row(code_s))


            com.Parameters.AddWithValue("@code_h", Trim(dtGnr.Rows(j)("code_h").ToString))
            com.Parameters.AddWithValue("@code_g", Val(dtGnr.Rows(j)("code_g").ToString))
            com.Parameters.AddWithValue("@code_k", Val(dtGnr.Rows(j)("code_k").ToString))
            com.Parameters.AddWithValue("@code_m", Val(dtGnr.Rows(j)("code_m").ToString))
            com.Parameters.AddWithValue("@code_t", Val(dtGnr.Rows(j)("code_t").ToString))
            If bodActiv = False Then
                com.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1.t7.Text))
            Else
                com.Parameters.AddWithValue("@sharh_articl", sharh)
            End If


            ' Each of the seven amounts is rounded to a whole number on its own before summing,
            ' using Math.Round's default round-half-to-even. For example, mabalg_joze 100.5 and
            ' azafekari 200.5 give 100 + 200 = 300, not 301. A DBNull field turns into an empty
            ' string and Val makes it 0.
            mbdGnr = Math.Round(Val(dtGnr.Rows(j)("mabalg_joze").ToString), 0) + Math.Round(Val(dtGnr.Rows(j)("azafekari").ToString), 0) + Math.Round(Val(dtGnr.Rows(j)("mamoriat").ToString), 0) + Math.Round(Val(dtGnr.Rows(j)("jime").ToString), 0) + Math.Round(Val(dtGnr.Rows(j)("eidi").ToString), 0) + Math.Round(Val(dtGnr.Rows(j)("PayanKar").ToString), 0) + Math.Round(Val(dtGnr.Rows(j)("refahi").ToString), 0)
            ' The sign decides the column: a positive total goes to mab_bad, and a negative one
            ' goes to mab_bas as its absolute value, so -50000 is written as mab_bas 50000.
            If mbdGnr > 0 Then

                com.Parameters.AddWithValue("@mab_bad", mbdGnr)
                com.Parameters.AddWithValue("@mab_bas", 0)
            Else
                com.Parameters.AddWithValue("@mab_bad", 0)
                com.Parameters.AddWithValue("@mab_bas", Math.Abs(mbdGnr))
            End If


            ' noe_atf is read from the payment form for every line this method writes.
            com.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_Hogog1.noe_atf)

            ' Per-row lines carry shomare 0; only the balancing line and the mapped-account lines
            ' carry Val(t11).
            com.Parameters.AddWithValue("@shomare", 0)

            If Val(dtGnr.Rows(j)("code_v1").ToString) > 0 Then

                ' code_h_m is a plain string join, so code_h '1101', code_v1 '3' and code_v2 '12'
                ' give '1101312'. name_h_m is then found by the same zirgroh_vabaste query used
                ' for sharh, falling back to name_h.
                com.Parameters.AddWithValue("@code_h_m", Trim(dtGnr.Rows(j)("code_h").ToString & dtGnr.Rows(j)("code_v1").ToString & dtGnr.Rows(j)("code_v2").ToString))
                Dim dt_zir As New DataTable
                dt_zir = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and   salmali='" & set_data.id_salmali & _
                "' and  code_groh='" & Val(dtGnr.Rows(j)("code_v1").ToString) & "' and  code_m='" & Val(dtGnr.Rows(j)("code_v2").ToString) & "' ", ClsFunction.DataType.DataTable)

                If dt_zir.Rows.Count > 0 Then
                    com.Parameters.AddWithValue("@name_h_m", Trim(dt_zir.Rows(0).Item(0).ToString))
                Else

                    com.Parameters.AddWithValue("@name_h_m", Trim(dtGnr.Rows(j)("name_h").ToString))


                End If
            Else
                com.Parameters.AddWithValue("@code_h_m", Trim(dtGnr.Rows(j)("code_h").ToString))
                com.Parameters.AddWithValue("@name_h_m", Trim(dtGnr.Rows(j)("name_h").ToString))

            End If

            ' code_goroh and code_zirgoroh are the numeric code_v1/code_v2 and are 0 when the line
            ' has no group.
            com.Parameters.AddWithValue("@code_t2", Val(dtGnr.Rows(j)("code_t2").ToString))
            com.Parameters.AddWithValue("@code_goroh", Val(dtGnr.Rows(j)("code_v1").ToString))
            com.Parameters.AddWithValue("@code_zirgoroh", Val(dtGnr.Rows(j)("code_v2").ToString))
            ' The two codes are joined as text before Val, so code_v1 3 and code_v2 12 give 312,
            ' and two empty codes give 0.
            com.Parameters.AddWithValue("@code_mh", Val(dtGnr.Rows(j)("code_v1").ToString & dtGnr.Rows(j)("code_v2").ToString))
            com.Parameters.AddWithValue("@code_a", set_data.code_a)
            com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            com.Parameters.AddWithValue("@code_b", set_data.code_b)
            com.Parameters.AddWithValue("@code_da", set_data.code_da)
            com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            ' A zero total writes no line and adds nothing to mbg. Worked example: totals
            ' 1,200,000 and -50,000 write a mab_bad line of 1,200,000 and a mab_bas line of
            ' 50,000, and mbg ends at 1,150,000.
            If mbdGnr <> 0 Then
                com.ExecuteNonQuery()
                mbg = mbg + mbdGnr
            End If

        Next


        ' Balancing line: one sanad2 row on the payment form's account with mab_bas = mbg.
        ' Continuing the example, 1,150,000 here plus the 50,000 above equals the 1,200,000 on
        ' mab_bad, so the first pass and this line balance.
        Dim com_sanadGnr As New SqlClient.SqlCommand
        com_sanadGnr.Connection = ClsFunction.setcon()
        ' This INSERT lists the cheque columns dae_ch through Nazadebank, so it has its own text
        ' instead of com_sanad2_insert_text. Both branches below must add every one of those
        ' parameters, or SQL Server rejects the undeclared variable.
        com_sanadGnr.CommandText = "insert into sanad2(  salmali, code_s, r, code_h, code_g, code_k, code_m, code_t,sharh_articl, mab_bad, mab_bas,noe_atf,shomare,dae_ch,code_hd,code_gd,code_kd,code_md,code_td,code_t2d,code_goroh_d,code_zirgoroh_d,vagh,chek,Telephone,adres,ShomareSheba,Nazadebank,code_h_m,name_h_m,code_t2,code_goroh,code_zirgoroh ,  code_a, code_sh, code_b, code_da, code_dy)values(  @salmali, @code_s, @r, @code_h, @code_g, @code_k, @code_m, @code_t,@sharh_articl, @mab_bad, @mab_bas,@noe_atf,@shomare,@dae_ch,@code_hd,@code_gd,@code_kd,@code_md,@code_td,@code_t2d,@code_goroh_d,@code_zirgoroh_d,@vagh,@chek,@Telephone,@adres,@ShomareSheba,@Nazadebank,@code_h_m,@name_h_m,@code_t2,@code_goroh,@code_zirgoroh ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
        com_sanadGnr.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        com_sanadGnr.Parameters.AddWithValue("@code_s", code_s)
        com_sanadGnr.Parameters.AddWithValue("@r", max_row(code_s))


        ' code_h comes from t9 text, while code_g..code_t and code_t2 come from fields of the
        ' payment form; this line takes nothing from dtGnr except in the cheque branch.
        com_sanadGnr.Parameters.AddWithValue("@code_h", Trim(M_Frm_As_Pardakht_Hogog1.t9.Text))

        com_sanadGnr.Parameters.AddWithValue("@code_g", M_Frm_As_Pardakht_Hogog1.code_g)
        com_sanadGnr.Parameters.AddWithValue("@code_k", M_Frm_As_Pardakht_Hogog1.code_k)
        com_sanadGnr.Parameters.AddWithValue("@code_m", M_Frm_As_Pardakht_Hogog1.code_m)
        com_sanadGnr.Parameters.AddWithValue("@code_t", M_Frm_As_Pardakht_Hogog1.code_t)
        If bodActiv = False Then
            com_sanadGnr.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1.t7.Text))
        Else
            ' t10 is also written as name_h_m below, so with bodActiv set, this line's description
            ' matches its account name.
            com_sanadGnr.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1.t10.Text))
        End If

        com_sanadGnr.Parameters.AddWithValue("@mab_bad", 0)
        ' mab_bad is fixed at 0 and mab_bas is mbg; an mbg of 0 still writes this row, because
        ' only this insert has no amount check.
        com_sanadGnr.Parameters.AddWithValue("@mab_bas", mbg)
        com_sanadGnr.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_Hogog1.noe_atf)

        ' shomare is Val(t11), so a blank or non-numeric t11 gives 0.
        com_sanadGnr.Parameters.AddWithValue("@shomare", Val(M_Frm_As_Pardakht_Hogog1.t11.Text))
        ' Cheque details are filled only when t11 holds a positive number and control_shomare_chek
        ' is True; VB's And evaluates both sides. The counter-account fields
        ' code_hd..code_zirgoroh_d all come from dtGnr row 0, the first payment line, however many
        ' lines there are.
        If Val(M_Frm_As_Pardakht_Hogog1.t11.Text) > 0 And M_Frm_As_Pardakht_Hogog1.control_shomare_chek = True Then
            com_sanadGnr.Parameters.AddWithValue("@dae_ch", Trim(M_Frm_As_Pardakht_Hogog1.t12.Text))
            com_sanadGnr.Parameters.AddWithValue("@code_hd", Trim(dtGnr.Rows(0).Item("code_h").ToString))
            com_sanadGnr.Parameters.AddWithValue("@code_gd", Trim(dtGnr.Rows(0).Item("code_g").ToString))
            com_sanadGnr.Parameters.AddWithValue("@code_kd", Trim(dtGnr.Rows(0).Item("code_k").ToString))
            com_sanadGnr.Parameters.AddWithValue("@code_md", Trim(dtGnr.Rows(0).Item("code_m").ToString))
            com_sanadGnr.Parameters.AddWithValue("@code_td", Trim(dtGnr.Rows(0).Item("code_t").ToString))
            com_sanadGnr.Parameters.AddWithValue("@code_t2d", Val(dtGnr.Rows(0).Item("code_t2").ToString))
            com_sanadGnr.Parameters.AddWithValue("@code_goroh_d", Val(dtGnr.Rows(0).Item("code_v1").ToString))
            com_sanadGnr.Parameters.AddWithValue("@code_zirgoroh_d", Val(dtGnr.Rows(0).Item("code_v2").ToString))
            com_sanadGnr.Parameters.AddWithValue("@vagh", Trim(M_Frm_As_Pardakht_Hogog1.t15.Text))
            ' chek 1 marks this row as carrying a cheque; the other branch writes 0.
            com_sanadGnr.Parameters.AddWithValue("@chek", 1)


            com_sanadGnr.Parameters.AddWithValue("@Telephone", Trim(M_Frm_As_Pardakht_Hogog1.tt3.Text))
            com_sanadGnr.Parameters.AddWithValue("@adres", Trim(M_Frm_As_Pardakht_Hogog1.tt1.Text))
            com_sanadGnr.Parameters.AddWithValue("@ShomareSheba", Trim(M_Frm_As_Pardakht_Hogog1.tt4.Text))
            com_sanadGnr.Parameters.AddWithValue("@Nazadebank", Trim(M_Frm_As_Pardakht_Hogog1.tt2.Text))


        Else
            ' Without a cheque, the same parameters are still added as empty strings and zeros,
            ' because the INSERT text names them all.
            com_sanadGnr.Parameters.AddWithValue("@dae_ch", "")
            com_sanadGnr.Parameters.AddWithValue("@code_hd", 0)
            com_sanadGnr.Parameters.AddWithValue("@code_gd", 0)
            com_sanadGnr.Parameters.AddWithValue("@code_kd", 0)
            com_sanadGnr.Parameters.AddWithValue("@code_md", 0)
            com_sanadGnr.Parameters.AddWithValue("@code_td", 0)
            com_sanadGnr.Parameters.AddWithValue("@code_t2d", 0)
            com_sanadGnr.Parameters.AddWithValue("@code_goroh_d", 0)
            com_sanadGnr.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            com_sanadGnr.Parameters.AddWithValue("@vagh", "")
            com_sanadGnr.Parameters.AddWithValue("@chek", 0)
            com_sanadGnr.Parameters.AddWithValue("@Telephone", "")
            com_sanadGnr.Parameters.AddWithValue("@adres", "")
            com_sanadGnr.Parameters.AddWithValue("@ShomareSheba", "")
            com_sanadGnr.Parameters.AddWithValue("@Nazadebank", "")


        End If

        ' The balancing line's code_h_m and name_h_m are the t9 and t10 texts, and code_goroh and
        ' code_zirgoroh are 0, so this line carries no group.
        com_sanadGnr.Parameters.AddWithValue("@code_h_m", Trim(M_Frm_As_Pardakht_Hogog1.t9.Text))

        com_sanadGnr.Parameters.AddWithValue("@name_h_m", Trim(M_Frm_As_Pardakht_Hogog1.t10.Text))

        com_sanadGnr.Parameters.AddWithValue("@code_t2", M_Frm_As_Pardakht_Hogog1.code_t2)

        com_sanadGnr.Parameters.AddWithValue("@code_goroh", 0)
        com_sanadGnr.Parameters.AddWithValue("@code_zirgoroh", 0)
        com_sanadGnr.Parameters.AddWithValue("@code_a", set_data.code_a)
        com_sanadGnr.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        com_sanadGnr.Parameters.AddWithValue("@code_b", set_data.code_b)
        com_sanadGnr.Parameters.AddWithValue("@code_da", set_data.code_da)
        com_sanadGnr.Parameters.AddWithValue("@code_dy", set_data.code_dy)

        ' An error from this insert is passed on, so the cheque update and stamping below do not
        ' run.
        Try
            com_sanadGnr.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try
        ' Same test as the cheque fields, evaluated again against the current t11 and
        ' control_shomare_chek.
        If Val(M_Frm_As_Pardakht_Hogog1.t11.Text) > 0 And M_Frm_As_Pardakht_Hogog1.control_shomare_chek = True Then

            Dim com_mdc As New SqlClient.SqlCommand
            com_mdc.Connection = ClsFunction.setcon()
            ' The moror_dasta_chek row is matched by Val of the form's code_g..code_t2, sh_chek =
            ' Val(t11) and the five context codes, while the new values are passed as parameters.
            ' If no row matches, ExecuteNonQuery changes nothing and raises no error.
            com_mdc.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d,vazeat=@vazeat   where code_gb ='" & Val(M_Frm_As_Pardakht_Hogog1.code_g) & "'  and  code_kb ='" & Val(M_Frm_As_Pardakht_Hogog1.code_k) & "'and code_mb ='" & Val(M_Frm_As_Pardakht_Hogog1.code_m) & "' and  code_tb ='" & Val(M_Frm_As_Pardakht_Hogog1.code_t) & "'and  code_t2b ='" & Val(M_Frm_As_Pardakht_Hogog1.code_t2) & "'   and sh_chek='" & Val(M_Frm_As_Pardakht_Hogog1.t11.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            com_mdc.CommandType = CommandType.Text

            ' mablag is mbg, the same sum as the balancing line's mab_bas. date_ch and the dar
            ' fields mirror dae_ch and the row-0 account written on that line, and vazeat is set
            ' to '1'.
            com_mdc.Parameters.AddWithValue("@mablag", mbg)

            com_mdc.Parameters.AddWithValue("@date_ch", Trim(M_Frm_As_Pardakht_Hogog1.t12.Text))
            com_mdc.Parameters.AddWithValue("@code_dar", Trim(dtGnr.Rows(0).Item("code_h").ToString))
            com_mdc.Parameters.AddWithValue("@name_dar", Trim(dtGnr.Rows(0).Item("name_h").ToString))
            com_mdc.Parameters.AddWithValue("@code_g_dar", Trim(dtGnr.Rows(0).Item("code_g").ToString))
            com_mdc.Parameters.AddWithValue("@code_k_dar", Trim(dtGnr.Rows(0).Item("code_k").ToString))
            com_mdc.Parameters.AddWithValue("@code_m_dar", Trim(dtGnr.Rows(0).Item("code_m").ToString))
            com_mdc.Parameters.AddWithValue("@code_t_dar", Trim(dtGnr.Rows(0).Item("code_t").ToString))
            com_mdc.Parameters.AddWithValue("@code_t2_dar", Trim(dtGnr.Rows(0).Item("code_t2").ToString))
            com_mdc.Parameters.AddWithValue("@code_goroh_d", Val(dtGnr.Rows(0).Item("code_v1").ToString))
            com_mdc.Parameters.AddWithValue("@code_zirgoroh_d", Val(dtGnr.Rows(0).Item("code_v2").ToString))
            com_mdc.Parameters.AddWithValue("@vazeat", "1")

            Try
                com_mdc.ExecuteNonQuery()
            Catch ex As Exception
                Throw
            End Try
        End If

        ' Second pass, one iteration per payment line in dtGnr order. It finds the line's
        ' code_estakhdam, maps it to an account, then writes a pair of lines on the mapped account
        ' and on the line's own account.
        For i = 0 To dtGnr.Rows.Count - 1

            ' With As New, each name gets its own empty table, so a query below that returns no
            ' rows leaves Rows.Count at 0 and the employee is skipped.
            Dim dtMzya, dtMzyaH As New DataTable
            Dim sqlMazya As String = ""

            ' TOP(1) with ORDER BY date_sodor DESC picks the p_Ev_Ahkam_Moshakhasat row with the
            ' latest date_sodor for this code_p.
            sqlMazya = sqlMazya & " select top(1) code_estakhdam from  p_Ev_Ahkam_Moshakhasat where  code_p=@code_p    and code_a=@code_a" & _
               "  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da" & _
               " and code_dy=@code_dy ORDER BY date_sodor DESC "
            Dim com_mzya As New SqlClient.SqlCommand
            com_mzya.Connection = ClsFunction.setcon()
            com_mzya.CommandText = sqlMazya
            com_mzya.CommandType = CommandType.Text
            ' Unlike the other queries, this one passes its values as parameters, with the context
            ' codes sent as strings.
            com_mzya.Parameters.AddWithValue("@code_p", dtGnr.Rows(i).Item("code_p").ToString.Trim)
            com_mzya.Parameters.AddWithValue("@code_a", set_data.code_a.ToString)
            com_mzya.Parameters.AddWithValue("@code_sh", set_data.code_sh.ToString)
            com_mzya.Parameters.AddWithValue("@code_b", set_data.code_b.ToString)
            com_mzya.Parameters.AddWithValue("@code_da", set_data.code_da.ToString)
            com_mzya.Parameters.AddWithValue("@code_dy", set_data.code_dy.ToString)
            ' A Fill error is rethrown, which ends the method before any later line or the
            ' sh_sanad stamp.
            Try
                Dim da_mzya As New SqlClient.SqlDataAdapter(com_mzya)
                da_mzya.Fill(dtMzya)
            Catch ex As Exception
                Throw
            End Try

            Try
                ' dtMzyaH holds the p_mazaya_estekhdam_hesab rows for that code_estekhdam, limited
                ' to the name_mazaya values of p_As_Pardakht_mazayahogo for this payment code and
                ' year; only its first row is used. When dtMzya is empty, dtMzya.Rows(0) raises an
                ' exception inside this Try.
                dtMzyaH = objDbfunctions.FunQry("SELECT        p_mazaya_estekhdam_hesab.code_g, p_mazaya_estekhdam_hesab.code_k, p_mazaya_estekhdam_hesab.code_m, p_mazaya_estekhdam_hesab.code_t, " & _
                           "              p_mazaya_estekhdam_hesab.code_t2, p_mazaya_estekhdam_hesab.code_v1, p_mazaya_estekhdam_hesab.code_v2, p_mazaya_estekhdam_hesab.code_m1, p_mazaya_estekhdam_hesab.code_m2, " & _
                           "         p_mazaya_estekhdam_hesab.code_m3 FROM            p_As_Pardakht_mazayahogo INNER JOIN " & _
                           "            p_mazaya_estekhdam_hesab ON p_As_Pardakht_mazayahogo.name_mazaya = p_mazaya_estekhdam_hesab.name_mazaya AND p_As_Pardakht_mazayahogo.code_dy = p_mazaya_estekhdam_hesab.code_dy AND   " & _
                           "   p_As_Pardakht_mazayahogo.code_da = p_mazaya_estekhdam_hesab.code_da  where  p_mazaya_estekhdam_hesab.code_estekhdam='" & Val(dtMzya.Rows(0).Item(0).ToString) & "'    and  p_As_Pardakht_mazayahogo.salmali='" & set_data.id_salmali & "'    and p_As_Pardakht_mazayahogo.code_a='" & set_data.code_a & _
                           "'  and p_As_Pardakht_mazayahogo.code_sh='" & set_data.code_sh & "' and p_As_Pardakht_mazayahogo.code_b='" & set_data.code_b & "' and p_As_Pardakht_mazayahogo.code_da='" & set_data.code_da & "' and p_As_Pardakht_mazayahogo.code_dy='" & set_data.code_dy & "' and  p_As_Pardakht_mazayahogo.code='" & Val(M_Frm_As_Pardakht_Hogog1.t1.Text) & "'      " _
                                       , ClsFunction.DataType.DataTable)

            Catch ex As Exception
                ' The exception is rethrown only when dtMzya had a row. The row-missing case is
                ' the one allowed through quietly.
                If dtMzya.Rows.Count > 0 Then Throw
            End Try

            ' These Strings hold the text of Val results, such as '8'. goroh > 0 below compares
            ' numerically through VB's implicit conversion, and Val(...) turns them back into
            ' numbers for the parameters.
            Dim code_g, code_k, code_m, code_t, t2, goroh, zirgoroh, m1, m2, m3 As String


            ' Columns are read by position in the SELECT order code_g, code_k, code_m, code_t,
            ' code_t2, code_v1, code_v2, code_m1, code_m2, code_m3, so reordering that SELECT
            ' changes which value lands where.
            If dtMzyaH.Rows.Count > 0 Then
                code_g = Val(dtMzyaH.Rows(0).Item(0).ToString)
                code_k = Val(dtMzyaH.Rows(0).Item(1).ToString)
                code_m = Val(dtMzyaH.Rows(0).Item(2).ToString)
                code_t = Val(dtMzyaH.Rows(0).Item(3).ToString)
                t2 = Val(dtMzyaH.Rows(0).Item(4).ToString)
                goroh = Val(dtMzyaH.Rows(0).Item(5).ToString)
                zirgoroh = Val(dtMzyaH.Rows(0).Item(6).ToString)
                m1 = Val(dtMzyaH.Rows(0).Item(7).ToString)
                m2 = Val(dtMzyaH.Rows(0).Item(8).ToString)
                m3 = Val(dtMzyaH.Rows(0).Item(9).ToString)
                Dim monbde As Long = 0
                ' monbde is Long, so the Double sum is converted on assignment and large totals
                ' fit.
                monbde = Math.Round(Val(dtGnr.Rows(i).Item("mabalg_joze").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("azafekari").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("mamoriat").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("jime").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("eidi").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("PayanKar").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("refahi").ToString), 0)

                Dim com_sanad2_zir_As_Pardakht_HogogM As New SqlClient.SqlCommand
                com_sanad2_zir_As_Pardakht_HogogM.Connection = ClsFunction.setcon()
                ' This INSERT names code_m1..code_m3 and code_mh and has no cheque columns, hence
                ' its own text.
                com_sanad2_zir_As_Pardakht_HogogM.CommandText = "insert into sanad2(  salmali, code_s, r, code_h, code_g, code_k, code_m, code_t,sharh_articl, mab_bad, mab_bas,noe_atf,shomare,code_h_m,name_h_m,code_t2,code_goroh,code_zirgoroh,code_mh ,  code_a, code_sh, code_b, code_da, code_dy,  code_m1,  code_m2,  code_m3)values(  @salmali, @code_s, @r, @code_h, @code_g, @code_k, @code_m, @code_t,@sharh_articl, @mab_bad, @mab_bas,@noe_atf,@shomare,@code_h_m,@name_h_m,@code_t2,@code_goroh,@code_zirgoroh,@code_mh ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,  @code_m1,  @code_m2,  @code_m3)"
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_s", code_s)
                ' r is read before this line is executed and is kept so that the
                ' sanad2markazhazine row can carry the same value.
                Dim r As Integer = max_row(code_s)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@r", r)
                Dim farm As New calriro.Form_tarif_hasab
                ' code_h is whatever Form_tarif_hasab.code_hasab returns for the five mapped
                ' parts; the same call with the same arguments is repeated for code_h_m below.
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_h", farm.code_hasab(code_g, code_k, code_m, code_t, t2))
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_g", code_g)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_k", code_k)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_m", code_m)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_t", code_t)

                ' sharh_articl here is always t7 as typed, without Trim and without the bodActiv
                ' choice used on the other lines.
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@sharh_articl", M_Frm_As_Pardakht_Hogog1.t7.Text)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@mab_bad", monbde)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@mab_bas", 0)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_Hogog1.noe_atf)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@shomare", Val(M_Frm_As_Pardakht_Hogog1.t11.Text))

                ' The lookup is narrowed by the mapped group, sub-group and m1..m3. Column 1,
                ' code_boje, when not blank, replaces the goroh/zirgoroh join in both code_h_m and
                ' code_mh.
                Dim zirgoh As New DataTable
                zirgoh = objDbfunctions.FunQry(" select name_m,code_boje from zirgroh_vabaste where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  salmali='" & set_data.id_salmali & _
                  "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_groh='" & goroh & "' and  code_m='" & zirgoroh & "' and   code_m1='" & m1 & "'  and   code_m2='" & m2 & "'  and   code_m3='" & m3 & "'", ClsFunction.DataType.DataTable)

                ' Example: if code_hasab returns '8101', with goroh '3', zirgoroh '12' and a blank
                ' code_boje, code_h_m is '8101312' and code_mh is '312'. A zero goroh or no
                ' zirgroh_vabaste row gives code_h_m '8101' and an empty name_h_m.
                If goroh > 0 Then
                    If zirgoh.Rows.Count > 0 Then
                        If zirgoh.Rows(0).Item(1).ToString.Trim <> "" Then
                            com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_h_m", farm.code_hasab(code_g, code_k, code_m, code_t, t2) & zirgoh.Rows(0).Item(1).ToString.Trim)
                        Else
                            com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_h_m", farm.code_hasab(code_g, code_k, code_m, code_t, t2) & goroh.ToString.Trim & zirgoroh.ToString.Trim)
                        End If
                        com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@name_h_m", Trim(zirgoh.Rows(0).Item(0).ToString))
                    Else
                        com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_h_m", farm.code_hasab(code_g, code_k, code_m, code_t, t2))
                        com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@name_h_m", "")
                    End If
                Else
                    com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_h_m", farm.code_hasab(code_g, code_k, code_m, code_t, t2))
                    com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@name_h_m", "")
                End If

                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_t2", t2)

                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_goroh", Val(goroh))
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_zirgoroh", Val(zirgoroh))
                Try
                    ' With no zirgroh_vabaste row, code_mh is 0 even when goroh is positive.
                    If zirgoh.Rows.Count > 0 Then
                        If zirgoh.Rows(0).Item(1).ToString.Trim <> "" Then
                            com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_mh", zirgoh.Rows(0).Item(1).ToString.Trim)
                        Else
                            com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_mh", goroh.ToString.Trim & zirgoroh.ToString.Trim)
                        End If
                    Else
                        com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_mh", 0)
                    End If

                Catch ex As Exception
                    com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_mh", 0)
                End Try

                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_a", set_data.code_a)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_b", set_data.code_b)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_da", set_data.code_da)
                com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Try
                    com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_m1", Val(m1))
                Catch ex As Exception
                    com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_m1", 0)
                End Try
                Try
                    com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_m2", Val(m2))
                Catch ex As Exception
                    com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_m2", 0)
                End Try
                Try
                    com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_m3", Val(m3))
                Catch ex As Exception
                    com_sanad2_zir_As_Pardakht_HogogM.Parameters.AddWithValue("@code_m3", 0)
                End Try
                ' Only a positive total posts the benefit debit. A negative total posts nothing
                ' here, and the employee-side line below is skipped as well.
                If monbde > 0 Then
                    com_sanad2_zir_As_Pardakht_HogogM.ExecuteNonQuery()
                End If
                ' The cost-centre row is written only when all five conditions hold: positive
                ' total, salsalmali above 1398, NoeMali equal to 1, code_g equal to 8 and code_k above 0.
                ' It reuses r from the benefit line just inserted. Its insert errors are ignored.
                If monbde > 0 And set_data.salsalmali > 1398 And set_narmafzar.NoeMali = 1 And Val(code_g) = 8 And Val(code_k) > 0 Then
                    Try
                        ' The row links to the line just written through salmali, code_s and r. It
                        ' repeats monbde as mab together with the group and m1..m3 codes, and it
                        ' runs the INSERT through FunQry.
                        objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(set_data.id_salmali) & " as  salmali,  " & code_s & " as  code_s, '" & r & "' as r, '" & set_data.code_a & "' as code_a,'" & set_data.code_sh & "' as  code_sh, '" & set_data.code_b & "' as  code_b, '" & set_data.code_da & "' as code_da, '" & set_data.code_dy & "' as code_dy, '" & (Val(goroh)) & "' as code_goroh, '" & Val(zirgoroh) & "' as code_zirgoroh, '" & monbde & "' as  mab, '" & Val(m1) & "' as code_m1, '" & Val(m2) & "' as code_m2,'" & Val(m3) & "'  as  code_m3 ", ClsFunction.DataType.DataTable)
                    Catch ex As Exception
                    End Try


                End If

                ' From here, the payment line's own account is written with the same rules for
                ' sharh, code_h_m and name_h_m as the first pass.
                Dim sharh As String = ""
                If Val(dtGnr.Rows(i).Item("code_v1").ToString) > 0 Then
                    Dim dt_zir As New DataTable
                    dt_zir = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and    salmali='" & set_data.id_salmali & _
                    "' and  code_groh='" & Val(dtGnr.Rows(i).Item("code_v1").ToString) & "' and  code_m='" & Val(dtGnr.Rows(i).Item("code_v2").ToString) & "' ", ClsFunction.DataType.DataTable)

                    If dt_zir.Rows.Count > 0 Then
                        sharh = Trim(dt_zir.Rows(0).Item(0).ToString)
                    Else
                        sharh = Trim(dtGnr.Rows(i).Item("name_h").ToString)
                    End If
                Else
                    sharh = Trim(dtGnr.Rows(i).Item("name_h").ToString)
                End If

                Dim mbd2 As Double = 0


                Dim com2 As New SqlClient.SqlCommand
                com2.Connection = ClsFunction.setcon()
                com2.CommandText = com_sanad2_insert_text
                com2.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                com2.Parameters.AddWithValue("@code_s", code_s)
                ' max_row is called again after the mapped-account line, so this line gets its own
                ' r.
                com2.Parameters.AddWithValue("@r", max_row(code_s))
                com2.Parameters.AddWithValue("@code_h", Trim(dtGnr.Rows(i).Item("code_h").ToString))
                com2.Parameters.AddWithValue("@code_g", Val(dtGnr.Rows(i).Item("code_g").ToString))
                com2.Parameters.AddWithValue("@code_k", Val(dtGnr.Rows(i).Item("code_k").ToString))
                com2.Parameters.AddWithValue("@code_m", Val(dtGnr.Rows(i).Item("code_m").ToString))
                com2.Parameters.AddWithValue("@code_t", Val(dtGnr.Rows(i).Item("code_t").ToString))
                If bodActiv = False Then
                    com2.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1.t7.Text))
                Else
                    com2.Parameters.AddWithValue("@sharh_articl", sharh)
                End If


                ' mbd2 repeats monbde's rounded sum as a Double, so the two values are equal.
                mbd2 = Math.Round(Val(dtGnr.Rows(i).Item("mabalg_joze").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("azafekari").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("mamoriat").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("jime").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("eidi").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("PayanKar").ToString), 0) + Math.Round(Val(dtGnr.Rows(i).Item("refahi").ToString), 0)
                ' The columns are reversed from the first pass: a positive total goes to mab_bas.
                ' Because the line is written only when mbd2 > 0, it pairs with the mapped-account
                ' line, so mab_bad 1,200,000 there meets mab_bas 1,200,000 here.
                If mbd2 > 0 Then

                    com2.Parameters.AddWithValue("@mab_bad", 0)
                    com2.Parameters.AddWithValue("@mab_bas", mbd2)
                Else
                    com2.Parameters.AddWithValue("@mab_bad", Math.Abs(mbd2))
                    com2.Parameters.AddWithValue("@mab_bas", 0)
                End If


                com2.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_Hogog1.noe_atf)

                com2.Parameters.AddWithValue("@shomare", 0)

                If Val(dtGnr.Rows(i).Item("code_v1").ToString) > 0 Then

                    com2.Parameters.AddWithValue("@code_h_m", Trim(dtGnr.Rows(i).Item("code_h").ToString & dtGnr.Rows(i).Item("code_v1").ToString & dtGnr.Rows(i).Item("code_v2").ToString))
                    Dim dt_zir As New DataTable
                    dt_zir = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and   salmali='" & set_data.id_salmali & _
                    "' and  code_groh='" & Val(dtGnr.Rows(i).Item("code_v1").ToString) & "' and  code_m='" & Val(dtGnr.Rows(i).Item("code_v2").ToString) & "' ", ClsFunction.DataType.DataTable)

                    If dt_zir.Rows.Count > 0 Then
                        com2.Parameters.AddWithValue("@name_h_m", Trim(dt_zir.Rows(0).Item(0).ToString))
                    Else

                        com2.Parameters.AddWithValue("@name_h_m", Trim(dtGnr.Rows(i).Item("name_h").ToString))


                    End If
                Else
                    com2.Parameters.AddWithValue("@code_h_m", Trim(dtGnr.Rows(i).Item("code_h").ToString))
                    com2.Parameters.AddWithValue("@name_h_m", Trim(dtGnr.Rows(i).Item("name_h").ToString))

                End If

                com2.Parameters.AddWithValue("@code_t2", Val(dtGnr.Rows(i).Item("code_t2").ToString))
                com2.Parameters.AddWithValue("@code_goroh", Val(dtGnr.Rows(i).Item("code_v1").ToString))
                com2.Parameters.AddWithValue("@code_zirgoroh", Val(dtGnr.Rows(i).Item("code_v2").ToString))
                ' code_mh is built from dtGnr's code_v1/code_v2 as in the first pass, not from the
                ' mapped goroh/zirgoroh.
                com2.Parameters.AddWithValue("@code_mh", Val(dtGnr.Rows(i).Item("code_v1").ToString & dtGnr.Rows(i).Item("code_v2").ToString))
                com2.Parameters.AddWithValue("@code_a", set_data.code_a)
                com2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                com2.Parameters.AddWithValue("@code_b", set_data.code_b)
                com2.Parameters.AddWithValue("@code_da", set_data.code_da)
                com2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                If mbd2 > 0 Then
                    com2.ExecuteNonQuery()
                End If
            End If

        Next

        ' This runs only after both passes end without an escaping error. Every
        ' p_As_Pardakht_HogogMazya row for payment Val(t1) in this year and context gets sh_sanad
        ' = code_s, and the statement runs through FunQry.
        objDbfunctions.FunQry("update p_As_Pardakht_HogogMazya set sh_sanad='" & code_s & "' where code='" & Val(M_Frm_As_Pardakht_Hogog1.t1.Text) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' code_s is shown in t3 on the payment form and then this form closes; the early Exit Sub
        ' above skips both.
        M_Frm_As_Pardakht_Hogog1.t3.Text = code_s
        Me.Close()
    End Sub

End Class
