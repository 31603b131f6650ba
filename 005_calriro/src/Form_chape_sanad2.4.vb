' Prints posted accounting vouchers in one of several Crystal Reports layouts, chosen by
' ComboBox7, after a permission check. Vouchers are picked from sanad1 into the shared dtab table,
' either by a number range in TextBox1/TextBox2 or by a Shamsi date range in TextBox3/TextBox4.
' The selection is limited to the current fiscal year and to the organisational codes held in
' set_data. Most layouts loop over the vouchers: each one gets its debit sum and registrar, is
' configured through rep_set.seting, and is then previewed in Form_gozaresh or sent straight to
' the printer according to print_mostagim. Two layouts instead print one combined report for the
' opening, closing, temporary-closing or period vouchers chosen in ComboBox6. Option Compare Text
' makes the string "=" tests below compare as text rather than as binary.
Option Compare Text
Imports System.Data.SqlClient
Imports ClassDataGrid
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports Bravara
Imports Bravara.MojodiAmvalSamat
Imports mivirel
Partial Public Class Form_chape_sanad2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds and outputs the voucher reports. The method reads the range boxes, ComboBox6,
    ''' ComboBox7 and ch1 on this form, and the class-level flags print_mostagim and NextPrint. It
    ''' writes dtab, date_as, date_ta, SabtKonandeh and chap_samat, and it also writes TextBox5 on
    ''' Form_sanad_ha1a. It returns early when permission is denied, when a preview ends with
    ''' NextPrint False, or when the stored-procedure layout finds no rows.
    ''' </summary>
    Private Sub print()
        ' strdate holds the current voucher's date_s text. Only the signature layout uses it, to
        ' look up which signers were valid on that date.
        Dim strdate, strname As String
        ' These are declared at method level rather than inside the loop. A signature image loaded
        ' for one voucher therefore stays in its variable for later vouchers whose lookup finds no
        ' row.
        Dim emza1, emza2, emza3 As Byte()
        ' The access check is keyed by three fixed strings. A False result leaves the method at
        ' once, and this code shows no message of its own.
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "چاپ") = False Then
            Exit Sub
        End If

        Dim date_as_c As String = ""
        Dim date_ta_c As String = ""
        Dim Str_At1a2 As String = ""
        Dim Str_Dateta1a2 As String = ""
        Dim enteha1A2 As String = ""
        Dim shroe1A2 As String = ""
        Dim Str_KolSanad As String = ""
        Dim Str_date As String = ""
        Dim Str_DateBastane As String = ""
        ' Both number boxes must be non-blank for the number filter to apply. Val takes the
        ' leading numeric part of each box: "5" and "9" give "code_s between 5 and 9", and "12a"
        ' gives 12. Only posted vouchers (sabt_m=1) in the current year and organisation are kept.
        ' They are ordered by code_s, so the loops below visit them in ascending number order.
        Dim ta123 As Boolean = (Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "")
        If (ta123) Then dtab = objDbfunctions.FunQry("SELECT code_s,date_s FROM  sanad1  where  code_s between " & Val(TextBox1.Text) & " and " & Val(TextBox2.Text) & " and salmali='" & set_data.id_salmali & "' and sabt_m=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_s ", ClsFunction.DataType.DataTable)

        ' The date filter applies only when both date boxes convert to valid Gregorian dates. It
        ' runs after the number filter and replaces dtab, so when both ranges are filled the date
        ' range decides which vouchers print. If neither filter applies, dtab keeps whatever rows
        ' it held before this call.
        ta123 = IsDate(set_data.SFrm_salmali.ShamsiToMiladi(TextBox3.Text)) And IsDate(set_data.SFrm_salmali.ShamsiToMiladi(TextBox4.Text))
        ' The query compares date_s against the raw Shamsi text from the boxes, not against the
        ' converted dates. Single quotes in the boxes are doubled so that they cannot end the SQL
        ' literal early.
        If (ta123) Then dtab = objDbfunctions.FunQry("SELECT code_s,date_s FROM  sanad1  where  date_s between '" & Replace(Trim(TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(TextBox4.Text), "'", "''") & "' and salmali='" & set_data.id_salmali & "' and sabt_m=1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_s ", ClsFunction.DataType.DataTable)

        Dim dtSalMali As New DataTable
        ' Reads the fiscal year's start and end dates for the current year code and organisation.
        dtSalMali = objDbfunctions.FunQry(" SELECT shoro,payan  from sal_mali  where code ='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        ' date_as and date_ta are only overwritten when the fiscal-year row exists. Otherwise they
        ' keep their earlier values.
        If dtSalMali.Rows.Count > 0 Then
            date_as = Trim(dtSalMali.Rows(0).Item(0).ToString)
            date_ta = Trim(dtSalMali.Rows(0).Item(1).ToString)
        End If

        Dim codekol, num As Integer
        codekol = 0
        num = 0
        ' An empty dtab skips every layout and falls through to the "not found" message at the end
        ' of the method. This also holds for the combined layouts, even though they do not iterate
        ' dtab.
        If dtab.Rows.Count > 0 Then
            ' Each layout is matched by comparing ComboBox7's text with the item at a fixed index.
            ' Reordering or inserting combo items therefore changes which report each choice
            ' produces. Index 0 prints the sanad_motabege_sanad layout, one report per voucher.
            If Trim(ComboBox7.Text) = Trim(ComboBox7.Items(0)) Then
                For num = 0 To dtab.Rows.Count - 1
                    ' code_s is converted with Val to an integer voucher number. That number feeds
                    ' the sum and registrar queries and the record selection formula for this
                    ' pass.
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    ' A fresh report object is built for each voucher, so parameters and formulas
                    ' never carry over between vouchers.
                    Dim rep_sanad_kol As New sanad_motabege_sanad
                    ' chap_samat is raised only around the rep_set.seting call and lowered right
                    ' after it. In this branch it is raised before the queries; in index 1 it is
                    ' raised after them.
                    chap_samat = True
                    Try
                        ' Sums mab_bad over the voucher's sanad2 lines and writes the total into
                        ' Form_sanad_ha1a.TextBox5. This happens before the "mab" parameter is
                        ' read from Form_sanad_ha1a.tabdel_harf below. If the query result cannot
                        ' be converted by CDec, the catch blanks the box instead.
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        ' The registrar query sits in the same Try, after the sum. If the sum
                        ' fails, this line is skipped and SabtKonandeh keeps the previous
                        ' voucher's value.
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    ' Passes the new report to rep_set.seting while chap_samat is True. The
                    ' parameters and selection formula are set only after this call.
                    rep_set.seting(rep_sanad_kol)
                    chap_samat = False
                    rep_sanad_kol.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                    rep_sanad_kol.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    ' moshakhasat is the four class-level names name_a, name_sh, name_b and
                    ' name_da, joined with line breaks so that each appears on its own line in the
                    ' report.
                    rep_sanad_kol.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    rep_sanad_kol.SetParameterValue("name_sh", set_data.name_shercat)
                    ' This is Crystal formula syntax: string fields are quoted, while salmali and
                    ' code_s are numeric and unquoted. For voucher 17 the formula ends with
                    ' "{sanad_kol.code_s}=17", which limits the report to that one voucher.
                    rep_sanad_kol.RecordSelectionFormula = " {sanad_kol.code_a}='" & set_data.code_a & "' and {sanad_kol.code_sh}='" & set_data.code_sh & "' and {sanad_kol.code_b}='" & set_data.code_b & "' and {sanad_kol.code_da}='" & set_data.code_da & "' and {sanad_kol.code_dy}='" & set_data.code_dy & "' and   {sanad_kol.salmali}=" & set_data.id_salmali & " and {sanad_kol.code_s}=" & codekol & ""
                    ' In preview mode each voucher opens Form_gozaresh modally, one after another.
                    ' The next voucher is built only after the dialog closes.
                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol
                        Form_gozaresh.ShowDialog()
                        ' NextPrint is checked after each preview. When it is False the whole
                        ' method returns, so the remaining vouchers in dtab are not shown.
                        If NextPrint = False Then
                            Exit Sub
                        End If

                    Else
                        ' Prints one collated copy of pages 1 to 100000, which in effect covers
                        ' every page. The report is then closed and disposed; the preview path
                        ' instead leaves it assigned to the viewer.
                        rep_sanad_kol.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kol.Close()
                        rep_sanad_kol.Dispose()
                    End If
                Next
            ElseIf Trim(ComboBox7.Text) = Trim(ComboBox7.Items(1)) Then
                For num = 0 To dtab.Rows.Count - 1
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    Dim rep_sanad_kol As New sanad_kol
                    Try
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    chap_samat = True
                    rep_set.seting(rep_sanad_kol)
                    chap_samat = False
                    rep_sanad_kol.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                    rep_sanad_kol.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    rep_sanad_kol.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    rep_sanad_kol.SetParameterValue("name_sh", set_data.name_shercat)
                    rep_sanad_kol.RecordSelectionFormula = "{sanad_kol.code_a}='" & set_data.code_a & "' and {sanad_kol.code_sh}='" & set_data.code_sh & "' and {sanad_kol.code_b}='" & set_data.code_b & "' and {sanad_kol.code_da}='" & set_data.code_da & "' and {sanad_kol.code_dy}='" & set_data.code_dy & "' and  {sanad_kol.salmali}=" & set_data.id_salmali & " and {sanad_kol.code_s}=" & codekol & ""

                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol
                        Form_gozaresh.ShowDialog()
                        If NextPrint = False Then
                            Exit Sub
                        End If

                    Else
                        rep_sanad_kol.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kol.Close()
                        rep_sanad_kol.Dispose()
                    End If

                Next
            ElseIf Trim(ComboBox7.Text) = Trim(ComboBox7.Items(2)) Then
                For num = 0 To dtab.Rows.Count - 1
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    Dim rep_sanad_kol As New sanad_kol_va_moein
                    chap_samat = True
                    Try
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    rep_set.seting(rep_sanad_kol)
                    chap_samat = False
                    rep_sanad_kol.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                    rep_sanad_kol.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    rep_sanad_kol.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    rep_sanad_kol.SetParameterValue("name_sh", set_data.name_shercat)
                    rep_sanad_kol.RecordSelectionFormula = " {sanad_kol.code_a}='" & set_data.code_a & "' and {sanad_kol.code_sh}='" & set_data.code_sh & "' and {sanad_kol.code_b}='" & set_data.code_b & "' and {sanad_kol.code_da}='" & set_data.code_da & "' and {sanad_kol.code_dy}='" & set_data.code_dy & "' and  {sanad_kol.salmali}=" & set_data.id_salmali & " and {sanad_kol.code_s}=" & codekol & ""

                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol
                        Form_gozaresh.ShowDialog()
                        If NextPrint = False Then
                            Exit Sub
                        End If

                    Else
                        rep_sanad_kol.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kol.Close()
                        rep_sanad_kol.Dispose()
                    End If

                Next
            ElseIf Trim(ComboBox7.Text) = Trim(ComboBox7.Items(3)) Then
                For num = 0 To dtab.Rows.Count - 1
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    Dim rep_sanad_kol As New sanad_kol_moein_tafsily_asli
                    chap_samat = True
                    Try
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    rep_set.seting(rep_sanad_kol)
                    chap_samat = False
                    rep_sanad_kol.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                    rep_sanad_kol.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    ' Only when set_narmafzar.NoeMali is 3 are the four location names printed.
                    ' For every other value the parameter is set to an empty string.
                    If set_narmafzar.NoeMali = 3 Then
                        rep_sanad_kol.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    Else
                        rep_sanad_kol.SetParameterValue("moshakhasat", "")
                    End If
                    rep_sanad_kol.SetParameterValue("name_sh", set_data.name_shercat)
                    rep_sanad_kol.RecordSelectionFormula = "{sanad_kol.code_a}='" & set_data.code_a & "' and {sanad_kol.code_sh}='" & set_data.code_sh & "' and {sanad_kol.code_b}='" & set_data.code_b & "' and {sanad_kol.code_da}='" & set_data.code_da & "' and {sanad_kol.code_dy}='" & set_data.code_dy & "' and  {sanad_kol.salmali}=" & set_data.id_salmali & " and {sanad_kol.code_s}=" & codekol & ""
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol
                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol
                        Form_gozaresh.ShowDialog()
                        If NextPrint = False Then
                            Exit Sub
                        End If

                    Else
                        rep_sanad_kol.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kol.Close()
                        rep_sanad_kol.Dispose()
                    End If
                Next
            ElseIf Trim(ComboBox7.Text) = Trim(ComboBox7.Items(4)) Then

                For num = 0 To dtab.Rows.Count - 1
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    Try
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim

                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    ' Re-reads the same code_s as the loop's first line. The value is unchanged,
                    ' because nothing in between alters dtab or num.
                    codekol = Val(dtab.Rows(num).Item(0).ToString)


                    Dim rep_sanad_kol As New sanad_kol_moein_tafsily_asli_vabaste
                    chap_samat = True
                    rep_set.seting(rep_sanad_kol)
                    chap_samat = False
                    rep_sanad_kol.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                    rep_sanad_kol.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    If set_narmafzar.NoeMali = 3 Then
                        rep_sanad_kol.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    Else
                        rep_sanad_kol.SetParameterValue("moshakhasat", "")
                    End If

                    rep_sanad_kol.SetParameterValue("name_sh", set_data.name_shercat)
                    ' The same filters as the other layouts, applied to chap_sanad fields. Voucher
                    ' 17 gives "{chap_sanad.code_s}=17".
                    rep_sanad_kol.RecordSelectionFormula = "{chap_sanad.code_a}='" & set_data.code_a & "' and {chap_sanad.code_sh}='" & set_data.code_sh & "' and {chap_sanad.code_b}='" & set_data.code_b & "' and {chap_sanad.code_da}='" & set_data.code_da & "' and {chap_sanad.code_dy}='" & set_data.code_dy & "' and  {chap_sanad.salmali}=" & set_data.id_salmali & " and {chap_sanad.code_s}=" & codekol & ""
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol

                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol
                        Form_gozaresh.ShowDialog()
                        If NextPrint = False Then
                            Exit Sub
                        End If
                    Else
                        ' A4 paper is forced only on the direct-print path. A previewed report
                        ' keeps the paper size set by the report or by rep_set.seting.
                        rep_sanad_kol.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                        rep_sanad_kol.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kol.Close()
                        rep_sanad_kol.Dispose()
                    End If
                Next
            ElseIf Trim(ComboBox7.Text) = Trim(ComboBox7.Items(5)) Then
                print2()
            ElseIf Trim(ComboBox7.Text) = Trim(ComboBox7.Items(6)) Then
                For num = 0 To dtab.Rows.Count - 1
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    Dim rep_sanad_kolr As New sanad_kol_moein_tafsily_asli_vabaste_a4Radif
                    chap_samat = True
                    Try
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try

                    rep_set.seting(rep_sanad_kolr)
                    chap_samat = False
                    rep_sanad_kolr.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                    rep_sanad_kolr.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    If set_narmafzar.NoeMali = 3 Then
                        rep_sanad_kolr.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    Else
                        rep_sanad_kolr.SetParameterValue("moshakhasat", "")
                    End If
                    rep_sanad_kolr.SetParameterValue("name_sh", set_data.name_shercat)
                    rep_sanad_kolr.RecordSelectionFormula = "{chap_sanadRadif.code_a}='" & set_data.code_a & "' and {chap_sanadRadif.code_sh}='" & set_data.code_sh & "' and {chap_sanadRadif.code_b}='" & set_data.code_b & "' and {chap_sanadRadif.code_da}='" & set_data.code_da & "' and {chap_sanadRadif.code_dy}='" & set_data.code_dy & "' and  {chap_sanadRadif.salmali}=" & set_data.id_salmali & " and {chap_sanadRadif.code_s}=" & codekol & ""
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kolr
                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kolr
                        Form_gozaresh.ShowDialog()
                        If NextPrint = False Then
                            Exit Sub
                        End If
                    Else
                        rep_sanad_kolr.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kolr.Close()
                        rep_sanad_kolr.Dispose()
                    End If
                Next

            ElseIf Trim(ComboBox7.Text) = Trim(ComboBox7.Items(7)) Then
                For num = 0 To dtab.Rows.Count - 1
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    Dim rep_sanad_kol As New sanad_kol_moein_tafsily_asli_vabaste_a4Jam
                    chap_samat = True
                    Try
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    rep_set.seting(rep_sanad_kol)
                    chap_samat = False
                    rep_sanad_kol.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                    rep_sanad_kol.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    If set_narmafzar.NoeMali = 3 Then
                        rep_sanad_kol.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    Else
                        rep_sanad_kol.SetParameterValue("moshakhasat", "")
                    End If
                    rep_sanad_kol.SetParameterValue("name_sh", set_data.name_shercat)
                    rep_sanad_kol.RecordSelectionFormula = "{sanad1.code_a}='" & set_data.code_a & "' and {sanad1.code_sh}='" & set_data.code_sh & "' and {sanad1.code_b}='" & set_data.code_b & "' and {sanad1.code_da}='" & set_data.code_da & "' and {sanad1.code_dy}='" & set_data.code_dy & "' and  {sanad1.salmali}=" & set_data.id_salmali & " and {sanad1.code_s}=" & codekol & ""
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol

                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol
                        Form_gozaresh.ShowDialog()
                        If NextPrint = False Then
                            Exit Sub
                        End If
                    Else
                        rep_sanad_kol.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kol.Close()
                        rep_sanad_kol.Dispose()
                    End If
                Next
            ElseIf Trim(ComboBox7.Text) = "مطابق با سند عمودی" Then
                For num = 0 To dtab.Rows.Count - 1
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    Dim rep_sanad_kolr As New sanad_motabege_sanadd
                    chap_samat = True
                    Try
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    rep_set.seting(rep_sanad_kolr)
                    chap_samat = False
                    rep_sanad_kolr.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                    rep_sanad_kolr.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    rep_sanad_kolr.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    rep_sanad_kolr.SetParameterValue("name_sh", set_data.name_shercat)
                    rep_sanad_kolr.RecordSelectionFormula = " {sanad_kol.code_a}='" & set_data.code_a & "' and {sanad_kol.code_sh}='" & set_data.code_sh & "' and {sanad_kol.code_b}='" & set_data.code_b & "' and {sanad_kol.code_da}='" & set_data.code_da & "' and {sanad_kol.code_dy}='" & set_data.code_dy & "' and   {sanad_kol.salmali}=" & set_data.id_salmali & " and {sanad_kol.code_s}=" & codekol & ""
                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kolr
                        Form_gozaresh.ShowDialog()
                        If NextPrint = False Then
                            Exit Sub
                        End If
                    Else
                        rep_sanad_kolr.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kolr.Close()
                        rep_sanad_kolr.Dispose()
                    End If
                Next

            ElseIf Trim(ComboBox7.Text) = Trim(ComboBox7.Items(8)) Then
                ' No loop has run in this branch, so num is still 0 and this reads the first
                ' voucher's number in dtab.
                codekol = Val(dtab.Rows(num).Item(0).ToString)
                Dim rep_sanad_kol1 As New sanad_mahianeh
                ' The combined report is configured by rep_set.seting before any filters are
                ' built. chap_samat is True only for that call.
                chap_samat = True
                rep_set.seting(rep_sanad_kol1)
                chap_samat = False

                Dim dtAtf As New DataTable
                ' Before filtering, this writes to the database for the current year and
                ' organisation. NULL noe values in sanad1 become '0', and the next query turns
                ' NULL noe_atf values in sanad2 into empty strings. After this, the noe and
                ' noe_atf comparisons below see real values; a SQL comparison against NULL would
                ' otherwise drop the row. These updates persist after printing.
                objDbfunctions.FunQry(" update   sanad1 set noe='0'   where noe is null and salmali=" & set_data.id_salmali & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update   sanad2 set noe_atf=''   where noe_atf is null and salmali=" & set_data.id_salmali & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                ' ComboBox6 decides which vouchers make up the combined report. Str_KolSanad
                ' carries the Crystal-formula form of the filter and Str_At1a2 the SQL form. The
                ' two are kept in step so that the printed rows and the summed total cover the
                ' same vouchers.
                If ComboBox6.Text.Trim = "افتتاحیه" Then
                    enteha1A2 = "سند افتتاحیه"
                    ' The opening choice searches sanad_kol for rows whose noe_atf equals the
                    ' opening label. The condition is passed through ClsFunction.toPersianSQL, and
                    ' the dates found are kept in dtAtf.
                    dtAtf = objDbfunctions.FunQry(" select date_s   from sanad_kol  where salmali=" & set_data.id_salmali & "  and " & ClsFunction.toPersianSQL(" noe_atf=N'سند افتتاحیه' ") & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dtAtf.Rows.Count > 0 Then
                        ' When such rows exist, the matching sanad2 rows get noe_atf rewritten to
                        ' the label exactly as typed here. Both filters then select the report
                        ' rows by that label.
                        objDbfunctions.FunQry(" update   sanad2 set noe_atf='سند افتتاحیه'   where salmali=" & set_data.id_salmali & "  and " & ClsFunction.toPersianSQL(" noe_atf=N'سند افتتاحیه' ") & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        Str_KolSanad = "  and " & ClsFunction.toPersianSQL(" {sanad_kol.noe_atf}='سند افتتاحیه' ") & " "
                        Str_At1a2 = "  and " & ClsFunction.toPersianSQL(" noe_atf=N'سند افتتاحیه' ") & " "
                    Else
                        ' When no row carries the opening label, both filters fall back to voucher
                        ' number 1.
                        Str_KolSanad = " and {sanad_kol.code_s}=1 "
                        Str_At1a2 = " and code_s=1 "
                    End If
                Else
                    ' enteha1A2, the report heading, is first set to the closing label and then
                    ' overwritten by each deeper choice. ComboBox6 "5" ends with the fifth heading
                    ' in the list below. A value that is none of the named choices or "1" to "12"
                    ' ends with the temporary-closing label, with the date-range filter applied.
                    enteha1A2 = "سند اختتامیه"
                    If ComboBox6.Text.Trim = "اختتامیه" Then
                        ' The closing choice selects vouchers with noe=2. Their date is taken from
                        ' sanad_kol for the "date" parameter.
                        Str_KolSanad = "  and  {sanad_kol.noe}=2   "
                        Str_At1a2 = "  and  noe=2  "
                        dtAtf = objDbfunctions.FunQry(" select date_s   from sanad_kol  where salmali=" & set_data.id_salmali & "   and  noe=2   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    Else
                        enteha1A2 = "سند بستن حسابهای موقت"
                        If ComboBox6.Text.Trim = "بستن حسابهای موقت" Then
                            ' The temporary-closing choice selects vouchers with noe=1. Its date
                            ' is looked up the same way.
                            Str_KolSanad = "  and  {sanad_kol.noe}=1   "
                            Str_At1a2 = "  and  noe=1  "
                            dtAtf = objDbfunctions.FunQry(" select date_s   from sanad_kol  where salmali=" & set_data.id_salmali & "   and  noe=1   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        Else
                            ' Values "1" to "12" each set one fixed heading. Any other text leaves
                            ' the heading set on the outer level. dtAtf stays empty for all of
                            ' these values.
                            If ComboBox6.Text.Trim = "1" Then
                                enteha1A2 = "سند فروردین ماه"
                            End If
                            If ComboBox6.Text.Trim = "2" Then
                                enteha1A2 = "سند اردیبهشت ماه"
                            End If
                            If ComboBox6.Text.Trim = "3" Then
                                enteha1A2 = "سند خرداد ماه"
                            End If
                            If ComboBox6.Text.Trim = "4" Then
                                enteha1A2 = "سند تیر ماه"
                            End If
                            If ComboBox6.Text.Trim = "5" Then
                                enteha1A2 = "سند مرداد ماه"
                            End If
                            If ComboBox6.Text.Trim = "6" Then
                                enteha1A2 = "سند شهریور ماه"
                            End If
                            If ComboBox6.Text.Trim = "7" Then
                                enteha1A2 = "سند مهر ماه"
                            End If
                            If ComboBox6.Text.Trim = "8" Then
                                enteha1A2 = "سند آبان ماه"
                            End If
                            If ComboBox6.Text.Trim = "9" Then
                                enteha1A2 = "سند آذر ماه"
                            End If
                            If ComboBox6.Text.Trim = "10" Then
                                enteha1A2 = "سند دی ماه"
                            End If
                            If ComboBox6.Text.Trim = "11" Then
                                enteha1A2 = "سند بهمن ماه"
                            End If
                            If ComboBox6.Text.Trim = "12" Then
                                enteha1A2 = "سند اسفند ماه"
                            End If

                            ' With ch1 checked, the date range drops opening-labelled vouchers and
                            ' vouchers of noe 1, 2 or 3. The SQL form adds "or Noe is null",
                            ' because in SQL a NULL noe fails "noe<>2" and the row would be lost.
                            ' The Crystal form has no such clause.
                            If ch1.Checked Then
                                ' The Crystal "in 'A' to 'B'" range includes both ends, as BETWEEN
                                ' does in the SQL form. Both compare date_s as text against the
                                ' trimmed boxes.
                                Str_KolSanad = "  and   {sanad_kol.date_s} in '" & Trim(TextBox3.Text) & "' to '" & Trim(TextBox4.Text) & "'    and  {sanad_kol.noe_atf}<>'سند افتتاحیه'    and  {sanad_kol.noe}<>2  and  {sanad_kol.noe}<>1 and  {sanad_kol.noe}<>3  "
                                Str_At1a2 = "  and (date_s between '" & Replace(Trim(TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(TextBox4.Text), "'", "''") & "')   and " & ClsFunction.toPersianSQL(" sanad_kol.noe_atf<>N'سند افتتاحیه' ") & "    and   (sanad_kol.noe<>2 or sanad_kol.Noe is null)    and   (sanad_kol.noe<>1 or sanad_kol.Noe is null)  and   (sanad_kol.noe<>3 or sanad_kol.Noe is null)  "
                            Else
                                ' Without ch1, every voucher in the date range is included,
                                ' opening and closing ones among them.
                                Str_KolSanad = "  and   {sanad_kol.date_s} in '" & Trim(TextBox3.Text) & "' to '" & Trim(TextBox4.Text) & "'      "
                                Str_At1a2 = "  and (date_s between '" & Replace(Trim(TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(TextBox4.Text), "'", "''") & "')     "
                            End If
                        End If
                    End If

                End If
                ' The total for the combined report sums mab_bad over sanad_kol, posted rows only,
                ' restricted by the same SQL filter as the printed rows. If the query or its
                ' conversion fails, TextBox5 is blanked.
                Try
                    Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad_kol where salmali=" & set_data.id_salmali & " and sabt_m =1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' " & Str_At1a2 & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                Catch ex As Exception
                    Form_sanad_ha1a.TextBox5.Text = ""
                End Try
                rep_sanad_kol1.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                rep_sanad_kol1.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                ' This layout always prints the four location names, whatever NoeMali is.
                rep_sanad_kol1.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                ' The "date" parameter takes the first date_s found by the opening, closing or
                ' temporary-closing lookup. For period choices dtAtf is an empty new table, so the
                ' end date from TextBox4 is used instead.
                If dtAtf.Rows.Count > 0 Then
                    rep_sanad_kol1.SetParameterValue("date", Trim(dtAtf.Rows(0).Item(0).ToString))
                Else
                    rep_sanad_kol1.SetParameterValue("date", Trim(TextBox4.Text))
                End If
                ' "shomare" receives the heading chosen above, not a voucher number.
                rep_sanad_kol1.SetParameterValue("shomare", enteha1A2)
                rep_sanad_kol1.SetParameterValue("name_sh", set_data.name_shercat)
                ' The Crystal selection adds Str_KolSanad and requires sabt_m to be true, which is
                ' Crystal's boolean literal. This matches sabt_m=1 in the SQL total.
                rep_sanad_kol1.RecordSelectionFormula = "{sanad_kol.code_a}='" & set_data.code_a & "' and {sanad_kol.code_sh}='" & set_data.code_sh & "' and {sanad_kol.code_b}='" & set_data.code_b & "' and {sanad_kol.code_da}='" & set_data.code_da & "' and {sanad_kol.code_dy}='" & set_data.code_dy & "' and  {sanad_kol.salmali}=" & set_data.id_salmali & " " & Str_KolSanad & "  and {sanad_kol.sabt_m} =true"
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol1
                If print_mostagim = False Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kol1
                    Form_gozaresh.ShowDialog()
                    If NextPrint = False Then
                        Exit Sub
                    End If

                Else
                    ' On the direct-print path this combined report is printed but not closed or
                    ' disposed here.
                    rep_sanad_kol1.PrintToPrinter(1, True, 1, 100000)
                End If

            ElseIf Trim(ComboBox7.Text) = "کلیه سطوح - عمودی بدون شرح2" Then
                For num = 0 To dtab.Rows.Count - 1
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    Try
                        ' The sum and registrar are queried here and again just before
                        ' rep_set.seting. Both passes use the same voucher number.
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    Dim rep_sanad_kolr As New Sanad_kol_moein_tafsily_asli_vabaste_a4_4A
                    ' A new adapter and table are built for every voucher, so the stored procedure
                    ' runs once per voucher in dtab.
                    Dim dtb As New SqlDataAdapter
                    Dim dt4 As New DataTable
                    Try
                        ' Opens the shared connection if it is closed, and ignores any failure.
                        ' The adapter below uses the connection from ClsFunction.setcon() instead.
                        If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
                    Catch ex As Exception
                    End Try
                    dtb.SelectCommand = New SqlCommand
                    dtb.SelectCommand.Connection = ClsFunction.setcon()
                    ' CommandTimeout is in seconds, so 1,000,000,000 lifts any practical limit for
                    ' a long-running procedure.
                    dtb.SelectCommand.CommandTimeout = 1000000000
                    dtb.SelectCommand.CommandType = CommandType.StoredProcedure

                    ' Both number boxes non-blank select the number-range procedure; otherwise the
                    ' date-range one is used. Either way only year, da and dy are passed, so the
                    ' result covers every voucher in the range. The record selection formula then
                    ' narrows the report to the current voucher.
                    If (Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "") Then
                        dtb.SelectCommand.CommandText = "chap_sanadDehAllS "
                        dtb.SelectCommand.Parameters.AddWithValue("@sal", set_data.id_salmali)
                        dtb.SelectCommand.Parameters.AddWithValue("@da", set_data.code_da)
                        dtb.SelectCommand.Parameters.AddWithValue("@dy", set_data.code_dy)
                        dtb.SelectCommand.Parameters.AddWithValue("@code_sAs", Val(TextBox1.Text))
                        dtb.SelectCommand.Parameters.AddWithValue("@code_sTa", Val(TextBox2.Text))
                    Else
                        dtb.SelectCommand.CommandText = "chap_sanadDehAllD "
                        dtb.SelectCommand.Parameters.AddWithValue("@sal", set_data.id_salmali)
                        dtb.SelectCommand.Parameters.AddWithValue("@da", set_data.code_da)
                        dtb.SelectCommand.Parameters.AddWithValue("@dy", set_data.code_dy)
                        dtb.SelectCommand.Parameters.AddWithValue("@date_sAs", Trim(TextBox3.Text))
                        dtb.SelectCommand.Parameters.AddWithValue("@date_sTa", Trim(TextBox4.Text))

                    End If
                    Try
                        ' Fill errors are swallowed. A failed call leaves dt4 empty, which the
                        ' next check treats as "not found".
                        dtb.Fill(dt4)
                    Catch ex As Exception
                    End Try

                    ' The filled table is bound to the report before the empty check runs.
                    rep_sanad_kolr.SetDataSource(dt4)
                    ' An empty result shows the not-found message and returns from the whole
                    ' method. This holds even partway through the loop, after earlier vouchers
                    ' have already been shown or printed.
                    If dt4.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    chap_samat = True
                    Try
                        ' Recomputes TextBox5 and SabtKonandeh right before rep_set.seting, with
                        ' the same two queries as the start of this pass.
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    rep_set.seting(rep_sanad_kolr)
                    chap_samat = False
                    rep_sanad_kolr.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                    rep_sanad_kolr.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    rep_sanad_kolr.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    rep_sanad_kolr.SetParameterValue("name_sh", set_data.name_shercat)
                    ' The stored-procedure rows are narrowed to the current voucher with
                    ' chap_sanad field names. The selection uses salmali and the five organisation
                    ' codes, none of which were passed to the procedure.
                    rep_sanad_kolr.RecordSelectionFormula = "{chap_sanad.code_a}='" & set_data.code_a & "' and {chap_sanad.code_sh}='" & set_data.code_sh & "' and {chap_sanad.code_b}='" & set_data.code_b & "' and {chap_sanad.code_da}='" & set_data.code_da & "' and {chap_sanad.code_dy}='" & set_data.code_dy & "' and  {chap_sanad.salmali}=" & set_data.id_salmali & " and {chap_sanad.code_s}=" & codekol & ""
                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kolr
                        Form_gozaresh.ShowDialog()
                        If NextPrint = False Then
                            Exit Sub
                        End If

                    Else
                        rep_sanad_kolr.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kolr.Close()
                        rep_sanad_kolr.Dispose()
                    End If
                Next
            ElseIf Trim(ComboBox7.Text) = "کلیه سطوح - عمودی - بدون شرح3" Then
                For num = 0 To dtab.Rows.Count - 1
                    codekol = Val(dtab.Rows(num).Item(0).ToString)
                    ' Column 1 of dtab is date_s. It gives the date on which each signer's
                    ' validity period is checked below.
                    strdate = dtab.Rows(num).Item(1).ToString.Trim
                    Try
                        Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad2 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                        Me.SabtKonandeh = objDbfunctions.FunQry(" select SabtKonandeh from sanad1 where salmali=" & set_data.id_salmali & " and code_s=" & codekol & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                        Form_sanad_ha1a.TextBox5.Text = ""
                    End Try
                    Dim rep_sanad_kolr As New Sanad_kol_moein_tafsily_asli_vabaste_a4_5


                    Try
                        ' Opens the shared connection if it is closed, and ignores failures. All
                        ' adapters in this branch use it, except the one on con_Sys.
                        If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
                    Catch ex As Exception
                    End Try
                    ' A new typed dataset is created for each voucher, so the chap_sanad, dehyari,
                    ' samat and Emza tables start empty on every pass.
                    Dim ds2 As New DataSetSanad
                    ' Loads only this voucher's chap_sanad rows, for the current year and
                    ' organisation, into the table of the same name.
                    Dim dtb As New SqlDataAdapter("select  * from  chap_sanad  where code_s =" & codekol & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)

                    Dim dt4 As New DataTable
                    Try
                        ' Fill errors are ignored. The report then shows whatever rows were
                        ' loaded, possibly none.
                        dtb.Fill(ds2.Tables.Item("chap_sanad"))
                    Catch
                    End Try
                    ' When NoeMali is not 3, the dehyari table gets one row built from shercat on
                    ' the system connection. It has constant placeholder codes and blank contact
                    ' fields, and only arm is read from the table. When NoeMali is 3, the real
                    ' dehyari row for the current codes is loaded.
                    If set_narmafzar.NoeMali <> 3 Then
                        Dim dtb2 As New SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & set_data.id_shercat & "'  ", Fensaro.set_data.con_Sys)
                        Dim dt3 As New DataTable
                        Try
                            dtb2.Fill(ds2.Tables.Item("dehyari"))
                        Catch
                        End Try
                    Else
                        Dim dtb2 As New SqlDataAdapter("select  * from  dehyari  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
                        Dim dt3 As New DataTable
                        Try
                            dtb2.Fill(ds2.Tables.Item("dehyari"))
                        Catch
                        End Try
                    End If
                    ' Loads the samat rows for the current organisation codes into the dataset's
                    ' samat table.
                    Dim dtb3 As New SqlDataAdapter("select  * from  samat  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
                    Dim dt32 As New DataTable
                    Try
                        dtb3.Fill(ds2.Tables.Item("samat"))
                    Catch
                    End Try

                    ' The show flags are reset to 0 on every voucher. Each is set to 1 only when
                    ' its signer row is found and the image is read without error.
                    Dim showemza1 As Integer = 0
                    Dim showemza2 As Integer = 0
                    Dim showemza3 As Integer = 0

                    Dim dtEmza As New DataTable
                    ' Finds the signer for one role whose date_as..date_ta period contains the
                    ' voucher date; the roles are first, second and third. ORDER BY code DESC
                    ' makes the highest code win when periods overlap. The comparison is on text,
                    ' so it orders correctly only when all dates share one fixed-width layout.
                    dtEmza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & strdate & "' and date_ta>='" & strdate & "' and   amzakonade=N'اول'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
                    If dtEmza.Rows.Count > 0 Then
                        Try

                            ' The amza column is assigned to a byte array. If that conversion
                            ' throws, emza1 keeps its previous value and showemza1 stays 0.
                            emza1 = dtEmza.Rows(0).Item(0)
                            showemza1 = 1

                        Catch ex As Exception
                        End Try
                    End If

                    ' Repeats the lookup for the second signer role, with the same date-range and
                    ' ordering rules.
                    dtEmza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & strdate & "' and date_ta>='" & strdate & "' and amzakonade=N'دوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
                    If dtEmza.Rows.Count > 0 Then
                        Try
                            emza2 = dtEmza.Rows(0).Item(0)
                            showemza2 = 1
                        Catch ex As Exception
                        End Try

                    End If

                    ' Repeats the lookup for the third signer role.
                    dtEmza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & strdate & "' and date_ta>='" & strdate & "' and  amzakonade=N'سوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
                    If dtEmza.Rows.Count > 0 Then
                        Try
                            emza3 = dtEmza.Rows(0).Item(0)
                            showemza3 = 1
                        Catch ex As Exception
                        End Try

                    End If

                    ' Adds a single Emza row with the three images in column order. Any image
                    ' never found in this run is still Nothing. An image left over from an earlier
                    ' voucher is also added here, but its show flag is 0.
                    ds2.Tables("Emza").Rows.Add(emza1, emza2, emza3)

                    ' The dataset is bound before rep_set.seting and before the parameters are
                    ' set.
                    rep_sanad_kolr.SetDataSource(ds2)

                    chap_samat = True
                    rep_set.seting(rep_sanad_kolr)
                    chap_samat = False
                    ' Each show flag is set inside its own Try. If setting it fails, the parameter
                    ' is set again with 0.
                    Try
                        rep_sanad_kolr.SetParameterValue("showemza1", showemza1)
                    Catch ex As Exception
                        rep_sanad_kolr.SetParameterValue("showemza1", 0)
                    End Try
                    Try
                        rep_sanad_kolr.SetParameterValue("showemza2", showemza2)
                    Catch ex As Exception
                        rep_sanad_kolr.SetParameterValue("showemza2", 0)
                    End Try
                    Try
                        rep_sanad_kolr.SetParameterValue("showemza3", showemza3)
                    Catch ex As Exception
                        rep_sanad_kolr.SetParameterValue("showemza3", 0)
                    End Try
                    rep_sanad_kolr.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                    If set_narmafzar.NoeMali = 3 Then
                        rep_sanad_kolr.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    Else

                        rep_sanad_kolr.SetParameterValue("moshakhasat", "")
                    End If
                    rep_sanad_kolr.SetParameterValue("name_sh", set_data.name_shercat)
                    rep_sanad_kolr.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)

                    ' The selection formula matches the loaded chap_sanad rows to this voucher and
                    ' organisation.
                    rep_sanad_kolr.RecordSelectionFormula = "{chap_sanad.code_a}='" & set_data.code_a & "' and {chap_sanad.code_sh}='" & set_data.code_sh & "' and {chap_sanad.code_b}='" & set_data.code_b & "' and {chap_sanad.code_da}='" & set_data.code_da & "' and {chap_sanad.code_dy}='" & set_data.code_dy & "' and  {chap_sanad.salmali}=" & set_data.id_salmali & " and {chap_sanad.code_s}=" & codekol & ""
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kolr
                    If print_mostagim = False Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kolr
                        Form_gozaresh.ShowDialog()
                        If NextPrint = False Then
                            Exit Sub
                        End If

                    Else
                        rep_sanad_kolr.PrintToPrinter(1, True, 1, 100000)
                        rep_sanad_kolr.Close()
                        rep_sanad_kolr.Dispose()
                    End If
                Next

            ElseIf Trim(ComboBox7.Text) = Trim(ComboBox7.Items(9)) Then
                ' As in index 8, num is still 0 here, so this reads dtab's first voucher.
                codekol = Val(dtab.Rows(num).Item(0).ToString)
                Dim dt5 As New DataTable
                Dim str As String = ""
                Dim str3 As String = ""
                Dim str1 As String = ""
                ' The same persistent clean-up as index 8 runs first: NULL noe becomes '0' in
                ' sanad1 and NULL noe_atf becomes '' in sanad2.
                objDbfunctions.FunQry(" update   sanad1 set noe='0'   where noe is null and salmali=" & set_data.id_salmali & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" update   sanad2 set noe_atf=''   where noe_atf is null and salmali=" & set_data.id_salmali & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If ComboBox6.Text.Trim = "افتتاحیه" Then
                    str = "سند افتتاحیه"

                    ' Opening vouchers are found through their noe_atf label. Their date_s is kept
                    ' in dt5 for the "date" parameter.
                    dt5 = objDbfunctions.FunQry(" select date_s   from sanad_kol  where salmali=" & set_data.id_salmali & "  and " & ClsFunction.toPersianSQL(" noe_atf=N'سند افتتاحیه' ") & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt5.Rows.Count > 0 Then
                        objDbfunctions.FunQry(" update   sanad2 set noe_atf='سند افتتاحیه'   where salmali=" & set_data.id_salmali & "  and " & ClsFunction.toPersianSQL(" noe_atf=N'سند افتتاحیه' ") & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        str3 = "  and " & ClsFunction.toPersianSQL(" {sanad_kol.noe_atf}='سند افتتاحیه' ") & " "
                        str1 = "  and " & ClsFunction.toPersianSQL(" noe_atf=N'سند افتتاحیه' ") & " "
                    Else
                        ' When no opening-labelled rows exist, both filters fall back to voucher
                        ' number 1.
                        str3 = " and {sanad_kol.code_s}=1 "
                        str1 = " and code_s=1 "
                    End If
                Else

                    ' The heading is overwritten step by step, as in index 8. A ComboBox6 value
                    ' outside the named choices and "1" to "12" ends with the temporary-closing
                    ' heading.
                    str = "سند اختتامیه"
                    If ComboBox6.Text.Trim = "اختتامیه" Then
                        str3 = "  and  {sanad_kol.noe}=2   "
                        str1 = "  and  noe=2  "
                        dt5 = objDbfunctions.FunQry(" select date_s   from sanad_kol  where salmali=" & set_data.id_salmali & "   and  noe=2   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    Else
                        str = "سند بستن حسابهای موقت"
                        If ComboBox6.Text.Trim = "بستن حسابهای موقت" Then
                            str3 = "  and  {sanad_kol.noe}=1   "
                            str1 = "  and  noe=1  "
                            dt5 = objDbfunctions.FunQry(" select date_s   from sanad_kol  where salmali=" & set_data.id_salmali & "   and  noe=1   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        Else
                            If ComboBox6.Text.Trim = "1" Then
                                str = "سند فروردین ماه"
                            End If
                            If ComboBox6.Text.Trim = "2" Then
                                str = "سند اردیبهشت ماه"
                            End If
                            If ComboBox6.Text.Trim = "3" Then
                                str = "سند خرداد ماه"
                            End If
                            If ComboBox6.Text.Trim = "4" Then
                                str = "سند تیر ماه"
                            End If
                            If ComboBox6.Text.Trim = "5" Then
                                str = "سند مرداد ماه"
                            End If
                            If ComboBox6.Text.Trim = "6" Then
                                str = "سند شهریور ماه"
                            End If
                            If ComboBox6.Text.Trim = "7" Then
                                str = "سند مهر ماه"
                            End If
                            If ComboBox6.Text.Trim = "8" Then
                                str = "سند آبان ماه"
                            End If
                            If ComboBox6.Text.Trim = "9" Then
                                str = "سند آذر ماه"
                            End If
                            If ComboBox6.Text.Trim = "10" Then
                                str = "سند دی ماه"
                            End If
                            If ComboBox6.Text.Trim = "11" Then
                                str = "سند بهمن ماه"
                            End If

                            If ComboBox6.Text.Trim = "12" Then
                                str = "سند اسفند ماه"
                            End If

                            ' The ch1 exclusions match index 8, including the NULL-tolerant SQL
                            ' conditions that the Crystal form lacks.
                            If ch1.Checked Then
                                str3 = "  and   {sanad_kol.date_s} in '" & Trim(TextBox3.Text) & "' to '" & Trim(TextBox4.Text) & "'    and  {sanad_kol.noe_atf}<>'سند افتتاحیه'    and  {sanad_kol.noe}<>2   and  {sanad_kol.noe}<>1 and  {sanad_kol.noe}<>3  "
                                str1 = "  and (date_s between '" & Replace(Trim(TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(TextBox4.Text), "'", "''") & "')   and " & ClsFunction.toPersianSQL(" sanad_kol.noe_atf<>N'سند افتتاحیه' ") & "    and   (sanad_kol.noe<>2 or sanad_kol.Noe is null)    and   (sanad_kol.noe<>1 or sanad_kol.Noe is null) and   (sanad_kol.noe<>3 or sanad_kol.Noe is null)  "
                            Else
                                str3 = "  and   {sanad_kol.date_s} in '" & Trim(TextBox3.Text) & "' to '" & Trim(TextBox4.Text) & "'      "
                                str1 = "  and (date_s between '" & Replace(Trim(TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(TextBox4.Text), "'", "''") & "')     "
                            End If
                        End If
                    End If

                End If

                Dim rep_sanad_kolr As New sanad_mahianehGadim
                chap_samat = True
                rep_set.seting(rep_sanad_kolr)
                chap_samat = False
                Try
                    ' Totals mab_bad over the same vouchers as the report. Here str1 comes before
                    ' the sabt_m test.
                    Form_sanad_ha1a.TextBox5.Text = CDec(objDbfunctions.FunQry(" select sum(mab_bad) from sanad_kol where salmali=" & set_data.id_salmali.ToString & "  " & str1 & "  and sabt_m =1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                Catch ex As Exception
                    Form_sanad_ha1a.TextBox5.Text = ""
                End Try
                rep_sanad_kolr.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
                rep_sanad_kolr.SetParameterValue("mab", Form_sanad_ha1a.tabdel_harf)
                ' This layout takes its moshakhasat text ready-made from set_data.moshakhasat
                ' instead of joining the four names.
                rep_sanad_kolr.SetParameterValue("moshakhasat", set_data.moshakhasat)
                ' Uses the looked-up voucher date when one was found, and otherwise the TextBox4
                ' end date.
                If dt5.Rows.Count > 0 Then
                    rep_sanad_kolr.SetParameterValue("date", (Trim(dt5.Rows(0).Item(0).ToString)))
                Else
                    rep_sanad_kolr.SetParameterValue("date", (Trim(TextBox4.Text)))
                End If
                rep_sanad_kolr.SetParameterValue("shomare", (str))
                rep_sanad_kolr.SetParameterValue("name_sh", set_data.name_shercat)
                ' The selection combines the organisation codes, the str3 filter, the year and the
                ' posted flag.
                rep_sanad_kolr.RecordSelectionFormula = "{sanad_kol.code_a}='" & set_data.code_a & "' and {sanad_kol.code_sh}='" & set_data.code_sh & "' and {sanad_kol.code_b}='" & set_data.code_b & "' and {sanad_kol.code_da}='" & set_data.code_da & "' and {sanad_kol.code_dy}='" & set_data.code_dy & "'  " & str3 & "  and  {sanad_kol.salmali}=" & set_data.id_salmali.ToString & " and {sanad_kol.sabt_m} =true "
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kolr

                If print_mostagim = False Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_sanad_kolr
                    Form_gozaresh.ShowDialog()
                    If NextPrint = False Then
                        Exit Sub
                    End If
                Else
                    ' The direct print is not followed by Close or Dispose in this branch.
                    rep_sanad_kolr.PrintToPrinter(1, True, 1, 100000)
                End If
            End If
        Else
            ' Reached only when dtab has no rows. It shows the not-found message and the method
            ' ends.
            Pmsgbox.ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


    End Sub

End Class
