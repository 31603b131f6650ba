' Builds printed account-ledger reports from the accounts ticked in the selection grid of
' Form_entakhab_hasab_kol. printKoleHame goes through the grid and loads each ticked account into
' Form_Daftare_Kol11. It then calls mande() and appends the rows of the shared table into one
' combined DataTable, stamping each row with totals and account labels. That table becomes the
' data source of the Crystal report class chosen by the ComboBox3 and ComboBox5 text, and
' parameters from the form, set_data and module fields fill it before Form_gozaresh shows it
' modally. Option Compare Text makes every = string test here, the combo checks included, ignore
' case.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gathers the lines of every ticked account into one table and opens the print layout picked
    ''' by ComboBox3 and ComboBox5. Any exception that reaches the outer Catch ends the method
    ''' after showing its message.
    ''' </summary>
    Public Sub printKoleHame(ByVal M As Boolean, ByVal ex As Boolean, ByVal ss As String)
        ' h_m receives the access query result for each ticked account in turn.
        Dim h_m As New DataTable
        Dim dt_name As DataTable
        Try
            dt_name = New DataTable
            ' Read once before the loop. Its first row and first column later feed the
            ' AmzakonandeDafater parameter of whichever report is printed, and False is passed
            ' when the query returns no rows.
            dt_name = objDbfunctions.FunQry("select AmzakonandeDafater from samat ", ClsFunction.DataType.DataTable)
            ' An empty grid ends the method without any message, unlike the later empty cases.
            If Form_entakhab_hasab_kol.DataGridView1.RowCount < 1 Then Exit Sub
            Dim dt_name1 As New DataTable
            Dim shoro_radif As Integer
            Dim hesab_entekhabi As Boolean = False
            ' Rows are visited in grid order, so the combined table holds each account's lines in
            ' the order the accounts appear in the grid.
            For i = 0 To Form_entakhab_hasab_kol.DataGridView1.RowCount - 1
                ' Cells(6) is the tick column, and only ticked rows are processed. Unticked rows
                ' leave all shared state alone.
                If Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(6).Value = True Then
                    ' Val reads the leading number of the text and ignores the rest. For example
                    ' "12abc" gives 12, and text with no leading digits gives 0, so g and k are
                    ' always numeric.
                    Form_Daftare_Kol11.g = Val(Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(4).Value.ToString)
                    Form_Daftare_Kol11.k = Val(Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(5).Value.ToString)
                    ' Looks up a DatstrasiHesab row for the current user and this account with
                    ' code_m=0. Quotes in set_data.code are doubled so the value stays inside the
                    ' SQL literal.
                    h_m = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(set_data.code, "'", "''") & "' and  '" & Form_Daftare_Kol11.g & "'=code_g and '" & Form_Daftare_Kol11.k & "'=code_k and code_m=0", ClsFunction.DataType.DataTable)
                    ' If that lookup returns any row, an error message is shown and the whole
                    ' method stops, even if earlier accounts were already gathered.
                    If h_m.Rows.Count > 0 Then
                        Call Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' The code and name go into the form's text boxes before mande() runs. The
                    ' same text is later copied into code_h_m, name_h_m and NamH.
                    Form_Daftare_Kol11.TextBox5.Text = Trim(Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(0).Value.ToString)
                    Form_Daftare_Kol11.TextBox6.Text = Trim(Form_entakhab_hasab_kol.DataGridView1.GetRow(i).Cells(1).Value.ToString)
                    ' table, sum_m_bad and sum_m_bas are read right after this call returns, so
                    ' the call must come before the column and row work below.
                    Call mande()
                    Try
                        ' Columns.Add throws when a column of that name already exists. The empty
                        ' Catch lets the pass go on when table already has bada and basa.
                        table.Columns.Add("bada", GetType(Double))
                        table.Columns.Add("basa", GetType(Double))

                    Catch ex1 As Exception

                    End Try

                    If table.Rows.Count > 0 Then
                        For ab = 0 To table.Rows.Count - 1
                            ' Every row of this account gets the same pair of totals from the
                            ' latest mande() call. The values are not per-row amounts.
                            table.Rows(ab)("bada") = sum_m_bad
                            table.Rows(ab)("basa") = sum_m_bas
                            ' NamH is added only for layouts other than ComboBox3's Items(1). The
                            ' Contains check keeps the add from running twice, since this test
                            ' sits inside the row loop.
                            If Form_Daftare_Kol11.Visible = True And Trim(Form_Daftare_Kol11.ComboBox3.Text) <> Trim(Form_Daftare_Kol11.ComboBox3.Items(1)) Then
                                If Not table.Columns.Contains("NamH") Then
                                    table.Columns.Add("NamH", GetType(System.String))
                                End If

                            End If

                            ' The empty Catch skips the rest of a row's labels on failure. For
                            ' example, if code_h_m exists but name_h_m does not, that row gets no
                            ' NamH either.
                            Try
                                If table.Columns.Contains("code_h_m") Then
                                    table.Rows(ab)("code_h_m") = Form_Daftare_Kol11.TextBox5.Text
                                    table.Rows(ab)("name_h_m") = Form_Daftare_Kol11.TextBox6.Text

                                End If
                                If table.Columns.Contains("NamH") Then
                                    ' With TextBox5 "101" and TextBox6 "Cash", NamH becomes "101 -
                                    ' Cash".
                                    table.Rows(ab)("NamH") = Form_Daftare_Kol11.TextBox5.Text & " - " & Form_Daftare_Kol11.TextBox6.Text

                                End If
                            Catch ex1 As Exception

                            End Try
                        Next
                    End If
                    ' shoro_radif is the row offset where this account's lines start in dt_name1. For
                    ' example, if the first account gave 3 rows and the second gives 2, the second
                    ' pass writes to rows 3 and 4.
                    shoro_radif = dt_name1.Rows.Count
                    If table.Columns.Count > 0 Then
                        ' Columns a table has beyond those already in dt_name1 are appended, and
                        ' values are copied by position. Every later table must therefore keep
                        ' the earlier columns in the same order.
                        If dt_name1.Columns.Count < table.Columns.Count Then
                            For ii = dt_name1.Columns.Count To table.Columns.Count - 1
                                dt_name1.Columns.Add(table.Columns(ii).ColumnName, table.Columns(ii).DataType)
                            Next

                        End If

                    End If
                    If table.Rows.Count > 0 Then
                        For j = 0 To table.Rows.Count - 1
                            ' Rows.Add(1) creates a row whose first column holds 1 and whose other
                            ' columns are empty. The copy loop below overwrites column 0 at once.
                            dt_name1.Rows.Add(1)
                            For jj = 0 To table.Columns.Count - 1
                                ' Copying is by index, so if table has fewer columns than
                                ' dt_name1, the extra columns in that row stay empty.
                                dt_name1.Rows(j + shoro_radif)(jj) = table.Rows(j)(jj)
                            Next


                        Next
                    End If
                    ' Set for any ticked row that passed the access check, even if mande() gave no
                    ' rows. The emptiness test further down is therefore separate.
                    hesab_entekhabi = True
                End If
            Next
            ' No ticked row at all: an error message is shown and nothing is printed.
            If hesab_entekhabi = False Then
                Call Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Accounts were ticked but gave no lines, so the method reports missing data and stops
            ' before any report object is built.
            If dt_name1.Rows.Count < 1 Then
                Call Pmsgbox.ShowMessage(1, "اطلاعات موجود نیست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' The ComboBox3 Items(1) layout is the only one that calls filter_chap_r rather than
            ' filter_chap, and it ignores ComboBox5. The branches below are separate Ifs, not
            ' ElseIf, and each runs after the previous dialog closes.
            If Form_Daftare_Kol11.Visible = True And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(1)) Then
                Call filter_chap_r()
                ' Every branch builds a fresh report object, binds the combined table and sets its
                ' parameters before the viewer gets it.
                Dim crp As New RPTkol_motabegrdifB
                crp.SetDataSource(dt_name1)
                ' chap_samat is True only while rep_set.seting runs, and it is reset right after
                ' so later code sees False.
                chap_samat = True
                Call rep_set.seting(crp)
                chap_samat = False
                If dt_name.Rows.Count > 0 Then
                    ' Passes the first value of the AmzakonandeDafater query result as is.
                    crp.SetParameterValue("AmzakonandeDafater", dt_name.Rows(0)(0))
                Else
                    crp.SetParameterValue("AmzakonandeDafater", False)
                End If

                ' Joins the four module values into one parameter, one per line, in the order
                ' name_a, name_sh, name_b, name_da.
                crp.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                crp.SetParameterValue("tarikh", set_data.date_roze)
                ' After the loop the text boxes hold the last ticked account. With three accounts
                ' ticked, name_hesab and code_hesab show the third account even though the data
                ' covers all three.
                crp.SetParameterValue("name_hesab", Trim(Form_Daftare_Kol11.TextBox6.Text))
                crp.SetParameterValue("code_hesab", Trim(Form_Daftare_Kol11.TextBox5.Text))
                ' sum_m_bad and sum_m_bas also come from the last mande() call, so they match the
                ' last ticked account.
                crp.SetParameterValue("bad_m", sum_m_bad)
                crp.SetParameterValue("bas_m", sum_m_bas)

                crp.SetParameterValue("name_sh", Trim(set_data.name_shercat))
                ' The date range is read from TextBox3 and TextBox4 of Form_Daftare_Kol11 as
                ' typed, only trimmed.
                crp.SetParameterValue("date_s_min", Trim(Form_Daftare_Kol11.TextBox3.Text))
                crp.SetParameterValue("date_s_max", Trim(Form_Daftare_Kol11.TextBox4.Text))
                If datefilter Then


                Else

                End If

                ' ShowDialog blocks until the viewer closes, and only then are the remaining
                ' layout checks evaluated.
                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                Form_gozaresh.ShowDialog()
            End If

            ' Both combos must match: ComboBox3 at Items(0) and ComboBox5 at Items(0) select this
            ' layout. Both sides are trimmed here.
            If Form_Daftare_Kol11.Visible = True And Trim(Form_Daftare_Kol11.ComboBox3.Text) = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Trim(Form_Daftare_Kol11.ComboBox5.Text) = Trim(Form_Daftare_Kol11.ComboBox5.Items(0)) Then
                Call filter_chap()

                Dim crp As New RPTkol_jamsanadf_24aB
                crp.SetDataSource(dt_name1)
                chap_samat = True
                Call rep_set.seting(crp)
                chap_samat = False
                If dt_name.Rows.Count > 0 Then
                    crp.SetParameterValue("AmzakonandeDafater", dt_name.Rows(0)(0))
                Else
                    crp.SetParameterValue("AmzakonandeDafater", False)
                End If

                crp.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                crp.SetParameterValue("tarikh", set_data.date_roze)
                crp.SetParameterValue("name_hesab", Trim(Form_Daftare_Kol11.TextBox6.Text))
                crp.SetParameterValue("code_hesab", Trim(Form_Daftare_Kol11.TextBox5.Text))
                crp.SetParameterValue("bad_m", sum_m_bad)
                crp.SetParameterValue("bas_m", sum_m_bas)

                crp.SetParameterValue("name_sh", Trim(set_data.name_shercat))
                crp.SetParameterValue("date_s_min", Trim(Form_Daftare_Kol11.TextBox3.Text))
                crp.SetParameterValue("date_s_max", Trim(Form_Daftare_Kol11.TextBox4.Text))

                If datefilter Then


                Else

                End If

                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                Form_gozaresh.ShowDialog()
            End If
            ' ComboBox3 at Items(2) selects this layout whatever ComboBox5 holds. The same
            ' parameter set is passed, with the dates before the totals.
            If Form_Daftare_Kol11.Visible = True And Trim(Form_Daftare_Kol11.ComboBox3.Text) = Trim(Form_Daftare_Kol11.ComboBox3.Items(2)) Then
                Call filter_chap()
                Dim crp As New RPTkol_jamsanadf_24MahaneB
                crp.SetDataSource(dt_name1)
                chap_samat = True
                Call rep_set.seting(crp)
                chap_samat = False
                If dt_name.Rows.Count > 0 Then
                    crp.SetParameterValue("AmzakonandeDafater", dt_name.Rows(0)(0))
                Else
                    crp.SetParameterValue("AmzakonandeDafater", False)
                End If

                crp.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                crp.SetParameterValue("tarikh", set_data.date_roze)
                crp.SetParameterValue("name_hesab", Trim(Form_Daftare_Kol11.TextBox6.Text))
                crp.SetParameterValue("code_hesab", Trim(Form_Daftare_Kol11.TextBox5.Text))
                crp.SetParameterValue("date_s_min", Trim(Form_Daftare_Kol11.TextBox3.Text))
                crp.SetParameterValue("date_s_max", Trim(Form_Daftare_Kol11.TextBox4.Text))
                crp.SetParameterValue("bad_m", sum_m_bad)
                crp.SetParameterValue("bas_m", sum_m_bas)
                crp.SetParameterValue("name_sh", Trim(set_data.name_shercat))

                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                Form_gozaresh.ShowDialog()
            End If

            ' VB's And does not short-circuit, so every Items(n) in these conditions is read even
            ' when the form is hidden. ComboBox3 needs at least three items and ComboBox5 at least
            ' seven, or the first out-of-range index ends the method in the outer Catch.
            If Form_Daftare_Kol11.Visible = True And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Trim(Form_Daftare_Kol11.ComboBox5.Text) = Trim(Form_Daftare_Kol11.ComboBox5.Items(1)) Then
                ' ComboBox3 Items(0) with ComboBox5 Items(1). From here on, each branch differs
                ' only in the ComboBox5 index and the report class.
                Call filter_chap()

                Dim crp As New RPTkol_jamsanadf_25B
                crp.SetDataSource(dt_name1)
                chap_samat = True
                Call rep_set.seting(crp)
                chap_samat = False
                If dt_name.Rows.Count > 0 Then
                    crp.SetParameterValue("AmzakonandeDafater", dt_name.Rows(0)(0))
                Else
                    crp.SetParameterValue("AmzakonandeDafater", False)
                End If

                crp.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                crp.SetParameterValue("tarikh", set_data.date_roze)
                crp.SetParameterValue("name_hesab", Trim(Form_Daftare_Kol11.TextBox6.Text))
                crp.SetParameterValue("code_hesab", Trim(Form_Daftare_Kol11.TextBox5.Text))

                crp.SetParameterValue("date_s_min", Trim(Form_Daftare_Kol11.TextBox3.Text))
                crp.SetParameterValue("date_s_max", Trim(Form_Daftare_Kol11.TextBox4.Text))

                crp.SetParameterValue("bad_m", sum_m_bad)
                crp.SetParameterValue("bas_m", sum_m_bas)
                crp.SetParameterValue("name_sh", Trim(set_data.name_shercat))
                If datefilter Then


                Else

                End If

                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                Form_gozaresh.ShowDialog()

            End If

            ' ComboBox3 Items(0) with ComboBox5 Items(2).
            If Form_Daftare_Kol11.Visible = True And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Trim(Form_Daftare_Kol11.ComboBox5.Text) = Trim(Form_Daftare_Kol11.ComboBox5.Items(2)) Then
                Call filter_chap()

                Dim crp As New RPTkol_jamsanadf_26B
                crp.SetDataSource(dt_name1)
                chap_samat = True

                Call rep_set.seting(crp)
                chap_samat = False
                If dt_name.Rows.Count > 0 Then
                    crp.SetParameterValue("AmzakonandeDafater", dt_name.Rows(0)(0))
                Else
                    crp.SetParameterValue("AmzakonandeDafater", False)
                End If

                crp.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                crp.SetParameterValue("tarikh", set_data.date_roze)
                crp.SetParameterValue("name_hesab", Trim(Form_Daftare_Kol11.TextBox6.Text))
                crp.SetParameterValue("code_hesab", Trim(Form_Daftare_Kol11.TextBox5.Text))
                crp.SetParameterValue("date_s_min", Trim(Form_Daftare_Kol11.TextBox3.Text))
                crp.SetParameterValue("date_s_max", Trim(Form_Daftare_Kol11.TextBox4.Text))

                crp.SetParameterValue("bad_m", sum_m_bad)
                crp.SetParameterValue("bas_m", sum_m_bas)
                crp.SetParameterValue("name_sh", Trim(set_data.name_shercat))
                If datefilter Then


                Else

                End If

                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                Form_gozaresh.ShowDialog()

            End If

            ' ComboBox3 Items(0) with ComboBox5 Items(3).
            If Form_Daftare_Kol11.Visible = True And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Trim(Form_Daftare_Kol11.ComboBox5.Text) = Trim(Form_Daftare_Kol11.ComboBox5.Items(3)) Then
                Call filter_chap()

                Dim crp As New RPTkol_jamsanadf_27B
                crp.SetDataSource(dt_name1)
                chap_samat = True
                Call rep_set.seting(crp)
                chap_samat = False
                If dt_name.Rows.Count > 0 Then
                    crp.SetParameterValue("AmzakonandeDafater", dt_name.Rows(0)(0))
                Else
                    crp.SetParameterValue("AmzakonandeDafater", False)
                End If

                crp.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                crp.SetParameterValue("tarikh", set_data.date_roze)
                crp.SetParameterValue("name_hesab", Trim(Form_Daftare_Kol11.TextBox6.Text))
                crp.SetParameterValue("code_hesab", Trim(Form_Daftare_Kol11.TextBox5.Text))
                crp.SetParameterValue("date_s_min", Trim(Form_Daftare_Kol11.TextBox3.Text))
                crp.SetParameterValue("date_s_max", Trim(Form_Daftare_Kol11.TextBox4.Text))

                crp.SetParameterValue("bad_m", sum_m_bad)
                crp.SetParameterValue("bas_m", sum_m_bas)
                crp.SetParameterValue("name_sh", Trim(set_data.name_shercat))

                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                Form_gozaresh.ShowDialog()

            End If
            ' Here ComboBox5.Text is compared untrimmed with a trimmed item, so a trailing space
            ' in the combo text keeps this branch from running. The same holds for the two
            ' branches below.
            If Form_Daftare_Kol11.Visible = True And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Form_Daftare_Kol11.ComboBox5.Text = Trim(Form_Daftare_Kol11.ComboBox5.Items(4)) Then
                Call filter_chap()

                Dim crp As New RPTkol_jamsanadf_28B
                crp.SetDataSource(dt_name1)
                chap_samat = True
                Call rep_set.seting(crp)
                chap_samat = False
                If dt_name.Rows.Count > 0 Then
                    crp.SetParameterValue("AmzakonandeDafater", dt_name.Rows(0)(0))
                Else
                    crp.SetParameterValue("AmzakonandeDafater", False)
                End If

                crp.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                crp.SetParameterValue("tarikh", set_data.date_roze)
                crp.SetParameterValue("name_hesab", Trim(Form_Daftare_Kol11.TextBox6.Text))
                crp.SetParameterValue("code_hesab", Trim(Form_Daftare_Kol11.TextBox5.Text))
                crp.SetParameterValue("date_s_min", Trim(Form_Daftare_Kol11.TextBox3.Text))
                crp.SetParameterValue("date_s_max", Trim(Form_Daftare_Kol11.TextBox4.Text))

                crp.SetParameterValue("bad_m", sum_m_bad)
                crp.SetParameterValue("bas_m", sum_m_bas)
                crp.SetParameterValue("name_sh", Trim(set_data.name_shercat))

                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                Form_gozaresh.ShowDialog()

            End If
            ' ComboBox3 Items(0) with ComboBox5 Items(5).
            If Form_Daftare_Kol11.Visible = True And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Form_Daftare_Kol11.ComboBox5.Text = Trim(Form_Daftare_Kol11.ComboBox5.Items(5)) Then
                Call filter_chap()

                Dim crp As New RPTkol_jamsanadf_29B
                crp.SetDataSource(dt_name1)
                chap_samat = True
                Call rep_set.seting(crp)
                chap_samat = False
                If dt_name.Rows.Count > 0 Then
                    crp.SetParameterValue("AmzakonandeDafater", dt_name.Rows(0)(0))
                Else
                    crp.SetParameterValue("AmzakonandeDafater", False)
                End If

                crp.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                crp.SetParameterValue("tarikh", set_data.date_roze)
                crp.SetParameterValue("name_hesab", Trim(Form_Daftare_Kol11.TextBox6.Text))
                crp.SetParameterValue("code_hesab", Trim(Form_Daftare_Kol11.TextBox5.Text))
                crp.SetParameterValue("date_s_min", Trim(Form_Daftare_Kol11.TextBox3.Text))
                crp.SetParameterValue("date_s_max", Trim(Form_Daftare_Kol11.TextBox4.Text))
                crp.SetParameterValue("bad_m", sum_m_bad)
                crp.SetParameterValue("bas_m", sum_m_bas)
                crp.SetParameterValue("name_sh", Trim(set_data.name_shercat))

                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                Form_gozaresh.ShowDialog()

            End If
            ' The last layout check. If no branch matched, the method ends after gathering the
            ' data without showing a report or a message.
            If Form_Daftare_Kol11.Visible = True And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Form_Daftare_Kol11.ComboBox5.Text = Trim(Form_Daftare_Kol11.ComboBox5.Items(6)) Then
                Call filter_chap()

                Dim crp As New RPTkol_jamsanadf_30B
                crp.SetDataSource(dt_name1)
                chap_samat = True
                Call rep_set.seting(crp)
                chap_samat = False
                If dt_name.Rows.Count > 0 Then
                    crp.SetParameterValue("AmzakonandeDafater", dt_name.Rows(0)(0))
                Else
                    crp.SetParameterValue("AmzakonandeDafater", False)
                End If

                crp.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                crp.SetParameterValue("tarikh", set_data.date_roze)
                crp.SetParameterValue("name_hesab", Trim(Form_Daftare_Kol11.TextBox6.Text))
                crp.SetParameterValue("code_hesab", Trim(Form_Daftare_Kol11.TextBox5.Text))
                crp.SetParameterValue("date_s_min", Trim(Form_Daftare_Kol11.TextBox3.Text))
                crp.SetParameterValue("date_s_max", Trim(Form_Daftare_Kol11.TextBox4.Text))
                crp.SetParameterValue("bad_m", sum_m_bad)
                crp.SetParameterValue("bas_m", sum_m_bas)
                crp.SetParameterValue("name_sh", Trim(set_data.name_shercat))

                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                Form_gozaresh.ShowDialog()
            End If

        Catch ex2 As Exception
            ' Any exception not caught by the inner Try blocks ends here with its message, for
            ' example a missing column or a report parameter the layout lacks.
            Call Pmsgbox.ShowMessage(1, ex2.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
End Class
