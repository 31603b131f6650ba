' Builds or reloads the accounting voucher for an employee bonus run and shows it in the grids of
' the M_Frm_As_Asnad_Riz form. Three inputs select the run: t1 holds the employment code, t3 the
' year, and the combo c2 the month, whose 1-based index goes into every query. Saved voucher lines
' are found through a key built into noe_atf. When no saved lines exist, new lines are derived
' from the bonus calculation tables. The shared flag testsabtk switches to a silent mode that
' fills DataGridView2 instead of DataGridView1 and skips messages, totals and button states.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class M_Frm_As_Asnad_Riz
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows the bonus voucher for the employment code, year and month on the form. If a voucher is
    ''' already saved under the matching key, its lines are loaded. Otherwise a bonus debit, a tax
    ''' credit and net-pay credits per account are built. Then totals and button states are set. Any
    ''' exception ends the method with an error message, so grids and fields can be left partly filled.
    ''' </summary>
    Private Sub db_showEydi()
        ' Running debit (g) and credit (h) totals over DataGridView1. As locals they start at 0 on
        ' each call, and only the final block adds to them.
        Dim g, h As Double

        ' Every query and grid step sits in this one Try, so a failure at any point jumps to the
        ' closing handler, and rows already added to a grid stay there.
        Try
            Dim dt_mohasebeEydi As DataTable = New DataTable
            Dim dt_Sabtdaramadi As DataTable = New DataTable
            Dim DT_EYDI As DataTable

            Dim K, R As Integer
            Dim code_h, name_h As String
            Dim K1, R1, J As Integer
            Dim DT_EYDI2 As DataTable
            Dim code_h2, name_h2 As String

            Dim K2, K3 As Integer
            Dim code_h3, name_h3 As String
            Dim code_h4, name_h4 As String

            DT_EYDI = New DataTable

            ' Sums net pay (KhalasPay, column index 0 of each row) per distinct account key. Only
            ' calculation lines with positive net pay count, and their header must match the
            ' employment code, year and month and have sabt = '1'. Single quotes in the text box
            ' values are doubled before they are spliced into the SQL. code_hv, name_hv and code_h
            ' start empty and code_m1..code_m3 start at 0 for the lookup loop below.
            DT_EYDI = objDbfunctions.FunQry("SELECT        SUM(p_M_Mohasebe_Eydi.KhalasPay) AS KhalasPay, p_ep_hasab.code_ghp as code_g , p_ep_hasab.code_khp as code_k , p_ep_hasab.code_mhp as code_m , p_ep_hasab.code_thp as code_t, p_ep_hasab.code_t2hp as code_t2,    p_ep_hasab.code_V1hp as code_v1, p_ep_hasab.code_V2hp as code_v2, '' AS code_hv, '' AS name_hv, '' AS code_h,0 as code_m1,0 as code_m2,0 as code_m3 FROM            p_M_Mohasebe_Eydi INNER JOIN    p_ep_hasab ON p_M_Mohasebe_Eydi.code_p = p_ep_hasab.code_p  WHERE        (p_M_Mohasebe_Eydi.KhalasPay > '0')   and p_M_Mohasebe_Eydi. Id In (select Id from p_M_Mohasebe_EydiSarbarg  where  code_estakhdam='" & CType(t1, TextBox).Text.Trim.Replace("'", "''") & "' and sal_jari='" & CType(t3, TextBox).Text.Trim.Replace("'", "''") & "' and mah_jari='" & CType(c2, ComboBox).SelectedIndex + 1 & "' and sabt ='1')   GROUP BY p_ep_hasab.code_ghp, p_ep_hasab.code_khp, p_ep_hasab.code_mhp, p_ep_hasab.code_thp, p_ep_hasab.code_t2hp, p_ep_hasab.code_V1hp, p_ep_hasab.code_V2hp ", ClsFunction.DataType.DataTable)
            ' With no grouped rows the loop is skipped, and the method then stops at the empty
            ' check further down, before any voucher lines are read.
            If DT_EYDI.Rows.Count > 0 Then
                ' Each grouped account gets its display code and name. If a lookup throws, the
                ' error is passed on and ends the method.
                For K3 = 0 To DT_EYDI.Rows.Count - 1
                    ' Reset per row so a code or name from the previous account can't carry into
                    ' this one.
                    code_h3 = ""
                    name_h3 = ""
                    Try
                        ' Val turns each stored key part into a number, so a blank or null part
                        ' becomes 0 in the WHERE clause. The same filter on fiscal year and the
                        ' set_data company fields is repeated in every account lookup of this
                        ' method.
                        code_h3 = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(DT_EYDI.Rows(K3)("code_g").ToString) & "' and code_k='" & Val(DT_EYDI.Rows(K3)("code_k").ToString) & "' and code_m='" & Val(DT_EYDI.Rows(K3)("code_m").ToString) & "' and code_t='" & Val(DT_EYDI.Rows(K3)("code_t").ToString) & "' and code_t2='" & Val(DT_EYDI.Rows(K3)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                        name_h3 = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(DT_EYDI.Rows(K3)("code_g").ToString) & "' and code_k='" & Val(DT_EYDI.Rows(K3)("code_k").ToString) & "' and code_m='" & Val(DT_EYDI.Rows(K3)("code_m").ToString) & "' and code_t='" & Val(DT_EYDI.Rows(K3)("code_t").ToString) & "' and code_t2='" & Val(DT_EYDI.Rows(K3)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim
                        ' code_h keeps only the main account code, stored before the linked code
                        ' is appended, while code_hv gets the combined form; the grids receive
                        ' both.
                        DT_EYDI.Rows(K3)("code_h") = code_h3
                        ' A linked account is added only when code_v1 is positive. Its code is
                        ' appended directly to the main code and its name after " - ", so main
                        ' code "A1" with linked code "07" gives code_hv "A107".
                        If Val(DT_EYDI.Rows(K3)("code_v1").ToString) > 0 Then
                            code_h3 = code_h3 + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(DT_EYDI.Rows(K3)("code_v1").ToString) & "' and code_m='" & Val(DT_EYDI.Rows(K3)("code_v2").ToString) & "' and code_m1='" & Val(DT_EYDI.Rows(K3)("code_m1").ToString) & "' and code_m2='" & Val(DT_EYDI.Rows(K3)("code_m2").ToString) & "' and code_m3='" & Val(DT_EYDI.Rows(K3)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)
                            name_h3 = name_h3 + " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(DT_EYDI.Rows(K3)("code_v1").ToString) & "' and code_m='" & Val(DT_EYDI.Rows(K3)("code_v2").ToString) & "' and code_m1='" & Val(DT_EYDI.Rows(K3)("code_m1").ToString) & "' and code_m2='" & Val(DT_EYDI.Rows(K3)("code_m2").ToString) & "' and code_m3='" & Val(DT_EYDI.Rows(K3)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)

                        End If
                    Catch ex As Exception
                        ' Rethrowing ends the whole method through the outer handler, so the
                        ' code_hv and name_hv assignments below are reached only when every lookup
                        ' succeeded.
                        Throw
                    End Try
                    DT_EYDI.Rows(K3)("code_hv") = code_h3
                    DT_EYDI.Rows(K3)("name_hv") = name_h3

                Next

            End If
            ' SUM without GROUP BY returns one row even when nothing matches, holding null in that
            ' case. Val of that text is then 0, and the later "> 0" tests rely on this rather than
            ' on the row count. This query totals positive Mablag under the same header filter.
            dt_mohasebeEydi = objDbfunctions.FunQry("select sum(Mablag) from p_M_Mohasebe_Eydi  where   Mablag>'0'   and  Id In (select Id from p_M_Mohasebe_EydiSarbarg where   code_estakhdam='" & CType(t1, TextBox).Text.Trim.Replace("'", "''") & "' and sal_jari='" & CType(t3, TextBox).Text.Trim.Replace("'", "''") & "' and mah_jari='" & CType(c2, ComboBox).SelectedIndex + 1 & "' and sabt ='1')", ClsFunction.DataType.DataTable)
            ' Same shape as the query above, over positive Maliayat; this total becomes the single
            ' Maliayat credit line.
            dt_Sabtdaramadi = objDbfunctions.FunQry("select sum(Maliayat) from p_M_Mohasebe_Eydi  where   Maliayat>'0'   and  Id In (select Id from p_M_Mohasebe_EydiSarbarg where  code_estakhdam='" & CType(t1, TextBox).Text.Trim.Replace("'", "''") & "' and  sal_jari='" & CType(t3, TextBox).Text.Trim.Replace("'", "''") & "' and mah_jari='" & CType(c2, ComboBox).SelectedIndex + 1 & "' and sabt ='1')", ClsFunction.DataType.DataTable)

            ' DataGridView2 is emptied on every call, and any exception from clearing it is
            ' ignored. DataGridView1 is not cleared in this method, so rows already in it stay and
            ' are counted in the totals.
            Try
                DataGridView2.Rows.Clear()
            Catch ex As Exception

            End Try
            ' Turning off generated columns keeps the designed columns. The object arrays added
            ' below must follow their order: display code, name, debit, credit, then the account
            ' key fields.
            DataGridView2.AutoGenerateColumns = False

            ' No net pay for the selection ends the method even if a voucher was saved. Outside
            ' silent mode an error message is shown, and focus returns to the employment code box.
            If DT_EYDI.Rows.Count < 1 Then
                If testsabtk = False Then
                    Pmsgbox.ShowMessage(1, "برای ماه فوق عیدی محاسبه نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                CType(t1, Control).Focus()
                Exit Sub
            End If
            DataGridView1.AutoGenerateColumns = False
            ' Builds the key under which voucher lines for this run are stored: "shrEidi_" + year
            ' + "_" + set_mah of the 1-based month + "_" + employment code. For example, year text
            ' "Y", a set_mah result "M" and code "12" give "shrEidi_Y_M_12". A different format
            ' would not match lines saved under the old key.
            noe_atf = Trim("shrEidi_" + Trim(CType(t3, TextBox).Text) + "_" + set_mah(CType(c2, ComboBox).SelectedIndex + 1).ToString + "_" + Trim(CType(t1, TextBox).Text))
            ' Reads saved lines in stored order (sanad2.r), joining header and line on fiscal
            ' year, voucher number and all company fields. Columns 0, 1 and 2 (code_s, date_s,
            ' sharh_articl) are read by position below, so their place in the SELECT matters.
            dt = objDbfunctions.FunQry("SELECT         sanad1.code_s, sanad1.date_s, sanad2.sharh_articl, '' AS code_hv, '' AS name_hv, sanad2.mab_bad AS bad, sanad2.mab_bas AS bas, sanad2.code_g, sanad2.code_k, sanad2.code_m,  sanad2.code_t, sanad2.code_t2, sanad2.code_goroh AS code_v1, sanad2.code_zirgoroh AS code_v2, sanad2.code_h, sanad2.code_m1, sanad2.code_m2, sanad2.code_m3  FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND   sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy where sanad2.noe_atf='" & noe_atf.Replace("'", "''") & "' and  sanad1.salmali='" & set_data.id_salmali & "'  and sanad1.code_a='" & set_data.code_a & "'  and sanad1.code_sh='" & set_data.code_sh & "' and sanad1.code_b='" & set_data.code_b & "' and sanad1.code_da='" & set_data.code_da & "' and sanad1.code_dy='" & set_data.code_dy & "'  order by sanad2.r ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Same code and name resolution as for DT_EYDI; it overwrites the code_h read from
                ' sanad2 with the one found in code_hasab.
                For R = 0 To dt.Rows.Count - 1
                    code_h = ""
                    name_h = ""
                    Try
                        code_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(dt.Rows(R)("code_g").ToString) & "' and code_k='" & Val(dt.Rows(R)("code_k").ToString) & "' and code_m='" & Val(dt.Rows(R)("code_m").ToString) & "' and code_t='" & Val(dt.Rows(R)("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(R)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                        name_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(dt.Rows(R)("code_g").ToString) & "' and code_k='" & Val(dt.Rows(R)("code_k").ToString) & "' and code_m='" & Val(dt.Rows(R)("code_m").ToString) & "' and code_t='" & Val(dt.Rows(R)("code_t").ToString) & "' and code_t2='" & Val(dt.Rows(R)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                        dt.Rows(R)("code_h") = code_h
                        If Val(dt.Rows(R)("code_v1").ToString) > 0 Then
                            code_h = code_h + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(R)("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(R)("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(R)("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(R)("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(R)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)
                            name_h = name_h + " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(dt.Rows(R)("code_v1").ToString) & "' and code_m='" & Val(dt.Rows(R)("code_v2").ToString) & "' and code_m1='" & Val(dt.Rows(R)("code_m1").ToString) & "' and code_m2='" & Val(dt.Rows(R)("code_m2").ToString) & "' and code_m3='" & Val(dt.Rows(R)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)

                        End If
                    Catch ex As Exception
                        Throw
                    End Try
                    dt.Rows(R)("code_hv") = code_h
                    dt.Rows(R)("name_hv") = name_h

                Next

            End If
            ' A saved voucher takes precedence. Its first line fills t5, t4 and t6, and its lines
            ' are shown as stored instead of being recomputed from the bonus tables.
            If dt.Rows.Count > 0 Then
                CType(t5, TextBox).Text = Trim(dt.Rows(0)(0).ToString)
                CType(t4, TextBox).Text = Trim(dt.Rows(0)(1).ToString)
                CType(t6, TextBox).Text = Trim(dt.Rows(0)(2).ToString)
                For R1 = 0 To dt.Rows.Count - 1
                    If testsabtk = False Then
                        ' Amounts and numeric key fields pass through Val, so null or non-numeric
                        ' values show as 0.
                        DataGridView1.Rows.Add(New Object() {dt.Rows(R1)("code_hv").ToString.Trim, dt.Rows(R1)("name_hv").ToString.Trim, Val(dt.Rows(R1)("bad").ToString.Trim), Val(dt.Rows(R1)("bas").ToString.Trim), Val(dt.Rows(R1)("code_g").ToString.Trim), Val(dt.Rows(R1)("code_k").ToString.Trim), Val(dt.Rows(R1)("code_m").ToString.Trim), Val(dt.Rows(R1)("code_t").ToString.Trim), Val(dt.Rows(R1)("code_t2").ToString.Trim), Val(dt.Rows(R1)("code_v1").ToString.Trim), Val(dt.Rows(R1)("code_v2").ToString.Trim), dt.Rows(R1)("code_h").ToString.Trim, Val(dt.Rows(R1)("code_m1").ToString.Trim), Val(dt.Rows(R1)("code_m2").ToString.Trim), Val(dt.Rows(R1)("code_m3").ToString.Trim)})
                    End If
                Next

            Else
                ' With no saved voucher, the date box gets dRemoteDate converted by tabdil, and t5
                ' is cleared. Val(t5) is then 0, which later selects the unsaved button state.
                CType(t4, TextBox).Text = tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
                CType(t5, TextBoxBase).Clear()

                DT_EYDI2 = New DataTable
                ' The SUM query always yields a row, so this branch runs whenever the query
                ' succeeds; the amount itself is tested further down.
                If (dt_mohasebeEydi.Rows.Count > 0) Then
                    ' Takes the first account whose name_mazaya equals the N'...' literal for this
                    ' employment code. Only row 0 of the result is used when the line is added.
                    DT_EYDI2 = objDbfunctions.FunQry(" select top(1) code_g,code_k,code_m,code_t,code_t2,code_v1,code_v2,code_m1,code_m2,code_m3 ,'' as code_hv,'' as name_hv,'' as code_h from  p_mazaya_estekhdam_hesab where   name_mazaya =N'عیدی و پاداش' and code_estekhdam='" & CType(t1, TextBox).Text.Replace("'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    If DT_EYDI2.Rows.Count > 0 Then
                        For K2 = 0 To DT_EYDI2.Rows.Count - 1

                            code_h2 = ""
                            name_h2 = ""
                            Try
                                code_h2 = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(DT_EYDI2.Rows(K2)("code_g").ToString) & "' and code_k='" & Val(DT_EYDI2.Rows(K2)("code_k").ToString) & "' and code_m='" & Val(DT_EYDI2.Rows(K2)("code_m").ToString) & "' and code_t='" & Val(DT_EYDI2.Rows(K2)("code_t").ToString) & "' and code_t2='" & Val(DT_EYDI2.Rows(K2)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                                name_h2 = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(DT_EYDI2.Rows(K2)("code_g").ToString) & "' and code_k='" & Val(DT_EYDI2.Rows(K2)("code_k").ToString) & "' and code_m='" & Val(DT_EYDI2.Rows(K2)("code_m").ToString) & "' and code_t='" & Val(DT_EYDI2.Rows(K2)("code_t").ToString) & "' and code_t2='" & Val(DT_EYDI2.Rows(K2)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim
                                DT_EYDI2.Rows(K2)("code_h") = code_h2
                                If Val(DT_EYDI2.Rows(K2)("code_v1").ToString) > 0 Then
                                    code_h2 = code_h2 + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(DT_EYDI2.Rows(K2)("code_v1").ToString) & "' and code_m='" & Val(DT_EYDI2.Rows(K2)("code_v2").ToString) & "' and code_m1='" & Val(DT_EYDI2.Rows(K2)("code_m1").ToString) & "' and code_m2='" & Val(DT_EYDI2.Rows(K2)("code_m2").ToString) & "' and code_m3='" & Val(DT_EYDI2.Rows(K2)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)
                                    name_h2 = name_h2 + " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(DT_EYDI2.Rows(K2)("code_v1").ToString) & "' and code_m='" & Val(DT_EYDI2.Rows(K2)("code_v2").ToString) & "' and code_m1='" & Val(DT_EYDI2.Rows(K2)("code_m1").ToString) & "' and code_m2='" & Val(DT_EYDI2.Rows(K2)("code_m2").ToString) & "' and code_m3='" & Val(DT_EYDI2.Rows(K2)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)

                                End If
                            Catch ex As Exception
                                ' A failed lookup is tolerated only when the Mablag total is not
                                ' positive, because then no line is added from this row. With a
                                ' positive total, the error ends the method.
                                If Val(dt_mohasebeEydi.Rows(0)(0).ToString.Trim) > 0 Then Throw
                            End Try
                            DT_EYDI2.Rows(K2)("code_hv") = code_h2
                            DT_EYDI2.Rows(K2)("name_hv") = name_h2

                        Next

                    End If

                    ' The debit line needs both a found account and a positive total. It carries
                    ' the Mablag sum as debit and 0 as credit, so a total of 1000 gives a line of
                    ' 1000/0.
                    If (DT_EYDI2.Rows.Count > 0 And Val(dt_mohasebeEydi.Rows(0)(0).ToString.Trim) > 0) Then

                        ' In silent mode the line goes to DataGridView2, leaving DataGridView1 as
                        ' it was.
                        If testsabtk = False Then

                            DataGridView1.Rows.Add(New Object() {DT_EYDI2.Rows(0)("code_hv").ToString.Trim, DT_EYDI2.Rows(0)("name_hv").ToString.Trim, Val(dt_mohasebeEydi.Rows(0)(0).ToString.Trim), 0, Val(DT_EYDI2.Rows(0)("code_g").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_k").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_m").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_t").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_t2").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_v1").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_v2").ToString.Trim), DT_EYDI2.Rows(0)("code_h").ToString.Trim, DT_EYDI2.Rows(0)("code_m1").ToString.Trim, DT_EYDI2.Rows(0)("code_m2").ToString.Trim, DT_EYDI2.Rows(0)("code_m3").ToString.Trim})
                        Else
                            ' Here code_m1..code_m3 are passed as trimmed text rather than through
                            ' Val.
                            DataGridView2.Rows.Add(New Object() {DT_EYDI2.Rows(0)("code_hv").ToString.Trim, DT_EYDI2.Rows(0)("name_hv").ToString.Trim, Val(dt_mohasebeEydi.Rows(0)(0).ToString.Trim), 0, Val(DT_EYDI2.Rows(0)("code_g").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_k").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_m").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_t").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_t2").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_v1").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_v2").ToString.Trim), DT_EYDI2.Rows(0)("code_h").ToString.Trim, DT_EYDI2.Rows(0)("code_m1").ToString.Trim, DT_EYDI2.Rows(0)("code_m2").ToString.Trim, DT_EYDI2.Rows(0)("code_m3").ToString.Trim})
                        End If
                    End If
                End If
                If (dt_Sabtdaramadi.Rows.Count > 0) Then
                    ' DT_EYDI2 is reused, and the bonus account result is replaced. The new row is
                    ' the first account of an organization linked to the deduction named by the
                    ' N'...' literal, with code_m1..code_m3 fixed at 0.
                    DT_EYDI2 = objDbfunctions.FunQry(" select top(1) code_g,code_k,code_m,code_t,code_t2,code_v1,code_v2,0 as code_m1,0 as code_m2,0 as code_m3 ,'' as code_hv,'' as name_hv,'' as code_h from  p_sazeman_show where    code_sazeman in(select code_sazeman from p_av_moarefi_kosorat where name_kosorat=N'مالیات')   ", ClsFunction.DataType.DataTable)
                    If DT_EYDI2.Rows.Count > 0 Then
                        For K1 = 0 To DT_EYDI2.Rows.Count - 1

                            code_h4 = ""
                            name_h4 = ""
                            Try
                                code_h4 = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(DT_EYDI2.Rows(K1)("code_g").ToString) & "' and code_k='" & Val(DT_EYDI2.Rows(K1)("code_k").ToString) & "' and code_m='" & Val(DT_EYDI2.Rows(K1)("code_m").ToString) & "' and code_t='" & Val(DT_EYDI2.Rows(K1)("code_t").ToString) & "' and code_t2='" & Val(DT_EYDI2.Rows(K1)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                                name_h4 = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(DT_EYDI2.Rows(K1)("code_g").ToString) & "' and code_k='" & Val(DT_EYDI2.Rows(K1)("code_k").ToString) & "' and code_m='" & Val(DT_EYDI2.Rows(K1)("code_m").ToString) & "' and code_t='" & Val(DT_EYDI2.Rows(K1)("code_t").ToString) & "' and code_t2='" & Val(DT_EYDI2.Rows(K1)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim
                                DT_EYDI2.Rows(K1)("code_h") = code_h4
                                If Val(DT_EYDI2.Rows(K1)("code_v1").ToString) > 0 Then
                                    code_h4 = code_h4 + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(DT_EYDI2.Rows(K1)("code_v1").ToString) & "' and code_m='" & Val(DT_EYDI2.Rows(K1)("code_v2").ToString) & "' and code_m1='" & Val(DT_EYDI2.Rows(K1)("code_m1").ToString) & "' and code_m2='" & Val(DT_EYDI2.Rows(K1)("code_m2").ToString) & "' and code_m3='" & Val(DT_EYDI2.Rows(K1)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)
                                    name_h4 = name_h4 + " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(DT_EYDI2.Rows(K1)("code_v1").ToString) & "' and code_m='" & Val(DT_EYDI2.Rows(K1)("code_v2").ToString) & "' and code_m1='" & Val(DT_EYDI2.Rows(K1)("code_m1").ToString) & "' and code_m2='" & Val(DT_EYDI2.Rows(K1)("code_m2").ToString) & "' and code_m3='" & Val(DT_EYDI2.Rows(K1)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.string)

                                End If
                            Catch ex As Exception
                                ' Same rule as for the bonus account: a lookup error matters only
                                ' when the Maliayat total is positive.
                                If Val(dt_Sabtdaramadi.Rows(0)(0).ToString.Trim) > 0 Then Throw
                            End Try
                            DT_EYDI2.Rows(K1)("code_hv") = code_h4
                            DT_EYDI2.Rows(K1)("name_hv") = name_h4

                        Next

                    End If

                    ' Adds the Maliayat total as a credit line with 0 debit, placed after the
                    ' debit line.
                    If (DT_EYDI2.Rows.Count > 0 And Val(dt_Sabtdaramadi.Rows(0)(0).ToString.Trim) > 0) Then

                        If testsabtk = False Then

                            DataGridView1.Rows.Add(New Object() {DT_EYDI2.Rows(0)("code_hv").ToString.Trim, DT_EYDI2.Rows(0)("name_hv").ToString.Trim, 0, Val(dt_Sabtdaramadi.Rows(0)(0).ToString.Trim), Val(DT_EYDI2.Rows(0)("code_g").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_k").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_m").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_t").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_t2").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_v1").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_v2").ToString.Trim), DT_EYDI2.Rows(0)("code_h").ToString.Trim, DT_EYDI2.Rows(0)("code_m1").ToString.Trim, DT_EYDI2.Rows(0)("code_m2").ToString.Trim, DT_EYDI2.Rows(0)("code_m3").ToString.Trim})
                        Else
                            DataGridView2.Rows.Add(New Object() {DT_EYDI2.Rows(0)("code_hv").ToString.Trim, DT_EYDI2.Rows(0)("name_hv").ToString.Trim, 0, Val(dt_Sabtdaramadi.Rows(0)(0).ToString.Trim), Val(DT_EYDI2.Rows(0)("code_g").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_k").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_m").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_t").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_t2").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_v1").ToString.Trim), Val(DT_EYDI2.Rows(0)("code_v2").ToString.Trim), DT_EYDI2.Rows(0)("code_h").ToString.Trim, DT_EYDI2.Rows(0)("code_m1").ToString.Trim, DT_EYDI2.Rows(0)("code_m2").ToString.Trim, DT_EYDI2.Rows(0)("code_m3").ToString.Trim})
                        End If
                    End If
                End If
                If DT_EYDI.Rows.Count > 0 Then
                    For K = 0 To DT_EYDI.Rows.Count - 1
                        If Val(DT_EYDI.Rows(K)(0).ToString.Trim) > 0 Then
                            If testsabtk = False Then
                                ' code_m1..code_m3 are taken from row 0 rather than row K. The
                                ' grouping query sets them to 0 on every row, so the values are
                                ' the same.
                                DataGridView1.Rows.Add(New Object() {DT_EYDI.Rows(K)("code_hv").ToString.Trim, DT_EYDI.Rows(K)("name_hv").ToString.Trim, 0, Val(DT_EYDI.Rows(K)(0).ToString.Trim), Val(DT_EYDI.Rows(K)("code_g").ToString.Trim), Val(DT_EYDI.Rows(K)("code_k").ToString.Trim), Val(DT_EYDI.Rows(K)("code_m").ToString.Trim), Val(DT_EYDI.Rows(K)("code_t").ToString.Trim), Val(DT_EYDI.Rows(K)("code_t2").ToString.Trim), Val(DT_EYDI.Rows(K)("code_v1").ToString.Trim), Val(DT_EYDI.Rows(K)("code_v2").ToString.Trim), DT_EYDI.Rows(K)("code_h").ToString.Trim, DT_EYDI.Rows(0)("code_m1").ToString.Trim, DT_EYDI.Rows(0)("code_m2").ToString.Trim, DT_EYDI.Rows(0)("code_m3").ToString.Trim})
                            Else
                                DataGridView2.Rows.Add(New Object() {DT_EYDI.Rows(K)("code_hv").ToString.Trim, DT_EYDI.Rows(K)("name_hv").ToString.Trim, 0, Val(DT_EYDI.Rows(K)(0).ToString.Trim), Val(DT_EYDI.Rows(K)("code_g").ToString.Trim), Val(DT_EYDI.Rows(K)("code_k").ToString.Trim), Val(DT_EYDI.Rows(K)("code_m").ToString.Trim), Val(DT_EYDI.Rows(K)("code_t").ToString.Trim), Val(DT_EYDI.Rows(K)("code_t2").ToString.Trim), Val(DT_EYDI.Rows(K)("code_v1").ToString.Trim), Val(DT_EYDI.Rows(K)("code_v2").ToString.Trim), DT_EYDI.Rows(K)("code_h").ToString.Trim, DT_EYDI.Rows(0)("code_m1").ToString.Trim, DT_EYDI.Rows(0)("code_m2").ToString.Trim, DT_EYDI.Rows(0)("code_m3").ToString.Trim})
                            End If

                        End If
                    Next

                End If

            End If
            ' Silent mode ends here, so t7..t9 and the button states keep their previous values.
            If testsabtk Then
                Exit Sub
            End If

            ' Sums column 2 (debit) and column 3 (credit) over every row now in DataGridView1. For
            ' the example above, g = 1000 and h = 100 + 600 + 300 = 1000.
            If (Me.DataGridView1.Rows.Count > 0) Then
                For J = 0 To Me.DataGridView1.Rows.Count - 1
                    g = g + Val(Me.DataGridView1.Rows(J).Cells(2).Value.ToString)
                    h = h + Val(Me.DataGridView1.Rows(J).Cells(3).Value.ToString)
                Next
            End If
            ' t9 shows debit minus credit, which is 0 for the example; the Double values are
            ' converted to text implicitly.
            CType(t7, TextBox).Text = g
            CType(t8, TextBox).Text = h
            CType(t9, TextBox).Text = g - h

            ' A positive voucher number means a saved voucher is shown. In that case
            ' ToolStripButton10 is disabled, ToolStripButton11 and ToolStripButton17 are enabled,
            ' and the date and description boxes are locked. Otherwise the states are reversed and
            ' the boxes stay editable.
            If (Val(CType(t5, TextBox).Text) > 0) Then
                ToolStripButton10.Enabled = False
                ToolStripButton11.Enabled = True
                ToolStripButton17.Enabled = True
                CType(t6, Control).Enabled = False
                CType(t4, Control).Enabled = False
            Else
                ToolStripButton17.Enabled = False
                ToolStripButton10.Enabled = True
                ToolStripButton11.Enabled = False
                CType(t6, Control).Enabled = True
                CType(t4, Control).Enabled = True
            End If
            ' An empty grid overrides both cases and disables all three buttons, while t4 and t6
            ' keep the state set just above.
            If Me.DataGridView1.Rows.Count < 1 Then
                ToolStripButton17.Enabled = False
                ToolStripButton10.Enabled = False
                ToolStripButton11.Enabled = False
            End If
        Catch ex As Exception
            ' Any exception from the steps above, including rethrown lookup errors, is reported
            ' with its own message. In silent mode it is swallowed without a message.
            If testsabtk = False Then Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

End Class
