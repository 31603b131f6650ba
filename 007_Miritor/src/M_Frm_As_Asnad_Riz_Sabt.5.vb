' Posts one sanad2 document under number code_s for the salary-payment order numbered in t1 of
' M_Frm_As_Pardakht_Hogog1A. One line is written for each payroll account row of the order. Three
' summed deductions each add a mab_bad line when their total is positive and a branch account is
' configured for them. A single closing line then puts the total of everything posted on mab_bas
' against the paying account chosen on the form, so both sides of the document are equal. If a
' cheque number is entered and cheque control is on, the matching moror_dasta_chek row gets the
' same total; the order is then stamped with code_s and this form closes.
Partial Public Class M_Frm_As_Asnad_Riz_Sabt
    Inherits System.Windows.Forms.Form

#Region "insert as pardakht hogog"
    ''' <summary>
    ''' code_s is the number every inserted sanad2 row and the final sh_sanad stamp use. The form
    ''' fields code_a, code_sh, code_b, code_da, code_dy and id_salmali scope every query and insert
    ''' here, so they must be set before this runs.
    ''' </summary>
    Private Sub insert_sanad2_Form_As_Pardakht_Hogog(ByVal code_s As Integer)
        Dim copy_name_hesab As Boolean
        '*****hesab muvaghat ********
        Dim dtp_hm As New DataTable
        ' A samat row with CopyNameHesab='1' in the current scope changes sharh_articl from the
        ' typed text in t7 to account names. Order lines then get their resolved account or
        ' sub-group name, and the closing line gets t10's text.
        dtp_hm = objDbfunctions.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and   code_a='" & code_a _
                                          & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        copy_name_hesab = False
        If dtp_hm.Rows.Count > 0 Then
            copy_name_hesab = True
        End If
        '*****

        Dim dt_var As New DataTable ' is variz dar hokm var=hoghogh+azafekari+mamoriat+eidi...
        Dim dt_bd As DataTable ' is bedehkar
        ' mabalg_bd is recomputed for each order row. eidi, bime and maliat each end either as the
        ' deduction total actually posted or as 0, so they can be added into the closing amount
        ' without further checks.
        Dim mabalg_bd As Double
        Dim eidi As Double
        Dim bime As Double
        Dim maliat As Double

        ' Each order row of number t1 is joined to its p_ep_hasab mapping and then to the
        ' hasab_kol account it names, matching every code level, code_t2, the fiscal year and the
        ' scope keys. A row with no mapping or no matching account is dropped, so it is neither
        ' posted nor counted. code_v1 and code_v2 come from the mapping and drive the sub-group
        ' lookups below.
        dt_var = objDbfunctions.FunQry("SELECT        p_As_Pardakht_Hogog.mabalg_joze, hasab_kol.code_g, hasab_kol.code_k, hasab_kol.code_m, hasab_kol.code_t, " & _
                                "hasab_kol.code_h, hasab_kol.name_h, hasab_kol.salmali,    p_As_Pardakht_Hogog.azafekari, p_As_Pardakht_Hogog.mamoriat, " & _
                                "p_As_Pardakht_Hogog.jime, p_As_Pardakht_Hogog.eidi, p_ep_hasab.code_t2hp AS code_t2,   p_ep_hasab.code_V1hp AS code_v1, " & _
                                "p_ep_hasab.code_V2hp AS code_v2, p_As_Pardakht_Hogog.PayanKar, p_As_Pardakht_Hogog.refahi " & _
                                " FROM            p_As_Pardakht_Hogog INNER JOIN   p_ep_hasab ON p_As_Pardakht_Hogog.code_p = p_ep_hasab.code_p AND p_As_Pardakht_Hogog.code_a = p_ep_hasab.code_a AND " & _
                                "   p_As_Pardakht_Hogog.code_sh = p_ep_hasab.code_sh AND p_As_Pardakht_Hogog.code_b = p_ep_hasab.code_b AND p_As_Pardakht_Hogog.code_da = p_ep_hasab.code_da AND " & _
                                "  p_As_Pardakht_Hogog.code_dy = p_ep_hasab.code_dy INNER JOIN  hasab_kol ON p_ep_hasab.code_ghp = hasab_kol.code_g AND p_ep_hasab.code_khp = hasab_kol.code_k AND p_ep_hasab.code_mhp = hasab_kol.code_m AND " & _
                                "  p_ep_hasab.code_thp = hasab_kol.code_t AND p_As_Pardakht_Hogog.salmali = hasab_kol.salmali AND p_ep_hasab.code_t2hp = hasab_kol.code_t2 AND   p_ep_hasab.code_a = hasab_kol.code_a AND p_ep_hasab.code_sh = hasab_kol.code_sh AND p_ep_hasab.code_b = hasab_kol.code_b AND   p_ep_hasab.code_da = hasab_kol.code_da AND p_ep_hasab.code_dy = hasab_kol.code_dy AND p_As_Pardakht_Hogog.code_a = hasab_kol.code_a AND " & _
                                "   p_As_Pardakht_Hogog.code_sh = hasab_kol.code_sh AND p_As_Pardakht_Hogog.code_b = hasab_kol.code_b AND p_As_Pardakht_Hogog.code_da = hasab_kol.code_da AND   p_As_Pardakht_Hogog.code_dy = hasab_kol.code_dy where p_As_Pardakht_Hogog.code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) _
                                & "' and hasab_kol.salmali='" & id_salmali & "'      and p_As_Pardakht_Hogog.code_a='" & code_a _
                                & "'  and p_As_Pardakht_Hogog.code_sh='" & code_sh & "' and p_As_Pardakht_Hogog.code_b='" & code_b & "' and p_As_Pardakht_Hogog.code_da='" & code_da & "' and p_As_Pardakht_Hogog.code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

        ' With no joined rows nothing is written: the form stays open and the order keeps its old
        ' sh_sanad. Returning here also guarantees that dt_var.Rows(0), read later for the cheque
        ' details, exists.
        If dt_var.Rows.Count < 1 Then
            Exit Sub
        End If
        ' is_var sums, with their signs, only the order-line amounts that are actually inserted.
        ' It becomes part of the closing mab_bas figure.
        Dim is_var As Double = 0

        ' One line per joined order row. The sub-group name is queried once for the line text and
        ' again, with the same filters, for name_h_m.
        For i As Integer = 0 To dt_var.Rows.Count - 1
            Dim dt_hm As New DataTable ' dakhel haye mojaz
            Dim nameh_hm As String = "" ' dakhel haye mojaz

            ' A positive code_v1 means the mapping names a sub-group; its name_m from
            ' zirgroh_vabaste becomes nameh_hm. When that sub-group has no row, the hasab_kol
            ' name_h is used instead. nameh_hm is used only as the line text, and only when
            ' copy_name_hesab is set.
            If Val(dt_var.Rows(i).Item("code_v1").ToString) > 0 Then
                dt_hm = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where code_a='" & code_a _
                                & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and    salmali='" & id_salmali & "' and  code_groh='" & Val(dt_var.Rows(i).Item("code_v1").ToString) & "' and  code_m='" & Val(dt_var.Rows(i).Item("code_v2").ToString) & "' ", ClsFunction.DataType.DataTable)
                If dt_hm.Rows.Count > 0 Then
                    nameh_hm = Trim(dt_hm.Rows(0)(0).ToString)
                Else
                    nameh_hm = Trim(dt_var.Rows(i).Item("name_h").ToString)
                End If
            Else
                nameh_hm = Trim(dt_var.Rows(i).Item("name_h").ToString)
            End If


            ' Each line gets its own command and its own connection from ClsFunction.setcon(). The
            ' shared text com_sanad2_insert_text is bound by parameter name, so every name added
            ' here has to match a placeholder in it.
            Dim cm1 As New SqlClient.SqlCommand
            cm1.Connection = ClsFunction.setcon()
            cm1.CommandText = com_sanad2_insert_text
            cm1.Parameters.AddWithValue("@salmali", id_salmali)
            cm1.Parameters.AddWithValue("@code_s", code_s)
            ' max_row(code_s) is evaluated for each command as it is built, after any earlier line
            ' of this document has been inserted. The order of the inserts is therefore the order
            ' in which the @r values are taken.
            cm1.Parameters.AddWithValue("@r", max_row(code_s))
            cm1.Parameters.AddWithValue("@code_h", Trim(dt_var.Rows(i).Item("code_h").ToString))
            cm1.Parameters.AddWithValue("@code_g", Val(dt_var.Rows(i).Item("code_g").ToString))
            cm1.Parameters.AddWithValue("@code_k", Val(dt_var.Rows(i).Item("code_k").ToString))
            cm1.Parameters.AddWithValue("@code_m", Val(dt_var.Rows(i).Item("code_m").ToString))
            cm1.Parameters.AddWithValue("@code_t", Val(dt_var.Rows(i).Item("code_t").ToString))
            ' When copy_name_hesab is off, every order line carries the same typed description
            ' from t7.
            If copy_name_hesab = False Then
                cm1.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1A.t7.Text))
            Else
                cm1.Parameters.AddWithValue("@sharh_articl", nameh_hm)
            End If


            ' Each of the seven components is rounded to a whole number before adding, using
            ' Math.Round's default round-half-to-even. For example, mabalg_joze 1500000.5 gives
            ' 1500000, azafekari 200000.6 gives 200001 and eidi 2.5 gives 2, so the line is
            ' 1700003 when the rest are 0. Non-numeric or NULL fields count as 0 through Val.
            mabalg_bd = System.Math.Round(Val(dt_var.Rows(i).Item("mabalg_joze").ToString), 0) + System.Math.Round(Val(dt_var.Rows(i).Item("azafekari").ToString), 0) + System.Math.Round(Val(dt_var.Rows(i).Item("mamoriat").ToString), 0) + System.Math.Round(Val(dt_var.Rows(i).Item("jime").ToString), 0) + System.Math.Round(Val(dt_var.Rows(i).Item("eidi").ToString), 0) + System.Math.Round(Val(dt_var.Rows(i).Item("PayanKar").ToString), 0) + System.Math.Round(Val(dt_var.Rows(i).Item("refahi").ToString), 0)

            ' A positive total goes on mab_bad. A negative one goes on mab_bas as its absolute
            ' value, so -4000 becomes mab_bas 4000. A zero total also reaches this branch, but its
            ' command is never executed below.
            If mabalg_bd > 0 Then
                cm1.Parameters.AddWithValue("@mab_bad", mabalg_bd)
                cm1.Parameters.AddWithValue("@mab_bas", 0)
            Else
                cm1.Parameters.AddWithValue("@mab_bad", 0)
                cm1.Parameters.AddWithValue("@mab_bas", Math.Abs(mabalg_bd))
            End If

            ' noe_atf is copied from the payment form onto every line of this document. shomare is
            ' 0 on every line except the closing one, which carries the cheque number.
            cm1.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_Hogog1A.noe_atf)
            cm1.Parameters.AddWithValue("@shomare", 0)
            ' With a sub-group, code_h_m is the text concatenation of code_h, code_v1 and code_v2;
            ' for example "1101", "3" and "12" give "1101312". name_h_m is then the sub-group's
            ' name_m when it is found, otherwise name_h.
            If Val(dt_var.Rows(i).Item("code_v1").ToString) > 0 Then
                cm1.Parameters.AddWithValue("@code_h_m", Trim(dt_var.Rows(i).Item("code_h").ToString & dt_var.Rows(i).Item("code_v1").ToString & dt_var.Rows(i).Item("code_v2").ToString))
                Dim dt_hm1 As New DataTable
                dt_hm1 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where  code_a='" & code_a _
                                & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   salmali='" & id_salmali & "' and  code_groh='" & Val(dt_var.Rows(i).Item("code_v1").ToString) & "' and  code_m='" & Val(dt_var.Rows(i).Item("code_v2").ToString) & "' ", ClsFunction.DataType.DataTable)
                If dt_hm1.Rows.Count > 0 Then
                    cm1.Parameters.AddWithValue("@name_h_m", Trim(dt_hm1.Rows(0)(0).ToString))
                Else
                    cm1.Parameters.AddWithValue("@name_h_m", Trim(dt_var.Rows(i).Item("name_h").ToString))
                End If
            Else
                cm1.Parameters.AddWithValue("@code_h_m", Trim(dt_var.Rows(i).Item("code_h").ToString))
                cm1.Parameters.AddWithValue("@name_h_m", Trim(dt_var.Rows(i).Item("name_h").ToString))
            End If
            cm1.Parameters.AddWithValue("@code_t2", Val(dt_var.Rows(i).Item("code_t2").ToString))
            cm1.Parameters.AddWithValue("@code_goroh", Val(dt_var.Rows(i).Item("code_v1").ToString))
            cm1.Parameters.AddWithValue("@code_zirgoroh", Val(dt_var.Rows(i).Item("code_v2").ToString))
            ' code_mh parses the concatenated group and sub-group codes, so code_v1 3 and code_v2
            ' 12 give 312. When both codes are 0, code_mh is 0 too.
            cm1.Parameters.AddWithValue("@code_mh", Val(dt_var.Rows(i).Item("code_v1").ToString & dt_var.Rows(i).Item("code_v2").ToString))
            cm1.Parameters.AddWithValue("@code_a", code_a)
            cm1.Parameters.AddWithValue("@code_sh", code_sh)
            cm1.Parameters.AddWithValue("@code_b", code_b)
            cm1.Parameters.AddWithValue("@code_da", code_da)
            cm1.Parameters.AddWithValue("@code_dy", code_dy)
            ' Rows whose total is zero write nothing and add nothing to is_var. A negative total
            ' is added as a negative number, which lowers the closing amount by the same figure it
            ' puts on mab_bas here.
            If Not (mabalg_bd = 0) Then
                cm1.ExecuteNonQuery()
                is_var += mabalg_bd
            End If
        Next

        dt_bd = New DataTable
        ' eidi here holds the sum of sepordeBarhogog over all rows of this order, including rows
        ' the join above dropped. When nothing matches, the SUM is NULL and Val turns it into 0.
        dt_bd = objDbfunctions.FunQry("select sum(sepordeBarhogog) from p_As_Pardakht_Hogog where  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        eidi = 0
        If dt_bd.Rows.Count > 0 Then
            eidi = Val(dt_bd.Rows(0)(0).ToString)
        End If
        ' The lookup finds the branch account (p_shobe reached through p_sazeman) set up for the
        ' p_av_moarefi_kosorat rows whose name_kosorat equals either name in the filter, in the
        ' current scope. code_h is taken from code_hasab for that account's codes and fiscal year.
        ' Only the first row after ordering by name_kosorat is used.
        If eidi > 0 Then
            'sanad2 dakheli pardakht hogogh
            dt_bd = objDbfunctions.FunQry("SELECT    (select  code_h from code_hasab where p_shobe.code_g =code_g and p_shobe.code_k =code_k and p_shobe.code_m =code_m and p_shobe.code_t =code_t and p_shobe.code_t2 =code_t2  and salmali='" & id_salmali & "'      and code_a='" & code_a _
                                        & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )as code_h, " & _
                                    "    p_shobe.code_g, p_shobe.code_k, p_shobe.code_m, p_shobe.code_t, p_shobe.code_t2, p_shobe.code_v1, p_shobe.code_v2 FROM            p_av_moarefi_kosorat INNER JOIN  " & _
                                " p_sazeman ON p_av_moarefi_kosorat.code_a = p_sazeman.code_a AND p_av_moarefi_kosorat.code_sh = p_sazeman.code_sh AND   p_av_moarefi_kosorat.code_b = p_sazeman.code_b AND p_av_moarefi_kosorat.code_da = p_sazeman.code_da AND p_av_moarefi_kosorat.code_dy = p_sazeman.code_dy AND     p_av_moarefi_kosorat.code_sazeman = p_sazeman.code_sazeman INNER JOIN   " & _
                                " p_shobe ON p_sazeman.code_a = p_shobe.code_a AND p_sazeman.code_sh = p_shobe.code_sh AND p_sazeman.code_b = p_shobe.code_b AND     p_sazeman.code_da = p_shobe.code_da AND p_sazeman.code_dy = p_shobe.code_dy AND p_sazeman.code_shobe = p_shobe.code_shobe WHERE        (p_av_moarefi_kosorat.name_kosorat = N'سپرده بر حقوق' or p_av_moarefi_kosorat.name_kosorat = N'پس انداز' " & _
                                        ") and p_av_moarefi_kosorat.code_a='" & code_a & "'  and p_av_moarefi_kosorat.code_sh='" & code_sh & "' and p_av_moarefi_kosorat.code_b='" & code_b & "' and p_av_moarefi_kosorat.code_da='" & code_da & "' and p_av_moarefi_kosorat.code_dy='" & code_dy & "' " & _
                                        " ORDER BY p_av_moarefi_kosorat.name_kosorat", ClsFunction.DataType.DataTable)
            If dt_bd.Rows.Count > 0 Then
                Dim com_sanad2_insert_bd As New SqlClient.SqlCommand
                com_sanad2_insert_bd.Connection = ClsFunction.setcon()

                com_sanad2_insert_bd.CommandText = com_sanad2_insert_text
                com_sanad2_insert_bd.Parameters.AddWithValue("@salmali", id_salmali)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_s", code_s)
                com_sanad2_insert_bd.Parameters.AddWithValue("@r", max_row(code_s))
                ' Columns are read by position in the SELECT order: 0 is code_h, 1 to 4 are
                ' code_g, code_k, code_m and code_t, 5 is code_t2, 6 is code_v1 and 7 is code_v2.
                ' Changing that select list means renumbering every index in this block and in the
                ' two that follow.
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_h", Val(dt_bd.Rows(0)(0).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_g", Val(dt_bd.Rows(0)(1).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_k", Val(dt_bd.Rows(0)(2).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_m", Val(dt_bd.Rows(0)(3).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_t", Val(dt_bd.Rows(0)(4).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1A.t7.Text))
                ' The whole sepordeBarhogog total is posted on mab_bad as one line. It is summed
                ' as stored and not rounded, unlike the order-line components.
                com_sanad2_insert_bd.Parameters.AddWithValue("@mab_bad", eidi)
                com_sanad2_insert_bd.Parameters.AddWithValue("@mab_bas", 0)
                com_sanad2_insert_bd.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_Hogog1A.noe_atf)
                com_sanad2_insert_bd.Parameters.AddWithValue("@shomare", 0)
                ' Here the sub-group test is on code_v2 (index 7), and there is no name fallback.
                ' An unknown sub-group gives an empty name_h_m, and no sub-group gives empty
                ' code_h_m and name_h_m.
                If Val(dt_bd.Rows(0)(7).ToString) > 0 Then
                    com_sanad2_insert_bd.Parameters.AddWithValue("@code_h_m", Trim(dt_bd.Rows(0)(0).ToString.Trim & dt_bd.Rows(0)(6).ToString.Trim & dt_bd.Rows(0)(7).ToString.Trim))
                    Dim dt_hm1 As New DataTable
                    dt_hm1 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where  code_a='" & code_a _
                                    & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   salmali='" & id_salmali & "' and  code_groh='" & Val(dt_bd.Rows(0)(6).ToString) & "' and  code_m='" & Val(dt_bd.Rows(0)(7).ToString) & "' ", ClsFunction.DataType.DataTable)
                    If dt_hm1.Rows.Count > 0 Then
                        com_sanad2_insert_bd.Parameters.AddWithValue("@name_h_m", Trim(dt_hm1.Rows(0)(0).ToString))
                    Else
                        com_sanad2_insert_bd.Parameters.AddWithValue("@name_h_m", "")
                    End If
                Else
                    com_sanad2_insert_bd.Parameters.AddWithValue("@code_h_m", "")
                    com_sanad2_insert_bd.Parameters.AddWithValue("@name_h_m", "")
                End If
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_t2", Val(dt_bd.Rows(0)(5).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_goroh", Val(dt_bd.Rows(0)(6).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_zirgoroh", Val(dt_bd.Rows(0)(7).ToString))
                ' As for the order lines, code_mh is the numeric value of code_v1 followed by
                ' code_v2.
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_mh", Val(dt_bd.Rows(0)(6).ToString & dt_bd.Rows(0)(7).ToString))

                com_sanad2_insert_bd.Parameters.AddWithValue("@code_a", code_a)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_sh", code_sh)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_b", code_b)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_da", code_da)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_dy", code_dy)
                com_sanad2_insert_bd.ExecuteNonQuery()
            Else
                ' With no configured account, no line is written and the amount drops to 0. This
                ' keeps the closing mab_bas total equal to the lines actually posted.
                eidi = 0
            End If
        End If
        '****************sanad 2 bimeh tamin ejtema***
        dt_bd = objDbfunctions.FunQry("select sum(bime) from p_As_Pardakht_Hogog where  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        ' bime is summed the same way over every row of the order. The block below repeats the
        ' eidi pattern, with a single deduction name in its filter.
        bime = 0
        If dt_bd.Rows.Count > 0 Then
            bime = Val(dt_bd.Rows(0)(0).ToString)
        End If
        ' A zero or NULL bime total, or a missing branch account for that deduction name, leaves
        ' no line behind.
        If bime > 0 Then
            'sanad2 dakheli bimeh tamin ejtema sahm kargar
            dt_bd = objDbfunctions.FunQry("SELECT    (select  code_h from code_hasab where p_shobe.code_g =code_g and p_shobe.code_k =code_k and p_shobe.code_m =code_m and p_shobe.code_t =code_t and p_shobe.code_t2 =code_t2  and salmali='" & id_salmali & "'      and code_a='" & code_a _
                                        & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )as code_h, " & _
                                    "    p_shobe.code_g, p_shobe.code_k, p_shobe.code_m, p_shobe.code_t, p_shobe.code_t2, p_shobe.code_v1, p_shobe.code_v2 FROM            p_av_moarefi_kosorat INNER JOIN  " & _
                                " p_sazeman ON p_av_moarefi_kosorat.code_a = p_sazeman.code_a AND p_av_moarefi_kosorat.code_sh = p_sazeman.code_sh AND   p_av_moarefi_kosorat.code_b = p_sazeman.code_b AND p_av_moarefi_kosorat.code_da = p_sazeman.code_da AND p_av_moarefi_kosorat.code_dy = p_sazeman.code_dy AND     p_av_moarefi_kosorat.code_sazeman = p_sazeman.code_sazeman INNER JOIN   " & _
                                " p_shobe ON p_sazeman.code_a = p_shobe.code_a AND p_sazeman.code_sh = p_shobe.code_sh AND p_sazeman.code_b = p_shobe.code_b AND     p_sazeman.code_da = p_shobe.code_da AND p_sazeman.code_dy = p_shobe.code_dy AND p_sazeman.code_shobe = p_shobe.code_shobe WHERE        (p_av_moarefi_kosorat.name_kosorat = N'بیمه تامین اجتماعی سهم کارگر') " & _
                                "   and p_av_moarefi_kosorat.code_a='" & code_a & "'  and p_av_moarefi_kosorat.code_sh='" & code_sh & "' and p_av_moarefi_kosorat.code_b='" & code_b & "' and p_av_moarefi_kosorat.code_da='" & code_da & "' and p_av_moarefi_kosorat.code_dy='" & code_dy & "' " & _
                                        " ORDER BY p_av_moarefi_kosorat.name_kosorat", ClsFunction.DataType.DataTable)
            If dt_bd.Rows.Count > 0 Then
                Dim com_sanad2_insert_bd As New SqlClient.SqlCommand
                com_sanad2_insert_bd.Connection = ClsFunction.setcon()

                com_sanad2_insert_bd.CommandText = com_sanad2_insert_text
                com_sanad2_insert_bd.Parameters.AddWithValue("@salmali", id_salmali)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_s", code_s)
                com_sanad2_insert_bd.Parameters.AddWithValue("@r", max_row(code_s))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_h", Val(dt_bd.Rows(0)(0).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_g", Val(dt_bd.Rows(0)(1).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_k", Val(dt_bd.Rows(0)(2).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_m", Val(dt_bd.Rows(0)(3).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_t", Val(dt_bd.Rows(0)(4).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1A.t7.Text))
                ' The bime total goes on mab_bad unrounded, as one line.
                com_sanad2_insert_bd.Parameters.AddWithValue("@mab_bad", bime)
                com_sanad2_insert_bd.Parameters.AddWithValue("@mab_bas", 0)
                com_sanad2_insert_bd.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_Hogog1A.noe_atf)
                com_sanad2_insert_bd.Parameters.AddWithValue("@shomare", 0)
                If Val(dt_bd.Rows(0)(7).ToString) > 0 Then
                    com_sanad2_insert_bd.Parameters.AddWithValue("@code_h_m", Trim(dt_bd.Rows(0)(0).ToString.Trim & dt_bd.Rows(0)(6).ToString.Trim & dt_bd.Rows(0)(7).ToString.Trim))
                    Dim dt_hm1 As New DataTable
                    dt_hm1 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where  code_a='" & code_a _
                                    & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   salmali='" & id_salmali & "' and  code_groh='" & Val(dt_bd.Rows(0)(6).ToString) & "' and  code_m='" & Val(dt_bd.Rows(0)(7).ToString) & "' ", ClsFunction.DataType.DataTable)
                    If dt_hm1.Rows.Count > 0 Then
                        com_sanad2_insert_bd.Parameters.AddWithValue("@name_h_m", Trim(dt_hm1.Rows(0)(0).ToString))
                    Else
                        com_sanad2_insert_bd.Parameters.AddWithValue("@name_h_m", "")
                    End If
                Else
                    com_sanad2_insert_bd.Parameters.AddWithValue("@code_h_m", "")
                    com_sanad2_insert_bd.Parameters.AddWithValue("@name_h_m", "")
                End If
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_t2", Val(dt_bd.Rows(0)(5).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_goroh", Val(dt_bd.Rows(0)(6).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_zirgoroh", Val(dt_bd.Rows(0)(7).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_mh", Val(dt_bd.Rows(0)(6).ToString & dt_bd.Rows(0)(7).ToString))

                com_sanad2_insert_bd.Parameters.AddWithValue("@code_a", code_a)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_sh", code_sh)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_b", code_b)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_da", code_da)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_dy", code_dy)
                com_sanad2_insert_bd.ExecuteNonQuery()
            Else
                ' Reset for the same reason as eidi: a bime amount that was not posted must not
                ' reach the closing total.
                bime = 0
            End If
        End If
        '*******************************
        'sanad mrbot be maliat el sanad
        dt_bd = objDbfunctions.FunQry("select sum(maliyat) from p_As_Pardakht_Hogog where  code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        maliat = 0
        ' maliat is taken only when set_narmafzar.NoeMali is 3. For any other setting it stays 0,
        ' so no line is written and the closing total leaves it out even when maliyat values are
        ' stored on the order.
        If dt_bd.Rows.Count > 0 And set_narmafzar.NoeMali = 3 Then
            maliat = Val(dt_bd.Rows(0)(0).ToString)
        End If
        ' The same join and first-row rule as the other deductions, filtered on this deduction's
        ' single name.
        If maliat > 0 Then

            'sanad2 dakheli maliat el sanad
            dt_bd = objDbfunctions.FunQry("SELECT    (select  code_h from code_hasab where p_shobe.code_g =code_g and p_shobe.code_k =code_k and p_shobe.code_m =code_m and p_shobe.code_t =code_t and p_shobe.code_t2 =code_t2  and salmali='" & id_salmali & "'      and code_a='" & code_a _
                                        & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )as code_h, " & _
                                    "    p_shobe.code_g, p_shobe.code_k, p_shobe.code_m, p_shobe.code_t, p_shobe.code_t2, p_shobe.code_v1, p_shobe.code_v2 FROM            p_av_moarefi_kosorat INNER JOIN  " & _
                                " p_sazeman ON p_av_moarefi_kosorat.code_a = p_sazeman.code_a AND p_av_moarefi_kosorat.code_sh = p_sazeman.code_sh AND   p_av_moarefi_kosorat.code_b = p_sazeman.code_b AND p_av_moarefi_kosorat.code_da = p_sazeman.code_da AND p_av_moarefi_kosorat.code_dy = p_sazeman.code_dy AND     p_av_moarefi_kosorat.code_sazeman = p_sazeman.code_sazeman INNER JOIN   " & _
                                " p_shobe ON p_sazeman.code_a = p_shobe.code_a AND p_sazeman.code_sh = p_shobe.code_sh AND p_sazeman.code_b = p_shobe.code_b AND     p_sazeman.code_da = p_shobe.code_da AND p_sazeman.code_dy = p_shobe.code_dy AND p_sazeman.code_shobe = p_shobe.code_shobe WHERE        (p_av_moarefi_kosorat.name_kosorat = N'مالیات')  " & _
                                " and p_av_moarefi_kosorat.code_a='" & code_a & "'  and p_av_moarefi_kosorat.code_sh='" & code_sh & "' and p_av_moarefi_kosorat.code_b='" & code_b & "' and p_av_moarefi_kosorat.code_da='" & code_da & "' and p_av_moarefi_kosorat.code_dy='" & code_dy & "' " & _
                                        " ORDER BY p_av_moarefi_kosorat.name_kosorat", ClsFunction.DataType.DataTable)
            If dt_bd.Rows.Count > 0 Then
                Dim com_sanad2_insert_bd As New SqlClient.SqlCommand
                com_sanad2_insert_bd.Connection = ClsFunction.setcon()

                com_sanad2_insert_bd.CommandText = com_sanad2_insert_text
                com_sanad2_insert_bd.Parameters.AddWithValue("@salmali", id_salmali)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_s", code_s)
                com_sanad2_insert_bd.Parameters.AddWithValue("@r", max_row(code_s))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_h", Val(dt_bd.Rows(0)(0).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_g", Val(dt_bd.Rows(0)(1).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_k", Val(dt_bd.Rows(0)(2).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_m", Val(dt_bd.Rows(0)(3).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_t", Val(dt_bd.Rows(0)(4).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1A.t7.Text))
                ' The maliat total goes on mab_bad unrounded, as one line.
                com_sanad2_insert_bd.Parameters.AddWithValue("@mab_bad", maliat)
                com_sanad2_insert_bd.Parameters.AddWithValue("@mab_bas", 0)
                com_sanad2_insert_bd.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_Hogog1A.noe_atf)
                com_sanad2_insert_bd.Parameters.AddWithValue("@shomare", 0)
                If Val(dt_bd.Rows(0)(7).ToString) > 0 Then
                    com_sanad2_insert_bd.Parameters.AddWithValue("@code_h_m", Trim(dt_bd.Rows(0)(0).ToString.Trim & dt_bd.Rows(0)(6).ToString.Trim & dt_bd.Rows(0)(7).ToString.Trim))
                    Dim dt_hm1 As New DataTable
                    dt_hm1 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where  code_a='" & code_a _
                                    & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   salmali='" & id_salmali & "' and  code_groh='" & Val(dt_bd.Rows(0)(6).ToString) & "' and  code_m='" & Val(dt_bd.Rows(0)(7).ToString) & "' ", ClsFunction.DataType.DataTable)
                    If dt_hm1.Rows.Count > 0 Then
                        com_sanad2_insert_bd.Parameters.AddWithValue("@name_h_m", Trim(dt_hm1.Rows(0)(0).ToString))
                    Else
                        com_sanad2_insert_bd.Parameters.AddWithValue("@name_h_m", "")
                    End If
                Else
                    com_sanad2_insert_bd.Parameters.AddWithValue("@code_h_m", "")
                    com_sanad2_insert_bd.Parameters.AddWithValue("@name_h_m", "")
                End If
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_t2", Val(dt_bd.Rows(0)(5).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_goroh", Val(dt_bd.Rows(0)(6).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_zirgoroh", Val(dt_bd.Rows(0)(7).ToString))
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_mh", Val(dt_bd.Rows(0)(6).ToString & dt_bd.Rows(0)(7).ToString))

                com_sanad2_insert_bd.Parameters.AddWithValue("@code_a", code_a)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_sh", code_sh)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_b", code_b)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_da", code_da)
                com_sanad2_insert_bd.Parameters.AddWithValue("@code_dy", code_dy)
                com_sanad2_insert_bd.ExecuteNonQuery()
            Else
                ' Reset so that the closing line matches only the lines written.
                maliat = 0
            End If
        End If
        'sanad bestankar pardakhtieh pardakht hogog
        Dim cm4 As New SqlClient.SqlCommand
        cm4.Connection = ClsFunction.setcon()
        ' The closing line lists its columns explicitly here because it also fills the cheque
        ' columns: dae_ch, the code_*d account codes, vagh, chek, Telephone, adres, ShomareSheba
        ' and Nazadebank. Every placeholder in this statement needs a matching parameter below, in
        ' both branches of the cheque test.
        cm4.CommandText = "insert into sanad2(" & _
        "  salmali, code_s, r, code_h, code_g, code_k, code_m, code_t," & _
        "sharh_articl, mab_bad, mab_bas,noe_atf,shomare,dae_ch,code_hd,code_gd,code_kd,code_md,code_td,code_t2d,code_goroh_d,code_zirgoroh_d,vagh,chek,Telephone,adres,ShomareSheba,Nazadebank,code_h_m,name_h_m,code_t2,code_goroh,code_zirgoroh " & _
        "," & _
          "  code_a, code_sh, code_b, code_da, code_dy)values(" & _
          "  @salmali, @code_s, @r, @code_h, @code_g, @code_k, @code_m, @code_t," & _
          "@sharh_articl, @mab_bad, @mab_bas,@noe_atf,@shomare,@dae_ch,@code_hd,@code_gd,@code_kd,@code_md,@code_td,@code_t2d,@code_goroh_d,@code_zirgoroh_d,@vagh,@chek,@Telephone,@adres,@ShomareSheba,@Nazadebank,@code_h_m,@name_h_m,@code_t2,@code_goroh,@code_zirgoroh " & _
          "," & _
            "  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
        cm4.Parameters.AddWithValue("@salmali", id_salmali)
        cm4.Parameters.AddWithValue("@code_s", code_s)
        ' @r for this line is taken after every earlier line has been inserted, so it is evaluated
        ' last.
        cm4.Parameters.AddWithValue("@r", max_row(code_s))
        ' The account for this line is the one chosen on the payment form: code_h comes from t9
        ' and the code levels from the form's code_g, code_k, code_m and code_t fields.
        cm4.Parameters.AddWithValue("@code_h", Trim(M_Frm_As_Pardakht_Hogog1A.t9.Text))
        cm4.Parameters.AddWithValue("@code_g", M_Frm_As_Pardakht_Hogog1A.code_g)
        cm4.Parameters.AddWithValue("@code_k", M_Frm_As_Pardakht_Hogog1A.code_k)
        cm4.Parameters.AddWithValue("@code_m", M_Frm_As_Pardakht_Hogog1A.code_m)
        cm4.Parameters.AddWithValue("@code_t", M_Frm_As_Pardakht_Hogog1A.code_t)
        ' With copy_name_hesab set, the description is t10's text, the same text that is stored
        ' below as name_h_m.
        If copy_name_hesab = False Then
            cm4.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1A.t7.Text))
        Else
            cm4.Parameters.AddWithValue("@sharh_articl", Trim(M_Frm_As_Pardakht_Hogog1A.t10.Text))
        End If
        cm4.Parameters.AddWithValue("@mab_bad", 0)
        cm4.Parameters.AddWithValue("@mab_bas", is_var + eidi + bime + maliat)
        cm4.Parameters.AddWithValue("@noe_atf", M_Frm_As_Pardakht_Hogog1A.noe_atf)
        ' shomare holds the cheque number parsed from t11, which is 0 when the text is not
        ' numeric. It is stored whether or not the cheque branch below applies.
        cm4.Parameters.AddWithValue("@shomare", Val(M_Frm_As_Pardakht_Hogog1A.t11.Text))
        ' Cheque details are recorded only when t11 is a positive number and control_shomare_chek
        ' is True. Otherwise every cheque column gets an empty string or 0, and chek is 0.
        If (Val(M_Frm_As_Pardakht_Hogog1A.t11.Text) > 0 And M_Frm_As_Pardakht_Hogog1A.control_shomare_chek = True) Then
            cm4.Parameters.AddWithValue("@dae_ch", Trim(M_Frm_As_Pardakht_Hogog1A.t12.Text))
            ' The counterparty codes come from the first order row only, whatever other accounts
            ' the order posted to. The early exit above guarantees that this row exists.
            cm4.Parameters.AddWithValue("@code_hd", Trim(dt_var.Rows(0)("code_h").ToString))
            cm4.Parameters.AddWithValue("@code_gd", Trim(dt_var.Rows(0)("code_g").ToString))
            cm4.Parameters.AddWithValue("@code_kd", Trim(dt_var.Rows(0)("code_k").ToString))
            cm4.Parameters.AddWithValue("@code_md", Trim(dt_var.Rows(0)("code_m").ToString))
            cm4.Parameters.AddWithValue("@code_td", Trim(dt_var.Rows(0)("code_t").ToString))
            cm4.Parameters.AddWithValue("@code_t2d", Val(dt_var.Rows(0)("code_t2").ToString))
            cm4.Parameters.AddWithValue("@code_goroh_d", Val(dt_var.Rows(0)("code_v1").ToString))
            cm4.Parameters.AddWithValue("@code_zirgoroh_d", Val(dt_var.Rows(0)("code_v2").ToString))
            cm4.Parameters.AddWithValue("@vagh", Trim(M_Frm_As_Pardakht_Hogog1A.t15.Text))
            cm4.Parameters.AddWithValue("@chek", 1)

            cm4.Parameters.AddWithValue("@Telephone", Trim(M_Frm_As_Pardakht_Hogog1A.tt3.Text))
            cm4.Parameters.AddWithValue("@adres", Trim(M_Frm_As_Pardakht_Hogog1A.tt1.Text))
            cm4.Parameters.AddWithValue("@ShomareSheba", Trim(M_Frm_As_Pardakht_Hogog1A.tt4.Text))
            cm4.Parameters.AddWithValue("@Nazadebank", Trim(M_Frm_As_Pardakht_Hogog1A.tt2.Text))
        Else
            cm4.Parameters.AddWithValue("@dae_ch", "")
            cm4.Parameters.AddWithValue("@code_hd", 0)
            cm4.Parameters.AddWithValue("@code_gd", 0)
            cm4.Parameters.AddWithValue("@code_kd", 0)
            cm4.Parameters.AddWithValue("@code_md", 0)
            cm4.Parameters.AddWithValue("@code_td", 0)
            cm4.Parameters.AddWithValue("@code_t2d", 0)
            cm4.Parameters.AddWithValue("@code_goroh_d", 0)
            cm4.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            cm4.Parameters.AddWithValue("@vagh", "")
            cm4.Parameters.AddWithValue("@chek", 0)
            cm4.Parameters.AddWithValue("@Telephone", "")
            cm4.Parameters.AddWithValue("@adres", "")
            cm4.Parameters.AddWithValue("@ShomareSheba", "")
            cm4.Parameters.AddWithValue("@Nazadebank", "")
        End If
        ' code_h_m and name_h_m come straight from t9 and t10, with no sub-group, which matches
        ' the 0 values for code_goroh and code_zirgoroh below.
        cm4.Parameters.AddWithValue("@code_h_m", Trim(M_Frm_As_Pardakht_Hogog1A.t9.Text))
        cm4.Parameters.AddWithValue("@name_h_m", Trim(M_Frm_As_Pardakht_Hogog1A.t10.Text))
        ' code_t2 for the paying account is read from the payment form, not looked up in the
        ' database.
        cm4.Parameters.AddWithValue("@code_t2", M_Frm_As_Pardakht_Hogog1A.code_t2)
        cm4.Parameters.AddWithValue("@code_goroh", 0)
        cm4.Parameters.AddWithValue("@code_zirgoroh", 0)
        cm4.Parameters.AddWithValue("@code_a", code_a)
        cm4.Parameters.AddWithValue("@code_sh", code_sh)
        cm4.Parameters.AddWithValue("@code_b", code_b)
        cm4.Parameters.AddWithValue("@code_da", code_da)
        cm4.Parameters.AddWithValue("@code_dy", code_dy)
        ' An exception here is shown and the sub exits; the cheque update and the sh_sanad stamp
        ' below do not run.
        Try
            cm4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' The condition is the same one that filled the cheque columns, so a closing line with
        ' cheque details is followed by this cheque update.
        If (Val(M_Frm_As_Pardakht_Hogog1A.t11.Text) > 0 And M_Frm_As_Pardakht_Hogog1A.control_shomare_chek = True) Then
            Dim cm5 As New SqlClient.SqlCommand
            cm5.Connection = ClsFunction.setcon()
            ' The cheque row is found by the paying account's five code levels (code_gb to
            ' code_t2b) and the cheque number sh_chek within the current scope. If no row matches,
            ' the update changes nothing and raises no error.
            cm5.CommandText = " update moror_dasta_chek" & _
                                " set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d,vazeat=@vazeat  " & _
                                " where code_gb ='" & Val(M_Frm_As_Pardakht_Hogog1A.code_g) & "'  and  code_kb ='" & Val(M_Frm_As_Pardakht_Hogog1A.code_k) & "'and code_mb ='" & Val(M_Frm_As_Pardakht_Hogog1A.code_m) & "' and  code_tb ='" & Val(M_Frm_As_Pardakht_Hogog1A.code_t) & "'and  code_t2b ='" & Val(M_Frm_As_Pardakht_Hogog1A.code_t2) & "'   and sh_chek='" & Val(M_Frm_As_Pardakht_Hogog1A.t11.Text) & "' and code_a='" & code_a _
                                      & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
            cm5.CommandType = CommandType.Text
            ' mablag gets the same total as the closing line's mab_bas. date_ch gets the t12 text
            ' that was also stored as dae_ch.
            cm5.Parameters.AddWithValue("@mablag", is_var + eidi + bime + maliat)
            cm5.Parameters.AddWithValue("@date_ch", Trim(M_Frm_As_Pardakht_Hogog1A.t12.Text))
            ' code_dar, name_dar and the other *_dar codes come from the first order row, like the
            ' code_*d columns of the closing line.
            cm5.Parameters.AddWithValue("@code_dar", Trim(dt_var.Rows(0)("code_h").ToString))
            cm5.Parameters.AddWithValue("@name_dar", Trim(dt_var.Rows(0)("name_h").ToString))
            cm5.Parameters.AddWithValue("@code_g_dar", Trim(dt_var.Rows(0)("code_g").ToString))
            cm5.Parameters.AddWithValue("@code_k_dar", Trim(dt_var.Rows(0)("code_k").ToString))
            cm5.Parameters.AddWithValue("@code_m_dar", Trim(dt_var.Rows(0)("code_m").ToString))
            cm5.Parameters.AddWithValue("@code_t_dar", Trim(dt_var.Rows(0)("code_t").ToString))
            cm5.Parameters.AddWithValue("@code_t2_dar", Trim(dt_var.Rows(0)("code_t2").ToString))
            cm5.Parameters.AddWithValue("@code_goroh_d", Val(dt_var.Rows(0)("code_v1").ToString))
            cm5.Parameters.AddWithValue("@code_zirgoroh_d", Val(dt_var.Rows(0)("code_v2").ToString))
            ' vazeat is set to "1" on the cheque this path updates.
            cm5.Parameters.AddWithValue("@vazeat", "1")

            ' Unlike a failure of the closing insert, a failure here is only shown; the sub still
            ' stamps the order and closes the form.
            Try
                cm5.ExecuteNonQuery()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        'update code sanad dar hokmhayte pardakhte hogogh
        objDbfunctions.FunQry("update p_As_Pardakht_Hogog set sh_sanad='" & code_s & "' where code='" & Val(M_Frm_As_Pardakht_Hogog1A.t1.Text) & "' and salmali='" & id_salmali & "' and code_a='" & code_a _
                                      & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' The update above writes code_s into sh_sanad on every row of order t1 in this fiscal
        ' year and scope, including rows the account join dropped. code_s is then shown in t3 on
        ' the payment form.
        M_Frm_As_Pardakht_Hogog1A.t3.Text = code_s
        ' Closing the form is the last step. It is reached only after the closing line has been
        ' inserted.
        Me.Close()
    End Sub
#End Region


End Class
