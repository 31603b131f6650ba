' Totals sanad2 amounts into a four-level report table for set_data.id_salmali and IdDeh, and
' manages focus and list contents among the form's filter controls. reset_table first rewrites the
' Sabt flags in Coding, unless a selection made on Frm_EntakhabHesab is to be kept. It then turns
' the form's text and combo boxes into SQL fragments and runs a four-part UNION over sanad1 and
' sanad2. ButtonX6 opens Frm_EntakhabHesab, whose ComboBox8 and GridEX2 reset_table reads, so
' choices made there shape the next call. The key handlers move focus forward on Enter or Down and
' back on Up, ending on ToolStripButton9, while F1 or an empty box opens Form_entakhab_hasab1.
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills table with one row per code at four levels, each tagged by noe: '1' from Codeing_t2,
    ''' '2' from Codein_t1, '3' from Coding_moein and '4' from Coding_kol. Each row carries
    ''' SUM(mab_bad), SUM(mab_bas) and mande, their difference. Coding.Sabt is rewritten before the
    ''' report query is built.
    ''' </summary>
    Public Sub reset_table()
        Dim filter_tarikh As String
        Dim filter_code3 As String
        Dim where_status_sanad As String = ""
        Dim dh_tedad3 As DataTable
        Dim cdy_count3 As DataTable
        Dim having_mandeh As String
        Dim filter_ghalam1 As String


        Dim filter_where_satrC1_c2_m_t2_1 As String = ""
        Dim filter_where_satrC1_c2_m_t2_2 As String = ""
        Dim filter_where_satrC1_c2_m_t2_3 As String = ""
        Dim filter_where_satrC1_c2_m_t2_4 As String = ""


        'تنظیم پارامترهای فیلتر
        dh_tedad3 = New DataTable
        cdy_count3 = New DataTable
        ' Looks up the code_dy row for IdDeh. Exactly one row chooses the broader flag updates
        ' below. Through the same query repeated at t3, it also adds full-code matching to the
        ' joins.
        cdy_count3 = objDbfunctions.FunQry_Sys("select code_a, code_sh, code_b, code_da, code_dy from dehyarientekabMaxSath where " & _
                                        "  code_dy<>'' and code_dy is not null and  " & _
                                        " Id='" & IdDeh & "' and code_dy<>'0' ", ClsFunction.DataType.DataTable)

        ' Without exactly one row, flagging is narrower: the first update also needs CodeM='0',
        ' and the group 7 CodeK 3 update also needs CodeT2='0'.
        If Not cdy_count3.Rows.Count = 1 Then

            ' Any row still flagged means an earlier selection exists. It survives only while
            ' ComboBox8 on Frm_EntakhabHesab has a selected item; otherwise all flags are cleared
            ' and rebuilt.
            dh_tedad3 = objDbfunctions.FunQry("select  Sabt from Coding where Sabt='1' ", ClsFunction.DataType.DataTable)
            If dh_tedad3.Rows.Count > 0 Then
                If Frm_EntakhabHesab.ComboBox8.SelectedItem <> Nothing Then
                Else
                    ' Clearing first makes the rebuild exact, since otherwise rows flagged by an
                    ' earlier selection or for another Salmali would stay marked.
                    objDbfunctions.FunQry("update Coding set Sabt='0'", ClsFunction.DataType.DataTable)
                    ' Three updates mark rows for the current Salmali. The first covers groups
                    ' other than 6 and 7 with CodeK above '0'. The second covers all of group 6
                    ' and group 7 except CodeK '3'. The third covers group 7 CodeK '3' on its own.
                    ' The codes are compared as strings.
                    objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' )  and CodeG<>'6' and CodeG<>'7' and CodeK>'0' and CodeM='0' ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' )  and (CodeG='6' or ( CodeG='7' and CodeK<>'3'))   ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' )  and (CodeG='7' and CodeK='3')  and  CodeT2='0' ", ClsFunction.DataType.DataTable)

                End If

            Else
                ' Nothing is flagged yet, so the same three updates run without clearing first.
                objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' )  and CodeG<>'6' and CodeG<>'7' and CodeK>'0' and CodeM='0' ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' )  and (CodeG='6' or ( CodeG='7' and CodeK<>'3'))   ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' )  and (CodeG='7' and CodeK='3')  and  CodeT2='0' ", ClsFunction.DataType.DataTable)

            End If


        Else



            ' Same keep-or-rebuild choice as above. Here the updates drop the CodeM and CodeT2
            ' limits, so more detailed rows are flagged as well.
            dh_tedad3 = objDbfunctions.FunQry("select  Sabt from Coding where Sabt='1' ", ClsFunction.DataType.DataTable)
            If dh_tedad3.Rows.Count > 0 Then
                If Frm_EntakhabHesab.ComboBox8.SelectedItem <> Nothing Then

                Else
                    objDbfunctions.FunQry("update Coding set Sabt='0'", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' )  and CodeG<>'6' and CodeG<>'7' and CodeK>'0'  ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' ) and (CodeG='6' or ( CodeG='7' and CodeK<>'3'))   ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry("update Coding set Sabt='1' where  (Salmali=' " & set_data.id_salmali & "' )  and (CodeG='7' and CodeK='3')  ", ClsFunction.DataType.DataTable)

                End If
            Else
                objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' )  and CodeG<>'6' and CodeG<>'7' and CodeK>'0'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "' )  and (CodeG='6' or ( CodeG='7' and CodeK<>'3'))   ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("update Coding set Sabt='1' where   (Salmali=' " & set_data.id_salmali & "')  and (CodeG='7' and CodeK='3')  ", ClsFunction.DataType.DataTable)

            End If

        End If

        ' Rows in GridEX2 on Frm_EntakhabHesab limit every part of the union to rows whose Sabt is
        ' '1'. With an empty grid these filters stay empty and no Sabt limit applies.
        If Frm_EntakhabHesab.GridEX2.RowCount > 0 Then

            filter_where_satrC1_c2_m_t2_3 = " and (Codeing_t2.Sabt='1' ) "
            filter_where_satrC1_c2_m_t2_2 = " and (Codein_t1.Sabt='1'  ) "
            filter_where_satrC1_c2_m_t2_1 = " and (Coding_moein.Sabt='1'  ) "
            filter_where_satrC1_c2_m_t2_4 = " and (Coding_kol.Sabt='1'  ) "

        End If

        ' Val reads the leading number in each box, and both must be above zero for the code_s
        ' range to apply. For example, 10 and 25 keep code_s 10 through 25, while an empty or zero
        ' box drops the range.
        If Val(tT13.Text) > 0 And Val(tT14.Text) > 0 Then
            filter_code3 = " and sanad1.code_s between " & Val(tT13.Text) & " and " & Val(tT14.Text)
        Else
            filter_code3 = ""
        End If
        ' The converted dates serve only as a validity check. The filter compares the trimmed box
        ' text itself with sanad1.date_s, with single quotes doubled.
        If IsDate(shamsi_to_miliadi.tabdil(Trim(tT15.Text))) And IsDate(shamsi_to_miliadi.tabdil(Trim(tT16.Text))) Then
            filter_tarikh = " and sanad1.date_s between '" & Replace(Trim(tT15.Text), "'", "''") & "' and '" & Replace(Trim(tT16.Text), "'", "''") & "'"
        Else
            filter_tarikh = ""
        End If

        ' Both fields must hold a number, with commas allowed as group separators, or the filter
        ' is skipped. For example, "1,250,000" becomes 1250000. A zero in
        ' either field turns the filter off.
        Dim mablagh1 As Decimal
        Dim mablagh2 As Decimal
        If Decimal.TryParse(Replace(Trim(tT17.Text), ",", ""), mablagh1) AndAlso Decimal.TryParse(Replace(Trim(tT18.Text), ",", ""), mablagh2) AndAlso mablagh1 > 0 AndAlso mablagh2 > 0 Then
            ' This condition begins with and, so it relies on the HAVING clause that having_mandeh
            ' always supplies. It bounds the absolute balance: mab_bad 500 and mab_bas 800 give
            ' 300, which passes a range of 100 to 500.
            filter_ghalam1 = " and abs(SUM(sanad2.mab_bad)- SUM(sanad2.mab_bas)) between " & CDec(Replace(Trim(tT17.Text), ",", "")) & " and " & CDec(Replace(Trim(tT18.Text), ",", ""))

        Else
            filter_ghalam1 = ""
        End If

        ' cT2 picks the sanad1 status by list position. The first item keeps sabt_m 1 with sabt_g
        ' 0, the second keeps sabt_m 0, and the third keeps both flags at 1. Any other text adds
        ' no status condition.
        If Trim(cT2.Text) = Trim(cT2.Items(0)) Then

            where_status_sanad = " and sanad1.sabt_m = 1  and sanad1.sabt_g = 0 "
        ElseIf Trim(cT2.Text) = Trim(cT2.Items(1)) Then

            where_status_sanad = " and sanad1.sabt_m = 0 "
        ElseIf Trim(cT2.Text) = Trim(cT2.Items(2)) Then

            where_status_sanad = " and sanad1.sabt_m = 1  and sanad1.sabt_g = 1 "

        Else
            where_status_sanad = ""
        End If


        ' cT3 keeps groups whose balance is nonzero (first item), zero (second item) or either
        ' (anything else).
        If Trim(cT3.Text) = Trim(cT3.Items(0)) Then

            having_mandeh = " HAVING abs(SUM(sanad2.mab_bad)- SUM(sanad2.mab_bas)) <> 0 "

        ElseIf Trim(cT3.Text) = Trim(cT3.Items(1)) Then

            having_mandeh = " HAVING abs(SUM(sanad2.mab_bad)- SUM(sanad2.mab_bas)) = 0 "
        Else

            ' This always-true condition keeps a HAVING keyword in place. Without it,
            ' filter_ghalam1, which starts with and, would follow GROUP BY directly and break the
            ' SQL.
            having_mandeh = " HAVING(abs(SUM(sanad2.mab_bad)- SUM(sanad2.mab_bas)) = 0 or  abs(SUM(sanad2.mab_bad)- SUM(sanad2.mab_bas)) <> 0)"
        End If


        ' Each stays empty unless IdDeh has one code_dy row. In that case each adds a join
        ' alternative ending in or, which matches sanad2 to its coding table on all five code
        ' parts and Salmali.
        Dim filter_where_1 As String = ""
        Dim filter_where_2 As String = ""
        Dim filter_where_3 As String = ""


        Dim t3 As New DataTable
        t3 = objDbfunctions.FunQry_Sys("select code_a, code_sh, code_b, code_da, code_dy from dehyarientekabMaxSath where " & _
                                        "code_dy<>'' and code_dy is not null and " & _
                                        " Id='" & IdDeh & "' and code_dy<>'0' ", ClsFunction.DataType.DataTable)
        ' With one row, sanad2 rows can join to coding rows carrying their own five code parts as
        ' well as to rows with CodeDy '00'. With no row, only the CodeDy '00' alternative is left.
        If t3.Rows.Count = 1 Then
            filter_where_1 = " (sanad2.code_a = Codeing_t2.CodeA AND  sanad2.code_sh = Codeing_t2.CodeSh And sanad2.code_b = Codeing_t2.CodeB And  sanad2.code_da = Codeing_t2.CodeDa And sanad2.code_dy = Codeing_t2.CodeDy and  Codeing_t2.Salmali='" & set_data.id_salmali & "' )or "
            filter_where_2 = " (sanad2.code_a = Codein_t1.CodeA AND  sanad2.code_sh = Codein_t1.CodeSh And sanad2.code_b = Codein_t1.CodeB And  sanad2.code_da = Codein_t1.CodeDa And sanad2.code_dy = Codein_t1.CodeDy   and  Codein_t1.Salmali='" & set_data.id_salmali & "' )or  "
            filter_where_3 = " (sanad2.code_a = Coding_moein.CodeA AND  sanad2.code_sh = Coding_moein.CodeSh And sanad2.code_b = Coding_moein.CodeB And  sanad2.code_da = Coding_moein.CodeDa And sanad2.code_dy = Coding_moein.CodeDy    and  Coding_moein.Salmali='" & set_data.id_salmali & "' )or  "
        End If
        Dim QuerySql As String = ""
        ' Part 1, noe '1', totals by code_g, code_k, code_m, code_t and code_t2, and leaves out
        ' Codeing_t2 rows in group 7 CodeK 3 from the CodeDy '00' fallback. Every part skips
        ' sanad1 rows whose Noe is '1' or '2' while keeping a null Noe. Every part also keeps only
        ' code_dy values listed in dehyariShow for IdDeh. The code_s, date, status and Sabt
        ' filters come before GROUP BY, and the HAVING pieces come after it.
        QuerySql = "   SELECT      (Codeing_t2.code_h_t2) AS code_hk, MIN(Codeing_t2.name_t2) AS name_k, sanad2.code_g, sanad2.code_k,sanad2.code_m,sanad2.code_t, SUM(sanad2.mab_bad) AS mab_bad, " & _
                     "SUM(sanad2.mab_bas) AS mab_bas, SUM(sanad2.mab_bad)- SUM(sanad2.mab_bas) AS mande,sanad2.code_t2,'0' as code_goroh, '0' as code_zirgoroh,'1' as noe     " & _
                       "FROM         sanad1  INNER JOIN  sanad2 ON  sanad1.code_s = sanad2.code_s AND  sanad1.salmali = sanad2.salmali AND sanad1.code_a = sanad2.code_a AND  " & _
                       " sanad1.code_sh = sanad2.code_sh And sanad1.code_b = sanad2.code_b And sanad1.code_da = sanad2.code_da And   " & _
                       " sanad1.code_dy = sanad2.code_dy INNER JOIN   Codeing_t2 ON ((sanad2.salmali = Codeing_t2.Salmali and  Codeing_t2.Salmali='" & set_data.id_salmali & "' ) or (Codeing_t2.CodeDy='00'  and not( Codeing_t2.CodeG='7' and Codeing_t2.Codek='3') and  Codeing_t2.Salmali='" & set_data.id_salmali & "'  ))  AND ( " & filter_where_1 & _
                       " (Codeing_t2.CodeDy='00'  and not( Codeing_t2.CodeG='7' and Codeing_t2.Codek='3') and  Codeing_t2.Salmali='" & set_data.id_salmali & "'  ))   and     sanad2.code_g = Codeing_t2.CodeG AND sanad2.code_k = Codeing_t2.CodeK AND sanad2.code_m = Codeing_t2.CodeM  AND sanad2.code_t = Codeing_t2.CodeT1 AND" & _
                       " sanad2.code_t2 = Codeing_t2.CodeT2 where   ((dbo.sanad1.Noe<>'1' and  dbo.sanad1.Noe<>'2') or  dbo.sanad1.Noe is null)  and" & _
                       " sanad1.code_dy in(select code_dy from  dehyariShow where sanad1.code_dy=code_dy and Id='" & IdDeh & "')  and sanad2.salmali=" & set_data.id_salmali & filter_code3 & filter_tarikh & where_status_sanad & filter_where_satrC1_c2_m_t2_3 & "  GROUP BY sanad2.code_g, sanad2.code_k,sanad2.code_m,sanad2.code_t,sanad2.code_t2 ,Codeing_t2.code_h_t2  " & having_mandeh & filter_ghalam1 & "   "



        ' Part 2, noe '2', totals at code_t level with code_t2 fixed to '0'. Unlike part 1, its
        ' fallback accepts group 7 CodeK 3 rows as well as CodeDy '00' rows.
        QuerySql = QuerySql & _
                    "  union  SELECT   (Codein_t1.code_ht) AS code_hk, MIN(Codein_t1.name_t) AS name_k, sanad2.code_g, sanad2.code_k, sanad2.code_m, code_t, SUM(sanad2.mab_bad) AS mab_bad, " & _
                     "SUM(sanad2.mab_bas) AS mab_bas, SUM(sanad2.mab_bad) - SUM(sanad2.mab_bas) AS mande ,'0' as code_t2 ,'0' as code_goroh, '0' as code_zirgoroh,'2' as noe     " & _
                      "FROM         sanad1 INNER JOIN  sanad2 ON  sanad1.code_s = sanad2.code_s AND  sanad1.salmali = sanad2.salmali AND sanad1.code_a = sanad2.code_a AND  " & _
                      " sanad1.code_sh = sanad2.code_sh And sanad1.code_b = sanad2.code_b And sanad1.code_da = sanad2.code_da And   " & _
                       " sanad1.code_dy = sanad2.code_dy INNER JOIN   Codein_t1 ON  ((sanad2.salmali = Codein_t1.Salmali   and  Codein_t1.Salmali='" & set_data.id_salmali & "' ) or (Codein_t1.CodeDy='00'   and  Codein_t1.Salmali='" & set_data.id_salmali & "'  ))    AND ( " & filter_where_2 & _
                       " ((Codein_t1.CodeDy='00'  or ( Codein_t1.CodeG='7' and Codein_t1.Codek='3')) and  Codein_t1.Salmali='" & set_data.id_salmali & "'  )) And   " & _
                        " sanad2.code_g = Codein_t1.CodeG AND sanad2.code_k = Codein_t1.CodeK AND sanad2.code_m = Codein_t1.CodeM  AND sanad2.code_t = Codein_t1.CodeT1    " & _
                         " where     ((dbo.sanad1.Noe<>'1' and  dbo.sanad1.Noe<>'2') or  dbo.sanad1.Noe is null)  and  sanad1.code_dy in(select code_dy from  dehyariShow where sanad1.code_dy=code_dy and Id='" & IdDeh & "')and   sanad2.salmali=" & set_data.id_salmali & filter_code3 & filter_tarikh & where_status_sanad & filter_where_satrC1_c2_m_t2_2 & "  GROUP BY sanad2.code_g, sanad2.code_k,sanad2.code_m,sanad2.code_t ,Codein_t1.code_ht  " & having_mandeh & filter_ghalam1 & " "


        ' Part 3, noe '3', totals at code_m level from Coding_moein with code_t and code_t2 fixed
        ' to '0'. It uses the same fallback as part 2.
        QuerySql = QuerySql & _
                    " union  SELECT   (Coding_moein.code_hm) AS code_hk, MIN(Coding_moein.name_m) AS name_k, sanad2.code_g, sanad2.code_k, sanad2.code_m,'0' as code_t, SUM(sanad2.mab_bad) AS mab_bad, " & _
                     "SUM(sanad2.mab_bas) AS mab_bas, SUM(sanad2.mab_bad) - SUM(sanad2.mab_bas) AS mande ,'0' as code_t2 ,'0' as code_goroh, '0' as code_zirgoroh,'3' as noe     " & _
                      "FROM         sanad1 INNER JOIN  sanad2 ON  sanad1.code_s = sanad2.code_s AND  sanad1.salmali = sanad2.salmali AND sanad1.code_a = sanad2.code_a AND  " & _
                      " sanad1.code_sh = sanad2.code_sh And sanad1.code_b = sanad2.code_b And sanad1.code_da = sanad2.code_da And   " & _
                       " sanad1.code_dy = sanad2.code_dy INNER JOIN   Coding_moein ON  ((sanad2.salmali = Coding_moein.Salmali   and  Coding_moein.Salmali='" & set_data.id_salmali & "' ) or (Coding_moein.CodeDy='00'   and  Coding_moein.Salmali='" & set_data.id_salmali & "'  ))    AND ( " & filter_where_3 & _
                       " ((Coding_moein.CodeDy='00' or ( Coding_moein.CodeG='7' and Coding_moein.Codek='3'))  and  Coding_moein.Salmali='" & set_data.id_salmali & "'  )) And   " & _
                        " sanad2.code_g = Coding_moein.CodeG AND sanad2.code_k = Coding_moein.CodeK AND sanad2.code_m = Coding_moein.CodeM     " & _
                         " where    ((dbo.sanad1.Noe<>'1' and  dbo.sanad1.Noe<>'2') or  dbo.sanad1.Noe is null)  and  sanad1.code_dy in(select code_dy from  dehyariShow where sanad1.code_dy=code_dy and Id='" & IdDeh & "')and  sanad2.salmali=" & set_data.id_salmali & filter_code3 & filter_tarikh & where_status_sanad & filter_where_satrC1_c2_m_t2_1 & "  GROUP BY sanad2.code_g, sanad2.code_k,sanad2.code_m,Coding_moein.code_hm " & having_mandeh & filter_ghalam1 & "  "


        ' Part 4, noe '4', totals at code_k level from Coding_kol. Its five-part code match is
        ' written inline instead of coming from a filter_where string, so it applies whether or
        ' not IdDeh has a code_dy row.
        QuerySql = QuerySql & _
                    " union    SELECT     (Coding_kol.code_hk) AS code_hk, MIN(Coding_kol.name_k) AS name_k, sanad2.code_g, sanad2.code_k,'0' as code_m,'0' as code_t, SUM(sanad2.mab_bad) AS mab_bad, " & _
                     "SUM(sanad2.mab_bas) AS mab_bas, SUM(sanad2.mab_bad)- SUM(sanad2.mab_bas) AS mande ,'0' as code_t2,'0' as code_goroh, '0' as code_zirgoroh,'4' as noe     " & _
                      "FROM         sanad1 INNER JOIN  sanad2 ON  sanad1.code_s = sanad2.code_s AND  sanad1.salmali = sanad2.salmali AND sanad1.code_a = sanad2.code_a AND  " & _
                      " sanad1.code_sh = sanad2.code_sh And sanad1.code_b = sanad2.code_b And sanad1.code_da = sanad2.code_da And   " & _
                       " sanad1.code_dy = sanad2.code_dy INNER JOIN   Coding_kol ON  ((sanad2.salmali = Coding_kol.Salmali   and  Coding_kol.Salmali='" & set_data.id_salmali & "' ) or (Coding_kol.CodeDy='00' and not( Coding_kol.CodeG='7' and Coding_kol.Codek='3')  and  Coding_kol.Salmali='" & set_data.id_salmali & "'  ))   " & _
                       " AND ((sanad2.code_a = Coding_kol.CodeA   " & _
                      " and  sanad2.code_sh = Coding_kol.CodeSh And sanad2.code_b = Coding_kol.CodeB And  sanad2.code_da = Coding_kol.CodeDa And sanad2.code_dy = Coding_kol.CodeDy   and  Coding_kol.Salmali='" & set_data.id_salmali & "'  )or (Coding_kol.CodeDy='00' and not( Coding_kol.CodeG='7' and Coding_kol.Codek='3')  and  Coding_kol.Salmali='" & set_data.id_salmali & "'  )) And   " & _
                        " sanad2.code_g = Coding_kol.CodeG AND sanad2.code_k = Coding_kol.CodeK " & _
                         " where     ((dbo.sanad1.Noe<>'1' and  dbo.sanad1.Noe<>'2') or  dbo.sanad1.Noe is null)  and sanad1.code_dy in(select code_dy from  dehyariShow where sanad1.code_dy=code_dy and Id='" & IdDeh & "')and    sanad2.salmali=" & set_data.id_salmali & filter_code3 & filter_tarikh & where_status_sanad & filter_where_satrC1_c2_m_t2_4 & "  GROUP BY sanad2.code_g, sanad2.code_k,Coding_kol.code_hk " & having_mandeh & filter_ghalam1 & "  "


        ' UNION merges nothing here, because each row differs from the others in noe or in its
        ' grouping columns, all of which are selected. The combined result replaces whatever table
        ' held before.
        table = CType(objDbfunctions.FunQry(QuerySql, ClsFunction.DataType.DataTable), DataTable)



    End Sub
    ''' <summary>
    ''' Rebuilds c11 on every change of c21: five items normally, three when c21 is at index 2. cm
    ''' and ind are read before Clear, because clearing empties the list and drops the selection.
    ''' </summary>
    Private Sub c21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c21.SelectedIndexChanged
        Dim cm As Integer
        cm = c11.Items.Count
        Dim ind As Integer
        ind = c11.SelectedIndex
        c11.Items.Clear()
        If c21.SelectedIndex <> 2 Then
            c11.Items.Add("بودجه پیشنهادی")
            c11.Items.Add("بودجه مصوب")
            c11.Items.Add("اصلاح و متمم پیشنهادی بودجه")
            c11.Items.Add("اصلاح و متمم مصوب بودجه")
            c11.Items.Add("فرم خالی")

        Else
            c11.Items.Add("بودجه مصوب")
            c11.Items.Add("اصلاح و متمم مصوب بودجه")
            c11.Items.Add("فرم خالی")

        End If
        ' An unchanged count keeps the earlier choice, and a changed count selects the first item.
        ' Moving between indexes 0 and 1 keeps, for example, index 3. Moving to index 2 shrinks
        ' the list from five items to three and selects index 0, so an old index 3 or 4 never
        ' falls outside the shorter list. On the first fill cm is 0, so index 0 is chosen.
        If c11.Items.Count <> cm Then
            c11.SelectedIndex = 0
        Else
            c11.SelectedIndex = ind

        End If

        ' c31 is usable only when c21 is at index 1. Otherwise its selection is cleared so no
        ' earlier choice lingers. When it is enabled, it starts on its first item.
        If c21.SelectedIndex <> 1 Then
            c31.Enabled = False
            c31.SelectedItem = Nothing
        Else
            c31.SelectedIndex = 0
            c31.Enabled = True

        End If

    End Sub
    ''' <summary>
    ''' Every edit in tb1 overwrites tb2 with the same text, while later edits in tb2 do not flow
    ''' back.
    ''' </summary>
    Private Sub tb1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb1.TextChanged
        tb2.Text = tb1.Text
    End Sub
    ''' <summary>
    ''' Same one-way copy from tb3 into tb4.
    ''' </summary>
    Private Sub tb3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb3.TextChanged
        tb4.Text = tb3.Text
    End Sub
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Starts the forward chain: ComboBox1, TextboxX_chekadAll1, tb1, tb2, tb3, tb4, then
        ' ToolStripButton9.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextboxX_chekadAll1.Focus()

        End If
    End Sub

    Private Sub TextboxX_chekadAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll1.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox1.Focus()
        End If
        ' F1 opens Form_entakhab_hasab1 modally and returns here; the Enter and Down checks below
        ' still run for the same key event.
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab1.ShowDialog()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Moving on depends on TextboxX_chekadAll2, not on this box. When it is empty, the
            ' picker reopens and Exit Sub keeps focus from moving.
            If TextboxX_chekadAll2.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll1.Focus()
                Form_entakhab_hasab1.ShowDialog()
                Exit Sub
            Else
                tb1.Focus()
            End If

        End If

    End Sub

    Private Sub tb1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb1.KeyDown
        ' tb1 to tb4 follow one pattern: Up goes to the previous box, and Enter or Down goes to
        ' the next one.
        If e.KeyCode = Keys.Up Then
            TextboxX_chekadAll1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            tb2.Focus()
        End If
    End Sub

    Private Sub tb2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb2.KeyDown
        If e.KeyCode = Keys.Up Then
            tb1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tb3.Focus()
        End If
    End Sub

    Private Sub tb3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb3.KeyDown
        If e.KeyCode = Keys.Up Then
            tb2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tb4.Focus()
        End If
    End Sub

    Private Sub tb4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb4.KeyDown
        If e.KeyCode = Keys.Up Then
            tb3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' A ToolStrip button is not a control and cannot take focus itself. So the navigator
            ' strip becomes the active control first, and the button is then selected within it.
            Me.ActiveControl = BindingNavigator1
            ToolStripButton9.Select()

        End If

    End Sub


    ''' <summary>
    ''' A new ComboBox1 choice empties both TextboxX_chekadAll boxes, so a value picked under the
    ''' earlier choice is not carried over.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextboxX_chekadAll1.Clear()
        TextboxX_chekadAll2.Clear()

    End Sub

    ''' <summary>
    ''' Ends its own chain on ToolStripButton9 the way tb4 does. F1 opens Form_entakhab_hasab1 as in
    ''' the first box.
    ''' </summary>
    Private Sub TextboxX_chekadAll4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll4.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab1.ShowDialog()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Unlike TextboxX_chekadAll1, this check looks at the box itself.
            If TextboxX_chekadAll4.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll4.Focus()
                Form_entakhab_hasab1.ShowDialog()
                Exit Sub
            Else
                Me.ActiveControl = BindingNavigator1
                ToolStripButton9.Select()
            End If


        End If

    End Sub

    ''' <summary>
    ''' Same reset as for ComboBox1, applied to the third and fourth boxes when c3 changes.
    ''' </summary>
    Private Sub c3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c3.SelectedIndexChanged
        TextboxX_chekadAll4.Clear()
        TextboxX_chekadAll3.Clear()

    End Sub

    Private Sub TabControl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.Click

    End Sub

    ''' <summary>
    ''' Opens Frm_EntakhabHesab modally. Its ComboBox8 selection and GridEX2 rows decide whether
    ''' reset_table keeps the existing Sabt flags and whether the report is limited to flagged rows.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        Frm_EntakhabHesab.ShowDialog()

    End Sub
End Class
