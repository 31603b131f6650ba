' Builds Crystal reports that set ledger sums from sanad_kol next to figures from the
' budje_pishnahadi tables, then previews or prints them. The records come from Code_a, Code_sh,
' Code_b, Code_da, Code_dy and id_salmali. The form's combo boxes c11, c21 and c31, together with
' the shared noe_print mode, decide which reports PrintShora produces. The data either comes from
' a table assembled here from direct SQL, or from the stored procedures tafrig_bodje_9 and
' tafrig_bodje_10;1. Amounts are scaled by TagsimArgamTafrig or ZarbArgamTafrig before binding,
' and every report passes through rep_set.seting while chap_samat is raised. Option Compare Text
' makes the noe_print and label string comparisons case-insensitive.
Option Compare Text
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Fensaro
Imports System.IO.File
Imports Microsoft.Office.Interop
Partial Public Class Form_Budget_Tafrig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has two branches of the same shape, chosen by salmali. Inside a branch the blocks run in
    ''' order, and each has its own guard. c21 picks the report family: 0 for the table built here,
    ''' 1 for the tafrig_bodje_9 reports, 2 for the tafrig_bodje_10;1 reports. c11 picks the variant
    ''' inside a family. In "mAll" mode the c21 test is bypassed, so one call yields the built table
    ''' plus one report from each procedure family for the current c11. Each ShowDialog blocks until
    ''' the viewer closes, so several previews appear one after another.
    ''' </summary>
    Private Sub PrintShora()
        Dim dt_main As DataTable = New DataTable
        Dim dt_select1 As DataTable = New DataTable
        ' dt_joo receives the group-7 accounts. dt_select1 is reused: first for the two budje_date
        ' flag lookups, then for the group-8 accounts, so its earlier contents are gone by the
        ' time the right-hand columns are filled.
        Dim dt_jjd As DataTable = New DataTable
        Dim dt_joo As DataTable = New DataTable
        ' irow is the 1-based running number written into column 6 of every tafrigShora row. It
        ' keeps counting through the blank padding rows, so the numbering stays continuous from
        ' the first group-7 account to the last padded line.
        Dim irow As Integer
        ' r holds the amar dataset. Its tafrigShora table is filled by hand, row by row, and then
        ' bound to the bodje_t_1Shora report.
        Dim r As amar

        ' Fiscal years up to 1400 use the report classes without a year suffix. Any later salmali
        ' falls to the Else branch, which repeats every query, parameter and scaling step but
        ' creates the classes ending in 1401 for the procedure reports. For example, salmali 1400
        ' stays here, while 1401 and 1405 both go to the Else branch. The queries filter by
        ' id_salmali, not by salmali.
        If salmali <= 1400 Then

            ' The locally built table is produced when c21 sits on its first entry, or in "mAll"
            ' mode whatever c21 shows. c11 and c31 have no effect on this report.
            If c21.SelectedIndex = 0 Or noe_print = "mAll" Then
                irow = 1
                r = New amar
                dt_select1 = New DataTable
                ' A fresh amar is created and its tafrigShora table emptied, so row index k later
                ' addresses exactly the k-th group-7 account. The group-8 pass writes into Rows(k)
                ' by position, so leftover rows would shift every pairing.
                r.Tables("tafrigShora").Rows.Clear()

                ' Returns one line per code_g '7' account with its net sum of mab_bas minus
                ' mab_bad. Only documents whose noe is neither 1 nor 2 count, and only those whose
                ' date_s lies from TextboxX_fensaro1 to t11 inclusive. The UNION adds every
                ' moein_hasab account of that group with no sanad row in the range, at amount 0,
                ' so inactive accounts still get a line. Columns are code, name, amount, code_g,
                ' code_k and code_m, ordered by the three codes. The date texts have single quotes
                ' doubled before being spliced in.
                dt_joo = objDbfunctions.FunQry("SELECT    code_hm,  name_mh , SUM(mab_bas-mab_bad) AS jam_d   ,code_g, code_k, code_m   FROM  sanad_kol  where     noe<>2  and  noe<>1  and  code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   and  date_s>='" & TextboxX_fensaro1.Text.Replace("'", "''") & "'    and  date_s<='" & t11.Text.Replace("'", "''") & "'    and code_g='7'  GROUP BY name_mh, code_g, code_k, code_m, code_a, code_sh, code_b, code_da, code_dy,salmali,code_hm  HAVING        code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  union select code_h ,name_m ,0 as a  ,code_g, code_k, code_m  from moein_hasab where code_m not in(select code_m from sanad   where  moein_hasab.code_g=code_g and   moein_hasab.code_k=code_k and  moein_hasab.code_m=code_m and   code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   and  date_s>='" & TextboxX_fensaro1.Text.Replace("'", "''") & "'    and  date_s<='" & t11.Text.Replace("'", "''") & "'    and code_g='7' )  and code_g='7' and  salmali=" & Val(id_salmali) & "    ORDER BY code_g, code_k, code_m", ClsFunction.DataType.DataTable)
                Dim j0 As Double
                Dim k As Integer
                Dim jam_d, jam_o, sum_j As Decimal

                ' At most one of these two flags ends up as 1. The motamem check runs first, and
                ' the mosavab check runs only when it finds nothing. The flags choose which budget
                ' column each row's comparison figure j0 is read from. When both stay 0, no lookup
                ' runs and j0 is 0 for every row.
                Dim d_motamem As Integer = 0
                Dim d_mosavab As Integer = 0
                ' The flag lookups match any budje_date row carrying the flag, with no filter on
                ' code_dy or year. So a single flagged row anywhere switches the column choice for
                ' every account in this report.
                dt_select1 = objDbfunctions.FunQry("select code_dy  from budje_date where sabt_motamem='1'  ", ClsFunction.DataType.DataTable)
                If dt_select1.Rows.Count > 0 Then
                    d_motamem = 1
                Else
                    dt_select1 = objDbfunctions.FunQry("select code_dy  from budje_date where sabt_mosavab='1'  ", ClsFunction.DataType.DataTable)
                    If dt_select1.Rows.Count > 0 Then
                        d_mosavab = 1
                    End If
                End If
                j0 = 0
                k = 0
                jam_d = 0
                jam_o = 0
                sum_j = 0
                ' With no group-7 rows this whole block is skipped: mazad_gozashte is never
                ' queried and the table starts empty. The group-8 pass below then pads one blank
                ' row per group-8 account before writing into them.
                If dt_joo.Rows.Count > 0 Then
                    Dim dt_mazadgozashte As DataTable = New DataTable

                    ' Sums mab_bas minus mab_bad over noe 3 documents under code_g '5' and code_k
                    ' '10' for the same codes and year, with no date range. A SUM without GROUP BY
                    ' returns one row even when nothing matches, holding NULL in that case, so the
                    ' row count alone says little.
                    dt_mazadgozashte = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad  where noe=N'3' and code_g='5' and code_k='10' and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)

                    Dim mazad_gozashte As Double = 0
                    If dt_mazadgozashte.Rows.Count > 0 Then


                        ' Only a positive sum is used; a null, zero or negative sum leaves
                        ' mazad_gozashte at 0. The value is divided by TagsimArgamTafrig and
                        ' rounded by Math.Round, which sends halves to the even neighbour. With
                        ' divisor 1000, a sum of 7,500,000 gives 7500, and a sum of 2500 gives
                        ' 2.5, rounded to 2.
                        If Val(dt_mazadgozashte.Rows(0).Item(0).ToString) > 0 Then
                            mazad_gozashte = Math.Round(Val(dt_mazadgozashte.Rows(0).Item(0).ToString) / Val(TagsimArgamTafrig.ToString))

                        End If

                    End If

                    ' Appends one tafrigShora row per group-7 account, in the query's code order.
                    ' j0 is reset at the top of each pass, so a skipped or failing lookup yields 0
                    ' for this account instead of carrying the previous account's budget figure
                    ' forward.
                    For k = 0 To dt_joo.Rows.Count - 1
                        j0 = 0
                        ' The empty Catch turns any failure in the budget lookup, whether in the
                        ' query or in reading its result, into a zero comparison figure. The loop
                        ' carries on to the next account.
                        Try

                            If d_motamem = 1 Then
                                ' Reads the budget total for this exact account from
                                ' budje_pishnahadi_daramad. Each account code passes through Val
                                ' before being quoted, so a code held as "07" is sent as '7' and
                                ' one held as "12" as '12'.
                                j0 = Val(objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where  code_g='" & Val(dt_joo.Rows(k).Item(3).ToString) & "'  and code_k='" & Val(dt_joo.Rows(k).Item(4).ToString) & "'   and code_m='" & Val(dt_joo.Rows(k).Item(5).ToString) & "'  and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.Desimal).ToString)

                            ElseIf d_mosavab = 1 Then
                                ' Without a motamem flag but with a mosavab flag, the same lookup
                                ' reads mab_boje_m instead of mab_boje_motamem. The filter on
                                ' account codes, unit codes and year is identical.
                                j0 = Val(objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where  code_g='" & Val(dt_joo.Rows(k).Item(3).ToString) & "'  and code_k='" & Val(dt_joo.Rows(k).Item(4).ToString) & "'   and code_m='" & Val(dt_joo.Rows(k).Item(5).ToString) & "'  and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.Desimal).ToString)

                            End If
                        Catch ex As Exception

                        End Try
                        ' The account whose trimmed name equals this fixed label does not show its
                        ' own ledger sum; it takes mazad_gozashte computed above instead. The
                        ' comparison follows Option Compare Text. Only an exact match after
                        ' trimming triggers the swap; any other spelling is handled as an ordinary
                        ' account.
                        If Not (Trim(dt_joo.Rows(k).Item(1).ToString) = "مازاد تخصیص نیافته سال گذشته") Then


                            ' Columns in order are: group-7 code, name, and amount divided by
                            ' TagsimArgamTafrig and rounded. Then come two empty strings and a
                            ' zero for the group-8 code, name and amount, which are filled later.
                            ' Then the row number, the budget figure times ZarbArgamTafrig
                            ' rounded, and a zero slot for the group-8 budget figure. With divisor
                            ' 1000 and multiplier 0.001, an amount of 3,456,789 becomes 3457 and a
                            ' j0 of 4,200,000 becomes 4200.
                            r.Tables("tafrigShora").Rows.Add(Trim(dt_joo.Rows(k).Item(0).ToString), Trim(dt_joo.Rows(k).Item(1).ToString), Math.Round(Val(dt_joo.Rows(k).Item(2).ToString) / Val(TagsimArgamTafrig.ToString)), "", "", 0, irow, Math.Round(j0 * ZarbArgamTafrig), 0)

                        Else
                            ' Same layout as the ordinary row, but column 2 takes mazad_gozashte.
                            ' That value is already divided and rounded, so it is not divided a
                            ' second time.
                            r.Tables("tafrigShora").Rows.Add(Trim(dt_joo.Rows(k).Item(0).ToString), Trim(dt_joo.Rows(k).Item(1).ToString), mazad_gozashte, "", "", 0, irow, Math.Round(j0 * ZarbArgamTafrig), 0)

                        End If

                        irow = irow + 1
                    Next
                End If

                ' Same query shape as the group-7 one, but for code_g '8' and with the sign
                ' flipped to mab_bad minus mab_bas. A line whose mab_bad exceeds its mab_bas
                ' therefore shows as positive here. These accounts go side by side with the
                ' group-7 rows, not below them.
                dt_select1 = objDbfunctions.FunQry("SELECT    code_hm,  name_mh , SUM(mab_bad-mab_bas) AS jam_d ,code_g, code_k, code_m  FROM  sanad_kol  where     noe<>2  and  noe<>1  and    code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   and  date_s>='" & TextboxX_fensaro1.Text.Replace("'", "''") & "'    and  date_s<='" & t11.Text.Replace("'", "''") & "'    and code_g='8'  GROUP BY name_mh, code_g, code_k, code_m, code_a, code_sh, code_b, code_da, code_dy,salmali,code_hm  HAVING        code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   union select code_h ,name_m ,0 as a  ,code_g, code_k, code_m from moein_hasab where code_m not in(select code_m from sanad   where   moein_hasab.code_g=code_g and   moein_hasab.code_k=code_k and  moein_hasab.code_m=code_m and     code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   and  date_s>='" & TextboxX_fensaro1.Text.Replace("'", "''") & "'    and  date_s<='" & t11.Text.Replace("'", "''") & "'    and code_g='8' ) and code_g='8'  and  salmali=" & Val(id_salmali) & "   ORDER BY code_g, code_k, code_m", ClsFunction.DataType.DataTable)
                ' The table needs at least as many rows as there are group-8 accounts before they
                ' are written in by index. The loop bound gives exactly the shortfall: with 5
                ' group-7 rows and 8 group-8 rows, k runs 0 to 2 and three blank rows numbered 6,
                ' 7 and 8 are appended. When group 8 has fewer rows, the extra group-7 rows keep
                ' their zero group-8 cells.
                If dt_select1.Rows.Count > dt_joo.Rows.Count Then
                    For k = 0 To dt_select1.Rows.Count - 1 - dt_joo.Rows.Count
                        ' Padding rows carry empty text, zero amounts and zero budget slots. Only
                        ' their row number is meaningful until the loop below overwrites columns
                        ' 3, 4, 5 and 8.
                        r.Tables("tafrigShora").Rows.Add("", "", 0, "", "", 0, irow, 0, 0)

                        irow = irow + 1
                    Next

                End If
                ' Writes the k-th group-8 account into columns 3, 4 and 5 of the k-th table row.
                ' Accounts from the two groups are paired purely by their position in code order,
                ' never by a shared key.
                If dt_select1.Rows.Count > 0 Then
                    For k = 0 To dt_select1.Rows.Count - 1
                        r.Tables("tafrigShora").Rows(k).Item(3) = Trim(dt_select1.Rows(k).Item(0).ToString)
                        r.Tables("tafrigShora").Rows(k).Item(4) = Trim(dt_select1.Rows(k).Item(1).ToString)
                        ' The group-8 amount follows the same divide-and-round rule as group 7.
                        ' For instance, 999,400 with divisor 1000 gives 999.4, stored as 999.
                        r.Tables("tafrigShora").Rows(k).Item(5) = Math.Round(Val(dt_select1.Rows(k).Item(2).ToString) / Val(TagsimArgamTafrig.ToString))
                        j0 = 0
                        Try

                            ' Mirrors the group-7 lookup but against budje_pishnahadi_hazinejari,
                            ' whose columns are mab_motamem and mab_mosavab. The same flag
                            ' precedence picks the column, and the same empty Catch leaves j0 at 0
                            ' on failure.
                            If d_motamem = 1 Then
                                j0 = Val(objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_g='" & Val(dt_select1.Rows(k).Item(3).ToString) & "'  and code_k='" & Val(dt_select1.Rows(k).Item(4).ToString) & "'   and code_m='" & Val(dt_select1.Rows(k).Item(5).ToString) & "'  and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.Desimal).ToString)

                            ElseIf d_mosavab = 1 Then
                                j0 = Val(objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_g='" & Val(dt_select1.Rows(k).Item(3).ToString) & "'  and code_k='" & Val(dt_select1.Rows(k).Item(4).ToString) & "'   and code_m='" & Val(dt_select1.Rows(k).Item(5).ToString) & "'  and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.Desimal).ToString)

                            End If

                        Catch ex As Exception

                        End Try
                        ' The group-8 budget figure lands in column 8, the slot left at zero when
                        ' the row was created. Rows beyond the group-8 count keep that zero.
                        r.Tables("tafrigShora").Rows(k).Item(8) = Math.Round(j0 * ZarbArgamTafrig)


                    Next
                End If


                ' The report receives the whole amar dataset. Its parameters are set only after
                ' SetDataSource and rep_set.seting have run on it.
                Dim rep_formula As bodje_t_1Shora = New bodje_t_1Shora

                ' chap_samat is raised only around rep_set.seting, so whatever reads that shared
                ' flag sees True during the call and False again before any parameter is set.
                chap_samat = True
                rep_formula.SetDataSource(r)
                rep_set.seting(rep_formula)


                chap_samat = False
                If dt_main.Rows.Count > 0 Then
                    rep_formula.SetParameterValue("tatarikh", "")
                Else
                    rep_formula.SetParameterValue("tatarikh", "")

                End If
                ' All the total parameters are passed as 0. sum_k_daramad is set without a guard,
                ' so the report must define it or the exception leaves PrintShora. The four that
                ' follow are each wrapped separately, so a layout lacking any of them still
                ' renders and the remaining ones are still set.
                rep_formula.SetParameterValue("sum_k_daramad", 0)

                Try
                    rep_formula.SetParameterValue("SumJd", 0)
                Catch ex As Exception

                End Try
                Try
                    rep_formula.SetParameterValue("SumOd", 0)

                Catch ex As Exception

                End Try
                Try
                    rep_formula.SetParameterValue("sum_j", 0)

                Catch ex As Exception

                End Try
                Try
                    rep_formula.SetParameterValue("sum_o", 0)

                Catch ex As Exception

                End Try

                ' The report date comes from date_roze and the ArgaBe parameter from ArgaBeTafrig.
                ' noe is fixed at 1 for this table report, unguarded.
                rep_formula.SetParameterValue("tarikh_gozaresh", date_roze)
                rep_formula.SetParameterValue("ArgaBe", ArgaBeTafrig)
                rep_formula.SetParameterValue("noe", 1)

                ' noe_print "n" previews in the modal Form_gozaresh viewer, and execution resumes
                ' only after the user closes it. Any other value takes the printer path.
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_formula
                    Form_gozaresh.ShowDialog()
                Else

                    ' Unlike the procedure-based blocks, this report asks for confirmation even in
                    ' "mAll" mode. Answering No leaves PrintShora at once, so none of the later
                    ' blocks run in that call.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                    ' Sends one collated copy of pages 1 through 1000 to the report's printer.
                    rep_formula.PrintToPrinter(1, True, 1, 1000)
                End If

            End If

            ' Takes the tafrig_bodje_9 family when c21 is 1, or in "mAll" mode. c11 values 0 and 4
            ' share this block and report class and differ only in the noe parameter set further
            ' down.
            If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And (c21.SelectedIndex = 1 Or noe_print = "mAll") Then

                Dim rp_k As New bodje_p_9Shora
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                ' Opens the shared Fensaro.set_data.con when its State is 0
                ' (ConnectionState.Closed) and ignores any failure. The adapter runs on the
                ' connection from ClsFunction.setcon(), and SqlDataAdapter.Fill opens and closes a
                ' closed connection by itself.
                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                ' A new SqlCommand is built for each block, so parameters added here never
                ' accumulate across the reports produced in one call.
                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                ' The timeout is counted in seconds, and this value is large enough that the
                ' client effectively never cuts a long-running procedure short.
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                ' The procedure does the aggregation, and its result columns are used by position
                ' below. Its column order is therefore part of the contract with this code and
                ' with the report layout.
                da.SelectCommand.CommandText = "tafrig_bodje_9"
                ' @sal gets the trimmed id_salmali, while the unit codes go in as they are. Visual
                ' Basic identifiers ignore case, so code_a here is the same member as Code_a in
                ' the string-built queries above.
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)

                ' The date parameters depend on configuration. Only when NoeMali is 1 and salmali
                ' is at least 1399 does the procedure get a range: @dateAs from TextboxX_fensaro1
                ' and @dateTa from t11. Otherwise it gets just @date, the end date. For example,
                ' NoeMali 1 with salmali 1398 sends only @date, and so does NoeMali 3 with salmali
                ' 1400.
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If

                ' The divisor travels to the procedure as @TagsimArgam. The multiplier
                ' ZarbArgamTafrig is applied here on the client, to the columns handled after
                ' Fill.
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                ' A failing Fill is swallowed, leaving dt empty or partly filled. The report is
                ' still bound and previewed or printed with whatever rows arrived.
                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    ' Scales the cells at positions 14, 16, 18 and 20 of each row by
                    ' ZarbArgamTafrig and rounds them, leaving the positions in between untouched.
                    ' With multiplier 0.001, a cell holding 1,234,567 becomes 1234.567 and is
                    ' stored as 1235. Val reads the leading number from the cell's text, so a
                    ' non-numeric cell turns into 0 before scaling.
                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(14) = Math.Round(Val(dt.Rows(i).Item(14).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(20) = Math.Round(Val(dt.Rows(i).Item(20).ToString) * ZarbArgamTafrig)
                    Next

                End If
                ' Binding happens after scaling, so the report sees only the adjusted figures.
                rp_k.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(rp_k)
                chap_samat = False

                ' This report gets the trimmed end date from t11 as tatarikh, whereas the locally
                ' built table report receives an empty tatarikh.
                rp_k.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                rp_k.SetParameterValue("tatarikh", Trim(t11.Text))

                rp_k.SetParameterValue("ArgaBe", ArgaBeTafrig)
                ' c11 index 4 reuses the index-0 report class and differs only here, sending noe 0
                ' instead of 1.
                If c11.SelectedIndex <> 4 Then
                    rp_k.SetParameterValue("noe", 1)
                Else
                    rp_k.SetParameterValue("noe", 0)

                End If

                ' In "n" mode the report previews modally. In "mAll" mode it prints at once
                ' without a question. In any other mode the user is asked first, and No ends the
                ' whole method.
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rp_k
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        rp_k.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        rp_k.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 1 within the tafrig_bodje_9 family. The procedure call, parameters and
            ' column scaling match the block above, bound to the bodje_ms_9Shora layout.
            If c11.SelectedIndex = 1 And (c21.SelectedIndex = 1 Or noe_print = "mAll") Then
                Dim mosavab_k As New bodje_ms_9Shora
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_9"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(14) = Math.Round(Val(dt.Rows(i).Item(14).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(20) = Math.Round(Val(dt.Rows(i).Item(20).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_k.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_k)
                chap_samat = False
                ' Here noe is always 1 and is wrapped in Try, so this layout may omit the
                ' parameter without the call failing.
                Try
                    mosavab_k.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try

                mosavab_k.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_k.SetParameterValue("tatarikh", Trim(t11.Text))

                mosavab_k.SetParameterValue("ArgaBe", ArgaBeTafrig)

                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_k
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_k.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_k.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 2 within the tafrig_bodje_9 family, bound to bodje_mt_p_9Shora. Besides
            ' the shared parameters, it also receives Deh and ManMazadAval.
            If c11.SelectedIndex = 2 And (c21.SelectedIndex = 1 Or noe_print = "mAll") Then
                Dim mosavab_t1 As New bodje_mt_p_9Shora
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_9"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(14) = Math.Round(Val(dt.Rows(i).Item(14).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(20) = Math.Round(Val(dt.Rows(i).Item(20).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_t1.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_t1)
                chap_samat = False
                Try
                    mosavab_t1.SetParameterValue("noe", 1)
                Catch ex As Exception

                End Try
                ' Deh is the text "1" when set_narmafzar.NoeMali is 3 and "0" for any other
                ' NoeMali value. Both assignments are unguarded, so the layout must define Deh.
                If set_narmafzar.NoeMali = 3 Then
                    mosavab_t1.SetParameterValue("Deh", "1")
                Else
                    mosavab_t1.SetParameterValue("Deh", "0")

                End If



                Dim dt_manMazadAval1 As DataTable = New DataTable

                ' Reruns the noe 3, code_g '5', code_k '10' sum that feeds mazad_gozashte in the
                ' table report, this time for the ManMazadAval parameter, again without any date
                ' range.
                dt_manMazadAval1 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad where noe=N'3' and code_g='5' and code_k='10' and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)

                ' Because the SUM always returns a row, the Else branch runs only if FunQry hands
                ' back an empty table. Unlike mazad_gozashte there is no positivity check: a sum
                ' of -12,000 with divisor 1000 reaches the report as -12.
                If dt_manMazadAval1.Rows.Count > 0 Then
                    mosavab_t1.SetParameterValue("ManMazadAval", Math.Round(Val(dt_manMazadAval1.Rows(0).Item(0).ToString) / Val(TagsimArgamTafrig.ToString)))

                Else
                    mosavab_t1.SetParameterValue("ManMazadAval", 0)
                End If
                mosavab_t1.SetParameterValue("tarikh_gozaresh", date_roze)
                mosavab_t1.SetParameterValue("tatarikh", Trim(t11.Text))
                mosavab_t1.SetParameterValue("ArgaBe", ArgaBeTafrig)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_t1
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_t1.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_t1.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 3 within the tafrig_bodje_9 family, bound to bodje_mt_9Shora. It also
            ' receives Deh and ManMazadAval, computed as in the index-2 block.
            If c11.SelectedIndex = 3 And (c21.SelectedIndex = 1 Or noe_print = "mAll") Then
                Dim mosavab_t2 As New bodje_mt_9Shora
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_9"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(14) = Math.Round(Val(dt.Rows(i).Item(14).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(20) = Math.Round(Val(dt.Rows(i).Item(20).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_t2.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_t2)
                ' In this block chap_samat is lowered only after the guarded noe parameter is set,
                ' so the flag stays True a step longer than in the sibling blocks.
                Try
                    mosavab_t2.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try
                chap_samat = False

                mosavab_t2.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_t2.SetParameterValue("tatarikh", Trim(t11.Text))
                If set_narmafzar.NoeMali = 3 Then
                    mosavab_t2.SetParameterValue("Deh", "1")
                Else
                    mosavab_t2.SetParameterValue("Deh", "0")

                End If
                Dim dt_manMazadAval1 As DataTable = New DataTable

                dt_manMazadAval1 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad where noe=N'3' and code_g='5' and code_k='10' and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)

                If dt_manMazadAval1.Rows.Count > 0 Then
                    mosavab_t2.SetParameterValue("ManMazadAval", Math.Round(Val(dt_manMazadAval1.Rows(0).Item(0).ToString) / Val(TagsimArgamTafrig.ToString)))

                Else
                    mosavab_t2.SetParameterValue("ManMazadAval", 0)
                End If

                mosavab_t2.SetParameterValue("ArgaBe", ArgaBeTafrig)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_t2
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_t2.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_t2.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If
            End If

            ' The tafrig_bodje_10;1 family starts here, chosen when c21 is 2 or in "mAll" mode.
            ' c11 values 0 and 4 again share one report class.
            If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And (c21.SelectedIndex = 2 Or noe_print = "mAll") Then
                Dim rp_k As New bodje_p_10Shora
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                ' The ';1' suffix names procedure number 1 of a numbered SQL Server procedure
                ' group. The record selection formulas below refer to fields under that same name.
                da.SelectCommand.CommandText = "tafrig_bodje_10;1"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        ' Results of this procedure are scaled in the four consecutive columns 15
                        ' to 18, unlike the positions 14, 16, 18 and 20 used for tafrig_bodje_9. A
                        ' cell of 88,250,000 with multiplier 0.001 becomes 88250 after rounding.
                        dt.Rows(i).Item(15) = Math.Round(Val(dt.Rows(i).Item(15).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(17) = Math.Round(Val(dt.Rows(i).Item(17).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                    Next

                End If
                rp_k.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(rp_k)
                chap_samat = False

                rp_k.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                rp_k.SetParameterValue("tatarikh", Trim(t11.Text))

                rp_k.SetParameterValue("ArgaBe", ArgaBeTafrig)

                ' c31 narrows the printed rows through a Crystal record selection formula on the
                ' procedure's fields. Indexes 0, 1 and 2 keep code_k 1, 2 and 3, and index 3 keeps
                ' every code_k except 3. This report also drops rows whose code_t2 is not
                ' positive. Any other c31 index sets no formula, leaving the report's own
                ' selection.
                If c31.SelectedIndex = 0 Then
                    rp_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                If c31.SelectedIndex = 1 Then
                    rp_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                If c31.SelectedIndex = 2 Then
                    rp_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 and {tafrig_bodje_10;1.code_t2}>0 "

                End If
                If c31.SelectedIndex = 3 Then
                    rp_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                ' As in the tafrig_bodje_9 family, index 4 shares the index-0 report and only
                ' switches noe to 0.
                If c11.SelectedIndex <> 4 Then
                    rp_k.SetParameterValue("noe", 1)
                Else
                    rp_k.SetParameterValue("noe", 0)
                End If
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rp_k
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        rp_k.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        rp_k.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 1 within the tafrig_bodje_10;1 family, bound to bodje_ms_10Shora. Its
            ' scaling and parameters match the block above except for the selection formulas.
            If c11.SelectedIndex = 1 And (c21.SelectedIndex = 2 Or noe_print = "mAll") Then
                Dim mosavab_k As New bodje_ms_10Shora
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_10;1"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(15) = Math.Round(Val(dt.Rows(i).Item(15).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(17) = Math.Round(Val(dt.Rows(i).Item(17).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_k.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_k)
                chap_samat = False

                mosavab_k.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_k.SetParameterValue("tatarikh", Trim(t11.Text))

                mosavab_k.SetParameterValue("ArgaBe", ArgaBeTafrig)
                ' These formulas filter on code_k alone. Unlike the index-0/4 report they add no
                ' code_t2 > 0 condition, so rows with a zero or negative code_t2 stay in.
                If c31.SelectedIndex = 0 Then

                    mosavab_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 "
                End If
                If c31.SelectedIndex = 1 Then
                    mosavab_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 "
                End If
                If c31.SelectedIndex = 2 Then
                    mosavab_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 "

                End If
                If c31.SelectedIndex = 3 Then
                    mosavab_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 "
                End If
                ' noe is fixed at 1 and guarded, so a layout without that parameter still renders.
                Try
                    mosavab_k.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_k

                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_k.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_k.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 2 within the tafrig_bodje_10;1 family, bound to bodje_mt_p_10Shora. Unlike
            ' its tafrig_bodje_9 counterpart it sets neither Deh nor ManMazadAval.
            If c11.SelectedIndex = 2 And (c21.SelectedIndex = 2 Or noe_print = "mAll") Then
                Dim mosavab_t1 As New bodje_mt_p_10Shora
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_10;1"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(15) = Math.Round(Val(dt.Rows(i).Item(15).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(17) = Math.Round(Val(dt.Rows(i).Item(17).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_t1.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_t1)
                chap_samat = False

                mosavab_t1.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_t1.SetParameterValue("tatarikh", Trim(t11.Text))

                mosavab_t1.SetParameterValue("ArgaBe", ArgaBeTafrig)
                If c31.SelectedIndex = 0 Then

                    mosavab_t1.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 "
                End If
                If c31.SelectedIndex = 1 Then
                    mosavab_t1.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 "
                End If
                If c31.SelectedIndex = 2 Then
                    mosavab_t1.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 "

                End If
                If c31.SelectedIndex = 3 Then
                    mosavab_t1.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 "
                End If
                Try
                    mosavab_t1.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try

                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_t1

                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_t1.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_t1.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 3 within the tafrig_bodje_10;1 family, bound to bodje_mt_10Shora. It again
            ' has no Deh or ManMazadAval and uses the code_k-only filters, and it is the last
            ' block of the earlier-years branch.
            If c11.SelectedIndex = 3 And (c21.SelectedIndex = 2 Or noe_print = "mAll") Then
                Dim mosavab_t2 As New bodje_mt_10Shora
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_10;1"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(15) = Math.Round(Val(dt.Rows(i).Item(15).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(17) = Math.Round(Val(dt.Rows(i).Item(17).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_t2.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_t2)
                chap_samat = False

                mosavab_t2.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_t2.SetParameterValue("tatarikh", Trim(t11.Text))

                mosavab_t2.SetParameterValue("ArgaBe", ArgaBeTafrig)

                If c31.SelectedIndex = 0 Then

                    mosavab_t2.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 "
                End If
                If c31.SelectedIndex = 1 Then
                    mosavab_t2.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 "
                End If
                If c31.SelectedIndex = 2 Then
                    mosavab_t2.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 "

                End If
                If c31.SelectedIndex = 3 Then
                    mosavab_t2.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 "
                End If
                Try
                    mosavab_t2.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_t2
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_t2.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_t2.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If
            End If
        Else
            ' Fiscal years after 1400 rebuild the same side-by-side table. The query text, flag
            ' checks and column layout match the branch above; only the later procedure reports
            ' switch to the 1401 classes.
            If c21.SelectedIndex = 0 Or noe_print = "mAll" Then
                irow = 1
                r = New amar
                dt_select1 = New DataTable
                ' Emptying the table keeps the positional pairing intact: row k must hold the k-th
                ' group-7 account when the group-8 pass writes by index.
                r.Tables("tafrigShora").Rows.Clear()

                ' Group-7 accounts with their net mab_bas minus mab_bad over the date range, plus
                ' zero-amount lines for moein_hasab accounts of that group without activity. UNION
                ' also drops rows that come out exactly equal in both parts.
                dt_joo = objDbfunctions.FunQry("SELECT    code_hm,  name_mh , SUM(mab_bas-mab_bad) AS jam_d   ,code_g, code_k, code_m   FROM  sanad_kol  where     noe<>2  and  noe<>1  and  code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   and  date_s>='" & TextboxX_fensaro1.Text.Replace("'", "''") & "'    and  date_s<='" & t11.Text.Replace("'", "''") & "'    and code_g='7'  GROUP BY name_mh, code_g, code_k, code_m, code_a, code_sh, code_b, code_da, code_dy,salmali,code_hm  HAVING        code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  union select code_h ,name_m ,0 as a  ,code_g, code_k, code_m  from moein_hasab where code_m not in(select code_m from sanad   where  moein_hasab.code_g=code_g and   moein_hasab.code_k=code_k and  moein_hasab.code_m=code_m and   code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   and  date_s>='" & TextboxX_fensaro1.Text.Replace("'", "''") & "'    and  date_s<='" & t11.Text.Replace("'", "''") & "'    and code_g='7' )  and code_g='7' and  salmali=" & Val(id_salmali) & "    ORDER BY code_g, code_k, code_m", ClsFunction.DataType.DataTable)

                Dim j0 As Double
                Dim k As Integer
                Dim jam_d, jam_o, sum_j As Decimal

                Dim d_motamem As Integer = 0
                Dim d_mosavab As Integer = 0
                ' Same flag precedence as before: motamem if any budje_date row has it, otherwise
                ' mosavab, otherwise no budget comparison figure for any row.
                dt_select1 = objDbfunctions.FunQry("select code_dy  from budje_date where sabt_motamem='1'  ", ClsFunction.DataType.DataTable)
                If dt_select1.Rows.Count > 0 Then
                    d_motamem = 1
                Else
                    dt_select1 = objDbfunctions.FunQry("select code_dy  from budje_date where sabt_mosavab='1'  ", ClsFunction.DataType.DataTable)
                    If dt_select1.Rows.Count > 0 Then
                        d_mosavab = 1
                    End If
                End If
                j0 = 0
                k = 0
                jam_d = 0
                jam_o = 0
                sum_j = 0
                If dt_joo.Rows.Count > 0 Then
                    Dim dt_mazadgozashte As DataTable = New DataTable

                    ' The noe 3, code_g '5', code_k '10' sum is computed only when group-7 rows
                    ' exist, since only those rows can carry the fixed label that uses it.
                    dt_mazadgozashte = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad  where noe=N'3' and code_g='5' and code_k='10' and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)

                    Dim mazad_gozashte As Double = 0
                    If dt_mazadgozashte.Rows.Count > 0 Then


                        ' Only positive sums are scaled. With divisor 1000, a sum of 1,000,500
                        ' gives 1000.5, which rounds to the even 1000; a sum of 1,001,500 gives
                        ' 1001.5, which rounds to 1002.
                        If Val(dt_mazadgozashte.Rows(0).Item(0).ToString) > 0 Then
                            mazad_gozashte = Math.Round(Val(dt_mazadgozashte.Rows(0).Item(0).ToString) / Val(TagsimArgamTafrig.ToString))

                        End If

                    End If

                    ' Each pass resets j0, so a missing or failed lookup leaves 0 for this account
                    ' alone.
                    For k = 0 To dt_joo.Rows.Count - 1
                        j0 = 0
                        Try

                            If d_motamem = 1 Then
                                ' Budget figure from mab_boje_motamem for the row's code_g, code_k
                                ' and code_m, each passed through Val first, so a code stored as
                                ' "003" is sent as '3'.
                                j0 = Val(objDbfunctions.FunQry("select sum(mab_boje_motamem) from budje_pishnahadi_daramad where  code_g='" & Val(dt_joo.Rows(k).Item(3).ToString) & "'  and code_k='" & Val(dt_joo.Rows(k).Item(4).ToString) & "'   and code_m='" & Val(dt_joo.Rows(k).Item(5).ToString) & "'  and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.Desimal).ToString)

                            ElseIf d_mosavab = 1 Then
                                j0 = Val(objDbfunctions.FunQry("select sum(mab_boje_m) from budje_pishnahadi_daramad where  code_g='" & Val(dt_joo.Rows(k).Item(3).ToString) & "'  and code_k='" & Val(dt_joo.Rows(k).Item(4).ToString) & "'   and code_m='" & Val(dt_joo.Rows(k).Item(5).ToString) & "'  and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.Desimal).ToString)

                            End If
                        Catch ex As Exception

                        End Try
                        ' The labelled row swaps its ledger sum for mazad_gozashte; every other
                        ' row keeps its own divided and rounded sum.
                        If Not (Trim(dt_joo.Rows(k).Item(1).ToString) = "مازاد تخصیص نیافته سال گذشته") Then


                            ' Trace with divisor 1000 and multiplier 0.001: a ledger sum of 15,600
                            ' becomes 15.6 and rounds to 16, and a budget figure of 900,000
                            ' becomes 900.
                            r.Tables("tafrigShora").Rows.Add(Trim(dt_joo.Rows(k).Item(0).ToString), Trim(dt_joo.Rows(k).Item(1).ToString), Math.Round(Val(dt_joo.Rows(k).Item(2).ToString) / Val(TagsimArgamTafrig.ToString)), "", "", 0, irow, Math.Round(j0 * ZarbArgamTafrig), 0)

                        Else
                            r.Tables("tafrigShora").Rows.Add(Trim(dt_joo.Rows(k).Item(0).ToString), Trim(dt_joo.Rows(k).Item(1).ToString), mazad_gozashte, "", "", 0, irow, Math.Round(j0 * ZarbArgamTafrig), 0)

                        End If

                        irow = irow + 1
                    Next
                End If

                ' Group-8 accounts with the opposite sign, mab_bad minus mab_bas, over the same
                ' dates. A line where mab_bad totals 500 and mab_bas 200 shows 300 here, whereas
                ' the group-7 formula would give -300.
                dt_select1 = objDbfunctions.FunQry("SELECT    code_hm,  name_mh , SUM(mab_bad-mab_bas) AS jam_d ,code_g, code_k, code_m  FROM  sanad_kol  where     noe<>2  and  noe<>1  and    code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   and  date_s>='" & TextboxX_fensaro1.Text.Replace("'", "''") & "'    and  date_s<='" & t11.Text.Replace("'", "''") & "'    and code_g='8'  GROUP BY name_mh, code_g, code_k, code_m, code_a, code_sh, code_b, code_da, code_dy,salmali,code_hm  HAVING        code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   union select code_h ,name_m ,0 as a  ,code_g, code_k, code_m from moein_hasab where code_m not in(select code_m from sanad   where   moein_hasab.code_g=code_g and   moein_hasab.code_k=code_k and  moein_hasab.code_m=code_m and     code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "   and  date_s>='" & TextboxX_fensaro1.Text.Replace("'", "''") & "'    and  date_s<='" & t11.Text.Replace("'", "''") & "'    and code_g='8' ) and code_g='8'  and  salmali=" & Val(id_salmali) & "   ORDER BY code_g, code_k, code_m", ClsFunction.DataType.DataTable)
                ' Pads only the shortfall. Two group-7 rows against two group-8 rows adds nothing,
                ' while zero group-7 rows against four group-8 rows adds four blank rows numbered
                ' 1 to 4.
                If dt_select1.Rows.Count > dt_joo.Rows.Count Then
                    For k = 0 To dt_select1.Rows.Count - 1 - dt_joo.Rows.Count
                        r.Tables("tafrigShora").Rows.Add("", "", 0, "", "", 0, irow, 0, 0)

                        irow = irow + 1
                    Next

                End If
                ' Positional fill of the right-hand columns. dt_select1 now holds the group-8
                ' result, having replaced the flag lookup rows it held earlier.
                If dt_select1.Rows.Count > 0 Then
                    For k = 0 To dt_select1.Rows.Count - 1
                        r.Tables("tafrigShora").Rows(k).Item(3) = Trim(dt_select1.Rows(k).Item(0).ToString)
                        r.Tables("tafrigShora").Rows(k).Item(4) = Trim(dt_select1.Rows(k).Item(1).ToString)
                        r.Tables("tafrigShora").Rows(k).Item(5) = Math.Round(Val(dt_select1.Rows(k).Item(2).ToString) / Val(TagsimArgamTafrig.ToString))
                        j0 = 0
                        Try

                            If d_motamem = 1 Then
                                ' Reads mab_motamem from budje_pishnahadi_hazinejari for this
                                ' group-8 account when the motamem flag is present; otherwise the
                                ' mosavab column or nothing.
                                j0 = Val(objDbfunctions.FunQry("select sum(mab_motamem) from budje_pishnahadi_hazinejari where  code_g='" & Val(dt_select1.Rows(k).Item(3).ToString) & "'  and code_k='" & Val(dt_select1.Rows(k).Item(4).ToString) & "'   and code_m='" & Val(dt_select1.Rows(k).Item(5).ToString) & "'  and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.Desimal).ToString)

                            ElseIf d_mosavab = 1 Then
                                j0 = Val(objDbfunctions.FunQry("select sum(mab_mosavab) from budje_pishnahadi_hazinejari where  code_g='" & Val(dt_select1.Rows(k).Item(3).ToString) & "'  and code_k='" & Val(dt_select1.Rows(k).Item(4).ToString) & "'   and code_m='" & Val(dt_select1.Rows(k).Item(5).ToString) & "'  and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.Desimal).ToString)

                            End If

                        Catch ex As Exception

                        End Try
                        ' The multiplier is applied to the hazinejari figure, which is stored in
                        ' column 8. With multiplier 0.001, a figure of 2,750,000 becomes 2750.
                        r.Tables("tafrigShora").Rows(k).Item(8) = Math.Round(j0 * ZarbArgamTafrig)


                    Next
                End If


                ' This year branch still binds the same bodje_t_1Shora layout to the rebuilt
                ' dataset; only the procedure reports below change class.
                Dim rep_formula As bodje_t_1Shora = New bodje_t_1Shora

                chap_samat = True
                rep_formula.SetDataSource(r)
                rep_set.seting(rep_formula)


                chap_samat = False
                If dt_main.Rows.Count > 0 Then
                    rep_formula.SetParameterValue("tatarikh", "")
                Else
                    rep_formula.SetParameterValue("tatarikh", "")

                End If
                rep_formula.SetParameterValue("sum_k_daramad", 0)

                ' The four sum parameters are zeroed one at a time, each failure ignored on its
                ' own, so one missing parameter does not skip the rest.
                Try
                    rep_formula.SetParameterValue("SumJd", 0)
                Catch ex As Exception

                End Try
                Try
                    rep_formula.SetParameterValue("SumOd", 0)

                Catch ex As Exception

                End Try
                Try
                    rep_formula.SetParameterValue("sum_j", 0)

                Catch ex As Exception

                End Try
                Try
                    rep_formula.SetParameterValue("sum_o", 0)

                Catch ex As Exception

                End Try

                rep_formula.SetParameterValue("tarikh_gozaresh", date_roze)
                rep_formula.SetParameterValue("ArgaBe", ArgaBeTafrig)
                rep_formula.SetParameterValue("noe", 1)


                ' Preview or print follows the same rule as in the first branch: "n" previews,
                ' anything else asks, and No ends the method before any later block.
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_formula
                    Form_gozaresh.ShowDialog()
                Else

                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                    rep_formula.PrintToPrinter(1, True, 1, 1000)
                End If

            End If

            ' tafrig_bodje_9 reports for later years use bodje_p_9Shora1401. The procedure and its
            ' parameters are unchanged, so the year difference lives only in the report layout.
            If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And (c21.SelectedIndex = 1 Or noe_print = "mAll") Then

                Dim rp_k As New bodje_p_9Shora1401
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                ' A best-effort open of the shared connection. A failure here does not stop the
                ' block, since Fill works on the ClsFunction.setcon() connection.
                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_9"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)

                ' salmali is always above 1400 in this branch, so the year test always holds and
                ' only NoeMali decides: 1 sends @dateAs and @dateTa, and any other value sends
                ' @date alone.
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If

                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                ' If the procedure fails, the report is still bound to the empty table and
                ' previewed or printed.
                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    ' The same positions 14, 16, 18 and 20 are scaled. With multiplier 1, a value
                    ' of 10.5 would be stored as 10 under half-to-even rounding.
                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(14) = Math.Round(Val(dt.Rows(i).Item(14).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(20) = Math.Round(Val(dt.Rows(i).Item(20).ToString) * ZarbArgamTafrig)
                    Next

                End If
                rp_k.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(rp_k)
                chap_samat = False

                rp_k.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                rp_k.SetParameterValue("tatarikh", Trim(t11.Text))

                rp_k.SetParameterValue("ArgaBe", ArgaBeTafrig)
                ' noe is 0 for c11 index 4 and 1 otherwise; both indexes use the same report
                ' class.
                If c11.SelectedIndex <> 4 Then
                    rp_k.SetParameterValue("noe", 1)
                Else
                    rp_k.SetParameterValue("noe", 0)

                End If
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rp_k
                    Form_gozaresh.ShowDialog()
                Else
                    ' "mAll" prints without asking, so in that mode the only question of the whole
                    ' run is the one before the first table report.
                    If noe_print = "mAll" Then
                        rp_k.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        rp_k.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 1 within the tafrig_bodje_9 family, bound to the bodje_ms_9Shora1401
            ' layout, with unchanged scaling of positions 14, 16, 18 and 20.
            If c11.SelectedIndex = 1 And (c21.SelectedIndex = 1 Or noe_print = "mAll") Then
                Dim mosavab_k As New bodje_ms_9Shora1401
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_9"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(14) = Math.Round(Val(dt.Rows(i).Item(14).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(20) = Math.Round(Val(dt.Rows(i).Item(20).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_k.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_k)
                chap_samat = False
                ' Guarded noe 1 for this layout, set while chap_samat is already back to False.
                Try
                    mosavab_k.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try

                mosavab_k.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_k.SetParameterValue("tatarikh", Trim(t11.Text))

                mosavab_k.SetParameterValue("ArgaBe", ArgaBeTafrig)

                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_k
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_k.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_k.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 2 within the tafrig_bodje_9 family, bound to bodje_mt_p_9Shora1401, with
            ' Deh and ManMazadAval on top of the shared parameters.
            If c11.SelectedIndex = 2 And (c21.SelectedIndex = 1 Or noe_print = "mAll") Then
                Dim mosavab_t1 As New bodje_mt_p_9Shora1401
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_9"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(14) = Math.Round(Val(dt.Rows(i).Item(14).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(20) = Math.Round(Val(dt.Rows(i).Item(20).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_t1.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_t1)
                chap_samat = False
                Try
                    mosavab_t1.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try
                ' Deh follows NoeMali: "1" for 3, and "0" for 1, 2 or any other value.
                If set_narmafzar.NoeMali = 3 Then
                    mosavab_t1.SetParameterValue("Deh", "1")
                Else
                    mosavab_t1.SetParameterValue("Deh", "0")

                End If



                Dim dt_manMazadAval1 As DataTable = New DataTable

                ' Reads the noe 3, code_g '5', code_k '10' sum again for ManMazadAval. It is not
                ' limited to the TextboxX_fensaro1 to t11 date range.
                dt_manMazadAval1 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad where noe=N'3' and code_g='5' and code_k='10' and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)

                ' Divided and rounded without a sign check, so a negative sum such as -3,499,000
                ' with divisor 1000 reaches the report as -3499.
                If dt_manMazadAval1.Rows.Count > 0 Then
                    mosavab_t1.SetParameterValue("ManMazadAval", Math.Round(Val(dt_manMazadAval1.Rows(0).Item(0).ToString) / Val(TagsimArgamTafrig.ToString)))

                Else
                    mosavab_t1.SetParameterValue("ManMazadAval", 0)
                End If
                mosavab_t1.SetParameterValue("tarikh_gozaresh", date_roze)
                mosavab_t1.SetParameterValue("tatarikh", Trim(t11.Text))
                mosavab_t1.SetParameterValue("ArgaBe", ArgaBeTafrig)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_t1
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_t1.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_t1.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 3 within the tafrig_bodje_9 family, bound to bodje_mt_9Shora1401.
            If c11.SelectedIndex = 3 And (c21.SelectedIndex = 1 Or noe_print = "mAll") Then
                Dim mosavab_t2 As New bodje_mt_9Shora1401
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable


                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_9"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(14) = Math.Round(Val(dt.Rows(i).Item(14).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(20) = Math.Round(Val(dt.Rows(i).Item(20).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_t2.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_t2)
                ' As in the earlier-year counterpart, chap_samat is still True while noe is set
                ' and is lowered only afterwards.
                Try
                    mosavab_t2.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try
                chap_samat = False

                mosavab_t2.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_t2.SetParameterValue("tatarikh", Trim(t11.Text))
                If set_narmafzar.NoeMali = 3 Then
                    mosavab_t2.SetParameterValue("Deh", "1")
                Else
                    mosavab_t2.SetParameterValue("Deh", "0")

                End If
                ' ManMazadAval comes from the same sum as in the c11 index 2 report, queried once
                ' more for this layout.
                Dim dt_manMazadAval1 As DataTable = New DataTable

                dt_manMazadAval1 = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad where noe=N'3' and code_g='5' and code_k='10' and code_a='" & Code_a & "'  and code_sh='" & Code_sh & "' and code_b='" & Code_b & "' and code_da='" & Code_da & "' and code_dy='" & Code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)

                If dt_manMazadAval1.Rows.Count > 0 Then
                    mosavab_t2.SetParameterValue("ManMazadAval", Math.Round(Val(dt_manMazadAval1.Rows(0).Item(0).ToString) / Val(TagsimArgamTafrig.ToString)))

                Else
                    mosavab_t2.SetParameterValue("ManMazadAval", 0)
                End If

                mosavab_t2.SetParameterValue("ArgaBe", ArgaBeTafrig)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_t2
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_t2.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_t2.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If
            End If

            ' tafrig_bodje_10;1 family for later years, c11 index 0 or 4, bound to
            ' bodje_p_10Shora1401.
            If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And (c21.SelectedIndex = 2 Or noe_print = "mAll") Then
                Dim rp_k As New bodje_p_10Shora1401
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable


                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_10;1"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        ' Columns 15 to 18 are scaled for this procedure. A change in the
                        ' procedure's column order would scale other fields instead.
                        dt.Rows(i).Item(15) = Math.Round(Val(dt.Rows(i).Item(15).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(17) = Math.Round(Val(dt.Rows(i).Item(17).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                    Next

                End If
                rp_k.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(rp_k)
                chap_samat = False

                rp_k.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                rp_k.SetParameterValue("tatarikh", Trim(t11.Text))

                rp_k.SetParameterValue("ArgaBe", ArgaBeTafrig)

                ' Index 0 keeps code_k 1, index 1 keeps code_k 2, index 2 keeps code_k 3, and
                ' index 3 keeps all but code_k 3, each also requiring code_t2 above 0. For
                ' example, a row with code_k 2 and code_t2 0 is dropped even when c31 is 1.
                If c31.SelectedIndex = 0 Then
                    rp_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                If c31.SelectedIndex = 1 Then
                    rp_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                If c31.SelectedIndex = 2 Then
                    rp_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 and {tafrig_bodje_10;1.code_t2}>0 "

                End If
                If c31.SelectedIndex = 3 Then
                    rp_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                ' noe is 0 only for c11 index 4.
                If c11.SelectedIndex <> 4 Then
                    rp_k.SetParameterValue("noe", 1)
                Else
                    rp_k.SetParameterValue("noe", 0)
                End If
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rp_k
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        rp_k.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        rp_k.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 1 within the tafrig_bodje_10;1 family, bound to bodje_ms_10Shora1401.
            If c11.SelectedIndex = 1 And (c21.SelectedIndex = 2 Or noe_print = "mAll") Then
                Dim mosavab_k As New bodje_ms_10Shora1401
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable



                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_10;1"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(15) = Math.Round(Val(dt.Rows(i).Item(15).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(17) = Math.Round(Val(dt.Rows(i).Item(17).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_k.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_k)
                chap_samat = False

                mosavab_k.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_k.SetParameterValue("tatarikh", Trim(t11.Text))

                mosavab_k.SetParameterValue("ArgaBe", ArgaBeTafrig)
                ' Filters by code_k only. With c31 index 3, a row whose code_k is 1, 2 or any
                ' value other than 3 is kept regardless of code_t2.
                If c31.SelectedIndex = 0 Then

                    mosavab_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 "
                End If
                If c31.SelectedIndex = 1 Then
                    mosavab_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 "
                End If
                If c31.SelectedIndex = 2 Then
                    mosavab_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 "

                End If
                If c31.SelectedIndex = 3 Then
                    mosavab_k.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 "
                End If
                Try
                    mosavab_k.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_k

                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_k.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_k.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 2 within the tafrig_bodje_10;1 family, bound to bodje_mt_p_10Shora1401. No
            ' Deh or ManMazadAval is set here.
            If c11.SelectedIndex = 2 And (c21.SelectedIndex = 2 Or noe_print = "mAll") Then
                Dim mosavab_t1 As New bodje_mt_p_10Shora1401
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable


                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_10;1"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(15) = Math.Round(Val(dt.Rows(i).Item(15).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(17) = Math.Round(Val(dt.Rows(i).Item(17).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_t1.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_t1)
                chap_samat = False

                mosavab_t1.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_t1.SetParameterValue("tatarikh", Trim(t11.Text))

                mosavab_t1.SetParameterValue("ArgaBe", ArgaBeTafrig)
                ' code_k filters without a code_t2 condition, as in the other non-0/4 layouts of
                ' this family.
                If c31.SelectedIndex = 0 Then

                    mosavab_t1.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 "
                End If
                If c31.SelectedIndex = 1 Then
                    mosavab_t1.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 "
                End If
                If c31.SelectedIndex = 2 Then
                    mosavab_t1.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 "

                End If
                If c31.SelectedIndex = 3 Then
                    mosavab_t1.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 "
                End If
                Try
                    mosavab_t1.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try

                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_t1

                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_t1.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_t1.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If


            End If
            ' c11 index 3 within the tafrig_bodje_10;1 family, bound to bodje_mt_10Shora1401. In
            ' "mAll" mode it is the third and last report produced for c11 index 3.
            If c11.SelectedIndex = 3 And (c21.SelectedIndex = 2 Or noe_print = "mAll") Then
                Dim mosavab_t2 As New bodje_mt_10Shora1401
                Dim da As SqlDataAdapter = New SqlDataAdapter()
                Dim dt As DataTable = New DataTable


                Try
                    If Fensaro.set_data.con.State = 0 Then
                        Fensaro.set_data.con.Open()
                    End If

                Catch ex As Exception
                End Try

                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = ClsFunction.setcon()
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure

                da.SelectCommand.CommandText = "tafrig_bodje_10;1"
                da.SelectCommand.Parameters.AddWithValue("@sal", Trim(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                If set_narmafzar.NoeMali = 1 And salmali >= 1399 Then
                    da.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                    da.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
                Else
                    da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                End If
                da.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)


                Try
                    da.Fill(dt)
                Catch ex As Exception

                End Try
                Dim i As Integer
                If dt.Rows.Count > 0 Then


                    For i = 0 To dt.Rows.Count - 1

                        dt.Rows(i).Item(15) = Math.Round(Val(dt.Rows(i).Item(15).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(16) = Math.Round(Val(dt.Rows(i).Item(16).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(17) = Math.Round(Val(dt.Rows(i).Item(17).ToString) * ZarbArgamTafrig)
                        dt.Rows(i).Item(18) = Math.Round(Val(dt.Rows(i).Item(18).ToString) * ZarbArgamTafrig)
                    Next

                End If
                mosavab_t2.SetDataSource(dt)


                chap_samat = True
                rep_set.seting(mosavab_t2)
                chap_samat = False

                mosavab_t2.SetParameterValue("tarikh_gozaresh", date_roze)
                ''--------ektesas---------
                mosavab_t2.SetParameterValue("tatarikh", Trim(t11.Text))

                mosavab_t2.SetParameterValue("ArgaBe", ArgaBeTafrig)

                If c31.SelectedIndex = 0 Then

                    mosavab_t2.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 "
                End If
                If c31.SelectedIndex = 1 Then
                    mosavab_t2.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 "
                End If
                If c31.SelectedIndex = 2 Then
                    mosavab_t2.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 "

                End If
                If c31.SelectedIndex = 3 Then
                    mosavab_t2.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 "
                End If
                Try
                    mosavab_t2.SetParameterValue("noe", 1)

                Catch ex As Exception

                End Try
                ' After this preview or print the method returns; nothing further depends on the
                ' reports created here.
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = mosavab_t2
                    Form_gozaresh.ShowDialog()
                Else
                    If noe_print = "mAll" Then
                        mosavab_t2.PrintToPrinter(1, True, 1, 1000)
                    Else
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                        mosavab_t2.PrintToPrinter(1, True, 1, 1000)
                    End If
                End If
            End If
        End If

    End Sub
End Class
