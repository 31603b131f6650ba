' Builds the accounting voucher preview for one payroll run, chosen by the employment code in t1,
' the year in t3 and the month in c2. Before building anything, it checks that every computed
' employee and every branch has an account. If a voucher already saved under the run's noe_atf tag
' exists, its rows are reloaded. Otherwise it aggregates the payroll ledger and adds a rounding
' line. Account codes and names are resolved row by row, the rows go into DataGridView1 (or into
' DataGridView2 when testsabtk is set), and the totals in t7 to t9 and the toolbar state are then
' set from what was loaded.
Imports Fensaro
Partial Public Class M_Frm_As_Asnad_Riz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the voucher grid for the selected run. The path taken depends on c1, on whether a
    ''' saved voucher exists (t5 and tst) and on testsabtk. Each early Exit Sub leaves the grids
    ''' empty or partly filled and the totals cleared.
    ''' </summary>
    Sub db_show()
        ' Nothing runs until lode_aval is set, so calls that arrive before the form has finished
        ' loading are ignored.
        If Not lode_aval Then Exit Sub
        Dim dt As New DataTable
        ' The save button is turned off first, so every early exit below leaves it off. It is only
        ' turned back on at the end, when an unsaved voucher has rows.
        ToolStripButton10.Enabled = False
        Try
            ' Clearing is wrapped so that an exception from Rows.Clear does not stop the rebuild.
            ' The same grid is cleared again before it is refilled.
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try

        ' With auto-generation off, the designer columns stay in place, and the Rows.Add calls
        ' below fill them by position.
        DataGridView2.AutoGenerateColumns = False
        Try
            DataGridView2.Rows.Clear()
        Catch ex As Exception

        End Try
        ' The totals are cleared up front so that stale sums from the previous run never show next
        ' to a new, possibly empty grid.
        t7.Clear()
        t8.Clear()
        t9.Clear()

        If Not lode_aval Then Exit Sub

        ' Index 1 of c1 selects a different voucher kind, which db_showEydi builds entirely.
        ' Nothing below runs for it.
        If c1.SelectedIndex = 1 Then

            db_showEydi()
            Exit Sub

        End If

        ' First precondition: find payroll results for this employment code, year and month (month
        ' = c2 index + 1, so index 0 is month 1) whose employee has no p_ep_hasab row with
        ' code_ghp above zero. Any such employee blocks the voucher.
        dt = objDbfunctions.FunQry(" select code_p from p_M_Mohasebe_Hogog where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_estakhdam='" & t1.Text.Trim.Replace("'", "''") & "' and sal_jari='" & t3.Text.Trim.Replace("'", "''") & "'  and mah_jari='" & CStr(c2.SelectedIndex + 1).ToString & "'  and code_p not in (select code_p from p_ep_hasab where code_ghp > '0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ) ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' When testsabtk is set, message boxes are suppressed, but the method still stops.
            ' Focus goes back to t1 so the user can pick another run.
            If Not testsabtk Then Pmsgbox.ShowMessage(1, "برای برخی پرسنل حساب حقوق پراختنی انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        ' Second precondition: any branch in p_shobe whose code_g is 0 or null has no account, so
        ' its amounts could not be posted, and the build stops.
        dt = objDbfunctions.FunQry(" select code_shobe from p_shobe where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (code_g='0' or code_g is null) ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If Not testsabtk Then Pmsgbox.ShowMessage(1, "برای برخی شعب سازمانها حساب انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        Dim tst As Boolean = False
        ' noe_atf is a form-level field, not a local. It tags voucher lines with "shr_", the year
        ' text, the month as formatted by DateFunction.set_mah and the employment code. It is the
        ' only link between this run and a saved voucher, so the query below and any code that
        ' saves lines must build it the same way.
        noe_atf = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(CStr(c2.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text))

        ' This finds lines already saved under the tag for the current fiscal year and
        ' organisation keys, in line order. The code_hv and name_hv columns are selected empty so
        ' that the lookup loop can fill them.
        dt = objDbfunctions.FunQry("SELECT        sanad1.code_s, sanad1.date_s, sanad2.sharh_articl, '' AS code_hv, '' AS name_hv, sanad2.mab_bad AS bad, sanad2.mab_bas AS bas, sanad2.code_g, sanad2.code_k, sanad2.code_m,  sanad2.code_t, sanad2.code_t2, sanad2.code_goroh AS code_v1, sanad2.code_zirgoroh AS code_v2, sanad2.code_h, sanad2.code_m1, sanad2.code_m2, sanad2.code_m3  FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND   sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy where sanad2.noe_atf='" & noe_atf.Replace("'", "''") & "' and  sanad1.salmali='" & set_data.id_salmali & "'  and sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'  order by sanad2.r ", ClsFunction.DataType.DataTable)

        ' The voucher number, date and description come from the first row only. tst records that
        ' a saved voucher was found, which later keeps testsabtk mode from listing its rows.
        If dt.Rows.Count > 0 Then

            t5.Text = Trim(CStr(dt.Rows(0).Item(0).ToString))
            t4.Text = Trim(CStr(dt.Rows(0).Item(1).ToString))
            t6.Text = Trim(CStr(dt.Rows(0).Item(2).ToString))
            tst = True

        Else

            ' A new voucher gets a default date. t4 takes the value that MiladiToShamsi.tabdil
            ' builds from the year, month and day of dRemoteDate, and t5 is cleared, so
            ' Val(t5.Text) = 0 marks the voucher as unsaved below.
            t4.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
            t5.Clear()

            ' Ledger rows are grouped per account key, and each net balance is put on a single
            ' side. For example, with sum(bad) 500 and sum(bas) 200, bas − bad = −300 gives bad =
            ' 300, while bad − bas = 300 is not negative, so bas = 0. HAVING drops groups that net
            ' to zero, and ordering by noe2 first groups the lines by that column.
            dt = objDbfunctions.FunQry("SELECT        '' AS code_h, code_g, code_k, code_m, code_t, '' AS code_hv, '' AS name_hv, CASE WHEN SUM(bas) - SUM(bad) < '0' THEN abs(SUM(bas) - SUM(bad)) ELSE '0' END AS bad, CASE WHEN SUM(bad) - SUM(bas)    < '0' THEN abs(SUM(bas) - SUM(bad)) ELSE '0' END AS bas, noe2, code_t2, code_v1, code_v2, code_m1, code_m2, code_m3  From p_sanad_hogog_f('" & set_data.code_da & "','" & set_data.code_dy & "'," & set_data.id_salmali & "," & Val(t1.Text) & "," & Val(t3.Text) & "," & Val(c2.SelectedIndex) + 1 & ")    " & _
            " where code_g>0 and   code_g   is not null and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
            " group by code_g,code_k,code_m,code_t,noe2,code_t2,code_v1,code_v2,code_m1,code_m2,code_m3   " & _
            " HAVING       (sum(bad)- sum(bas)<>0)  order by  noe2,code_g,code_k,code_m,code_t,code_t2,code_v1,code_v2,code_m1,code_m2,code_m3 ", ClsFunction.DataType.DataTable)

        End If

        If dt.Rows.Count > 0 Then

            ' For each line, the account code and name are resolved from code_hasab. A linked
            ' account from code_hasabvabaste is appended only when code_v1 is above zero.
            For x As Integer = 0 To dt.Rows.Count - 1
                Dim j As String = ""
                Dim e As String = ""
                Try
                    ' Val followed by CStr turns each key into its numeric form, so an empty value
                    ' becomes "0" and leading zeros are dropped. The text then matches however the
                    ' key is stored in code_hasab.
                    j = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & CStr(Val(dt.Rows(x).Item("code_g").ToString)) & "' and code_k='" & CStr(Val(dt.Rows(x).Item("code_k").ToString)) & "' and code_m='" & CStr(Val(dt.Rows(x).Item("code_m").ToString)) & "' and code_t='" & CStr(Val(dt.Rows(x).Item("code_t").ToString)) & "' and code_t2='" & CStr(Val(dt.Rows(x).Item("code_t2").ToString)) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim()
                    e = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & CStr(Val(dt.Rows(x).Item("code_g").ToString)) & "' and code_k='" & CStr(Val(dt.Rows(x).Item("code_k").ToString)) & "' and code_m='" & CStr(Val(dt.Rows(x).Item("code_m").ToString)) & "' and code_t='" & CStr(Val(dt.Rows(x).Item("code_t").ToString)) & "' and code_t2='" & CStr(Val(dt.Rows(x).Item("code_t2").ToString)) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim()
                    ' code_h keeps only the base account code, taken before any linked code is
                    ' appended to j. It goes into a hidden grid column separately from the
                    ' combined code shown in code_hv.
                    dt.Rows(x).Item("code_h") = j
                    ' Lines with a linked account get a combined code, the base code directly
                    ' followed by the linked code, and a combined name with " - " between the two
                    ' names. code_v2 is matched against code_m in code_hasabvabaste.
                    If Val(dt.Rows(x).Item("code_v1").ToString) > 0 Then
                        j += objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & CStr(Val(dt.Rows(x).Item("code_v1").ToString)) & "' and code_m='" & CStr(Val(dt.Rows(x).Item("code_v2").ToString)) & "' and code_m1='" & CStr(Val(dt.Rows(x).Item("code_m1").ToString)) & "' and code_m2='" & CStr(Val(dt.Rows(x).Item("code_m2").ToString)) & "' and code_m3='" & CStr(Val(dt.Rows(x).Item("code_m3").ToString)) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String)
                        e = e & " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & CStr(Val(dt.Rows(x).Item("code_v1").ToString)) & "' and code_m='" & CStr(Val(dt.Rows(x).Item("code_v2").ToString)) & "' and code_m1='" & CStr(Val(dt.Rows(x).Item("code_m1").ToString)) & "' and code_m2='" & CStr(Val(dt.Rows(x).Item("code_m2").ToString)) & "' and code_m3='" & CStr(Val(dt.Rows(x).Item("code_m3").ToString)) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String)
                    End If
                Catch ex As Exception
                    If Not testsabtk Then Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' Any exception in the lookups stops the build, and ToolStripButton10 stays
                ' disabled.
                dt.Rows(x).Item("code_hv") = j
                dt.Rows(x).Item("name_hv") = e

            Next
        End If

        DataGridView1.AutoGenerateColumns = False
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        If dt.Rows.Count > 0 Then

            For X As Integer = 0 To dt.Rows.Count - 1
                ' Cell order follows the grid's designer columns. Code and name come first, then
                ' debit (cell 2) and credit (cell 3), the account keys, code_h and the three m
                ' keys. The totals loop reads cells 2 and 3 by index.
                If Not testsabtk Then DataGridView1.Rows.Add(dt.Rows(X).Item("code_hv").ToString.Trim, dt.Rows(X).Item("name_hv").ToString.Trim, Val(dt.Rows(X).Item("bad").ToString.Trim), Val(dt.Rows(X).Item("bas").ToString.Trim), Val(dt.Rows(X).Item("code_g").ToString.Trim), Val(dt.Rows(X).Item("code_k").ToString.Trim), Val(dt.Rows(X).Item("code_m").ToString.Trim), Val(dt.Rows(X).Item("code_t").ToString.Trim), Val(dt.Rows(X).Item("code_t2").ToString.Trim), Val(dt.Rows(X).Item("code_v1").ToString().Trim), Val(dt.Rows(X).Item("code_v2").ToString.Trim), dt.Rows(X).Item("code_h").ToString.Trim, Val(dt.Rows(X).Item("code_m1").ToString.Trim), Val(dt.Rows(X).Item("code_m2").ToString.Trim), Val(dt.Rows(X).Item("code_m3").ToString.Trim))
                ' In testsabtk mode, rows go to DataGridView2 instead, and only when no saved
                ' voucher exists. This keeps an already saved voucher from being listed there
                ' again.
                If testsabtk Then If Not tst Then DataGridView2.Rows.Add(dt.Rows(X).Item("code_hv").ToString.Trim, dt.Rows(X).Item("name_hv").ToString.Trim, Val(dt.Rows(X).Item("bad").ToString.Trim), Val(dt.Rows(X).Item("bas").ToString.Trim), Val(dt.Rows(X).Item("code_g").ToString.Trim), Val(dt.Rows(X).Item("code_k").ToString.Trim), Val(dt.Rows(X).Item("code_m").ToString.Trim), Val(dt.Rows(X).Item("code_t").ToString.Trim), Val(dt.Rows(X).Item("code_t2").ToString.Trim), Val(dt.Rows(X).Item("code_v1").ToString().Trim), Val(dt.Rows(X).Item("code_v2").ToString.Trim), dt.Rows(X).Item("code_h").ToString.Trim, Val(dt.Rows(X).Item("code_m1").ToString.Trim), Val(dt.Rows(X).Item("code_m2").ToString.Trim), Val(dt.Rows(X).Item("code_m3").ToString.Trim))
            Next
        End If
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

        Dim maxdb As Double = Nothing
        Dim maxbs As Double = Nothing
        If DataGridView1.Rows.Count > 0 Then

            For x As Integer = 0 To DataGridView1.Rows.Count - 1

                maxdb += Val(DataGridView1.Rows(x).Cells(2).Value.ToString)
                maxbs += Val(DataGridView1.Rows(x).Cells(3).Value.ToString)
            Next
        End If

        Dim dt1 As New DataTable
        Dim err1 As String = ""
        ' This fetches one configured benefit row by its fixed name, together with its account
        ' keys. Its account becomes the counter-account for the payroll rounding amount. The
        ' joined code_hv and name_hv are overwritten by the lookups below.
        dt1 = objDbfunctions.FunQry("SELECT        TOP (1)serch_hasab_vabaste.code_hv, serch_hasab_vabaste.name_hv, p_av_moarefi_mazaya.code_g, p_av_moarefi_mazaya.code_k, p_av_moarefi_mazaya.code_m,  p_av_moarefi_mazaya.code_t, p_av_moarefi_mazaya.code_t2, p_av_moarefi_mazaya.code_v1, p_av_moarefi_mazaya.code_v2, p_av_moarefi_mazaya.code_m1, p_av_moarefi_mazaya.code_m2, p_av_moarefi_mazaya.code_m3, '' as code_h  FROM            p_av_moarefi_mazaya LEFT OUTER JOIN   serch_hasab_vabaste ON p_av_moarefi_mazaya.code_a = serch_hasab_vabaste.code_a AND p_av_moarefi_mazaya.code_sh = serch_hasab_vabaste.code_sh AND    p_av_moarefi_mazaya.code_b = serch_hasab_vabaste.code_b AND p_av_moarefi_mazaya.code_da = " & _
        "serch_hasab_vabaste.code_da AND    p_av_moarefi_mazaya.code_dy = serch_hasab_vabaste.code_dy AND p_av_moarefi_mazaya.code_g = serch_hasab_vabaste.code_g AND   p_av_moarefi_mazaya.code_k = serch_hasab_vabaste.code_k AND p_av_moarefi_mazaya.code_m = serch_hasab_vabaste.code_m AND    p_av_moarefi_mazaya.code_t = " & _
        "serch_hasab_vabaste.code_t AND p_av_moarefi_mazaya.code_t2 = serch_hasab_vabaste.code_t2 AND   p_av_moarefi_mazaya.code_v1 = serch_hasab_vabaste.code_groh " & _
        "And p_av_moarefi_mazaya.code_v2 = serch_hasab_vabaste.code_zirgroh  And p_av_moarefi_mazaya.code_m1 = serch_hasab_vabaste.code_m1   And p_av_moarefi_mazaya.code_m2 = serch_hasab_vabaste.code_m2   And p_av_moarefi_mazaya.code_m3 = serch_hasab_vabaste.code_m3   WHERE        (p_av_moarefi_mazaya.name_mazaya = N'رند کردن حقوق') and p_av_moarefi_mazaya.code_a='" & set_data.code_a & "'  and p_av_moarefi_mazaya.code_sh='" & set_data.code_sh & "' and p_av_moarefi_mazaya.code_b='" & set_data.code_b & "' and p_av_moarefi_mazaya.code_da='" & set_data.code_da & "' and p_av_moarefi_mazaya.code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

        If dt1.Rows.Count > 0 Then

            For x As Integer = 0 To dt1.Rows.Count - 1
                Dim j As String = ""
                Dim e As String = ""
                ' Lookup failures here do not stop the method. The message is kept in err1 and
                ' only reported if a rounding line is actually needed.
                Try
                    j = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & CStr(Val(dt1.Rows(x).Item("code_g").ToString)) & "' and code_k='" & CStr(Val(dt1.Rows(x).Item("code_k").ToString)) & "' and code_m='" & CStr(Val(dt1.Rows(x).Item("code_m").ToString)) & "' and code_t='" & CStr(Val(dt1.Rows(x).Item("code_t").ToString)) & "' and code_t2='" & CStr(Val(dt1.Rows(x).Item("code_t2").ToString)) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim()
                    e = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & CStr(Val(dt1.Rows(x).Item("code_g").ToString)) & "' and code_k='" & CStr(Val(dt1.Rows(x).Item("code_k").ToString)) & "' and code_m='" & CStr(Val(dt1.Rows(x).Item("code_m").ToString)) & "' and code_t='" & CStr(Val(dt1.Rows(x).Item("code_t").ToString)) & "' and code_t2='" & CStr(Val(dt1.Rows(x).Item("code_t2").ToString)) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String).ToString.Trim()
                    dt1.Rows(x).Item("code_h") = j

                    If Val(dt1.Rows(x).Item("code_v1").ToString) > 0 Then
                        j += objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & CStr(Val(dt1.Rows(x).Item("code_v1").ToString)) & "' and code_m='" & CStr(Val(dt1.Rows(x).Item("code_v2").ToString)) & "' and code_m1='" & CStr(Val(dt1.Rows(x).Item("code_m1").ToString)) & "' and code_m2='" & CStr(Val(dt1.Rows(x).Item("code_m2").ToString)) & "' and code_m3='" & CStr(Val(dt1.Rows(x).Item("code_m3").ToString)) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String)
                        e = e & " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & CStr(Val(dt1.Rows(x).Item("code_v1").ToString)) & "' and code_m='" & CStr(Val(dt1.Rows(x).Item("code_v2").ToString)) & "' and code_m1='" & CStr(Val(dt1.Rows(x).Item("code_m1").ToString)) & "' and code_m2='" & CStr(Val(dt1.Rows(x).Item("code_m2").ToString)) & "' and code_m3='" & CStr(Val(dt1.Rows(x).Item("code_m3").ToString)) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.String)
                    End If


                Catch ex As Exception
                    ' Only the last failure message survives. Since the query takes TOP (1), there
                    ' is at most one row anyway.
                    err1 = ex.Message
                End Try
                dt1.Rows(x).Item("code_hv") = j
                dt1.Rows(x).Item("name_hv") = e

            Next

        End If

        Dim dt2 As New DataTable
        Dim kol As Double = 0
        ' kol is the sum of the rounding amounts that the payroll function returned for this run.
        ' It decides whether a rounding line is added and on which side.
        dt2 = objDbfunctions.FunQry("select sum(magdar) from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'  ," & Val(t1.Text) & "," & Val(t3.Text) & "," & Val(c2.SelectedIndex) + 1 & ")   where noe_amalkar='round'   " & _
            " and   code_a='" & set_data.code_a & "'  and    code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' A null sum becomes an empty string, and Val turns that into 0, so a run with no rounding
        ' rows adds no line.
        If dt2.Rows.Count > 0 Then kol += Val(dt2.Rows(0).Item(0).ToString)
        ' A rounding line is added only when the account is configured, the rounding total is
        ' non-zero and the voucher is not saved yet. A saved voucher already holds its own
        ' rounding line.
        If dt1.Rows.Count > 0 And kol <> 0 And Val(t5.Text) = 0 Then
            ' A rounding line whose account lookup failed stops the build.
            If err1 <> "" Then
                If Not testsabtk Then Pmsgbox.ShowMessage(1, err1, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.Rows.Clear()
                DataGridView2.Rows.Clear()
                Exit Sub
            End If
            ' A positive total goes to debit and a negative one to credit, both as whole numbers.
            ' Math.Round rounds halves to even, so kol = 1234.5 gives 1234 and kol = −437.6 gives
            ' a credit of 438.
            If kol > 0 Then
                If Not testsabtk Then DataGridView1.Rows.Add(dt1.Rows(0).Item("code_hv").ToString.Trim, dt1.Rows(0).Item("name_hv").ToString.Trim, Math.Abs(Math.Round(kol)), 0, Val(dt1.Rows(0).Item("code_g").ToString.Trim), Val(dt1.Rows(0).Item("code_k").ToString.Trim), Val(dt1.Rows(0).Item("code_m").ToString.Trim), Val(dt1.Rows(0).Item("code_t").ToString.Trim), Val(dt1.Rows(0).Item("code_t2").ToString.Trim), Val(dt1.Rows(0).Item("code_v1").ToString.Trim), Val(dt1.Rows(0).Item("code_v2").ToString.Trim), dt1.Rows(0).Item("code_h").ToString.Trim, dt1.Rows(0).Item("code_m1").ToString.Trim, dt1.Rows(0).Item("code_m2").ToString.Trim, dt1.Rows(0).Item("code_m3").ToString.Trim)
                If testsabtk Then If Not tst Then DataGridView2.Rows.Add(dt1.Rows(0).Item("code_hv").ToString.Trim, dt1.Rows(0).Item("name_hv").ToString.Trim, Math.Abs(Math.Round(Val(kol))), 0, Val(dt1.Rows(0).Item("code_g").ToString.Trim), Val(dt1.Rows(0).Item("code_k").ToString.Trim), Val(dt1.Rows(0).Item("code_m").ToString.Trim), Val(dt1.Rows(0).Item("code_t").ToString.Trim), Val(dt1.Rows(0).Item("code_t2").ToString.Trim), Val(dt1.Rows(0).Item("code_v1").ToString.Trim), Val(dt1.Rows(0).Item("code_v2").ToString.Trim), dt1.Rows(0).Item("code_h").ToString.Trim, dt1.Rows(0).Item("code_m1").ToString.Trim, dt1.Rows(0).Item("code_m2").ToString.Trim, dt1.Rows(0).Item("code_m3").ToString.Trim)
            ElseIf Val(kol) < 0 Then
                If Not testsabtk Then DataGridView1.Rows.Add(dt1.Rows(0).Item("code_hv").ToString.Trim, dt1.Rows(0).Item("name_hv").ToString.Trim, 0, Math.Abs(Math.Round(kol)), Val(dt1.Rows(0).Item("code_g").ToString.Trim), Val(dt1.Rows(0).Item("code_k").ToString.Trim), Val(dt1.Rows(0).Item("code_m").ToString.Trim), Val(dt1.Rows(0).Item("code_t").ToString.Trim), Val(dt1.Rows(0).Item("code_t2").ToString.Trim), Val(dt1.Rows(0).Item("code_v1").ToString().Trim), Val(dt1.Rows(0).Item("code_v2").ToString.Trim), dt1.Rows(0).Item("code_h").ToString.Trim, dt1.Rows(0).Item("code_m1").ToString.Trim, dt1.Rows(0).Item("code_m2").ToString.Trim, dt1.Rows(0).Item("code_m3").ToString.Trim)
                If testsabtk Then If Not tst Then DataGridView2.Rows.Add(dt1.Rows(0).Item("code_hv").ToString.Trim, dt1.Rows(0).Item("name_hv").ToString.Trim, 0, Math.Abs(Math.Round(kol)), Val(dt1.Rows(0).Item("code_g").ToString.Trim), Val(dt1.Rows(0).Item("code_k").ToString.Trim), Val(dt1.Rows(0).Item("code_m").ToString.Trim), Val(dt1.Rows(0).Item("code_t").ToString.Trim), Val(dt1.Rows(0).Item("code_t2").ToString.Trim), Val(dt1.Rows(0).Item("code_v1").ToString().Trim), Val(dt1.Rows(0).Item("code_v2").ToString.Trim), dt1.Rows(0).Item("code_h").ToString.Trim, dt1.Rows(0).Item("code_m1").ToString.Trim, dt1.Rows(0).Item("code_m2").ToString.Trim, dt1.Rows(0).Item("code_m3").ToString.Trim)
            End If

        End If
        maxdb = Nothing
        maxbs = Nothing

        ' In testsabtk mode, the work ends once DataGridView2 is filled. Totals, button states and
        ' messages apply only to the interactive grid.
        If testsabtk Then Exit Sub

        If DataGridView1.Rows.Count > 0 Then

            ' The totals are summed from the grid rather than from dt, so they include the
            ' rounding line added above.
            For x As Integer = 0 To DataGridView1.Rows.Count - 1

                maxdb += Val(DataGridView1.Rows(x).Cells(2).Value.ToString)
                maxbs += Val(DataGridView1.Rows(x).Cells(3).Value.ToString)
            Next
        End If

        ' t9 holds the imbalance. With debits of 10,000 and credits of 9,562 it shows 438, and it
        ' is 0 when the voucher balances.
        t7.Text = maxdb
        t8.Text = maxbs
        t9.Text = maxdb - maxbs
        ' A saved voucher (t5 above zero) can only be used through buttons 11 and 17, with date
        ' and description locked. A new voucher enables button 10 and leaves those fields
        ' editable.
        If Val(t5.Text) > 0 Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = True
            ToolStripButton17.Enabled = True
            t6.Enabled = False
            t4.Enabled = False
        Else
            ToolStripButton17.Enabled = False
            ToolStripButton10.Enabled = True
            ToolStripButton11.Enabled = False
            t6.Enabled = True
            t4.Enabled = True
        End If
        ' An empty grid disables all three buttons, whatever the saved state, because there is
        ' nothing to save or act on.
        If DataGridView1.Rows.Count < 1 Then
            ToolStripButton17.Enabled = False
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If
        ' The warning says that payroll has not been calculated for this month. It is shown only
        ' when no line was built.
        If DataGridView1.Rows.Count < 1 Then Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) Else Exit Sub

    End Sub
End Class
