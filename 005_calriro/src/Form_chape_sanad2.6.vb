' Builds accounting-document ("sanad") printouts in two independent steps. On load, two SQL Server
' stored procedures are created from `sanad_kol` rows; they differ only in whether documents are
' picked by a `code_s` range or by a `date_s` range. On print, a Crystal Reports selection formula
' is assembled from the session codes in `set_data` and optional range text boxes, and the report
' is shown in a modal viewer. Neither step calls the other. `Option Compare Text` makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Partial Public Class Form_chape_sanad2
    Inherits System.Windows.Forms.Form

    Private Sub Form_chape_sanad2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '*****sanadOmoomi*****

        objDbfunctions.FunQry(" create  PROCEDURE [dbo].[chap_sanadDehAllS]  " & _
                              "(@sal int,@da nvarchar(10),@dy nvarchar(10),@code_sAs int,@code_sTa int ) " & _
                              "AS SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, " & _
                              "code_g, code_k, code_hk, name_k, '0' AS code_m, '0' AS code_t, " & _
                              "'0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'kol' AS sath,   " & _
                              "'0' AS shomare, sharh, '0' AS sh_fish, code_a, code_sh, code_b, " & _
                              "code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r " & _
                              "FROM            dbo.sanad_kol " & _
                              "WHERE        sabt_m='1' and     (salmali = @sal) AND (code_dy = @dy) AND (code_s >= @code_sAs)AND (code_s <= @code_sTa) " & _
                              "GROUP BY salmali, code_s, date_s, code_g, code_k, code_hk, " & _
                              "name_k, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, " & _
                              "code_g, code_k, code_hm, name_mh, code_m, '0' AS code_t, '0' AS code_t2, " & _
                              "'0' AS code_goroh, '0' AS code_zirgoroh, 'moein' AS sath,          " & _
                              "'0' AS shomare, sharh, '0' AS sh_fish, code_a, " & _
                              "code_sh, code_b, code_da, code_dy, '' AS sharh_articl, " & _
                              "noe_bad_bas, '0' AS r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE      sabt_m='1' and       (salmali = @sal) AND (code_dy = @dy)  AND (code_s >= @code_sAs)AND (code_s <= @code_sTa) and  " & _
                              "(  (code_t > '0') OR  " & _
                              "  (code_t = '0') AND (code_goroh > '0')) " & _
                              "GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, " & _
                              "code_hm, name_mh, sharh, code_a, code_sh, code_b, code_da, " & _
                              "code_dy, noe_bad_bas " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, " & _
                              "code_g, code_k, code_hm, name_m, code_m, '0' AS code_t, '0' AS code_t2, " & _
                              "'0' AS code_goroh, '0' AS code_zirgoroh, 'kol' AS sath, shomare, sharh,     " & _
                              "sh_fish, code_a, code_sh, code_b, code_da, code_dy, sharh_articl, " & _
                              "noe_bad_bas, r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_2 " & _
                              "WHERE       sabt_m='1' and      (salmali = @sal) AND (code_dy = @dy)  AND (code_s >= @code_sAs)AND (code_s <= @code_sTa) and  " & _
                              "   (code_t = '0') AND (code_goroh = '0') " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, " & _
                              "code_g, code_k, code_ht, name_ht, code_m, code_t, '0' AS code_t2, " & _
                              "'0' AS code_goroh, '0' AS code_zirgoroh, 't1' AS sath, '0' AS Expr1, sharh,     " & _
                              "'0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, " & _
                              "noe_bad_bas, '0' AS r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE        sabt_m='1' and     (salmali = @sal) AND (code_dy = @dy)  AND (code_s >= @code_sAs)AND (code_s <= @code_sTa) and    " & _
                              "(     (code_t2 > '0') OR   (code_t2 = '0') AND (code_goroh > '0')) " & _
                              "GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, " & _
                              "code_ht, name_ht, sharh, code_a, code_sh, code_b, code_da, " & _
                              "code_dy, noe_bad_bas " & _
                              "HAVING        (code_ht IS NOT NULL) " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, " & _
                              "code_ht, name_ht, code_m, code_t, '0' AS code_t2, '0' AS code_goroh, " & _
                              "'0' AS code_zirgoroh, 't1' AS sath, shomare, sharh, sh_fish,  " & _
                              "code_a, code_sh, code_b, code_da, code_dy, sharh_articl, " & _
                              "noe_bad_bas, r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE       sabt_m='1' and      (salmali = @sal) AND (code_dy = @dy)  AND (code_s >= @code_sAs)AND (code_s <= @code_sTa) and  " & _
                              "      (code_t2 = '0') AND (code_t > 0) AND (code_goroh = '0') " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, " & _
                              "code_h, name_m, code_m, code_t, code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, " & _
                              "'t2' AS sath, '0' AS Expr1, sharh,       " & _
                              "'0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, " & _
                              "noe_bad_bas, '0' AS r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE        sabt_m='1' and     (salmali = @sal) AND (code_dy = @dy)  AND (code_s >= @code_sAs)AND (code_s <= @code_sTa) and  " & _
                              "        (code_t2 > '0') AND (code_goroh > '0') " & _
                              "GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, code_t2, code_h, name_m, " & _
                              "sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, " & _
                              "code_h, name_m, code_m, code_t, code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, " & _
                              "'t2' AS sath, shomare, sharh, sh_fish, code_a,      code_sh, code_b, code_da, " & _
                              "code_dy, sharh_articl, noe_bad_bas, r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE       sabt_m='1' and     (salmali = @sal) AND (code_dy = @dy)  AND (code_s >= @code_sAs)AND (code_s <= @code_sTa) and  " & _
                              "       (code_goroh = '0') AND (code_t2 > 0) " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, " & _
                              "code_h_m, name_vabaste, code_m, code_t, code_t2, code_goroh, " & _
                              "code_zirgoroh, 'vabaste' AS sath, shomare, sharh, sh_fish, code_a,   " & _
                              "code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE      sabt_m='1' and       (salmali = @sal) AND (code_dy = @dy)  AND (code_s >= @code_sAs)AND (code_s <= @code_sTa) and  " & _
                              "       (code_goroh > '0') ", ClsFunction.DataType.DataTable)

        '****sanadOmoomiTarekhi*****
        objDbfunctions.FunQry("CREATE PROCEDURE [dbo].[chap_sanadDehAllD]  " & _
                              "(@sal int,@da nvarchar(10),@dy nvarchar(10),@Date_sAs nvarchar(10),@Date_sTa nvarchar(10) ) " & _
                              "AS SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, " & _
                              "code_g, code_k, code_hk, name_k, '0' AS code_m, '0' AS code_t, " & _
                              "'0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'kol' AS sath,    " & _
                              "'0' AS shomare, sharh, '0' AS sh_fish, code_a, code_sh, code_b, " & _
                              "code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r " & _
                              "FROM            dbo.sanad_kol " & _
                              "WHERE     sabt_m='1' and    (salmali = @sal) AND (code_dy = @dy) AND (date_s >= @date_sAs)AND (date_s <= @date_sTa) " & _
                              "GROUP BY salmali, code_s, date_s, code_g, code_k, code_hk, name_k, " & _
                              "sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, " & _
                              "code_g, code_k, code_hm, name_mh, code_m, '0' AS code_t, " & _
                              "'0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, " & _
                              "'moein' AS sath,       '0' AS shomare, sharh, '0' AS sh_fish, " & _
                              "code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, " & _
                              "noe_bad_bas, '0' AS r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE         sabt_m='1' and    (salmali = @sal) AND (code_dy = @dy)  AND (date_s >= @date_sAs)AND (date_s <= @date_sTa) and   ( (code_t > '0') OR  " & _
                              " (code_t = '0') AND (code_goroh > '0'))" & _
                              "GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, " & _
                              "code_hm, name_mh, sharh, code_a, code_sh, code_b, code_da, " & _
                              "code_dy, noe_bad_bas " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, " & _
                              "code_g, code_k, code_hm, name_m, code_m, '0' AS code_t, " & _
                              "'0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, " & _
                              "'kol' AS sath, shomare, sharh,   sh_fish, code_a, code_sh, " & _
                              "code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_2 " & _
                              "WHERE        sabt_m='1' and     (salmali = @sal) AND (code_dy = @dy)  AND (date_s >= @date_sAs)AND (date_s <= @date_sTa) and  " & _
                              "   (code_t = '0') AND (code_goroh = '0') " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, " & _
                              "code_g, code_k, code_ht, name_ht, code_m, code_t, '0' AS code_t2, " & _
                              "'0' AS code_goroh, '0' AS code_zirgoroh, 't1' AS sath, '0' AS Expr1, sharh,     " & _
                              "'0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, " & _
                              "noe_bad_bas, '0' AS r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE        sabt_m='1' and     (salmali = @sal) AND (code_dy = @dy)  AND (date_s >= @date_sAs)AND (date_s <= @date_sTa) and  " & _
                              "  (     (code_t2 > '0') OR      " & _
                              "(code_t2 = '0') AND (code_goroh > '0'))" & _
                              "GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, " & _
                              "code_ht, name_ht, sharh, code_a, code_sh, code_b, code_da, " & _
                              "code_dy, noe_bad_bas HAVING        (code_ht IS NOT NULL) " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, " & _
                              "code_k, code_ht, name_ht, code_m, code_t, '0' AS code_t2, " & _
                              "'0' AS code_goroh, '0' AS code_zirgoroh, 't1' AS sath, shomare, " & _
                              "sharh, sh_fish,     code_a, code_sh, code_b, code_da, " & _
                              "code_dy, sharh_articl, noe_bad_bas, r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE        sabt_m='1' and     (salmali = @sal) AND (code_dy = @dy)  AND (date_s >= @date_sAs)AND (date_s <= @date_sTa) and  " & _
                              "      (code_t2 = '0') AND (code_t > 0) AND (code_goroh = '0') " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, " & _
                              "code_g, code_k, code_h, name_m, code_m, code_t, code_t2, " & _
                              "'0' AS code_goroh, '0' AS code_zirgoroh, 't2' AS sath, '0' AS Expr1, sharh,      " & _
                              "'0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, " & _
                              "noe_bad_bas, '0' AS r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE       sabt_m='1' and      (salmali = @sal) AND (code_dy = @dy)  AND (date_s >= @date_sAs)AND (date_s <= @date_sTa) and  " & _
                              "        (code_t2 > '0') AND (code_goroh > '0') " & _
                              "GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, code_t2, " & _
                              "code_h, name_m, sharh, code_a, code_sh, code_b, code_da, " & _
                              "code_dy, noe_bad_bas " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, " & _
                              "code_h, name_m, code_m, code_t, code_t2, '0' AS code_goroh, " & _
                              "'0' AS code_zirgoroh, 't2' AS sath, shomare, sharh, sh_fish, code_a,     " & _
                              "code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE       sabt_m='1' and      (salmali = @sal) AND (code_dy = @dy)  AND (date_s >= @date_sAs)AND (date_s <= @date_sTa) and  " & _
                              "       (code_goroh = '0') AND (code_t2 > 0) " & _
                              "UNION " & _
                              "SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, " & _
                              "code_h_m, name_vabaste, code_m, code_t, code_t2, code_goroh, " & _
                              "code_zirgoroh, 'vabaste' AS sath, shomare, sharh, sh_fish, code_a,    " & _
                              "code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r " & _
                              "FROM            dbo.sanad_kol AS sanad_kol_1 " & _
                              "WHERE       sabt_m='1' and      (salmali = @sal) AND (code_dy = @dy)  AND (date_s >= @date_sAs)AND (date_s <= @date_sTa) and  " & _
                              "       (code_goroh > '0')", ClsFunction.DataType.DataTable)

    End Sub

    ''' <summary>
    ''' Prints the documents of the current session's codes and fiscal year, optionally narrowed by
    ''' a `code_s` range (`TextBox1`/`TextBox2`) and a date range (`TextBox3`/`TextBox4`).
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Permission gate for this print action; when `TestDastrasi` returns False, nothing is
        ' built or shown.
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "چاپ") = False Then
            Exit Sub
        End If

        ' Extra formula clauses collected here are appended after the base filter. Each clause
        ' therefore begins with "and" so it joins the existing condition directly.
        Dim comCodeSt As String = ""
        ' The code range is added only when both boxes hold non-blank text; with one box empty, no
        ' code limit applies.
        If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" Then
            ' `Val` reads the leading number of each box and yields 0 for text that does not start
            ' with a digit. For example, "5" and "9" add `and ({sanad_kol.code_s} in 5 to 9 ) and
            ' {sanad_kol.sabt_m}= true`. The `sabt_m` condition is only added together with a
            ' range, so with no range given, records are not limited by `sabt_m`.
            comCodeSt = comCodeSt & "  and ({sanad_kol.code_s} in " & Val(TextBox1.Text) & " to " & Val(TextBox2.Text) & " ) and {sanad_kol.sabt_m}= true  "
        End If

        ' Both Shamsi dates are converted to Gregorian only to test their validity with `IsDate`.
        ' If either fails, the date range is skipped without any message.
        If IsDate(set_data.SFrm_salmali.ShamsiToMiladi(TextBox3.Text)) And IsDate(set_data.SFrm_salmali.ShamsiToMiladi(TextBox4.Text)) Then
            ' The range uses the trimmed Shamsi text as quoted strings, so `date_s` is matched by
            ' string comparison against exactly what the user typed. When both ranges pass, both
            ' clauses are appended, and each repeats the `sabt_m` test.
            comCodeSt = comCodeSt & "  and ({sanad_kol.date_s} in '" & Trim(TextBox3.Text) & "' to '" & Trim(TextBox4.Text) & "' ) and {sanad_kol.sabt_m}= true  "
        End If

        ' A new report instance is created on every click and is closed and disposed once the
        ' viewer dialog returns.
        Dim Rpt As New sanad_motabege_sanadA
        ' `chap_samat` is True only for the duration of the `rep_set.seting` call, so code that
        ' reads it during that call sees True. It is reset immediately so later code sees False.
        chap_samat = True
        rep_set.seting(Rpt)
        chap_samat = False

        ' `EmzaSanad` is filled from `objDbfunctions.EmzaSanad()` at print time.
        Rpt.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad())
        ' `mab` is passed as an empty string.
        Rpt.SetParameterValue("mab", "")
        ' `moshakhasat` stacks the four names `name_a`, `name_sh`, `name_b` and `name_da` on
        ' separate lines using `Environment.NewLine`.
        Rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
        Rpt.SetParameterValue("name_sh", set_data.name_shercat)

        ' The base filter matches the five text codes from `set_data` as quoted strings and
        ' `salmali` as an unquoted number, then appends any range clauses built above. Values are
        ' concatenated directly into the formula, so a code containing a single quote changes the
        ' formula text.
        Rpt.RecordSelectionFormula = " {sanad_kol.code_a}='" & set_data.code_a & "' and {sanad_kol.code_sh}='" & set_data.code_sh & "' and {sanad_kol.code_b}='" & set_data.code_b & "' and {sanad_kol.code_da}='" & set_data.code_da & "' and {sanad_kol.code_dy}='" & set_data.code_dy & "' and   {sanad_kol.salmali}=" & set_data.id_salmali & " " & comCodeSt
        ' `Form_gozaresh` is used through its default instance, so the same viewer form is reused
        ' on each print.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Rpt
        ' `ShowDialog` blocks until the user closes the viewer, which is why the cleanup below
        ' runs only after viewing ends.
        Form_gozaresh.ShowDialog()
        ' The viewer's source is cleared before the report is closed, so the viewer does not keep
        ' a reference to a closed and disposed report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        ' `Close` releases the report's loaded document before `Dispose` frees the object itself.
        Rpt.Close()
        Rpt.Dispose()

    End Sub
End Class
