' Builds a combined detail report for every account ticked in the Form_entakhab_hasab_moein grid,
' then exports it to Excel, shows it in the viewer, or prints it. For each ticked row it checks
' DatstrasiHesab for the current user, loads the row into Form_Daftare_Moen and calls mande(). It
' then stamps the rows of the shared table with that account's totals and labels and appends them
' to table_radif. The combined rows replace the shared table. Form_Daftare_Tafsili's ComboBox3 and
' ComboBox4 choose one of three report classes, and CloseViewerReport releases the viewer's
' previous report before a new one is attached. Option Compare Text makes the string comparisons
' against the combo box items case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form_Show_Dafater
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' When ex is True and rows exist, the report is exported to the path in ss and the method
  ''' returns before the viewer or printer is touched. When M is True and rows exist, it prints
  ''' after being attached to the viewer.
  ''' </summary>
  Sub printTafsiliHame(ByVal M As Boolean, ByVal ex As Boolean, ByVal ss As String)
    Dim dstr As New DataTable
    Dim amzakonandeh As New DataTable
    ' Loaded once, before the loop. Each branch passes the first cell of the first row as
    ' AmzakonandeDafater, or False when the query returns no rows.
    amzakonandeh = objDbfunctions.FunQry("select AmzakonandeDafater from samat ", ClsFunction.DataType.DataTable)

    ' An empty grid returns silently. A grid with rows but none ticked reaches the error message
    ' below instead.
    If Form_entakhab_hasab_moein.DataGridView1.RowCount < 1 Then : Exit Sub : End If
    ' Collects the rows of every ticked account, because the shared table is read again after each
    ' mande() call.
    Dim table_radif As New DataTable
    Dim chek As Boolean = False
    For i As Integer = 0 To Form_entakhab_hasab_moein.DataGridView1.RowCount - 1
      If Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(7).Value = True Then
        ' Val parses leading digits from the cell text and yields 0 for non-numeric text, so "12"
        ' gives 12 and "" gives 0.
        Form_Daftare_Moen.g = Val((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(4).Value).ToString)
        Form_Daftare_Moen.k = Val((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(5).Value).ToString)
        Form_Daftare_Moen.m = Val((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(6).Value).ToString)
        ' Matches a DatstrasiHesab row for the user in code at either the code_m=0 or the code_t=0
        ' level. Any returned row shows an error and leaves the whole method, discarding accounts
        ' already gathered in table_radif.
        dstr = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & code & "' and  ((" & "'" & Form_Daftare_Moen.g & "'" & "=code_g and " & "'" & Form_Daftare_Moen.k & "'" & "=code_k  and code_m=0 )" & " or " & "(" & "'" & Form_Daftare_Moen.g & "'" & "=code_g and " & "'" & Form_Daftare_Moen.k & "'" & "=code_k and " & "'" & Form_Daftare_Moen.m & "'" & "=code_m and code_t=0 ))", ClsFunction.DataType.DataTable)
        If dstr.Rows.Count > 0 Then
        Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Exit Sub
        End If

        Form_Daftare_Moen.TextBox5.Text = Trim((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(0).Value).ToString)
        Form_Daftare_Moen.TextBox6.Text = Trim((Form_entakhab_hasab_moein.DataGridView1.GetRow(i).Cells(1).Value).ToString)

        ' TextBox5, TextBox6, g, k and m are set before this call. The lines after it read the
        ' shared table together with sum_m_bad and sum_m_bas.
        mande()
        Try
          ' Adding a column name that already exists throws, and the empty Catch lets the step
          ' carry on with the existing columns.
          table.Columns.Add("bada", GetType(Double))
          table.Columns.Add("basa", GetType(Double))
        Catch ex1 As Exception

        End Try
        If table.Rows.Count > 0 Then
          For kllll As Integer = 0 To table.Rows.Count - 1
            ' Every row of this account receives the same pair of totals, so each account in the
            ' combined table keeps its own totals.
            table.Rows(kllll).Item("bada") = sum_m_bad
            table.Rows(kllll).Item("basa") = sum_m_bas
            ' The Contains checks add each label column only once, even though they run on every
            ' row.
            If Not table.Columns.Contains("CodeHK") Then : table.Columns.Add("CodeHK", GetType(String)) : End If
            If Not table.Columns.Contains("code_h_m") Then : table.Columns.Add("code_h_m", GetType(String)) : End If
            Try
              If table.Columns.Contains("code_h_m") Then table.Rows(kllll).Item("code_h_m") = Form_Daftare_Moen.TextBox5.Text & " - " & Form_Daftare_Moen.TextBox6.Text
              Dim table_nameh As New DataTable
              ' If no kol_hasab row matches, Rows(0) throws. The Catch then leaves CodeHK unset
              ' for that row, while code_h_m has already been written.
              table_nameh = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Moen.g & "  and code_k = " & Form_Daftare_Moen.k & " ", ClsFunction.DataType.DataTable)
              If table.Columns.Contains("CodeHK") Then
                table.Rows(kllll).Item("CodeHK") = Trim(table_nameh.Rows(0).Item(0).ToString.Trim) & " - " & Trim(table_nameh.Rows(0).Item(1).ToString.Trim)
              End If
            Catch ex2 As Exception

            End Try

          Next
        End If

        ' ro is the number of rows gathered from earlier accounts and is used as the write offset.
        ' For example, if the first account gave 3 rows, the second account's 2 rows land at
        ' indexes 3 and 4.
        Dim ro As Integer = table_radif.Rows.Count
        If table.Rows.Count > 0 Then
          ' The schema is copied only from the first non-empty table. Later tables are copied by
          ' column index, so their columns must line up in the same order.
          If table_radif.Columns.Count < 1 Then
            For yu As Integer = 0 To table.Columns.Count - 1
              table_radif.Columns.Add(table.Columns(yu).ColumnName, table.Columns(yu).DataType)
            Next
          End If
          For kl As Integer = 0 To table.Rows.Count - 1
            ' Adds one row whose first cell is 1; the inner loop then overwrites every cell of
            ' that row.
            table_radif.Rows.Add(1)
            For lk As Integer = 0 To table.Columns.Count - 1
              table_radif.Rows(kl + ro)(lk) = table.Rows(kl)(lk)
            Next
          Next
        End If
        ' Set for each ticked account that passes the access check, even when mande() left the
        ' table empty.
        chek = True
      End If
    Next
    If Not chek Then
      Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
      Exit Sub
    End If
    ' When no rows were gathered, the shared table keeps whatever the last mande() call left in
    ' it.
    If table_radif.Rows.Count > 0 Then table = table_radif
    ' This branch runs only while Form_Daftare_Tafsili is visible and ComboBox3 shows its second
    ' item. If the form is hidden, no report is built at all.
    If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.ComboBox3.Text = Trim(Form_Daftare_Tafsili.ComboBox3.Items(1)) Then

      filter_chap_r()
      Dim p_r As New Rpt_Tafsily_motabege_radif
      p_r.SetDataSource(table)
      ' chap_samat is True only for the duration of the seting call.
      chap_samat = True
      seting(p_r)
      chap_samat = False
      If amzakonandeh.Rows.Count > 0 Then p_r.SetParameterValue("AmzakonandeDafater", amzakonandeh.Rows(0).Item(0)) Else p_r.SetParameterValue("AmzakonandeDafater", New Boolean)

      ' Joins the four name fields into one multi-line parameter value.
      p_r.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
      p_r.SetParameterValue("tarikh", set_data.date_roze)
      p_r.SetParameterValue("name_hesab", Trim(Form_Daftare_Tafsili.TextBox6.Text))
      p_r.SetParameterValue("code_hesab", Trim(Form_Daftare_Tafsili.TextBox5.Text))
      p_r.SetParameterValue("bad_m", sum_m_bad)
      p_r.SetParameterValue("bas_m", sum_m_bas)
      p_r.SetParameterValue("name_sh", Trim(name_shercat))


      Dim tab_h As New DataTable
      ' The header lookups use Form_Daftare_Tafsili's g, k and m, not the Form_Daftare_Moen values
      ' set in the loop. Each lookup needs at least one match, since Rows(0) here is outside any
      ' Try.
      tab_h = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", ClsFunction.DataType.DataTable)

      p_r.SetParameterValue("CodeHK", Trim(tab_h.Rows(0).Item(0).ToString.Trim))
      p_r.SetParameterValue("NameHk", Trim(tab_h.Rows(0).Item(1).ToString.Trim))


      tab_h = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", ClsFunction.DataType.DataTable)

      p_r.SetParameterValue("CodeHM", Trim(tab_h.Rows(0).Item(0).ToString.Trim))
      p_r.SetParameterValue("NameHM", Trim(tab_h.Rows(0).Item(1).ToString.Trim))

      p_r.SetParameterValue("date_s_min", Trim(Form_Daftare_Tafsili.TextBox3.Text))
      p_r.SetParameterValue("date_s_max", Trim(Form_Daftare_Tafsili.TextBox4.Text))
      ' With ex set but no rows, nothing is exported, and execution falls through to the viewer.
      If ex And table.Rows.Count > 0 Then p_r.ExportToDisk(ExportFormatType.ExcelRecord, ss) : Exit Sub

      ' Releases the report currently held by the viewer before this one replaces it.
      CloseViewerReport()
      Form_gozaresh.CrystalReportViewer1.ReportSource = p_r
      If M And table.Rows.Count > 0 Then
        ' Prints one collated copy of pages 1 through 1000.
        p_r.PrintToPrinter(1, True, 1, 1000)
        Exit Sub
      End If
    End If
    ' A separate If rather than ElseIf, but ComboBox3 can match only one of the two items unless
    ' the two items are equal.
    If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.ComboBox3.Text = Trim(Form_Daftare_Tafsili.ComboBox3.Items(0)) Then
      ' ComboBox4's first item selects Rpt_Tafsily_jame_sanad, and its second item selects
      ' Rpt_Tafsily_jame_sanad2.
      If Trim(Form_Daftare_Tafsili.ComboBox4.Text) = Trim(Form_Daftare_Tafsili.ComboBox4.Items(0)) Then
        ' This branch and the next both use filter_chap, whereas the first branch uses
        ' filter_chap_r.
        filter_chap()
        Dim p_r As New Rpt_Tafsily_jame_sanad
        p_r.SetDataSource(table)
        chap_samat = True
        seting(p_r)
        chap_samat = False
        If amzakonandeh.Rows.Count > 0 Then p_r.SetParameterValue("AmzakonandeDafater", amzakonandeh.Rows(0).Item(0)) Else p_r.SetParameterValue("AmzakonandeDafater", New Boolean)

        p_r.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        p_r.SetParameterValue("tarikh", set_data.date_roze)
        p_r.SetParameterValue("name_hesab", Trim(Form_Daftare_Tafsili.TextBox6.Text))
        p_r.SetParameterValue("code_hesab", Trim(Form_Daftare_Tafsili.TextBox5.Text))
        p_r.SetParameterValue("bad_m", sum_m_bad)
        p_r.SetParameterValue("bas_m", sum_m_bas)
        p_r.SetParameterValue("name_sh", Trim(name_shercat))
        p_r.SetParameterValue("date_s_min", Trim(Form_Daftare_Tafsili.TextBox3.Text))
        p_r.SetParameterValue("date_s_max", Trim(Form_Daftare_Tafsili.TextBox4.Text))

        Dim tab_h As New DataTable
        tab_h = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", ClsFunction.DataType.DataTable)
        p_r.SetParameterValue("CodeHK", Trim(tab_h.Rows(0).Item(0).ToString.Trim))
        p_r.SetParameterValue("NameHk", Trim(tab_h.Rows(0).Item(1).ToString.Trim))


        tab_h = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", ClsFunction.DataType.DataTable)
        p_r.SetParameterValue("CodeHM", Trim(tab_h.Rows(0).Item(0).ToString.Trim))
        p_r.SetParameterValue("NameHM", Trim(tab_h.Rows(0).Item(1).ToString.Trim))

        ' Export takes precedence over the viewer and printer, exactly as in the first branch.
        If ex And table.Rows.Count > 0 Then p_r.ExportToDisk(ExportFormatType.ExcelRecord, ss) : Exit Sub

        CloseViewerReport()
        Form_gozaresh.CrystalReportViewer1.ReportSource = p_r
        If M And table.Rows.Count > 0 Then
          p_r.PrintToPrinter(1, True, 1, 1000)
          Exit Sub
        End If
      End If
      ' Reached after the first sub-branch unless that sub-branch printed or exported. Only one
      ' ComboBox4 text can match.
      If Trim(Form_Daftare_Tafsili.ComboBox4.Text) = Trim(Form_Daftare_Tafsili.ComboBox4.Items(1)) Then
          filter_chap()
          Dim p_r2 As New Rpt_Tafsily_jame_sanad2
          p_r2.SetDataSource(table)
          chap_samat = True
          seting(p_r2)
          chap_samat = False
          If amzakonandeh.Rows.Count > 0 Then p_r2.SetParameterValue("AmzakonandeDafater", amzakonandeh.Rows(0).Item(0)) Else p_r2.SetParameterValue("AmzakonandeDafater", New Boolean)

          p_r2.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
          p_r2.SetParameterValue("tarikh", set_data.date_roze)
          p_r2.SetParameterValue("name_hesab", Trim(Form_Daftare_Tafsili.TextBox6.Text))
          p_r2.SetParameterValue("code_hesab", Trim(Form_Daftare_Tafsili.TextBox5.Text))
          p_r2.SetParameterValue("bad_m", sum_m_bad)
          p_r2.SetParameterValue("bas_m", sum_m_bas)
          p_r2.SetParameterValue("name_sh", Trim(name_shercat))

          Dim tab_h As New DataTable
          tab_h = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", ClsFunction.DataType.DataTable)
          p_r2.SetParameterValue("CodeHK", Trim(tab_h.Rows(0).Item(0).ToString.Trim))
          p_r2.SetParameterValue("NameHk", Trim(tab_h.Rows(0).Item(1).ToString.Trim))

          tab_h = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", ClsFunction.DataType.DataTable)
          p_r2.SetParameterValue("CodeHM", Trim(tab_h.Rows(0).Item(0).ToString.Trim))
          p_r2.SetParameterValue("NameHM", Trim(tab_h.Rows(0).Item(1).ToString.Trim))

          p_r2.SetParameterValue("date_s_min", Trim(Form_Daftare_Tafsili.TextBox3.Text))
          p_r2.SetParameterValue("date_s_max", Trim(Form_Daftare_Tafsili.TextBox4.Text))

          ' Only this report variant also needs the tafsili_hasab header, which adds t to the key
          ' and fills CodeHT and NameHT.
          tab_h = objDbfunctions.FunQry("select code_h,name_t from tafsili_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  and code_t = " & Form_Daftare_Tafsili.t & " ", ClsFunction.DataType.DataTable)
          p_r2.SetParameterValue("CodeHT", Trim(tab_h.Rows(0).Item(0).ToString.Trim))
          p_r2.SetParameterValue("NameHT", Trim(tab_h.Rows(0).Item(1).ToString.Trim))

        ' An Exit Sub is needed only after export here, since printing is the last step of the
        ' method.
        If ex And table.Rows.Count > 0 Then p_r2.ExportToDisk(ExportFormatType.ExcelRecord, ss) : Exit Sub

        CloseViewerReport()
        Form_gozaresh.CrystalReportViewer1.ReportSource = p_r2
        If M And table.Rows.Count > 0 Then
          p_r2.PrintToPrinter(1, True, 1, 1000)
        End If
      End If


    End If

  End Sub

  ''' <summary>
  ''' TryCast yields Nothing when the viewer holds no report or a source that is not a
  ''' ReportDocument. Only a ReportDocument is closed and disposed, which frees it before each new
  ''' report is assigned.
  ''' </summary>
  Private Sub CloseViewerReport()
    Dim old As ReportDocument = TryCast(Form_gozaresh.CrystalReportViewer1.ReportSource, ReportDocument)
    If old IsNot Nothing Then
      old.Close()
      old.Dispose()
    End If
  End Sub
End Class
