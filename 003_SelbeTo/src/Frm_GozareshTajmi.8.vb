' Builds one Crystal Reports budget form and then shows it or prints it. The form is chosen by the
' SelectedIndex values of c1 and c2. First it reads the fiscal year's start value to derive the
' two earlier-year labels, and one aggregated row of stage dates for the tatarikh header. The c2
' index picks the data: index 0 reads budje_pishnahadi_daramad_show, and indexes 1 to 3 read
' budje_pishnahadi_hazinejari_show filtered by code_k 1 to 3. The c1 index picks the report class,
' the stage date column and which amount columns must be above zero for a row to appear. Each
' branch ends the same way: it either opens the viewer on Form_gozaresh modally or asks a Yes/No
' question and then prints.
Imports Microsoft.VisualBasic
#Region " Imports "
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Fensaro


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports System.Windows.Forms

Imports System.Drawing.Color
Imports System.Drawing


#End Region
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' At most one branch of this method runs. The sixteen If conditions each cover a distinct (c1,
    ''' c2) pair, and c1 indexes 0 and 4 share the pishnahadi branches. A c1 index outside 0–4 or a
    ''' c2 index outside 0–3 matches nothing and the method just returns. The method reads noe_print
    ''' and set_data, and it writes the fields sal and chap_samat.
    ''' </summary>
    Private Sub print11402()
        Dim dt_sal As New DataTable
        Dim dt_mosavab As DataTable
        Dim dt_pishnahadi As New DataTable

        dt_mosavab = New DataTable
        ' The fiscal-year id goes through Val before it is concatenated into the SQL, so only its
        ' leading numeric part reaches the query. The first column of the first row is the
        ' sal_mali start value for that id.
        dt_sal = objDbfunctions.FunQry(" select shoro from sal_mali where  code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)

        ' sal is the number formed by the first four characters of shoro. For example, a shoro of
        ' "1400/01/01" gives Mid "1400" and sal 1400. With no matching row, sal keeps whatever
        ' value it already held, and every branch below builds its year labels from that value.
        If dt_sal.Rows.Count > 0 Then
            sal = Val(Mid(dt_sal.Rows(0).Item(0).ToString, 1, 4))
        End If
        ' The date of each stage in the councils of the scope; with several councils, the latest.
        dt_pishnahadi = objDbfunctions.FunQry("select max(date_pishnahadi) as date_pishnahadi, max(date_mosavab) as date_mosavab, max(date_motamem_p) as date_motamem_p, max(date_motamem) as date_motamem from budje_date where salmali=" & Val(set_data.id_salmali) & " and code_dy in (select code_dy from dehyariShow where budje_date.code_dy=code_dy " & ClsFunction.SetSelectDeh("dehyariShow") & ") group by salmali", ClsFunction.DataType.DataTable)

        ' The stage-date query above filters to one salmali and groups by it, so dt_pishnahadi has
        ' zero or one row. That is why each branch checks Rows.Count before reading Rows(0). c1
        ' indexes 0 and 4 both use bodje_p_1 over budje_pishnahadi_daramad_show. They differ only
        ' in noe and in the amount filter.
        If (c1.SelectedIndex = 0 Or c1.SelectedIndex = 4) And c2.SelectedIndex = 0 Then

            ' Using disposes the report document when the branch finishes. This also happens when
            ' Exit Sub leaves early after the user answers No.
            Using doc As New bodje_p_1

            ' chap_samat is True only while rep_set.seting(doc) runs and is set back to False as
            ' soon as it returns. Every branch repeats this bracket around the same call, so the
            ' flag is False again before parameters are set.
            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            ' tatarikh takes the latest date_pishnahadi, trimmed. Without a stage-date row the
            ' parameter is still assigned, as an empty string, so the report always gets a value
            ' for it.
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_pishnahadi").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            ' The year parameters are passed as text. With sal 1400, sal_magabl becomes "1398" and
            ' sal_gabl "1399". If sal_mali returned no row, these come from the previous value of
            ' sal.
            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)
           
            Dim chap_boje_m As String = ""
            ' For index 0, noe is 1 and chap_boje_m requires at least one of the four base amounts
            ' or mab_boje_p to be above zero. For index 4, noe is 0, chap_boje_m stays empty, and
            ' every row of the year passes, all-zero rows included.
            If c1.SelectedIndex <> 4 Then
                doc.SetParameterValue("noe", 1)
                chap_boje_m = "  and ({budje_pishnahadi_daramad_show.mab_p_v_g_dore_gabl} > 0 or {budje_pishnahadi_daramad_show.mab_p_b_m_dore_gabl} > 0 or {budje_pishnahadi_daramad_show.mab_p_v_g_sa_mabna_baravord} > 0 or {budje_pishnahadi_daramad_show.mab_p_v_g_noh_mabna_baravord} > 0 or {budje_pishnahadi_daramad_show.mab_boje_p} > 0  )"
            Else
                doc.SetParameterValue("noe", 0)
            End If

            ' The formula is joined with no separators, in this order: the salmali equality, then
            ' the optional amount filter, then the SetChapDeh text for the same table. Each
            ' appended piece must therefore bring its own leading space and connector, as
            ' chap_boje_m does with "  and".
            doc.RecordSelectionFormula = "{budje_pishnahadi_daramad_show.salmali}=" & Trim(set_data.id_salmali) & "  " & chap_boje_m & ClsFunction.SetChapDeh("budje_pishnahadi_daramad_show")


            ' When noe_print is "n", the report goes to the shared viewer on Form_gozaresh.
            ' ShowDialog blocks until that form closes, and only then does Using dispose doc.
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                ' Any other noe_print value leads to a Yes/No prompt. Answering No exits the whole
                ' method without printing.
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                ' The arguments print one collated copy of pages 1 through 1000. Output goes to
                ' the printer in the report's print options, and no viewer is shown.
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 1 with c2 index 0 uses bodje_ms_1 and takes its header date from date_mosavab.
        If c1.SelectedIndex = 1 And c2.SelectedIndex = 0 Then

            Using doc As New bodje_ms_1

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_mosavab").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If
            ' noe is set inside a Try with an empty Catch. If this report class throws on the
            ' parameter, the exception is dropped and the branch carries on. The pishnahadi
            ' branches above set noe without this guard.
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try

         
            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)
            
            ' The mosavab filter keeps a row when any of the four base amounts, mab_boje_p or
            ' mab_boje_m is above zero. A row with only a positive mab_boje_p and zero mab_boje_m
            ' therefore still appears. There is no index-4 variant here, so this filter always
            ' applies.
            doc.RecordSelectionFormula = "{budje_pishnahadi_daramad_show.salmali}=" & Trim(set_data.id_salmali) & "  and ({budje_pishnahadi_daramad_show.mab_p_v_g_dore_gabl} > 0 or {budje_pishnahadi_daramad_show.mab_p_b_m_dore_gabl} > 0 or {budje_pishnahadi_daramad_show.mab_p_v_g_sa_mabna_baravord} > 0 or {budje_pishnahadi_daramad_show.mab_p_v_g_noh_mabna_baravord} > 0 or {budje_pishnahadi_daramad_show.mab_boje_p} > 0 or {budje_pishnahadi_daramad_show.mab_boje_m} > 0  )" & ClsFunction.SetChapDeh("budje_pishnahadi_daramad_show")


            ' The display-or-print step is the same in every branch: view modally for "n",
            ' otherwise confirm and print.
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 2 with c2 index 0 uses bodje_mt_p_1 and the date_motamem_p column.
        If c1.SelectedIndex = 2 And c2.SelectedIndex = 0 Then

            Using doc As New bodje_mt_p_1

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            ' If the single stage-date row exists but date_motamem_p is null, ToString yields an
            ' empty string, so tatarikh is blank just as when no row exists.
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_motamem_p").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)
         
            ' In this filter mab_boje_motamem_p takes the place of mab_boje_p. A row whose only
            ' positive amount is mab_boje_p is dropped here, though it passes in the pishnahadi
            ' and mosavab branches.
            doc.RecordSelectionFormula = "{budje_pishnahadi_daramad_show.salmali}=" & Trim(set_data.id_salmali) & "  and ({budje_pishnahadi_daramad_show.mab_p_v_g_dore_gabl} > 0 or {budje_pishnahadi_daramad_show.mab_p_b_m_dore_gabl} > 0 or {budje_pishnahadi_daramad_show.mab_p_v_g_sa_mabna_baravord} > 0 or {budje_pishnahadi_daramad_show.mab_p_v_g_noh_mabna_baravord} > 0 or {budje_pishnahadi_daramad_show.mab_boje_motamem_p} > 0  )" & ClsFunction.SetChapDeh("budje_pishnahadi_daramad_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 3 with c2 index 0 uses bodje_mt_1 and the date_motamem column.
        If c1.SelectedIndex = 3 And c2.SelectedIndex = 0 Then

            Using doc As New bodje_mt_1

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_motamem").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If
            
            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)
           
            ' The filter keeps a row if any of the four base amounts, mab_boje_motamem_p or
            ' mab_boje_motamem is above zero. For example, a row with only mab_boje_motamem_p =
            ' 500 still passes.
            doc.RecordSelectionFormula = "{budje_pishnahadi_daramad_show.salmali}=" & Trim(set_data.id_salmali) & "  and ({budje_pishnahadi_daramad_show.mab_p_v_g_dore_gabl} > 0 or {budje_pishnahadi_daramad_show.mab_p_b_m_dore_gabl} > 0 or {budje_pishnahadi_daramad_show.mab_p_v_g_sa_mabna_baravord} > 0 or {budje_pishnahadi_daramad_show.mab_p_v_g_noh_mabna_baravord} > 0 or {budje_pishnahadi_daramad_show.mab_boje_motamem_p} > 0 or {budje_pishnahadi_daramad_show.mab_boje_motamem} > 0  )" & ClsFunction.SetChapDeh("budje_pishnahadi_daramad_show")
            ' This branch sets noe after the selection formula rather than before it. Both are
            ' applied before the report is shown or printed, so the order has no effect.
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If

        ' From here on, c2 indexes 1 to 3 read budje_pishnahadi_hazinejari_show through the same
        ' four *_3 report classes. They are told apart only by the code_k filter and the noe_form
        ' caption. Index 1 selects code_k = 1.
        If (c1.SelectedIndex = 0 Or c1.SelectedIndex = 4) And c2.SelectedIndex = 1 Then

            Using doc As New bodje_p_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_pishnahadi").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Dim chap_noe_h As String = ""

            ' chap_noe_h and the noe_form caption must stay paired. The same bodje_p_3 class also
            ' serves code_k 2 and 3, and only these two values tell the printed forms apart.
            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=1 "
            doc.SetParameterValue("noe_form", "هزینه")
            Dim chap_boje_m As String = ""
            ' Index 0 requires a positive value in one of six columns: tadad_g_salmagabl,
            ' mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl, tadad_pishnadi or
            ' mab_pishnadi. Index 4 leaves chap_boje_m empty and lists every code_k 1 row of the
            ' year.
            If c1.SelectedIndex <> 4 Then
                doc.SetParameterValue("noe", 1)
                chap_boje_m = "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_pishnadi} > 0 or {budje_pishnahadi_hazinejari_show.mab_pishnadi} > 0) "
            Else
                doc.SetParameterValue("noe", 0)
            End If

            ' The order is salmali, then chap_noe_h (which already starts with " and"), then the
            ' optional amount filter, then the SetChapDeh suffix. Dropping the leading " and" from
            ' any piece would break the Crystal formula.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  " & chap_boje_m & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 1 with c2 index 1 is the mosavab form for code_k 1, built with bodje_ms_3.
        If c1.SelectedIndex = 1 And c2.SelectedIndex = 1 Then

            Using doc As New bodje_ms_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_mosavab").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            Dim chap_noe_h As String = ""

            ' The trailing spaces in this fragment only pad the formula text. The filter is the
            ' same code_k = 1 test as in the pishnahadi branch.
            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=1  "
            doc.SetParameterValue("noe_form", "هزینه")

            ' This filter adds the tadad_mosavab and mab_mosavab pair to the six pishnahadi-stage
            ' columns. A row passes if any of the eight count or amount columns is above zero.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_pishnadi} > 0 or {budje_pishnahadi_hazinejari_show.mab_pishnadi} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab} > 0) " & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 2 with c2 index 1 is the motamem_p form for code_k 1, built with bodje_mt_p_3.
        If c1.SelectedIndex = 2 And c2.SelectedIndex = 1 Then

            Using doc As New bodje_mt_p_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_motamem_p").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            Dim chap_noe_h As String = ""

            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=1  "
            doc.SetParameterValue("noe_form", "هزینه")

            ' Here tadad_motamem_p and mab_motamem_p replace the pishnadi pair alongside the four
            ' salmagabl and salgabl columns. A row with only pishnadi values therefore does not
            ' appear.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_motamem_p} > 0 or {budje_pishnahadi_hazinejari_show.mab_motamem_p} > 0) " & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 3 with c2 index 1 is the motamem form for code_k 1, built with bodje_mt_3.
        If c1.SelectedIndex = 3 And c2.SelectedIndex = 1 Then

            Using doc As New bodje_mt_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_motamem").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            Dim chap_noe_h As String = ""

            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=1 "
            doc.SetParameterValue("noe_form", "هزینه")

            ' The filter covers eight columns: the four base columns, the motamem_p pair and the
            ' motamem pair. For example, a row with tadad_motamem = 2 and every other column zero
            ' is kept.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_motamem_p} > 0 or {budje_pishnahadi_hazinejari_show.mab_motamem_p} > 0 or {budje_pishnahadi_hazinejari_show.tadad_motamem} > 0 or {budje_pishnahadi_hazinejari_show.mab_motamem} > 0) " & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If

        ' c2 index 2 repeats the four stage branches with code_k = 2 and a different noe_form
        ' caption. The report classes, date columns and amount filters match those of c2 index 1.
        If (c1.SelectedIndex = 0 Or c1.SelectedIndex = 4) And c2.SelectedIndex = 2 Then

            Using doc As New bodje_p_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_pishnahadi").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Dim chap_noe_h As String = ""

            ' The code_k value and the caption change together. Using a code_k 2 filter with
            ' another caption would label the printed rows wrongly.
            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=2 "
            doc.SetParameterValue("noe_form", "تملک دارایی های سرمایه ای")
            Dim chap_boje_m As String = ""
            ' As with code_k 1, index 4 prints every code_k 2 row of the year with noe 0. Index 0
            ' keeps only rows with a positive value among the six pishnahadi-stage columns.
            If c1.SelectedIndex <> 4 Then
                doc.SetParameterValue("noe", 1)
                chap_boje_m = "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_pishnadi} > 0 or {budje_pishnahadi_hazinejari_show.mab_pishnadi} > 0) "
            Else
                doc.SetParameterValue("noe", 0)
            End If

            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  " & chap_boje_m & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 1 with c2 index 2 is the mosavab form for code_k 2, using bodje_ms_3 and
        ' date_mosavab.
        If c1.SelectedIndex = 1 And c2.SelectedIndex = 2 Then

            Using doc As New bodje_ms_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_mosavab").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            Dim chap_noe_h As String = ""

            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=2  "
            doc.SetParameterValue("noe_form", "تملک دارایی های سرمایه ای")

            ' This is the same eight-column mosavab filter as in the code_k 1 branch. Only the
            ' chap_noe_h fragment differs.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_pishnadi} > 0 or {budje_pishnahadi_hazinejari_show.mab_pishnadi} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab} > 0) " & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 2 with c2 index 2 is the motamem_p form for code_k 2, using bodje_mt_p_3 and
        ' date_motamem_p.
        If c1.SelectedIndex = 2 And c2.SelectedIndex = 2 Then

            Using doc As New bodje_mt_p_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_motamem_p").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            Dim chap_noe_h As String = ""

            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=2  "
            doc.SetParameterValue("noe_form", "تملک دارایی های سرمایه ای")

            ' This is the six-column motamem_p filter: four base columns plus tadad_motamem_p and
            ' mab_motamem_p, all restricted to code_k 2.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_motamem_p} > 0 or {budje_pishnahadi_hazinejari_show.mab_motamem_p} > 0) " & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 3 with c2 index 2 is the motamem form for code_k 2, using bodje_mt_3 and
        ' date_motamem.
        If c1.SelectedIndex = 3 And c2.SelectedIndex = 2 Then

            Using doc As New bodje_mt_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_motamem").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            Dim chap_noe_h As String = ""

            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=2 "
            doc.SetParameterValue("noe_form", "تملک دارایی های سرمایه ای")

            ' This is the eight-column motamem filter for code_k 2. A row needs any base,
            ' motamem_p or motamem count or amount above zero.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_motamem_p} > 0 or {budje_pishnahadi_hazinejari_show.mab_motamem_p} > 0 or {budje_pishnahadi_hazinejari_show.tadad_motamem} > 0 or {budje_pishnahadi_hazinejari_show.mab_motamem} > 0) " & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If

        ' c2 index 3 runs the four stage branches a third time, with code_k = 3 and its own
        ' noe_form caption. Everything else matches the code_k 1 and code_k 2 groups.
        If (c1.SelectedIndex = 0 Or c1.SelectedIndex = 4) And c2.SelectedIndex = 3 Then

            Using doc As New bodje_p_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_pishnahadi").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Dim chap_noe_h As String = ""

            ' This sets the code_k 3 filter and its caption. The same bodje_p_3 class was already
            ' configured above for code_k 1 and 2.
            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=3 "
            doc.SetParameterValue("noe_form", "تملک دارایی های مالی")
            Dim chap_boje_m As String = ""
            ' Index 4 again drops the amount filter and passes noe 0, so every code_k 3 row of the
            ' year is listed.
            If c1.SelectedIndex <> 4 Then
                doc.SetParameterValue("noe", 1)
                chap_boje_m = "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_pishnadi} > 0 or {budje_pishnahadi_hazinejari_show.mab_pishnadi} > 0) "
            Else
                doc.SetParameterValue("noe", 0)
            End If

            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  " & chap_boje_m & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 1 with c2 index 3 is the mosavab form for code_k 3, using bodje_ms_3.
        If c1.SelectedIndex = 1 And c2.SelectedIndex = 3 Then

            Using doc As New bodje_ms_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_mosavab").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            Dim chap_noe_h As String = ""

            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=3  "
            doc.SetParameterValue("noe_form", "تملک دارایی های مالی")

            ' This is the eight-column mosavab filter restricted to code_k 3 and followed by the
            ' SetChapDeh suffix.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_pishnadi} > 0 or {budje_pishnahadi_hazinejari_show.mab_pishnadi} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab} > 0) " & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 2 with c2 index 3 is the motamem_p form for code_k 3, using bodje_mt_p_3 and
        ' date_motamem_p.
        If c1.SelectedIndex = 2 And c2.SelectedIndex = 3 Then

            Using doc As New bodje_mt_p_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_motamem_p").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            Dim chap_noe_h As String = ""

            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=3  "
            doc.SetParameterValue("noe_form", "تملک دارایی های مالی")

            ' This is the six-column motamem_p filter restricted to code_k 3. The pishnadi and
            ' mosavab pairs are not tested.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_motamem_p} > 0 or {budje_pishnahadi_hazinejari_show.mab_motamem_p} > 0) " & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
        ' c1 index 3 with c2 index 3 is the last branch: the motamem form for code_k 3, using
        ' bodje_mt_3 and date_motamem.
        If c1.SelectedIndex = 3 And c2.SelectedIndex = 3 Then

            Using doc As New bodje_mt_3

            chap_samat = True
            rep_set.seting(doc)
            chap_samat = False
            If dt_pishnahadi.Rows.Count > 0 Then
                doc.SetParameterValue("tatarikh", Trim(dt_pishnahadi.Rows(0).Item("date_motamem").ToString))
            Else
                doc.SetParameterValue("tatarikh", "")
            End If

            doc.SetParameterValue("sal_magabl", (sal - 2).ToString)
            doc.SetParameterValue("sal_gabl", (sal - 1).ToString)

            doc.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            Try
                doc.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            Dim chap_noe_h As String = ""

            chap_noe_h = " and {budje_pishnahadi_hazinejari_show.code_k}=3 "
            doc.SetParameterValue("noe_form", "تملک دارایی های مالی")

            ' This is the eight-column motamem filter restricted to code_k 3. As in every branch,
            ' the SetChapDeh suffix is appended last with no separator.
            doc.RecordSelectionFormula = "{budje_pishnahadi_hazinejari_show.salmali}=" & Trim(set_data.id_salmali) & chap_noe_h & "  and ({budje_pishnahadi_hazinejari_show.tadad_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.mab_g_salmagabl} > 0 or {budje_pishnahadi_hazinejari_show.tadad_mosavab_salgab} > 0 or {budje_pishnahadi_hazinejari_show.mab_mosavab_salgabl} > 0  or {budje_pishnahadi_hazinejari_show.tadad_motamem_p} > 0 or {budje_pishnahadi_hazinejari_show.mab_motamem_p} > 0 or {budje_pishnahadi_hazinejari_show.tadad_motamem} > 0 or {budje_pishnahadi_hazinejari_show.mab_motamem} > 0) " & ClsFunction.SetChapDeh("budje_pishnahadi_hazinejari_show")

            ' This is the final display-or-print step. Since no other branch can match the same
            ' pair, the method ends after this Using block whichever way the user answers.
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = doc
                Form_gozaresh.ShowDialog()

            Else
                If PmsgBox.ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                doc.PrintToPrinter(1, True, 1, 1000)
            End If

            End Using
        End If
      
    End Sub
End Class
