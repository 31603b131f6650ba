' Fills the second grid, DataGridView2, with account rows for the row selected in DataGridView1
' and the current cheque id in id_chek. Each query is filtered by that row's codes in cells 7 to
' 11 and by the shared values id_salmali, code_a, code_sh, code_b, code_da, code_dy and the s3 to
' s9 fragments, all of which must be set before the call. Later branches overwrite strsql: the noe
' > 100 list wins over the Form_Kh_Pardakht1 query, which wins over the base query and its unions.
' The result is bound by column name to designer columns, then the first column of each grid is
' shown or hidden by id_chek.
Imports System.ComponentModel.Design
Imports System.Math
Imports System.Data.OleDb
Imports Bravara.modPublic
Partial Public Class Form_entakhab_hasab_pardakht
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DataGridView1 must have a current row whose cells 7 to 11 hold values, because every branch
    ''' reads them.
    ''' </summary>
    Private Sub db2_show()
        ' Any exception in building, running or binding lands in the silent outer Catch, so the
        ' grid keeps what it showed before. The column visibility step after this block still
        ' runs.
        Try
            Dim strsql As String = ""
            ' Base query: the amounts already saved in pardakht_daramad for this cheque, one row
            ' per linked sub-group, with group and sub-group names from the two joined tables.
            ' code_h joins the two codes with no separator, so group 1 with code 23 gives "123".
            ' s6 and s8 are appended verbatim to the WHERE clause, so each must be empty or a
            ' clause that can follow it.
            strsql = "SELECT        pardakht_daramad.code_gv_daramad AS code_groh, groh_vabaste.name_m AS name_groh, pardakht_daramad.code_zv_daramad AS code_m, " & _
            "zirgroh_vabaste.name_m AS name_h,    pardakht_daramad.mablag_chek, zirgroh_vabaste.code_m1, zirgroh_vabaste.code_m2, zirgroh_vabaste.code_m3, cast(zirgroh_vabaste.code_groh as nvarchar(10)) + cast(zirgroh_vabaste.code_m as nvarchar(10)) AS code_h  " & _
"FROM            pardakht_daramad INNER JOIN " & _
 " zirgroh_vabaste ON pardakht_daramad.salmali = zirgroh_vabaste.salmali " & _
 "AND pardakht_daramad.code_gv_daramad = zirgroh_vabaste.code_groh " & _
 "AND   pardakht_daramad.code_zv_daramad = zirgroh_vabaste.code_m  " & _
 "AND   pardakht_daramad.code_m1_daramad = zirgroh_vabaste.code_m1 " & _
 "AND   pardakht_daramad.code_m2_daramad = zirgroh_vabaste.code_m2  " & _
 "AND   pardakht_daramad.code_m3_daramad = zirgroh_vabaste.code_m3 " & _
 " AND pardakht_daramad.code_a = zirgroh_vabaste.code_a AND pardakht_daramad.code_sh = zirgroh_vabaste.code_sh " & _
 "AND  pardakht_daramad.code_b = zirgroh_vabaste.code_b AND pardakht_daramad.code_da = zirgroh_vabaste.code_da AND pardakht_daramad.code_dy = zirgroh_vabaste.code_dy " & _
"INNER JOIN  groh_vabaste ON pardakht_daramad.salmali = groh_vabaste.salmali AND " & _
"pardakht_daramad.code_gv_daramad = groh_vabaste.code_m AND   pardakht_daramad.code_a = groh_vabaste.code_a " & _
"AND pardakht_daramad.code_sh = groh_vabaste.code_sh AND pardakht_daramad.code_b = groh_vabaste.code_b AND   pardakht_daramad.code_da = groh_vabaste.code_da " & _
"AND pardakht_daramad.code_dy = groh_vabaste.code_dy where pardakht_daramad.salmali=" & Trim(id_salmali) & "   and pardakht_daramad.code_a='" & code_a & "'   and pardakht_daramad.code_sh='" & code_sh & "'  and pardakht_daramad.code_b='" & code_b & "' " & _
" and pardakht_daramad.code_da='" & code_da & "'  and pardakht_daramad.code_dy='" & code_dy & "'   and pardakht_daramad.id=" & id_chek & "   and pardakht_daramad.code_g_daramad='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "' " & _
" and pardakht_daramad.code_k_daramad='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and pardakht_daramad.code_m_daramad='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and pardakht_daramad.code_t_daramad='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and pardakht_daramad.code_t2_daramad='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "'  " & _
"and pardakht_daramad.id=" & id_chek & "  " & s6 & s8
            ' The unions added below only extend the base query while the matching calling form is
            ' open. The Form_Kh_Pardakht1 block further down replaces strsql entirely whenever
            ' that form is visible.
            If Form_Kh_Pardakht1.Visible = True Then
                Try
                    ' Unsaved zero-amount rows are added only when the caller's t4 box reads 0 by
                    ' Val, which makes an empty box count as 0, and the amount cell of its current
                    ' row can still be edited. If the caller's grid has no current row, the inner
                    ' Catch leaves strsql as the base query, because += assigns only after the
                    ' whole string is built.
                    If Val(DirectCast(Form_Kh_Pardakht1.t4, TextBox).Text) = 0 And Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(3).ReadOnly = False Then
                        ' UNION drops duplicate rows, and the result takes its column names from
                        ' the first SELECT, so the aliases name_gv_daramad and Expr1 here do not
                        ' matter to binding. Only the count and order of columns must match. Rows
                        ' come from sub-groups linked with ertabat='1' to the selected row's
                        ' codes. The NOT IN check compares "group/sub-group" strings so that 1/23
                        ' and 12/3 are not both read as "123".
                        strsql += " union SELECT        dbo.zirgroh_vabaste.code_groh, dbo.groh_vabaste.name_m AS name_gv_daramad, " & _
                                   "dbo.zirgroh_vabaste.code_m, dbo.zirgroh_vabaste.name_m AS name_zv_daramad, '0' AS Expr1, dbo.zirgroh_vabaste.code_m1, dbo.zirgroh_vabaste.code_m2, dbo.zirgroh_vabaste.code_m3, cast(dbo.zirgroh_vabaste.code_groh as nvarchar(10)) + cast(dbo.zirgroh_vabaste.code_m as nvarchar(10)) AS code_h  " & _
                                   "FROM            dbo.zirgroh_vabaste INNER JOIN   dbo.ertabat_zirgroh_vabaste ON dbo.zirgroh_vabaste.salmali = dbo.ertabat_zirgroh_vabaste.salmali AND " & _
                                   "dbo.zirgroh_vabaste.code_groh = dbo.ertabat_zirgroh_vabaste.code_groh AND    dbo.zirgroh_vabaste.code_m = dbo.ertabat_zirgroh_vabaste.code_zirgroh AND " & _
                                   "dbo.zirgroh_vabaste.code_a = dbo.ertabat_zirgroh_vabaste.code_a AND   dbo.zirgroh_vabaste.code_sh = dbo.ertabat_zirgroh_vabaste.code_sh AND " & _
                                   "dbo.zirgroh_vabaste.code_b = dbo.ertabat_zirgroh_vabaste.code_b AND   dbo.zirgroh_vabaste.code_da = dbo.ertabat_zirgroh_vabaste.code_da AND " & _
                                   "dbo.zirgroh_vabaste.code_dy = dbo.ertabat_zirgroh_vabaste.code_dy INNER JOIN  dbo.groh_vabaste ON dbo.ertabat_zirgroh_vabaste.salmali = dbo.groh_vabaste.salmali AND " & _
                                   "dbo.ertabat_zirgroh_vabaste.code_groh = dbo.groh_vabaste.code_m AND   dbo.ertabat_zirgroh_vabaste.code_a = dbo.groh_vabaste.code_a AND " & _
                                   "dbo.ertabat_zirgroh_vabaste.code_sh = dbo.groh_vabaste.code_sh AND   dbo.ertabat_zirgroh_vabaste.code_b = dbo.groh_vabaste.code_b AND " & _
                                   "dbo.ertabat_zirgroh_vabaste.code_da = dbo.groh_vabaste.code_da AND dbo.ertabat_zirgroh_vabaste.code_dy = dbo.groh_vabaste.code_dy where  " & _
                                   "ertabat_zirgroh_vabaste.code_g='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'   and groh_vabaste.code_a='" & code_a & "'   and groh_vabaste.code_sh='" & code_sh & "'  and groh_vabaste.code_b='" & code_b & "' " & _
               " and groh_vabaste.code_da='" & code_da & "'  and groh_vabaste.code_dy='" & code_dy & "'   and ertabat_zirgroh_vabaste.code_k='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and ertabat_zirgroh_vabaste.code_m='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and ertabat_zirgroh_vabaste.code_t='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and ertabat_zirgroh_vabaste.code_t2='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "' and  ertabat_zirgroh_vabaste.salmali  =" & Trim(id_salmali) & "     and   (ertabat_zirgroh_vabaste.ertabat ='1') " & _
              "and (cast(ertabat_zirgroh_vabaste.code_groh as nvarchar(10))+'/'+cast(ertabat_zirgroh_vabaste.code_zirgroh as nvarchar(10)))  not in " & _
              "(select (cast(code_gv_daramad as nvarchar(10))+'/'+cast(code_zv_daramad as nvarchar(10))) " & _
              "from pardakht_daramad where salmali=" & Trim(id_salmali) & "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and id=" & id_chek & "  and pardakht_daramad.code_g_daramad='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'   and pardakht_daramad.id=" & id_chek & "  and pardakht_daramad.code_k_daramad='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and pardakht_daramad.code_m_daramad='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and pardakht_daramad.code_t_daramad='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and pardakht_daramad.code_t2_daramad='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "'   and pardakht_daramad.code_a='" & code_a & "'   and pardakht_daramad.code_sh='" & code_sh & "'  and pardakht_daramad.code_b='" & code_b & "'  and pardakht_daramad.code_da='" & code_da & "'  and pardakht_daramad.code_dy='" & code_dy & "'  ) " & s7 & s9 & "  order by code_groh,code_m "
                    End If
                Catch ex As Exception
                End Try
            End If

            ' Same zero-amount union as above, for the other caller. It reads cell 2 of that
            ' form's grid and has no inner Try, so a failure here goes straight to the outer Catch
            ' and DataGridView2 is not rebound.
            If Form_Kh_Aval_Bank_Bargashti_Sandog1.Visible = True Then
                ' As above, the union is added only when t4 is 0 and the caller's amount cell is
                ' editable.
                If Val(DirectCast(Form_Kh_Aval_Bank_Bargashti_Sandog1.t4, TextBox).Text) = 0 And Form_Kh_Aval_Bank_Bargashti_Sandog1.DataGridView1.CurrentRow.Cells(2).ReadOnly = False Then
                    strsql += " union SELECT        dbo.zirgroh_vabaste.code_groh, dbo.groh_vabaste.name_m AS name_gv_daramad, dbo.zirgroh_vabaste.code_m, " & _
                               "dbo.zirgroh_vabaste.name_m AS name_zv_daramad, '0' AS mablag_chek, dbo.zirgroh_vabaste.code_m1, dbo.zirgroh_vabaste.code_m2, dbo.zirgroh_vabaste.code_m3, cast(dbo.zirgroh_vabaste.code_groh as nvarchar(10)) + cast(dbo.zirgroh_vabaste.code_m as nvarchar(10)) AS code_h  " & _
                               "FROM            dbo.zirgroh_vabaste INNER JOIN  dbo.ertabat_zirgroh_vabaste ON dbo.zirgroh_vabaste.salmali = dbo.ertabat_zirgroh_vabaste.salmali AND " & _
                               "dbo.zirgroh_vabaste.code_groh = dbo.ertabat_zirgroh_vabaste.code_groh AND   dbo.zirgroh_vabaste.code_m = dbo.ertabat_zirgroh_vabaste.code_zirgroh AND " & _
                               "dbo.zirgroh_vabaste.code_a = dbo.ertabat_zirgroh_vabaste.code_a AND  dbo.zirgroh_vabaste.code_sh = dbo.ertabat_zirgroh_vabaste.code_sh AND " & _
                               "dbo.zirgroh_vabaste.code_b = dbo.ertabat_zirgroh_vabaste.code_b AND   dbo.zirgroh_vabaste.code_da = dbo.ertabat_zirgroh_vabaste.code_da AND " & _
                               "dbo.zirgroh_vabaste.code_dy = dbo.ertabat_zirgroh_vabaste.code_dy INNER JOIN  dbo.groh_vabaste ON dbo.ertabat_zirgroh_vabaste.salmali = dbo.groh_vabaste.salmali AND " & _
                               "dbo.ertabat_zirgroh_vabaste.code_groh = dbo.groh_vabaste.code_m AND   dbo.ertabat_zirgroh_vabaste.code_a = dbo.groh_vabaste.code_a AND " & _
                               "dbo.ertabat_zirgroh_vabaste.code_sh = dbo.groh_vabaste.code_sh AND   dbo.ertabat_zirgroh_vabaste.code_b = dbo.groh_vabaste.code_b AND " & _
                               "dbo.ertabat_zirgroh_vabaste.code_da = dbo.groh_vabaste.code_da AND dbo.ertabat_zirgroh_vabaste.code_dy = dbo.groh_vabaste.code_dy where  " & _
                               "ertabat_zirgroh_vabaste.code_g='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'   and groh_vabaste.code_a='" & code_a & "'   and groh_vabaste.code_sh='" & code_sh & "'  and groh_vabaste.code_b='" & code_b & "' " & _
           " and groh_vabaste.code_da='" & code_da & "'  and groh_vabaste.code_dy='" & code_dy & "'  and ertabat_zirgroh_vabaste.code_k='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and ertabat_zirgroh_vabaste.code_m='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and ertabat_zirgroh_vabaste.code_t='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and ertabat_zirgroh_vabaste.code_t2='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "' and  ertabat_zirgroh_vabaste.salmali  =" & Trim(id_salmali) & "     and   (ertabat_zirgroh_vabaste.ertabat ='1') " & _
          "and (cast(ertabat_zirgroh_vabaste.code_groh as nvarchar(10))+'/'+cast(ertabat_zirgroh_vabaste.code_zirgroh as nvarchar(10)))  not in " & _
          "(select (cast(code_gv_daramad as nvarchar(10))+'/'+cast(code_zv_daramad as nvarchar(10))) " & _
          "from pardakht_daramad where salmali=" & Trim(id_salmali) & "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and id=" & id_chek & "  and pardakht_daramad.code_g_daramad='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'   and pardakht_daramad.id=" & id_chek & "   and pardakht_daramad.code_k_daramad='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and pardakht_daramad.code_m_daramad='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and pardakht_daramad.code_t_daramad='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and pardakht_daramad.code_t2_daramad='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "'    and pardakht_daramad.code_a='" & code_a & "'   and pardakht_daramad.code_sh='" & code_sh & "'  and pardakht_daramad.code_b='" & code_b & "'  and pardakht_daramad.code_da='" & code_da & "'  and pardakht_daramad.code_dy='" & code_dy & "' ) " & s7 & s9 & "  order by code_groh,code_m "
                End If
            End If


            ' With Form_Kh_Pardakht1 open, the account list comes from code_hasabvabaste at five
            ' code levels. This discards whatever strsql held before.
            If Form_Kh_Pardakht1.Visible = True Then
                Dim major2 As String = ""
                Dim major3 As String = ""

                ' Val turns each cell into a number before it is quoted. A cell holding "08"
                ' becomes code_g='8' here, while the Trim-based filters elsewhere keep '08'. An
                ' empty cell becomes '0'. major3 narrows the link subqueries in major2 to the
                ' selected row.
                major3 = " and code_g='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_t='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "'  "          'shart negah daram

                ' major2 builds the extra filter on the account list; it stays empty only if no
                ' branch below adds to it. The rules tied to group 8 apply only when
                ' set_data.salmali is at least 1399 and NoeMali is 1. Otherwise every branch
                ' reduces to the link test at the bottom.
                If set_data.salmali >= 1399 And set_narmafzar.NoeMali = 1 Then
                    ' The selected row's code in cell 7 picks the rule. When it equals 8, accounts
                    ' are limited to group 8 and filtered on the fourth character of code_h.
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 8 Then
                        ' Keeps group 8 accounts that either have code_m2 > 0 and a fourth code_h
                        ' digit of at least 2, or have any code_m3 > 0. For code_h '80121' the
                        ' fourth character is '2', so the first test passes when code_m2 > 0.
                        major2 = " and code_groh=8 and ((code_m2>0  and    cast(substring(code_h,4,1) as int)  >=2   )or code_m3>0) "
                        ' When cell 8 is 1, an account passes if its fourth code_h digit is at
                        ' least 2 and it is either linked with ertabat='1' to the selected row or
                        ' has a positive amount in any of the four budget columns.
                        If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 1 Then   'dehyari
                            major2 += " and cast(substring(a.code_h,4,1) as int) >=2 "
                            major2 += " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   " & _
                                                    "code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  " & _
                                "salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & major3 & "  )  or " & _
                                " a.code_m3 in(select code_m3 from budje_pishnahadi_hazinejariE where  (mab_pishnadi>0 or mab_mosavab>0 or mab_motamem>0 or mab_motamem_p>0 ) and  " & _
                                                     " code_gv=a.code_groh and   code_zv=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  " & _
                                "salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & major3 & "  )   ) "
                        Else
                            ' Any other cell 8 value keeps only accounts whose fourth code_h digit
                            ' is below 2, with no link test.
                            major2 += " and   cast(substring(a.code_h,4,1) as int)  < 2 "
                        End If
                    Else
                        ' Groups other than 8 pass only if a link with ertabat='1' exists for the
                        ' same five codes and the selected row's codes.
                        major2 += " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   " & _
                                "code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  " & _
                            "salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & major3 & "  )  ) "
                    End If

                Else

                    ' Outside the year and NoeMali condition, the same link test applies to every
                    ' group.
                    major2 += " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   " & _
                                                    "code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  " & _
                                "salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & major3 & "  )  ) "
                End If

                ' The inner Try keeps a usable query when the caller's grid has no current row.
                ' The Catch then falls back to the plain account list without saved amounts.
                Try
                    ' Saved amounts are matched on all five code levels (groh, m, m1, m2, m3) plus
                    ' the organisation codes and salmali, so each saved line lines up with exactly
                    ' one account row.
                    strsql = "SELECT         pardakht_daramad.mablag_chek,  code_hasabvabaste.code_groh,  code_hasabvabaste.code_m,  code_hasabvabaste.code_m1,  code_hasabvabaste.code_m2,   code_hasabvabaste.code_m3,  code_hasabvabaste.name_h,  code_hasabvabaste.name_groh,  code_hasabvabaste.code_h " & _
                "FROM             code_hasabvabaste INNER JOIN " & _
                "  pardakht_daramad ON  code_hasabvabaste.code_a =  pardakht_daramad.code_a AND  code_hasabvabaste.code_sh =  pardakht_daramad.code_sh AND     code_hasabvabaste.code_b =  pardakht_daramad.code_b AND  code_hasabvabaste.code_da =  pardakht_daramad.code_da AND     code_hasabvabaste.code_dy =  pardakht_daramad.code_dy AND  code_hasabvabaste.salmali =  pardakht_daramad.salmali AND   code_hasabvabaste.code_groh =  pardakht_daramad.code_gv_daramad AND  code_hasabvabaste.code_m =  pardakht_daramad.code_zv_daramad AND    code_hasabvabaste.code_m1 =  pardakht_daramad.code_m1_daramad AND  code_hasabvabaste.code_m2 =  pardakht_daramad.code_m2_daramad AND    code_hasabvabaste.code_m3 =  pardakht_daramad.code_m3_daramad where pardakht_daramad.salmali=" & Trim(id_salmali) & "   and pardakht_daramad.code_a='" & code_a & "'   and pardakht_daramad.code_sh='" & code_sh & "'  and pardakht_daramad.code_b='" & code_b & "' " & _
                        " and pardakht_daramad.code_da='" & code_da & "'  and pardakht_daramad.code_dy='" & code_dy & "'   and pardakht_daramad.id=" & id_chek & "   and pardakht_daramad.code_g_daramad='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "' " & _
                        " and pardakht_daramad.code_k_daramad='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and pardakht_daramad.code_m_daramad='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and pardakht_daramad.code_t_daramad='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and pardakht_daramad.code_t2_daramad='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "'  and pardakht_daramad.id=" & id_chek & "  " & s6 & s8

                    ' The same t4 = 0 and editable-cell test as above decides whether accounts not
                    ' yet paid are appended.
                    If Val(DirectCast(Form_Kh_Pardakht1.t4, TextBox).Text) = 0 And Form_Kh_Pardakht1.DataGridView1.CurrentRow.Cells(3).ReadOnly = False Then
                        ' UNION ALL keeps every row and does not remove duplicates; the NOT IN
                        ' check alone keeps saved accounts from appearing twice. The key joins
                        ' five levels with '/', for example 8/1/2/0/3, so accounts differing only
                        ' in deeper levels stay distinct. gofl<>'1', s3, s4 and major2 limit which
                        ' accounts are offered. The ORDER BY sorts the whole union.
                        strsql += " union all select 0 as mablag_chek ,code_groh, code_m, code_m1, code_m2, code_m3, name_h, name_groh, code_h from  code_hasabvabaste as a where gofl<>'1'and salmali=" & id_salmali & "  " & s3 & s4 & _
                          major2 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'  and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & _
                              "(cast(a.code_groh as nvarchar(10))+'/'+cast(a.code_m as nvarchar(10))+'/'+" & _
                              "cast(a.code_m1 as nvarchar(10))+'/'+cast(a.code_m2 as nvarchar(10))+'/'+cast(a.code_m3 as nvarchar(10)))  not in " & _
                              "(select (cast(code_gv_daramad as nvarchar(10))+'/'+cast(code_zv_daramad as nvarchar(10))+'/'+" & _
                              "cast(code_m1_daramad as nvarchar(10))+'/'+cast(code_m2_daramad as nvarchar(10))+'/'+cast(code_m3_daramad as nvarchar(10))) " & _
                              "from pardakht_daramad where salmali=" & Trim(id_salmali) & "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and id=" & id_chek & "  and pardakht_daramad.code_g_daramad='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'   and pardakht_daramad.id=" & id_chek & "  and pardakht_daramad.code_k_daramad='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and pardakht_daramad.code_m_daramad='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and pardakht_daramad.code_t_daramad='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and pardakht_daramad.code_t2_daramad='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "'   and pardakht_daramad.code_a='" & code_a & "'   and pardakht_daramad.code_sh='" & code_sh & "'  and pardakht_daramad.code_b='" & code_b & "'  and pardakht_daramad.code_da='" & code_da & "'  and pardakht_daramad.code_dy='" & code_dy & "'  )   order by code_groh, code_m, code_m1, code_m2, code_m3"
                    End If
                Catch ex As Exception
                    ' Fallback list: every eligible account with amount 0 and no saved rows. It
                    ' uses the same s3, s4 and major2 filters as the union branch.
                    strsql = "  select 0 as mablag_chek ,code_groh, code_m, code_m1, code_m2, code_m3, name_h, name_groh, code_h from  code_hasabvabaste as a where gofl<>'1'and salmali=" & id_salmali & "  " & s3 & s4 & _
                       major2 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'  and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_groh, code_m, code_m1, code_m2, code_m3"
                End Try
            End If
            ' With noe above 100, this branch overwrites any earlier strsql. The grid then lists
            ' eligible accounts with zero amounts, filtered by s7 and s9 instead of s3 and s4.
            If noe > 100 Then
                Dim major5 As String = ""
                Dim major6 As String = ""

                ' Same numeric version of cells 7 to 11 as major3, used inside the link subqueries
                ' of major5.
                major6 = " and code_g='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and code_m='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_t='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "'  "          'shart negah daram

                ' And binds tighter than Or, so this reads as (salmali >= 1399 And NoeMali = 1) Or
                ' noe > 100.
                If set_data.salmali >= 1399 And set_narmafzar.NoeMali = 1 Or noe > 100 Then
                    ' Same group 8 rules as major2, checked against the fourth character of
                    ' code_h.
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 8 Then
                        major5 = " and code_groh=8 and ((code_m2>0  and    cast(substring(code_h,4,1) as int)  >=2   )or code_m3>0) "

                        If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 1 Then   'dehyari
                            major5 += " and cast(substring(a.code_h,4,1) as int) >=2 "
                            major5 += " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   " & _
                                                    "code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  " & _
                                "salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & major6 & "  )  or " & _
                                " a.code_m3 in(select code_m3 from budje_pishnahadi_hazinejariE where  (mab_pishnadi>0 or mab_mosavab>0 or mab_motamem>0 or mab_motamem_p>0 ) and  " & _
                                                     " code_gv=a.code_groh and   code_zv=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  " & _
                                "salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & major6 & "  )   ) "
                        Else
                            ' Other cell 8 values keep only accounts whose fourth code_h digit is
                            ' below 2.
                            major5 += " and   cast(substring(a.code_h,4,1) as int)  < 2 "

                        End If
                    Else
                        major5 += " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   " & _
                                "code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  " & _
                            "salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & major6 & "  )  ) "
                    End If
                Else

                    major5 += " and ( a.code_m3 in(select code_m3 from ertabat_zirgroh_vabaste where  ertabat='1'  and   " & _
                                                    "code_groh=a.code_groh and   code_zirgroh=a.code_m  and   code_m1=a.code_m1  and   code_m2=a.code_m2  and   code_m3=a.code_m3 and  " & _
                                "salmali=" & Trim(id_salmali) & "   and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & major6 & "  )  ) "

                End If

                ' No saved amounts are read in this branch, so every row shows 0 whatever id_chek
                ' holds.
                strsql = "  select 0 as mablag_chek ,code_groh, code_m, code_m1, code_m2, code_m3, name_h, name_groh, code_h from  code_hasabvabaste as a where gofl<>'1'and salmali=" & id_salmali & "  " & s7 & s9 & _
                   major5 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'  and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_groh, code_m, code_m1, code_m2, code_m3"
            End If

            Dim dt4 As New DataTable
            ' FunQry runs the final string and returns a DataTable. Every branch above produces
            ' the columns mablag_chek, code_h, name_h, code_groh, name_groh and code_m to code_m3
            ' that the mapping below needs.
            dt4 = DirectCast(objDbfunctions.FunQry(strsql, ClsFunction.DataType.DataTable), DataTable)
            Me.DataGridView2.DataSource = Nothing
            ' Clearing the old source and turning off column generation keeps only the designer's
            ' columns. Each one is then tied to a result column by name, not by position.
            Me.DataGridView2.AutoGenerateColumns = False
            Me.DataGridView2.DataSource = dt4
            ' Column mapping: 0 amount, 1 code_h, 2 name_h, 3 and 5 both code_groh, 4 name_groh,
            ' and 6 to 9 the four lower code levels. Renaming a SELECT alias breaks the column
            ' that uses it.
            Me.DataGridView2.Columns(0).DataPropertyName = "mablag_chek"
            Me.DataGridView2.Columns(1).DataPropertyName = "code_h"
            Me.DataGridView2.Columns(2).DataPropertyName = "name_h"
            Me.DataGridView2.Columns(3).DataPropertyName = "code_groh"
            Me.DataGridView2.Columns(4).DataPropertyName = "name_groh"
            Me.DataGridView2.Columns(5).DataPropertyName = "code_groh"
            Me.DataGridView2.Columns(6).DataPropertyName = "code_m"
            Me.DataGridView2.Columns(7).DataPropertyName = "code_m1"
            Me.DataGridView2.Columns(8).DataPropertyName = "code_m2"
            Me.DataGridView2.Columns(9).DataPropertyName = "code_m3"
            ' Clearing CurrentCell leaves no row selected after the rebind. Any error from the
            ' grid is ignored.
            Try : DataGridView2.CurrentCell = Nothing : Catch ex As Exception : End Try
        Catch ex As Exception
        End Try
        ' This step runs even if the query failed. With id_chek 0 the first column of both grids
        ' is hidden, and in DataGridView2 that column is the amount. Any other id_chek shows it.
        If id_chek = 0 Then
            DataGridView1.Columns(0).Visible = False
            DataGridView2.Columns(0).Visible = False
        Else
            DataGridView1.Columns(0).Visible = True
            DataGridView2.Columns(0).Visible = True
        End If
    End Sub
End Class
