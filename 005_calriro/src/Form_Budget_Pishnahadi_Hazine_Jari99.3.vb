' Fills DataGridView1 with the proposed current-expense budget for the selected unit and year. It
' clears rows whose code_g is 0, then builds one SQL query over budje_pishnahadi_hazinejari_f_show
' that returns the detail rows plus one summed row. For five specific codes it may patch amounts
' from posted documents and prior approvals, then binds the result to the grid's designer-defined
' columns. Every filter comes from shared state set elsewhere (code_a, code_sh, code_b, code_da,
' code_dy, id_salmali, s1, s2, TagsimArgam, salmali, sal, NoeMali), so callers must set these
' before calling dg_show. Option Compare Text makes this file's string comparisons, including the
' code_h checks, case-insensitive.
Option Compare Text
Imports calriro.modPublic
Imports calriro.ClsFunction
Imports calriro.Modu_sanad
Imports calriro.Modu_main
Partial Public Class Form_Budget_Pishnahadi_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole grid on every call rather than updating it in place. Any exception from
    ''' the queries or the binding is caught at the end and shown in a message box.
    ''' </summary>
    Public Sub dg_show()
        Try
            ' Runs before the select, so rows with code_g 0 in the stored table are removed on
            ' every display. The result of this call is discarded.
            objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari where code_g=0", DataType.DataTable)

            ' s is cleared here, so only s1 and s2 can still add extra conditions to the where
            ' clauses below. s contributes nothing in this method.
            s = ""
            Dim dts As DataTable = New DataTable
            Dim Qry As String = ""

            ' The first test checks salmali and the second checks sal; either one, with
            ' TagsimArgam other than 1000, chooses the scaled query. Otherwise the query in the
            ' Else branch runs, which adds the Mabs1 to Mabs3 columns.
            If (salmali = 1396 And TagsimArgam <> 1000) Or (sal = 1397 And TagsimArgam <> 1000) Then
                ' When mab_pishnadi is '0' or null, the approved amount is rescaled by
                ' 1000/TagsimArgam. For example, 5000 with TagsimArgam 10 becomes 5000*1000/10 =
                ' 500000. A row that already has a proposal keeps its stored mab_mosavab_salgabl.
                Qry = " select code_h,name_t2,tadad_g_salmagabl,mab_g_salmagabl,tadad_mosavab_salgab,case when mab_pishnadi ='0' or mab_pishnadi is null  then((mab_mosavab_salgabl*1000)/" & TagsimArgam & ") else mab_mosavab_salgabl end  as mab_mosavab_salgabl,tadad_pishnadi,mab_pishnadi,code_g,code_k,code_m,code_t,code_t2,'1' as noe "
                ' Each name subquery takes the first matching name at its level of the code path
                ' (name1 from kol_hasab, name2 from moein_hasab, name3 from tafsili_hasab). Each
                ' one matches on year, unit codes and every code above that level. A missing match
                ' yields null.
                Qry &= ", (SELECT top(1)  name_k FROM  kol_hasab as a1 where budje_pishnahadi_hazinejari_f_show.salmali=salmali and  budje_pishnahadi_hazinejari_f_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_f_show.code_da=code_da   and  budje_pishnahadi_hazinejari_f_show.code_g=code_g     and  budje_pishnahadi_hazinejari_f_show.code_k=code_k )  as name1  "
                Qry &= " ,(SELECT  top(1)  name_m FROM moein_hasab as a2 where budje_pishnahadi_hazinejari_f_show.salmali=salmali and  budje_pishnahadi_hazinejari_f_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_f_show.code_da=code_da   and  budje_pishnahadi_hazinejari_f_show.code_g=code_g   and  budje_pishnahadi_hazinejari_f_show.code_k=code_k    and  budje_pishnahadi_hazinejari_f_show.code_m=code_m     )  as name2  "
                Qry &= " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where budje_pishnahadi_hazinejari_f_show.salmali=salmali and  budje_pishnahadi_hazinejari_f_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_f_show.code_da=code_da   and  budje_pishnahadi_hazinejari_f_show.code_g=code_g     and  budje_pishnahadi_hazinejari_f_show.code_k=code_k  and  budje_pishnahadi_hazinejari_f_show.code_m=code_m    and  budje_pishnahadi_hazinejari_f_show.code_t=code_t   )  as name3  "

                ' The table function is called with 0, 0, TagsimArgam and 1. The detail rows are
                ' limited to the current unit codes, the year from Val(id_salmali) and whatever s1
                ' and s2 add.
                Qry &= " from budje_pishnahadi_hazinejari_f_show(" & 0 & "," & 0 & "," & TagsimArgam & ",1)  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s & "  "
                ' The union adds exactly one aggregate row with noe '2'. Its columns sit in the
                ' same positions as the detail rows, with '0' or '' placeholders. Sorting by noe
                ' and then code_h puts every detail row ('1') first and this summed row last. The
                ' code later relies on that to colour the final grid row.
                Qry &= " union select '','جمع' as a,'0',sum(mab_g_salmagabl),'0',sum(case when mab_pishnadi ='0' or mab_pishnadi is null  then((mab_mosavab_salgabl*1000)/" & TagsimArgam & ") else mab_mosavab_salgabl end  ) as mab_mosavab_salgabl,'0',sum(mab_pishnadi),'0','0','0','0','0','2' as noe,'','','' from budje_pishnahadi_hazinejari_f_show(" & 0 & "," & 0 & "," & TagsimArgam & ",1)  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s & "  order by noe,code_h"


            Else
                ' This branch shows the stored mab_mosavab_salgabl unchanged, with no TagsimArgam
                ' rescaling.
                Qry = " select code_h,name_t2,tadad_g_salmagabl,mab_g_salmagabl,tadad_mosavab_salgab,mab_mosavab_salgabl,tadad_pishnadi,mab_pishnadi,code_g,code_k,code_m,code_t,code_t2,'1' as noe "
                Qry &= ", (SELECT top(1)  name_k FROM  kol_hasab as a1 where budje_pishnahadi_hazinejari_f_show.salmali=salmali and  budje_pishnahadi_hazinejari_f_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_f_show.code_da=code_da   and  budje_pishnahadi_hazinejari_f_show.code_g=code_g     and  budje_pishnahadi_hazinejari_f_show.code_k=code_k )  as name1  "
                Qry &= " ,(SELECT  top(1)  name_m FROM moein_hasab as a2 where budje_pishnahadi_hazinejari_f_show.salmali=salmali and  budje_pishnahadi_hazinejari_f_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_f_show.code_da=code_da   and  budje_pishnahadi_hazinejari_f_show.code_g=code_g   and  budje_pishnahadi_hazinejari_f_show.code_k=code_k    and  budje_pishnahadi_hazinejari_f_show.code_m=code_m     )  as name2  "
                Qry &= " ,(SELECT  top(1)  name_t FROM tafsili_hasab as a3 where budje_pishnahadi_hazinejari_f_show.salmali=salmali and  budje_pishnahadi_hazinejari_f_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_f_show.code_da=code_da   and  budje_pishnahadi_hazinejari_f_show.code_g=code_g     and  budje_pishnahadi_hazinejari_f_show.code_k=code_k  and  budje_pishnahadi_hazinejari_f_show.code_m=code_m    and  budje_pishnahadi_hazinejari_f_show.code_t=code_t   )  as name3  "
                ' Mabs1, Mabs2 and Mabs3 are read from the stored budje_pishnahadi_hazinejari row
                ' that matches the full code path, down to code_t2. isnull turns a missing row
                ' into 0. Mabs3 is Mab1+Mab2 from that same row.
                Qry &= " ,isnull((SELECT Mab1  FROM  budje_pishnahadi_hazinejari as a3  where     budje_pishnahadi_hazinejari_f_show.salmali=salmali and  budje_pishnahadi_hazinejari_f_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_f_show.code_da=code_da   and  budje_pishnahadi_hazinejari_f_show.code_g=code_g     and  budje_pishnahadi_hazinejari_f_show.code_k=code_k  and  budje_pishnahadi_hazinejari_f_show.code_m=code_m    and  budje_pishnahadi_hazinejari_f_show.code_t=code_t   and  budje_pishnahadi_hazinejari_f_show.code_t2=code_t2   ),0)  as Mabs1  "
                Qry &= " ,isnull((SELECT  Mab2  FROM  budje_pishnahadi_hazinejari as a3  where   budje_pishnahadi_hazinejari_f_show.salmali=salmali and  budje_pishnahadi_hazinejari_f_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_f_show.code_da=code_da   and  budje_pishnahadi_hazinejari_f_show.code_g=code_g     and  budje_pishnahadi_hazinejari_f_show.code_k=code_k  and  budje_pishnahadi_hazinejari_f_show.code_m=code_m    and  budje_pishnahadi_hazinejari_f_show.code_t=code_t   and  budje_pishnahadi_hazinejari_f_show.code_t2=code_t2   ),0)  as Mabs2  "
                Qry &= " ,isnull((SELECT  Mab1+Mab2  FROM  budje_pishnahadi_hazinejari as a3  where   budje_pishnahadi_hazinejari_f_show.salmali=salmali and  budje_pishnahadi_hazinejari_f_show.code_dy=code_dy   and  budje_pishnahadi_hazinejari_f_show.code_da=code_da   and  budje_pishnahadi_hazinejari_f_show.code_g=code_g     and  budje_pishnahadi_hazinejari_f_show.code_k=code_k  and  budje_pishnahadi_hazinejari_f_show.code_m=code_m    and  budje_pishnahadi_hazinejari_f_show.code_t=code_t   and  budje_pishnahadi_hazinejari_f_show.code_t2=code_t2   ),0)  as Mabs3  "

                Qry &= " from budje_pishnahadi_hazinejari_f_show(" & 0 & "," & 0 & "," & TagsimArgam & ",1)  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s & "  "
                ' The summed row lists 17 values before the Mabs columns, matching the 17 columns
                ' of the detail select, so the union lines up column by column.
                Qry &= " union select '','جمع' as a,'0',sum(mab_g_salmagabl),'0',sum(mab_mosavab_salgabl),'0',sum(mab_pishnadi),'0','0','0','0','0','2' as noe,'','','',"
                ' These totals filter only by unit codes and year; s1 and s2 are not applied. They
                ' therefore cover every stored row of the unit, not just the rows shown above.
                Qry &= " isnull((SELECT  sum( Mab1)  FROM  budje_pishnahadi_hazinejari as a3  where     code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "     ),0)  as Mabs1  "
                Qry &= " ,isnull((SELECT  sum(Mab2)  FROM  budje_pishnahadi_hazinejari as a3  where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "       ),0)  as Mabs2  "
                Qry &= " ,isnull((SELECT  sum(Mab1+Mab2)  FROM  budje_pishnahadi_hazinejari as a3  where    code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "   ),0)  as Mabs3  "

                Qry &= "  from budje_pishnahadi_hazinejari_f_show(" & 0 & "," & 0 & "," & TagsimArgam & ",1)  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s1 & s2 & s & "  order by noe,code_h"

            End If

            ' Only one query runs, so the detail rows and the summed row arrive together in dts.
            dts = objDbfunctions.FunQry(Qry, DataType.DataTable)


            Dim dt As New DataTable
            ' This adjustment runs only when NoeMali is 3 and salmali is 1399. It walks every
            ' returned row, the summed row included, comparing the trimmed first column (code_h)
            ' against five fixed codes.
            If NoeMali = 3 And salmali = 1399 Then
                If dts.Rows.Count > 0 Then
                    For i = 0 To dts.Rows.Count - 1
                        If dts.Rows(i)(0).ToString.Trim = "20405" Then
                            ' The aggregate query returns one row even when nothing matches, so
                            ' dt.Rows.Count is 1 here. A null sum prints as an empty string and
                            ' Val turns it into 0. The value is debits minus credits for one fixed
                            ' code path in year code_sal_magabl, excluding documents whose noe is
                            ' '1' or '2'. For example, 1200 debit and 200 credit gives 1000.
                            dt = objDbfunctions.FunQry("select sum(mab_bad)-sum(mab_bas) from sanad  where  noe<>'1' and noe<>'2' and    code_g='7' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='5' and   salmali='" & code_sal_magabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            ' The posted amount replaces mab_g_salmagabl only when the current
                            ' value evaluates to 0, so a non-zero figure from the main query is
                            ' kept. And is not short-circuiting, so both sides are evaluated.
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_g_salmagabl").ToString) = 0 Then
                                dts.Rows(i)("mab_g_salmagabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                            ' The approved amount for the same fixed code path is taken from year
                            ' code_sal_gabl. It fills mab_mosavab_salgabl only when that cell is 0
                            ' and a stored row exists. If several rows match, the first one
                            ' returned is used.
                            dt = objDbfunctions.FunQry("select mab_mosavab from budje_pishnahadi_hazinejari where    code_g='7' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='5' and   salmali='" & code_sal_gabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_mosavab_salgabl").ToString) = 0 Then
                                dts.Rows(i)("mab_mosavab_salgabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                        End If

                        ' Same two-step fill as the block above, but for code_h 20601 and its own
                        ' fixed code path.
                        If dts.Rows(i)(0).ToString.Trim = "20601" Then
                            dt = objDbfunctions.FunQry("select sum(mab_bad)-sum(mab_bas) from sanad  where  noe<>'1' and noe<>'2' and    code_g='7' and  code_k='1' and  code_m='2' and  code_t='4' and  code_t2='99' and   salmali='" & code_sal_magabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_g_salmagabl").ToString) = 0 Then
                                dts.Rows(i)("mab_g_salmagabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                            dt = objDbfunctions.FunQry("select mab_mosavab from budje_pishnahadi_hazinejari where    code_g='7' and  code_k='1' and  code_m='2' and  code_t='4' and  code_t2='99' and   salmali='" & code_sal_gabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_mosavab_salgabl").ToString) = 0 Then
                                dts.Rows(i)("mab_mosavab_salgabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                        End If
                        ' Same two-step fill for code_h 31202 and its fixed code path.
                        If dts.Rows(i)(0).ToString.Trim = "31202" Then
                            dt = objDbfunctions.FunQry("select sum(mab_bad)-sum(mab_bas) from sanad  where  noe<>'1' and noe<>'2' and    code_g='7' and  code_k='1' and  code_m='3' and  code_t='3' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_g_salmagabl").ToString) = 0 Then
                                dts.Rows(i)("mab_g_salmagabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                            dt = objDbfunctions.FunQry("select mab_mosavab from budje_pishnahadi_hazinejari where    code_g='7' and  code_k='1' and  code_m='3' and  code_t='3' and  code_t2='3' and   salmali='" & code_sal_gabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_mosavab_salgabl").ToString) = 0 Then
                                dts.Rows(i)("mab_mosavab_salgabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                        End If
                        ' Same two-step fill for code_h 41704 and its fixed code path.
                        If dts.Rows(i)(0).ToString.Trim = "41704" Then
                            dt = objDbfunctions.FunQry("select sum(mab_bad)-sum(mab_bas) from sanad  where  noe<>'1' and noe<>'2' and    code_g='7' and  code_k='1' and  code_m='4' and  code_t='1' and  code_t2='2' and   salmali='" & code_sal_magabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_g_salmagabl").ToString) = 0 Then
                                dts.Rows(i)("mab_g_salmagabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                            dt = objDbfunctions.FunQry("select mab_mosavab from budje_pishnahadi_hazinejari where    code_g='7' and  code_k='1' and  code_m='4' and  code_t='1' and  code_t2='2' and   salmali='" & code_sal_gabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_mosavab_salgabl").ToString) = 0 Then
                                dts.Rows(i)("mab_mosavab_salgabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                        End If
                        ' Same two-step fill for code_h 41901. Each block patches only dts in
                        ' memory; the stored table is not written. The summed row keeps the sums
                        ' computed by SQL.
                        If dts.Rows(i)(0).ToString.Trim = "41901" Then
                            dt = objDbfunctions.FunQry("select sum(mab_bad)-sum(mab_bas) from sanad  where  noe<>'1' and noe<>'2' and    code_g='7' and  code_k='1' and  code_m='4' and  code_t='4' and  code_t2='2' and   salmali='" & code_sal_magabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_g_salmagabl").ToString) = 0 Then
                                dts.Rows(i)("mab_g_salmagabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                            dt = objDbfunctions.FunQry("select mab_mosavab from budje_pishnahadi_hazinejari where    code_g='7' and  code_k='1' and  code_m='4' and  code_t='4' and  code_t2='2' and   salmali='" & code_sal_gabl & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                            If dt.Rows.Count > 0 And Val(dts.Rows(i)("mab_mosavab_salgabl").ToString) = 0 Then
                                dts.Rows(i)("mab_mosavab_salgabl") = Val(dt.Rows(0)(0).ToString)

                            End If
                        End If

                    Next
                End If
            End If

            ' The data source is reset and AutoGenerateColumns is turned off before binding, so
            ' the grid keeps its designer columns. The new table is bound to those columns by
            ' index through DataPropertyName.
            DataGridView1.DataSource = Nothing
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = dts
            ' Column positions are fixed. Index 13 gets no binding here, and the name columns are
            ' bound in reverse order: index 17 is name3, 18 is name2, 19 is name1. Adding or
            ' moving designer columns requires updating these indexes.
            DataGridView1.Columns(0).DataPropertyName = "code_h"
            DataGridView1.Columns(1).DataPropertyName = "name_t2"
            DataGridView1.Columns(2).DataPropertyName = "tadad_g_salmagabl"
            DataGridView1.Columns(3).DataPropertyName = "mab_g_salmagabl"
            DataGridView1.Columns(4).DataPropertyName = "tadad_mosavab_salgab"
            DataGridView1.Columns(5).DataPropertyName = "mab_mosavab_salgabl"
            DataGridView1.Columns(6).DataPropertyName = "tadad_pishnadi"
            DataGridView1.Columns(7).DataPropertyName = "mab_pishnadi"
            DataGridView1.Columns(8).DataPropertyName = "code_g"
            DataGridView1.Columns(9).DataPropertyName = "code_k"
            DataGridView1.Columns(10).DataPropertyName = "code_m"
            DataGridView1.Columns(11).DataPropertyName = "code_t"
            DataGridView1.Columns(12).DataPropertyName = "code_t2"

            DataGridView1.Columns(14).DataPropertyName = "Mabs1"
            DataGridView1.Columns(15).DataPropertyName = "Mabs2"
            DataGridView1.Columns(16).DataPropertyName = "Mabs3"
            DataGridView1.Columns(17).DataPropertyName = "name3"
            DataGridView1.Columns(18).DataPropertyName = "name2"
            DataGridView1.Columns(19).DataPropertyName = "name1"


            ' Wrapping column 4 together with AllCells row sizing lets rows grow in height to fit
            ' the wrapped text.
            DataGridView1.Columns(4).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

            DataGridView1.Columns(0).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(1).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(2).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(3).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(4).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(6).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(7).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

            DataGridView1.Columns(8).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(9).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns(10).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            ' The last grid row is the noe '2' summed row because of the query's sort order, so it
            ' is the row tinted LightYellow.
            If dts.Rows.Count > 0 Then
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow

            End If

            ' Errors in this block are swallowed on purpose, so a failure in focusing or selecting
            ' the first row does not reach the outer message box.
            Try
                ' When jostajo is True, selection is made to look invisible with a white
                ' background, and focus and the current cell are left alone. Otherwise the grid
                ' takes focus on row 0, column 2.
                If jostajo = True Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Else
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
                End If

            Catch ex As Exception

            End Try

        Catch ex As Exception
            ' The grid is reset only after the query succeeds. An exception raised before that
            ' point leaves the previous grid contents in place.
            MessageBox.Show(ex.Message)
        End Try


    End Sub


End Class
