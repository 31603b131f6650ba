' Builds one of four Crystal reports from the selections on Form_Daftare_Tafsili, then exports it
' to an Excel file, prints it, or shows it in Form_gozaresh. ComboBox4's index (0 or 1) picks a
' pair of report classes and ComboBox3's text picks one of that pair; the index-1 reports also
' take the tafsili_hasab account. Each branch runs in a fixed order: a filter routine fills
' Me.table, the report binds to it, seting runs with chap_samat raised, then the parameters are
' set and the output is chosen. Option Compare Text makes the ComboBox3 text comparisons below
' case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form_Show_Dafater_t
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mostagyim asks for a direct print with no viewer, ex asks for an Excel export, and ss is the
    ''' export file path. Export is checked first, so if both flags are set and the table has rows,
    ''' only the export happens.
    ''' </summary>
    Public Sub print(ByVal mostagyim As Boolean, ByVal ex As Boolean, ByVal ss As String)
        '''' amzakonandeh dafater
        Dim dt_dafater As New DataTable
        ' The first column of the first samat row becomes the AmzakonandeDafater parameter in
        ' every branch; this table is read once and shared by all four report variants.
        dt_dafater = objDbfunctions.FunQry("select AmzakonandeDafater from samat ", DataType.DataTable)
        ' mande is called once before any branch, so it runs whichever report ends up chosen, and
        ' even when neither combo condition matches.
        mande()
        ' Index 0 uses Rpt_Tafsily_motabege_radif or Rpt_Tafsily_jame_sanad. Index 1 uses their
        ' "2" counterparts, which also take CodeHT and NameHT. Any other index builds no report
        ' and only reaches the final ShowDialog.
        If Form_Daftare_Tafsili.ComboBox4.SelectedIndex = 0 Then
            ' And does not short-circuit, so ComboBox3.Items(1) and Items(0) are read even when
            ' the form is hidden; ComboBox3 needs at least two items whenever this method runs.
            ' Items(1) is trimmed and compared as text, e.g. "  Abc " matches "abc" under Option
            ' Compare Text.
            If Form_Daftare_Tafsili.Visible = True And Form_Daftare_Tafsili.ComboBox3.Text = Trim(Form_Daftare_Tafsili.ComboBox3.Items(1)) Then

                ' filter_chap_r is paired with the Items(1) reports, and the filter must run
                ' before SetDataSource so the report binds to the freshly filtered table.
                filter_chap_r()
                Dim rpt As New Rpt_Tafsily_motabege_radif
                ' Me.table and Table below name the same member, since VB identifiers ignore case;
                ' the row-count checks test the data just bound.
                rpt.SetDataSource(Me.table)

                ' chap_samat is True only while seting(rpt) runs and is cleared straight after, so
                ' its effect is limited to this call.
                chap_samat = True
                seting(rpt)
                chap_samat = False

                If dt_dafater.Rows.Count > 0 Then
                    rpt.SetParameterValue("AmzakonandeDafater", dt_dafater.Rows(0).Item(0))
                Else
                    ' With no samat row, the parameter falls back to False instead of failing.
                    rpt.SetParameterValue("AmzakonandeDafater", False)
                End If
                ' The four name fields are joined one per line, e.g. "A", "B", "C", "D" become "A"
                ' & NewLine & "B" & NewLine & "C" & NewLine & "D".
                rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)


                rpt.SetParameterValue("tarikh", date_roze)
                ' The account name and code come from TextBox6 and TextBox5, trimmed of
                ' surrounding spaces.
                rpt.SetParameterValue("name_hesab", Trim(Form_Daftare_Tafsili.TextBox6.Text))
                rpt.SetParameterValue("code_hesab", Trim(Form_Daftare_Tafsili.TextBox5.Text))
                rpt.SetParameterValue("name_sh", Trim(name_shercat))
                rpt.SetParameterValue("bad_m", sum_m_bad)
                rpt.SetParameterValue("bas_m", sum_m_bas)
                rpt.SetParameterValue("date_s_min", Trim(Form_Daftare_Tafsili.TextBox3.Text))
                rpt.SetParameterValue("date_s_max", Trim(Form_Daftare_Tafsili.TextBox4.Text))
                Dim row_k As New DataTable
                ' The lookup matches on the global keys code_a, code_sh, code_b, code_da, code_dy
                ' and the year id_salmali, plus the form's g and k codes. The rows are read at
                ' index 0 with no count check, so a matching kol_hasab row must exist.
                row_k = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", DataType.DataTable)
                rpt.SetParameterValue("CodeHK", Trim(row_k.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHk", Trim(row_k.Rows(0).Item(1).ToString.Trim))
                Dim row_m As New DataTable
                ' The same keys as the kol_hasab lookup plus the form's m code; one moein_hasab
                ' row must match for Rows(0) to succeed.
                row_m = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", DataType.DataTable)
                rpt.SetParameterValue("CodeHM", Trim(row_m.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHM", Trim(row_m.Rows(0).Item(1).ToString.Trim))
                If datefilter Then
                Else
                End If
                ' Export happens only when rows exist; the file goes to ss in Crystal's
                ' ExcelRecord format, and Exit Sub skips both printing and the viewer dialog.
                If ex And Table.Rows.Count > 0 Then
                    rpt.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                    Exit Sub
                Else
                    ' When ex is False, or the table is empty, the report is handed to the viewer,
                    ' even if it will later be printed instead.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                End If
                If mostagyim And Table.Rows.Count > 0 Then
                    ' Prints one collated copy of pages 1 through 1000, then returns without
                    ' showing the viewer.
                    rpt.PrintToPrinter(1, True, 1, 1000)
                    Exit Sub
                End If
            End If
            ' Because ComboBox3.Text cannot equal both items unless they match, at most one of the
            ' two blocks under an index usually runs.
            If Form_Daftare_Tafsili.Visible = True And Form_Daftare_Tafsili.ComboBox3.Text = Trim(Form_Daftare_Tafsili.ComboBox3.Items(0)) Then

                ' filter_chap feeds the jame_sanad layout under index 0, while index 1 uses
                ' filter_chap2 for its counterpart.
                filter_chap()
                Dim rpt As New Rpt_Tafsily_jame_sanad
                rpt.SetDataSource(Me.table)
                chap_samat = True
                seting(rpt)
                chap_samat = False
                If dt_dafater.Rows.Count > 0 Then
                    rpt.SetParameterValue("AmzakonandeDafater", dt_dafater.Rows(0).Item(0))
                Else
                    rpt.SetParameterValue("AmzakonandeDafater", False)
                End If
                rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

                rpt.SetParameterValue("tarikh", date_roze)
                rpt.SetParameterValue("name_hesab", Trim(Form_Daftare_Tafsili.TextBox6.Text))
                rpt.SetParameterValue("code_hesab", Trim(Form_Daftare_Tafsili.TextBox5.Text))
                rpt.SetParameterValue("name_sh", Trim(name_shercat))
                rpt.SetParameterValue("bad_m", sum_m_bad)
                rpt.SetParameterValue("bas_m", sum_m_bas)
                rpt.SetParameterValue("date_s_min", Trim(Form_Daftare_Tafsili.TextBox3.Text))
                rpt.SetParameterValue("date_s_max", Trim(Form_Daftare_Tafsili.TextBox4.Text))
                Dim row_k As New DataTable
                row_k = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", DataType.DataTable)
                rpt.SetParameterValue("CodeHK", Trim(row_k.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHk", Trim(row_k.Rows(0).Item(1).ToString.Trim))
                Dim row_m As New DataTable
                row_m = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", DataType.DataTable)
                rpt.SetParameterValue("CodeHM", Trim(row_m.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHM", Trim(row_m.Rows(0).Item(1).ToString.Trim))
                If datefilter Then
                Else
                End If
                If ex And Table.Rows.Count > 0 Then
                    rpt.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                    Exit Sub
                Else
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                End If
                If mostagyim And Table.Rows.Count > 0 Then
                    rpt.PrintToPrinter(1, True, 1, 1000)
                    Exit Sub
                End If
            End If
        End If
        ' Checked separately rather than with ElseIf, but SelectedIndex cannot be 0 and 1 at once,
        ' so only one group runs.
        If Form_Daftare_Tafsili.ComboBox4.SelectedIndex = 1 Then
            ' Same selection test as under index 0, here leading to Rpt_Tafsily_motabege_radif2.
            If Form_Daftare_Tafsili.Visible = True And Form_Daftare_Tafsili.ComboBox3.Text = Trim(Form_Daftare_Tafsili.ComboBox3.Items(1)) Then

                filter_chap_r()
                Dim rpt As New Rpt_Tafsily_motabege_radif2
                rpt.SetDataSource(Me.table)
                chap_samat = True
                seting(rpt)
                chap_samat = False
                If dt_dafater.Rows.Count > 0 Then
                    rpt.SetParameterValue("AmzakonandeDafater", dt_dafater.Rows(0).Item(0))
                Else
                    rpt.SetParameterValue("AmzakonandeDafater", False)
                End If
                rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

                rpt.SetParameterValue("tarikh", date_roze)
                rpt.SetParameterValue("name_hesab", Trim(Form_Daftare_Tafsili.TextBox6.Text))
                rpt.SetParameterValue("code_hesab", Trim(Form_Daftare_Tafsili.TextBox5.Text))
                rpt.SetParameterValue("name_sh", Trim(name_shercat))
                rpt.SetParameterValue("bad_m", sum_m_bad)
                rpt.SetParameterValue("bas_m", sum_m_bas)
                Dim row_k As New DataTable
                row_k = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", DataType.DataTable)
                rpt.SetParameterValue("CodeHK", Trim(row_k.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHk", Trim(row_k.Rows(0).Item(1).ToString.Trim))
                Dim row_m As New DataTable
                row_m = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", DataType.DataTable)
                rpt.SetParameterValue("CodeHM", Trim(row_m.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHM", Trim(row_m.Rows(0).Item(1).ToString.Trim))
                ' In the index-1 branches the date range is set after the account lookups, while
                ' the index-0 branches set it before; the parameter values are the same either
                ' way.
                rpt.SetParameterValue("date_s_min", Trim(Form_Daftare_Tafsili.TextBox3.Text))
                rpt.SetParameterValue("date_s_max", Trim(Form_Daftare_Tafsili.TextBox4.Text))
                Dim row_t As New DataTable
                ' Adds the form's t code to the moein keys; one tafsili_hasab row must match for
                ' Rows(0) to succeed.
                row_t = objDbfunctions.FunQry("select code_h,name_t from tafsili_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  and code_t = " & Form_Daftare_Tafsili.t & " ", DataType.DataTable)
                rpt.SetParameterValue("CodeHT", Trim(row_t.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHT", Trim(row_t.Rows(0).Item(1).ToString.Trim))
                If datefilter Then
                Else
                End If
                ' Same output rule as in the other branches: export and return when ex is set and
                ' rows exist, otherwise bind the report to the viewer.
                If ex And Table.Rows.Count > 0 Then
                    rpt.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                    Exit Sub
                Else
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                End If
                If mostagyim And Table.Rows.Count > 0 Then
                    rpt.PrintToPrinter(1, True, 1, 1000)
                    Exit Sub
                End If
            End If

            If Form_Daftare_Tafsili.Visible = True And Form_Daftare_Tafsili.ComboBox3.Text = Trim(Form_Daftare_Tafsili.ComboBox3.Items(0)) Then
                ' filter_chap2 fills Me.table for Rpt_Tafsily_jame_sanad2.
                filter_chap2()
                Dim rpt As New Rpt_Tafsily_jame_sanad2
                rpt.SetDataSource(Me.table)
                chap_samat = True
                seting(rpt)
                chap_samat = False
                If dt_dafater.Rows.Count > 0 Then
                    rpt.SetParameterValue("AmzakonandeDafater", dt_dafater.Rows(0).Item(0))
                Else
                    rpt.SetParameterValue("AmzakonandeDafater", False)
                End If
                rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

                rpt.SetParameterValue("tarikh", date_roze)
                rpt.SetParameterValue("name_hesab", Trim(Form_Daftare_Tafsili.TextBox6.Text))
                rpt.SetParameterValue("code_hesab", Trim(Form_Daftare_Tafsili.TextBox5.Text))
                rpt.SetParameterValue("name_sh", Trim(name_shercat))
                rpt.SetParameterValue("bad_m", sum_m_bad)
                rpt.SetParameterValue("bas_m", sum_m_bas)
                Dim row_k As New DataTable
                row_k = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", DataType.DataTable)
                rpt.SetParameterValue("CodeHK", Trim(row_k.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHk", Trim(row_k.Rows(0).Item(1).ToString.Trim))
                Dim row_m As New DataTable
                row_m = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", DataType.DataTable)
                rpt.SetParameterValue("CodeHM", Trim(row_m.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHM", Trim(row_m.Rows(0).Item(1).ToString.Trim))
                rpt.SetParameterValue("date_s_min", Trim(Form_Daftare_Tafsili.TextBox3.Text))
                rpt.SetParameterValue("date_s_max", Trim(Form_Daftare_Tafsili.TextBox4.Text))
                Dim row_t As New DataTable
                ' Fills CodeHT and NameHT for the jame_sanad2 layout, with the same single-row
                ' expectation as the other lookups.
                row_t = objDbfunctions.FunQry("select code_h,name_t from tafsili_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  and code_t = " & Form_Daftare_Tafsili.t & " ", DataType.DataTable)
                rpt.SetParameterValue("CodeHT", Trim(row_t.Rows(0).Item(0).ToString.Trim))
                rpt.SetParameterValue("NameHT", Trim(row_t.Rows(0).Item(1).ToString.Trim))
                If datefilter Then
                Else
                End If
                If ex And Table.Rows.Count > 0 Then
                    rpt.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                    Exit Sub
                Else
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                End If
                ' With mostagyim set but an empty table, nothing is printed and the method falls
                ' through to the end without showing the viewer.
                If mostagyim And Table.Rows.Count > 0 Then
                    rpt.PrintToPrinter(1, True, 1, 1000)
                    Exit Sub
                End If
            End If
        End If
        ' Reached only when no export or print has returned early. The viewer opens modally and
        ' shows whatever report was bound to it, or its earlier source if no branch matched.
        If Not mostagyim Then
            Form_gozaresh.ShowDialog()
        End If
    End Sub

End Class
