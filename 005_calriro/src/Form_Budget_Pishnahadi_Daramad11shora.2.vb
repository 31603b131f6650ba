' Recomputes the budje_pishnahadi_daramad rows for one unit and one year, writes them back, and
' shows them in DataGridView1. The unit is given by set_data.code_a, code_sh, code_b, code_da and
' code_dy, and the year by set_data.id_salmali. The one method, mohasebe, first zeroes four stored
' columns, then reads detail rows and a union total row from the table function
' budje_pishnahadi_daramad_f_show into one DataTable. When NoeMali is 3, salmali is 1399 and a
' budje_date row exists, it replaces those four columns for listed code_h_t2 values, either with
' sums from sanad and budje_pishnahadi_daramad or with zero. Each row is then inserted or updated,
' the same DataTable is bound to the grid, sabt2 runs once per row index, and the grid's last row
' gets client-side totals. Option Compare Text makes the string comparisons in this file, such as
' the code_h_t2 tests, text-based rather than binary.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Budget_Pishnahadi_Daramad11shora
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Relies on state held outside the method: set_data for the unit codes, years, date and
    ''' connection, set_narmafzar.NoeMali, and the members code_sal_gabl, code_sal_magabl, sal,
    ''' TagsimArgam, s1, s2 and jostajo. The order of steps matters. The reset update runs before
    ''' the read, each row's overrides run before that row is saved, and the grid totals run last so
    ''' they reflect overridden values. set_data.con must already be open, because ExecuteNonQuery
    ''' on a closed SqlConnection throws and every row save would fall into the error path.
    ''' </summary>
    Sub mohasebe()

        ' Uses the same NoeMali and salmali test as the per-row override gate further down, so the
        ' note and PDF are offered only in the case where those overrides can run. And (not
        ' AndAlso) evaluates both sides, which here are plain field reads.
        If set_narmafzar.NoeMali = 3 And set_data.salmali = 1399 Then

            ' Pmsgbox.ShowMessage is called with an OK button, an asterisk icon and right-aligned
            ' options. The message text is passed as is and its result is not inspected.
            Pmsgbox.ShowMessage(1, "لطفا یاداشت را مطالعه فرمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Opening the PDF is best effort. Process.Start receives a path built from
            ' set_data.buffer plus a fixed file name, and any exception it throws, for example for
            ' a missing file, is swallowed so the calculation continues.
            Try
                System.Diagnostics.Process.Start(set_data.buffer & "\یادداشت بودجه.pdf")
            Catch ex As Exception

            End Try

        End If

        ' ArgamTagsim is a divisor and NamayeshTagsim a multiplier. Both are chosen from ComboBox9
        ' and spliced into SQL Round expressions for the mab_p_b_m_dore_gabl overrides of the
        ' single-key codes. They are separate from the TagsimArgam member, which is passed to the
        ' table function and used for client-side division of the sanad sums.
        Dim ArgamTagsim, NamayeshTagsim As Integer
        ' These Double accumulators start at 0 and are filled only in the final loop that rebuilds
        ' the total row from grid cells. sum_mab_b_v_g takes column 2, sum_mab_b_m_dore_gabl
        ' column 3, sum_mab_p_v_g_sa_mabna_baravord column 4, sum_mab_p_v_g_noh_mabna_baravord
        ' column 5, sum_mab_p_v_g column 6 and sum_mab_b_p column 7.
        Dim sum_mab_b_p, sum_mab_b_m_dore_gabl, sum_mab_b_v_g, sum_mab_p_v_g_noh_mabna_baravord, sum_mab_p_v_g_sa_mabna_baravord, sum_mab_p_v_g As Double

        ' Index 0 keeps amounts as they are: Round(sum / 1, 0) * 1 leaves a sum of 1234567 at
        ' 1234567. Only indexes 0 to 4 are handled. With no selection (index -1) or any other
        ' index, both factors stay 0 and the SQL that divides by ArgamTagsim would get a zero
        ' divisor, so one of these five items must be selected before this method runs.
        If ComboBox9.SelectedIndex = 0 Then
            ArgamTagsim = 1
            NamayeshTagsim = 1
        End If
        ' Index 1 divides by 1000 inside SQL before rounding to whole units, so a stored total of
        ' 1234000 becomes 1234, times 1.
        If ComboBox9.SelectedIndex = 1 Then
            ArgamTagsim = 1000
            NamayeshTagsim = 1
        End If
        ' Index 2 divides by 1000000 inside SQL, so a stored total of 5000000 becomes 5.
        If ComboBox9.SelectedIndex = 2 Then
            ArgamTagsim = 1000000
            NamayeshTagsim = 1
        End If
        ' Index 3 keeps the divisor at 1 and multiplies by 1000 after rounding, so a stored total
        ' of 1234 becomes 1234000.
        If ComboBox9.SelectedIndex = 3 Then
            ArgamTagsim = 1
            NamayeshTagsim = 1000
        End If
        ' Index 4 multiplies the rounded total by 1000000, so 12 becomes 12000000.
        If ComboBox9.SelectedIndex = 4 Then
            ArgamTagsim = 1
            NamayeshTagsim = 1000000
        End If

        ' Both text boxes are cleared at the start of every run; nothing later in this method
        ' writes to them again.
        TextBoxX12.Clear()
        TextBoxX11.Clear()

        ' dt_bud holds the function's detail rows plus the total row. It is the source for the row
        ' saves and later the grid's DataSource, so any override written into it is both what gets
        ' saved and what is shown.
        Dim dt_bud As New DataTable
        ' dttt is a scratch table reused for every lookup query. Each lookup replaces it, and only
        ' cell (0,0) of the latest result is read.
        Dim dttt As DataTable
        ' i is reused only as the index of the final totals loop.
        Dim i As Integer = 0
        Dim qry1 As String = ""
        ' khata turns True at the first failed row save. It limits error pop-ups to one per run
        ' and stops the final LoadeAvalD update.
        Dim khata As Boolean = False

        ' Sets four columns to 0 on every stored row of this unit and year: mab_p_v_g_dore_gabl,
        ' mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord and mab_p_v_g_noh_mabna_baravord. It
        ' also stamps DateSabt with set_data.date_roze. salmali is matched here as the number
        ' Val(set_data.id_salmali), while the budje_date queries quote the same value as text.
        qry1 = " update budje_pishnahadi_daramad set DateSabt='" & set_data.date_roze & "' ," _
                    & "mab_p_v_g_dore_gabl=0,mab_p_b_m_dore_gabl=0,mab_p_v_g_sa_mabna_baravord=0,mab_p_v_g_noh_mabna_baravord=0  where code_a='" & set_data.code_a & "' " _
                    & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & (Val(set_data.id_salmali)) & " "

        ' Runs before the select below, so anything the table function reads from these four
        ' stored columns sees zeros. The FunQry result is discarded.
        objDbfunctions.FunQry(qry1, ClsFunction.DataType.DataTable)

        ' Detail part of the read: fourteen columns plus a constant noe of '1'. The function
        ' receives code_sal_gabl, code_sal_magabl, sal, TagsimArgam and a fixed 1, and its rows
        ' are then filtered by the unit codes and numeric salmali. s1 and s2 are appended verbatim
        ' to this WHERE clause and to the total's, so any extra filter they hold narrows both
        ' halves of the union alike.
        qry1 = " select code_h_t2,name_t2,mab_p_v_g_dore_gabl,mab_p_b_m_dore_gabl," _
        & "mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,sum_mab_p_v_g," _
        & "mab_boje_p,sahm_jari,code_g,code_k,code_m,code_t,code_t2,'1' as noe from budje_pishnahadi_daramad_f_show(" & code_sal_gabl & "," & code_sal_magabl & "," & sal & "," & TagsimArgam & ",1) where code_a='" & set_data.code_a & "' " _
         & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & (Val(set_data.id_salmali)) & s1 & s2 & "   "
        ' Total part: one row with an empty code_h_t2, a fixed label in name_t2 and the sums of
        ' the six amount columns. It has '0' in sahm_jari and in each of the five code columns,
        ' and noe '2'. ORDER BY noe, code_h_t2 puts every '1' row first, in code_h_t2 text order,
        ' and this total row last, which the grid code below depends on. UNION rather than UNION
        ' ALL also drops detail rows that are exact duplicates of one another.
        qry1 = qry1 & " union select '','جمع',sum(mab_p_v_g_dore_gabl),sum(mab_p_b_m_dore_gabl),sum(mab_p_v_g_sa_mabna_baravord),sum(mab_p_v_g_noh_mabna_baravord),sum(sum_mab_p_v_g)," _
        & "sum(mab_boje_p),'0','0','0','0','0','0','2' as noe from budje_pishnahadi_daramad_f_show(" & code_sal_gabl & "," & code_sal_magabl & "," & sal & "," & TagsimArgam & ",1) where code_a='" & set_data.code_a & "' " _
         & " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & (Val(set_data.id_salmali)) & s1 & s2 & "   order by noe,code_h_t2"

        ' The total row returned here is computed from the function's values before any override.
        ' That is why the grid totals are recomputed from the cells at the end.
        dt_bud = objDbfunctions.FunQry(qry1, ClsFunction.DataType.DataTable)

        ' With no rows the loop and all saves are skipped. khata stays False, so LoadeAvalD is
        ' still set to '1' and the grid is bound to the empty table.
        If dt_bud.Rows.Count > 0 Then

            ' Each row is fully processed (its overrides, then its save) before the next one
            ' starts. The total row, coming last, goes through the same save step.
            For j = 0 To dt_bud.Rows.Count - 1

                dttt = New DataTable

                ' Runs the same budje_date lookup on every pass, independent of j. Its condition
                ' LoadeAvalD='0' or LoadeAvalD<>'0' is true for any non-NULL LoadeAvalD. A row
                ' count above zero therefore only means that this unit and year has a budje_date
                ' row with a non-NULL LoadeAvalD, whatever its value.
                dttt = objDbfunctions.FunQry("select LoadeAvalD from budje_date where (LoadeAvalD='0' or LoadeAvalD<>'0') and  salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                ' Overrides apply only when all three conditions hold; otherwise every row keeps
                ' the values the function returned. The budje_date check ignores LoadeAvalD's
                ' value, so the overrides run again on later calls even after LoadeAvalD has been
                ' set to '1'. Each If below tests a different code_h_t2, so a row matches at most
                ' one block, and rows matching none keep their function values.
                If set_narmafzar.NoeMali = 3 And set_data.salmali = 1399 And dttt.Rows.Count > 0 Then

                    ' For code_h_t2 1212 the source is the single key code_g 6, code_k 1, code_m
                    ' 1, code_t 4, code_t2 1. Four queries fill four columns: the undated sanad
                    ' total for code_sal_magabl, the stored mab_boje_m total for code_sal_gabl,
                    ' the code_sal_magabl sanad total after a cut-off, and the code_sal_gabl sanad
                    ' total before a cut-off. Trim lets a padded code still match.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1212" Then

                        ' Computes sum(mab_bas) minus sum(mab_bad) over sanad rows for salmali
                        ' code_sal_magabl, excluding rows whose noe is '1' or '2'. Without GROUP
                        ' BY the aggregate always returns one row, so Rows.Count is 1 even when
                        ' nothing matches, and the NULL result turns into 0 through Val.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='1' and  code_t='4' and  code_t2='1' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' Division by TagsimArgam happens on the client, and Math.Round rounds
                            ' halves to even. With TagsimArgam 1000, 2500 gives 2.5 and becomes 2,
                            ' while 3500 gives 3.5 and becomes 4. A TagsimArgam of 0 would yield
                            ' Infinity or NaN here rather than an exception.
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' The stored mab_boje_m total for code_sal_gabl is scaled inside SQL with
                        ' the ComboBox9 factors rather than TagsimArgam. This column therefore
                        ' follows the ComboBox9 choice while the sanad-based columns follow
                        ' TagsimArgam.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='1' and  code_t='4' and  code_t2='1' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' The value is kept exactly as SQL returned it, with no client-side
                            ' rounding; a NULL sum over no rows becomes 0 through Val.
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Same sanad total for code_sal_magabl, limited to date_s greater than a
                        ' text bound built from Val(set_data.salmali) minus 2 and the suffix
                        ' /09/30. With salmali 1399, which the gate requires, the year part is
                        ' 1397. The comparison is on text, so it depends on date_s being stored in
                        ' the same zero-padded year/month/day layout.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='1' and  code_t='4' and  code_t2='1' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' Uses the same half-to-even rounding after dividing by TagsimArgam: a
                            ' quotient of 1499.5 becomes 1500 and 1500.5 also becomes 1500.
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Sanad total for code_sal_gabl with date_s below the text bound formed
                        ' from Val(set_data.salmali) minus 1 followed by /10/01; with salmali 1399
                        ' the year part is 1398. The two cut-off queries use different salmali
                        ' filters, so they read disjoint sets of sanad rows whenever code_sal_gabl
                        ' and code_sal_magabl differ.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='1' and  code_t='4' and  code_t2='1' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' Stored after the same client-side scaling; an empty match again
                            ' yields 0.
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' For 1290 every query covers three keys joined by OR, given in
                    ' code_g/code_k/code_m/code_t/code_t2 order: 6/1/1/4/2, 6/1/1/2/4 and
                    ' 6/1/1/2/6. The keys are distinct, so each matching row is counted once.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1290" Then

                        ' Three-key sanad total for code_sal_magabl with no date_s limit; noe '1'
                        ' and '2' are excluded as in every sanad query here.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    ((code_g='6' and  code_k='1' and  code_m='1' and  code_t='4' and  code_t2='2') or (code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='4')or(code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='6')) and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' With TagsimArgam 1000, a net sum of -4500 becomes -4.5, and
                            ' half-to-even rounding gives -4.
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Unlike the single-key blocks, the stored mab_boje_m for code_sal_gabl is
                        ' summed here without ArgamTagsim or NamayeshTagsim. This column therefore
                        ' ignores the ComboBox9 choice for this code.
                        dttt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where    ((code_g='6' and  code_k='1' and  code_m='1' and  code_t='4' and  code_t2='2') or (code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='4')or(code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='6')) and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' Kept exactly as summed, with no rounding on either side.
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Three-key sanad total for code_sal_magabl after the (salmali minus
                        ' 2)/09/30 text bound.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   ((code_g='6' and  code_k='1' and  code_m='1' and  code_t='4' and  code_t2='2') or (code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='4')or(code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='6')) and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' A net sum of 7250 with TagsimArgam 1000 gives 7.25, which rounds to
                            ' 7.
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Three-key sanad total for code_sal_gabl before the (salmali minus
                        ' 1)/10/01 text bound.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   ((code_g='6' and  code_k='1' and  code_m='1' and  code_t='4' and  code_t2='2') or (code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='4')or(code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='6')) and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' Last of the four columns for 1290. The other function columns of
                            ' this row, such as sum_mab_p_v_g and mab_boje_p, are left untouched.
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 1103 reads the single key 6/1/2/2/1 in all four queries and uses the
                    ' ComboBox9-scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1103" Then

                        ' Undated sanad total for key 6/1/2/2/1 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='1' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' With TagsimArgam 1, a net sum of 1234.5 rounds half-to-even to 1234.
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Round(sum / ArgamTagsim, 0) * NamayeshTagsim: with ComboBox9 index 1 and
                        ' a stored total of 45000, this returns 45.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='1' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' A NULL total, when key 6/1/2/2/1 has no stored rows for
                            ' code_sal_gabl, becomes 0.
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Dated sanad total for code_sal_magabl, keeping only date_s strings that
                        ' sort after the (salmali minus 2)/09/30 bound.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='1' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Dated sanad total for code_sal_gabl, keeping only date_s strings that
                        ' sort before the (salmali minus 1)/10/01 bound.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='1' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 1190 combines two keys, 6/1/2/2/3 and 6/1/1/1/4, in every query. Its stored
                    ' mab_boje_m total is summed without the ComboBox9 factors.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1190" Then

                        ' Undated sanad total over both keys for code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    (( code_g='6' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='3') or ( code_g='6' and  code_k='1' and  code_m='1' and  code_t='1' and  code_t2='4')) and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Unscaled sum over both keys for code_sal_gabl; a total of 45000 stays
                        ' 45000 whatever ComboBox9 shows.
                        dttt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where   (( code_g='6' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='3') or ( code_g='6' and  code_k='1' and  code_m='1' and  code_t='1' and  code_t2='4')) and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total over both keys for code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   (( code_g='6' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='3') or ( code_g='6' and  code_k='1' and  code_m='1' and  code_t='1' and  code_t2='4')) and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total over both keys for code_sal_gabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   (( code_g='6' and  code_k='1' and  code_m='2' and  code_t='2' and  code_t2='3') or ( code_g='6' and  code_k='1' and  code_m='1' and  code_t='1' and  code_t2='4')) and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' Scaled and rounded like the other sanad-based values; an empty match
                            ' gives 0.
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 2190 combines four keys in every query: 6/1/3/2/4, 6/1/3/2/5, 6/1/3/2/7 and
                    ' 6/1/2/1/2. Its stored mab_boje_m total is not scaled by ComboBox9.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "2190" Then

                        ' Undated four-key sanad total for code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and   (( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='4')or ( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='5')or( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='7')or( code_g='6' and  code_k='1' and  code_m='2' and  code_t='1' and  code_t2='2')) and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Unscaled four-key mab_boje_m sum for code_sal_gabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where   (( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='4')or ( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='5')or( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='7')or( code_g='6' and  code_k='1' and  code_m='2' and  code_t='1' and  code_t2='2')) and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Four-key sanad total after the (salmali minus 2)/09/30 bound, for
                        ' code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   (( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='4')or ( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='5')or( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='7')or( code_g='6' and  code_k='1' and  code_m='2' and  code_t='1' and  code_t2='2')) and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Four-key sanad total before the (salmali minus 1)/10/01 bound, for
                        ' code_sal_gabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   (( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='4')or ( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='5')or( code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='7')or( code_g='6' and  code_k='1' and  code_m='2' and  code_t='1' and  code_t2='2')) and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 2103 reads the single key 6/1/3/2/6, with the ComboBox9-scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "2103" Then

                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='6' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' With TagsimArgam 1000, a sum of 999 gives 0.999, which rounds to 1.
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' With ComboBox9 index 4 and a stored total of 3, this returns 3 * 1000000
                        ' = 3000000.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='6' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for key 6/1/3/2/6 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='6' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for key 6/1/3/2/6 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='6' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 4302 reads the single key 6/1/6/2/1, with the ComboBox9-scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "4302" Then

                        ' Undated sanad total for 6/1/6/2/1 in code_sal_magabl; rows whose noe is
                        ' '1' or '2' never count.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='1' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' With index 2 and a stored total of 7000000, Round(7, 0) * 1 = 7.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='1' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/6/2/1 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='1' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/6/2/1 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='1' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If


                    ' 4303 differs from 4302 only in code_t2, reading key 6/1/6/2/2.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "4303" Then

                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='2' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' With TagsimArgam 1000, a net sum of 500 gives 0.5, which rounds
                            ' half-to-even to 0.
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/6/2/2 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='2' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/6/2/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='2' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/6/2/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='2' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 4390 reads key 6/1/6/2/3, the third of the 43xx codes that differ only in
                    ' code_t2.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "4390" Then

                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' With TagsimArgam 1000, a net sum of 1500 gives 1.5, which rounds
                            ' half-to-even to 2.
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/6/2/3 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/6/2/3 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/6/2/3 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If


                    ' 7390 combines keys 6/1/6/3/3 and 6/1/6/3/2 in every query, and its stored
                    ' total is unscaled.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7390" Then

                        ' Undated two-key sanad total for code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and   (( code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='3')or ( code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='2')) and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Raw sum of mab_boje_m over both keys for code_sal_gabl, with no Round
                        ' and no ComboBox9 factors.
                        dttt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where    (( code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='3')or ( code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='2')) and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Two-key sanad total after the (salmali minus 2)/09/30 bound.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   (( code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='3')or ( code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='2')) and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Two-key sanad total before the (salmali minus 1)/10/01 bound.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   (( code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='3')or ( code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='2')) and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 1206 reads the single key 6/1/1/2/3, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1206" Then

                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' With TagsimArgam 1, rounding still applies: 10.5 becomes 10 and 11.5
                            ' becomes 12.
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/1/2/3 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/1/2/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/1/2/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 1211 reads the single key 6/1/7/2/3, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1211" Then

                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' With TagsimArgam 1000, a net sum of -1500 gives -1.5, which rounds
                            ' half-to-even to -2.
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/7/2/3 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/7/2/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/7/2/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 1213 reads the single key 6/1/1/2/5, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1213" Then

                        ' Undated sanad total for 6/1/1/2/5 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='5' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' With index 3 and a stored total of 25, this returns 25000.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='5'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/1/2/5.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='5'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/1/2/5.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='1' and  code_t='2' and  code_t2='5'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 2104 reads the single key 6/1/2/1/1, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "2104" Then

                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='2' and  code_t='1' and  code_t2='1' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            ' With TagsimArgam 1000, a net sum of 0 stays 0, the same result as
                            ' when nothing matches.
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/2/1/1 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='2' and  code_t='1' and  code_t2='1'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/2/1/1.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='2' and  code_t='1' and  code_t2='1'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/2/1/1.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='2' and  code_t='1' and  code_t2='1'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 2101 reads the single key 6/1/1/1/3, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "2101" Then

                        ' Undated sanad total for 6/1/1/1/3 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='1' and  code_t='1' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/1/1/3 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='1' and  code_t='1' and  code_t2='3'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/1/1/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='1' and  code_t='1' and  code_t2='3'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/1/1/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='1' and  code_t='1' and  code_t2='3'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If


                    ' 2102 reads the single key 6/1/3/2/2, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "2102" Then

                        ' Undated sanad total for 6/1/3/2/2 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='2' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/3/2/2 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='2'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/3/2/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='2'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/3/2/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='2'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 2105 reads the single key 6/1/3/2/3, next to the 2102 key in code_t2 only.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "2105" Then

                        ' Undated sanad total for 6/1/3/2/3 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/3/2/3 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='3'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/3/2/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='3'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/3/2/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='2' and  code_t2='3'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 3108 reads the single key 6/1/3/1/7, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "3108" Then

                        ' Undated sanad total for 6/1/3/1/7 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='3' and  code_t='1' and  code_t2='7' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/3/1/7 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='3' and  code_t='1' and  code_t2='7'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/3/1/7.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='1' and  code_t2='7'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/3/1/7.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='1' and  code_t2='7'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 3190 reads the single key 6/1/3/1/8, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "3190" Then

                        ' Undated sanad total for 6/1/3/1/8 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='3' and  code_t='1' and  code_t2='8' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/3/1/8 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='3' and  code_t='1' and  code_t2='8'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/3/1/8.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='1' and  code_t2='8'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/3/1/8.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='3' and  code_t='1' and  code_t2='8'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 6102 reads the single key 6/1/6/1/1, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "6102" Then

                        ' Undated sanad total for 6/1/6/1/1 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='6' and  code_t='1' and  code_t2='1' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/6/1/1 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='6' and  code_t='1' and  code_t2='1'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/6/1/1.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='1' and  code_t2='1'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/6/1/1.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='1' and  code_t2='1'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 6190 reads the single key 6/1/6/1/2, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "6190" Then

                        ' Undated sanad total for 6/1/6/1/2 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='6' and  code_t='1' and  code_t2='2' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/6/1/2 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='6' and  code_t='1' and  code_t2='2'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/6/1/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='1' and  code_t2='2'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/6/1/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='6' and  code_t='1' and  code_t2='2'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 7104 reads the single key 6/1/7/1/2, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7104" Then

                        ' Undated sanad total for 6/1/7/1/2 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='7' and  code_t='1' and  code_t2='2' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/7/1/2 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='7' and  code_t='1' and  code_t2='2'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/7/1/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='7' and  code_t='1' and  code_t2='2'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/7/1/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='7' and  code_t='1' and  code_t2='2'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If


                    ' 7190 reads the single key 6/1/7/1/3, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7190" Then

                        ' Undated sanad total for 6/1/7/1/3 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='7' and  code_t='1' and  code_t2='3' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/7/1/3 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where    code_g='6' and  code_k='1' and  code_m='7' and  code_t='1' and  code_t2='3'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/7/1/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and   code_g='6' and  code_k='1' and  code_m='7' and  code_t='1' and  code_t2='3'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/7/1/3.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and   code_g='6' and  code_k='1' and  code_m='7' and  code_t='1' and  code_t2='3'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If

                    ' 7203 reads the single key 6/1/7/2/2, with the scaled stored total.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7203" Then

                        ' Undated sanad total for 6/1/7/2/2 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='2' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/7/2/2 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where     code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='2'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/7/2/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and    code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='2'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/7/2/2.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and    code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='2'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If


                    ' 7290 combines keys 6/1/7/2/4 and 6/1/7/2/5 in every query, and its stored
                    ' total is unscaled like the other multi-key codes.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7290" Then

                        ' Undated two-key sanad total for code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and   (( code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='4')or ( code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='5')) and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Raw two-key mab_boje_m sum for code_sal_gabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where    (( code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='4')or ( code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='5'))  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Two-key sanad total after the (salmali minus 2)/09/30 bound.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and    (( code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='4')or ( code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='5'))  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Two-key sanad total before the (salmali minus 1)/10/01 bound.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and    (( code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='4')or ( code_g='6' and  code_k='1' and  code_m='7' and  code_t='2' and  code_t2='5'))  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If


                    ' 7301 reads the single key 6/1/6/3/1, with the scaled stored total. It is the
                    ' last code filled from queries; the blocks after it only set zeros.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7301" Then

                        ' Undated sanad total for 6/1/6/3/1 in code_sal_magabl.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad  where  noe<>'1' and noe<>'2' and    code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='1' and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Scaled stored total for 6/1/6/3/1 in code_sal_gabl.
                        dttt = objDbfunctions.FunQry(" select  Round(sum(mab_boje_m) / " & ArgamTagsim & ",0) *  " & NamayeshTagsim & "   from budje_pishnahadi_daramad  where     code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='1'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = Val(dttt.Rows(0).Item(0).ToString())
                        End If

                        ' Post-bound sanad total for 6/1/6/3/1.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s>'" & (Val(set_data.salmali) - 2).ToString & "/09/30' and    code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='1'  and   salmali='" & code_sal_magabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                        ' Pre-bound sanad total for 6/1/6/3/1.
                        dttt = objDbfunctions.FunQry("select sum(mab_bas)-sum(mab_bad) from sanad where    noe<>'1' and noe<>'2' and date_s<'" & (Val(set_data.salmali) - 1).ToString & "/10/01' and    code_g='6' and  code_k='1' and  code_m='6' and  code_t='3' and  code_t2='1'  and   salmali='" & code_sal_gabl & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dttt.Rows.Count > 0 Then
                            dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = Math.Round(Val(dttt.Rows(0).Item(0).ToString()) / TagsimArgam)
                        End If

                    End If


                    ' For 1203 the four columns are set to 0 directly, with no query. The save
                    ' step writes these zeros, and the grid total later adds them in.
                    ' sum_mab_p_v_g, mab_boje_p and sahm_jari keep the values the function
                    ' returned.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1203" Then


                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 1204 is zeroed the same way as 1203, in all four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1204" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 1205 also gets zero in all four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1205" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 1207 is zeroed; 1206, between these codes, is filled from queries above
                    ' instead.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1207" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 1208 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1208" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 1209 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1209" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 1210 gets zero in the four columns; 1211 to 1213 are filled from queries
                    ' above.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "1210" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 2106 gets zero in the four columns, while 2101 to 2105 come from queries.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "2106" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 2107 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "2107" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 3107 is zeroed, while 3108 and 3190 come from queries.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "3107" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 3202 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "3202" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 3203 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "3203" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 3290 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "3290" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 4301 is zeroed, while 4302, 4303 and 4390 come from queries.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "4301" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 4304 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "4304" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If

                    ' 6101 is zeroed, while 6102 and 6190 come from queries.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "6101" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 6301 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "6301" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 6399 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "6399" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 7102 is zeroed, while 7104 and 7190 come from queries.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7102" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 7103 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7103" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 7202 is zeroed, while 7203 and 7290 come from queries.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7202" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 7204 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7204" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 7205 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7205" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 7206 gets zero in the four columns.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7206" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If


                    ' 7302 is zeroed, while 7301 and 7390 come from queries. This is the last
                    ' code-specific block before the row is saved.
                    If dt_bud.Rows(j).Item(0).ToString.Trim = "7302" Then
                        dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord") = 0

                        dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord") = 0

                    End If

                End If
                ' Saves the current row whether or not it was overridden. Any exception in
                ' building or running the lookup is caught by the outer Catch, so one bad row
                ' never stops the loop.
                Try
                    Dim dt As New DataTable

                    ' Looks for an existing stored row by the five unit codes, the numeric salmali
                    ' and the row's five code columns converted with Val. A code of '04' therefore
                    ' matches 4, and the total row's '0' codes are looked up as 0.
                    dt = objDbfunctions.FunQry(" select * from   budje_pishnahadi_daramad  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & (Val(set_data.id_salmali)) & " and code_g=" & (Val(dt_bud.Rows(j).Item("code_g").ToString())) & "  and code_k=" & (Val(dt_bud.Rows(j).Item("code_k").ToString())) & "  and code_m=" & (Val(dt_bud.Rows(j).Item("code_m").ToString())) & "  and code_t=" & (Val(dt_bud.Rows(j).Item("code_t").ToString())) & "  and code_t2=" & (Val(dt_bud.Rows(j).Item("code_t2").ToString())), ClsFunction.DataType.DataTable)


                    ' A new command per row, so parameters from the previous row are never carried
                    ' over.
                    Dim cmd As New SqlCommand

                    ' Uses the shared connection from set_data; it is neither opened nor closed
                    ' here.
                    cmd.Connection = Fensaro.set_data.con
                    ' No stored match means insert; one or more matches means update. The update's
                    ' WHERE clause would change every matching row.
                    If dt.Rows.Count < 1 Then

                        ' Inserts the key columns, the four recomputed columns, mab_boje_p and
                        ' sahm_jari. The amount parameters are added after the If, so both
                        ' branches share them.
                        cmd.CommandText = "insert into budje_pishnahadi_daramad" _
                            & "(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy," _
                            & " mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord," _
                            & " mab_boje_p, sahm_jari)" _
                            & "values" _
                            & "(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy," _
                            & " @mab_p_v_g_dore_gabl, @mab_p_b_m_dore_gabl, @mab_p_v_g_sa_mabna_baravord, @mab_p_v_g_noh_mabna_baravord," _
                            & " @mab_boje_p, @sahm_jari)"

                        cmd.CommandType = CommandType.Text
                        ' salmali is stored as the number from id_salmali, matching the numeric
                        ' filter used in the lookup.
                        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                        ' The five code columns are converted with Val, so non-numeric text
                        ' becomes 0.
                        cmd.Parameters.AddWithValue("@code_g", Val(dt_bud.Rows(j).Item("code_g").ToString()))
                        cmd.Parameters.AddWithValue("@code_k", Val(dt_bud.Rows(j).Item("code_k").ToString()))
                        cmd.Parameters.AddWithValue("@code_m", Val(dt_bud.Rows(j).Item("code_m").ToString()))
                        cmd.Parameters.AddWithValue("@code_t", Val(dt_bud.Rows(j).Item("code_t").ToString()))
                        cmd.Parameters.AddWithValue("@code_t2", Val(dt_bud.Rows(j).Item("code_t2").ToString()))
                        ' The unit codes are passed as the raw set_data values.
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                    Else

                        ' SET and the unit-code conditions use parameters, while salmali and the
                        ' five code columns are spliced in as numbers, the same way the lookup
                        ' above built them.
                        cmd.CommandText = " update budje_pishnahadi_daramad set DateSabt=@DateSabt ," _
                               & "mab_p_v_g_dore_gabl=@mab_p_v_g_dore_gabl,mab_p_b_m_dore_gabl=@mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord=@mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord=@mab_p_v_g_noh_mabna_baravord,mab_boje_p=@mab_boje_p,sahm_jari=@sahm_jari  where code_a=@code_a " _
                               & " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=" & (Val(set_data.id_salmali)) & " and code_g=" & (Val(dt_bud.Rows(j).Item("code_g").ToString())) & "  and code_k=" & (Val(dt_bud.Rows(j).Item("code_k").ToString())) & "  and code_m=" & (Val(dt_bud.Rows(j).Item("code_m").ToString())) & "  and code_t=" & (Val(dt_bud.Rows(j).Item("code_t").ToString())) & "  and code_t2=" & (Val(dt_bud.Rows(j).Item("code_t2").ToString()))

                        cmd.CommandType = CommandType.Text
                        ' If(x, "") replaces a Nothing value with an empty string, because a
                        ' parameter added with a Nothing value is treated by SqlClient as not
                        ' supplied and the command fails.
                        cmd.Parameters.AddWithValue("@DateSabt", If(set_data.date_roze, ""))
                        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
                        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
                        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
                        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
                        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
                    End If
                    ' If reading or converting this cell throws, the parameter is added as 0
                    ' instead, so the save still runs.
                    Try
                        cmd.Parameters.AddWithValue("@mab_p_v_g_dore_gabl", Val(dt_bud.Rows(j).Item("mab_p_v_g_dore_gabl").ToString()))
                    Catch ex As Exception
                        cmd.Parameters.AddWithValue("@mab_p_v_g_dore_gabl", 0)
                    End Try

                    ' The other amounts are converted with Val without a fallback; a DBNull cell
                    ' becomes an empty string and then 0.
                    cmd.Parameters.AddWithValue("@mab_p_b_m_dore_gabl", Val(dt_bud.Rows(j).Item("mab_p_b_m_dore_gabl").ToString()))
                    cmd.Parameters.AddWithValue("@mab_p_v_g_sa_mabna_baravord", Val(dt_bud.Rows(j).Item("mab_p_v_g_sa_mabna_baravord").ToString()))
                    cmd.Parameters.AddWithValue("@mab_p_v_g_noh_mabna_baravord", Val(dt_bud.Rows(j).Item("mab_p_v_g_noh_mabna_baravord").ToString()))
                    ' mab_boje_p and sahm_jari are written exactly as the function returned them;
                    ' no override touches them.
                    cmd.Parameters.AddWithValue("@mab_boje_p", Val(dt_bud.Rows(j).Item("mab_boje_p").ToString()))
                    cmd.Parameters.AddWithValue("@sahm_jari", Val(dt_bud.Rows(j).Item("sahm_jari").ToString()))

                    ' Only the first failure shows a message box; later failures are silent but
                    ' still set khata. The loop moves on to the next row either way.
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        If Not khata Then MessageBox.Show(ex.Message)
                        khata = True
                    End Try
                Catch ex As Exception
                    ' Catches failures before execution, such as in the lookup or parameter
                    ' building, and applies the same show-once rule.
                    If Not khata Then MessageBox.Show(ex.Message)
                    khata = True
                End Try
            Next
        End If

        ' LoadeAvalD becomes '1' only when every row saved without error, or when there were no
        ' rows at all.
        If Not khata Then
            objDbfunctions.FunQry("update budje_date set  LoadeAvalD='1'  where  salmali='" & set_data.id_salmali & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        End If


        ' Clearing DataSource before rebinding makes the grid drop the previous binding.
        ' AutoGenerateColumns False keeps only the grid's existing columns, which must number at
        ' least fourteen for indexes 0 to 13 below.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt_bud

        ' Columns 0 to 8 show the code, name, the four recomputed amounts, sum_mab_p_v_g,
        ' mab_boje_p and sahm_jari. The totals loop below reads cells 2 to 7 by these positions.
        DataGridView1.Columns(0).DataPropertyName = "code_h_t2"
        DataGridView1.Columns(1).DataPropertyName = "name_t2"
        DataGridView1.Columns(2).DataPropertyName = "mab_p_v_g_dore_gabl"
        DataGridView1.Columns(3).DataPropertyName = "mab_p_b_m_dore_gabl"
        DataGridView1.Columns(4).DataPropertyName = "mab_p_v_g_sa_mabna_baravord"
        DataGridView1.Columns(5).DataPropertyName = "mab_p_v_g_noh_mabna_baravord"
        DataGridView1.Columns(6).DataPropertyName = "sum_mab_p_v_g"
        DataGridView1.Columns(7).DataPropertyName = "mab_boje_p"
        DataGridView1.Columns(8).DataPropertyName = "sahm_jari"


        ' Columns 9 to 13 carry the five code columns, bound by position like the rest.
        DataGridView1.Columns(9).DataPropertyName = "code_g"
        DataGridView1.Columns(10).DataPropertyName = "code_k"
        DataGridView1.Columns(11).DataPropertyName = "code_m"
        DataGridView1.Columns(12).DataPropertyName = "code_t"
        DataGridView1.Columns(13).DataPropertyName = "code_t2"

        ' The last grid row is taken as the union's total row, which ORDER BY noe placed last, and
        ' is highlighted.
        If dt_bud.Rows.Count > 0 Then


            DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow

        End If

        ' When jostajo is True it is reset to False, the selection colour is made white, and the
        ' method returns at once. sabt2 and the total recalculation below are then skipped for
        ' this run.
        Try
            If jostajo = True Then
                jostajo = False
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Exit Sub
            Else
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = DataGridView1
                ' Moves focus to the third column of the first row. With no rows this throws, and
                ' the empty Catch ignores it.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
            End If
        Catch ex As Exception

        End Try

        ' sabt2 is called once for each row index, in order, after binding and before the totals
        ' are rebuilt.
        If dt_bud.Rows.Count > 0 Then
            For j = 0 To dt_bud.Rows.Count - 1

                sabt2(j)

            Next

        End If

        ' Rebuilds the total row from the grid so it matches overridden cell values, which the SQL
        ' total computed earlier did not include.
        Try
            If DataGridView1.Rows.Count > 0 Then

                ' Runs to Rows.Count - 2 so the total row itself is left out. With only the total
                ' row present, the loop does nothing and all totals become 0.
                For i = 0 To DataGridView1.Rows.Count - 2
                    ' A cell whose Value is Nothing makes ToString throw, and the outer Try then
                    ' abandons the remaining summing and writing; a DBNull cell becomes 0 through
                    ' Val.
                    sum_mab_b_v_g += Val(DataGridView1.Rows(i).Cells(2).Value.ToString)

                    sum_mab_b_m_dore_gabl += Val(DataGridView1.Rows(i).Cells(3).Value.ToString)
                    sum_mab_p_v_g_sa_mabna_baravord += Val(DataGridView1.Rows(i).Cells(4).Value.ToString)
                    sum_mab_p_v_g_noh_mabna_baravord += Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                    sum_mab_p_v_g += Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                    sum_mab_b_p += Val(DataGridView1.Rows(i).Cells(7).Value.ToString)

                Next

                ' Writes the six sums into the last row. Because the grid is bound to dt_bud,
                ' these go into its total row, which was already saved earlier in the loop. Column
                ' 8, sahm_jari, is not summed and keeps the '0' from the union.
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(2).Value = sum_mab_b_v_g
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(3).Value = sum_mab_b_m_dore_gabl
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(4).Value = sum_mab_p_v_g_sa_mabna_baravord
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(5).Value = sum_mab_p_v_g_noh_mabna_baravord
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(6).Value = sum_mab_p_v_g
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(7).Value = sum_mab_b_p

            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
