' Prints bank lists for the current record and handles a few menu and toolbar events. print_list
' reads a print-layout number from samat for the current set_data codes and picks one of four
' report shapes. Layouts 0 and 2 show one report for each distinct bank code combination found in
' nagde_vagozari_bank. Layouts 1 and 3 show one report covering the whole record. Every report is
' prepared by seting, gets its parameters and a RecordSelectionFormula, and is then shown modally
' in Form_gozaresh before it is closed and disposed.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Miritor.Payrol_Class
Imports mivirel.ClassDataSet
Imports Bravara.cls_dehayri
Imports CrystalDecisions.CrystalReports.Engine
Imports calriro.ClassDataSet
Imports acc_tafsili = calriro.ClassDataSet.acc_tafsili_main
Imports mivirel
Imports excel_co = Microsoft.Office.Interop.Excel.Constants
Imports excel = Microsoft.Office.Interop.Excel
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.Common
Imports Janus.Windows.CalendarCombo
Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    Private Sub print_list()
        Dim dtb_shobab1 As DataTable = New DataTable
        ' The layout number comes from SheklChapListbank for the current set_data codes. If the
        ' query returns no rows, Rows(0) throws, the empty Catch swallows it and sheklChaphsat
        ' stays 0, so the per-bank layout is the default. A NULL cell gives an empty string, which
        ' Val also turns into 0.
        dtb_shobab1 = objDbfunctions.FunQry(" select SheklChapListbank from samat   where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim sheklChaphsat As Integer = 0
        Try
            sheklChaphsat = Val(dtb_shobab1.Rows(0).Item(0).ToString)
        Catch ex As Exception

        End Try

        ' Branches 0 and 1 form one If/ElseIf, and 2 and 3 are separate Ifs below it.
        ' sheklChaphsat does not change after it is read, so at most one branch runs. Any value
        ' other than 0 to 3 prints nothing.
        If sheklChaphsat = 0 Then
            Dim dtb_shobab As DataTable = New DataTable
            ' Each distinct five-part bank code combination for this salmali and code becomes one
            ' printed report. No rows means no report and no message.
            dtb_shobab = objDbfunctions.FunQry(" SELECT DISTINCT code_g_bankr,code_k_bankr, code_m_bankr, code_t_bankr, code_t2_bankr   FROM          nagde_vagozari_bank where  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code='" & Val(t1.Text) & "'", ClsFunction.DataType.DataTable)
            ' NextPrint is reset to True before the loop, so a False left from an earlier run
            ' cannot stop the first report. It is tested on each pass after the report is built
            ' and before it is shown.
            NextPrint = True
            For i As Integer = 0 To dtb_shobab.Rows.Count - 1
                Dim rpt1 As New list_bank
                chap_samat = True
                seting(rpt1)
                Try
                    rpt1.SetParameterValue("tarikh", Trim(t2.Text))
                    rpt1.SetParameterValue("name_sh", set_data.name_shercat)
                    ' The formula narrows the report to the bank combination in row i, on top of
                    ' the salmali, code and set_data filters. Each bank column is passed through
                    ' Val, so the numbers are written unquoted.
                    rpt1.RecordSelectionFormula = "{nagde_vagozari_daryafty1.salmali}=" & Val(set_data.id_salmali) & " and {nagde_vagozari_daryafty1.code}=" & Val(t1.Text) & " and {nagde_vagozari_bank_show.code_g_bankr}=" & Val(dtb_shobab.Rows(i).Item(0).ToString) & "and {nagde_vagozari_bank_show.code_k_bankr}=" & Val(dtb_shobab.Rows(i).Item(1).ToString) & " and {nagde_vagozari_bank_show.code_m_bankr}=" & Val(dtb_shobab.Rows(i).Item(2).ToString) & " and {nagde_vagozari_bank_show.code_t_bankr}=" & Val(dtb_shobab.Rows(i).Item(3).ToString) & " and {nagde_vagozari_bank_show.code_t2_bankr}=" & Val(dtb_shobab.Rows(i).Item(4).ToString) & " and {nagde_vagozari_daryafty1.code_a}='" & set_data.code_a & "'  and {nagde_vagozari_daryafty1.code_sh}='" & set_data.code_sh & "' and {nagde_vagozari_daryafty1.code_b}='" & set_data.code_b & "' and {nagde_vagozari_daryafty1.code_da}='" & set_data.code_da & "' and {nagde_vagozari_daryafty1.code_dy}='" & set_data.code_dy & "' "
                    If NextPrint = False Then Exit For
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt1
                    Form_gozaresh.ShowDialog()
                    rpt1.Close()
                    rpt1.Dispose()
                Catch ex As Exception
                    ' An error affects only the current bank row: its message is shown and the
                    ' loop moves on to the next combination.
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            Next
        ElseIf sheklChaphsat = 1 Then
            ' When set_narmafzar.NoeMali is 4, list_bankrizMali is used, which also needs account
            ' number, account name and Tedad parameters. Any other value falls through to
            ' list_bankriz.
            If set_narmafzar.NoeMali = 4 Then
                Dim rpt1 As New list_bankrizMali
                chap_samat = True
                seting(rpt1)
                Try
                    Dim mah_sal As String
                    If Trim(TSal.Text) = "" Or Trim(TMah.Text) = "" Then
                        ' The period label comes from the text in t2 when either TSal or TMah is
                        ' blank. Characters 6–7 go through Val to set_name_mah and characters 1–4
                        ' supply the year, so the text must be laid out with the year first and
                        ' the month at position 6. For example, "07" at position 6 gives month 7.
                        ' Or evaluates both tests, which is harmless here.
                        mah_sal = DateFunction.set_name_mah(Val(Mid(t2.Text, 6, 2))) + " ماه سال " & Mid(t2.Text, 1, 4)
                    Else
                        mah_sal = Trim(TMah.Text) & " سال " & TSal.Text
                    End If


                    Dim hesabdtb As DataTable = New DataTable
                    ' Account details are looked up with code_gb, code_kb, code_tb, code_mb and
                    ' code_t2b, which this method does not set, so they must already hold the
                    ' intended bank before printing. In this view, code_sh and code_b are matched
                    ' through Expr1 and Expr2.
                    hesabdtb = objDbfunctions.FunQry("select name_b, name as NSameShobe,shomare_hesab,name_hesab from" & " moshakhasat_bank_show where salmali=" & Trim(set_data.id_salmali.ToString) & _
                      " and  code_g=" & code_gb & " and code_k=" & code_kb & " and code_t=" & code_tb & " and code_m=" & code_mb & " and code_t2=" & code_t2b & _
                        " and code_a='" & set_data.code_a & "'  and Expr1='" & set_data.code_sh & "' and Expr2='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                    ' With no matching account, both parameters are set to empty strings, so the
                    ' report still receives a value for each one. Only the first row is used when
                    ' several match.
                    If hesabdtb.Rows.Count < 1 Then
                        rpt1.SetParameterValue("ShHesab", "")
                        rpt1.SetParameterValue("NameHesab", "")
                    Else
                        rpt1.SetParameterValue("ShHesab", Trim(hesabdtb.Rows(0).Item("shomare_hesab").ToString))
                        rpt1.SetParameterValue("NameHesab", Trim(hesabdtb.Rows(0).Item("name_hesab").ToString))
                    End If


                    rpt1.SetParameterValue("Tedad", t8.Text.Trim)
                    rpt1.SetParameterValue("tarikh", mah_sal)
                    rpt1.SetParameterValue("name_sh", set_data.name_shercat)
                    ' Unlike the per-bank branches, this formula has no bank-code terms, so every
                    ' bank for the record appears in the single report.
                    rpt1.RecordSelectionFormula = "{nagde_vagozari_daryafty1.salmali}=" & Val(set_data.id_salmali) & " and {nagde_vagozari_daryafty1.code}=" & Val(t1.Text) & " and {nagde_vagozari_daryafty1.code_a}='" & set_data.code_a & "'  and {nagde_vagozari_daryafty1.code_sh}='" & set_data.code_sh & "' and {nagde_vagozari_daryafty1.code_b}='" & set_data.code_b & "' and {nagde_vagozari_daryafty1.code_da}='" & set_data.code_da & "' and {nagde_vagozari_daryafty1.code_dy}='" & set_data.code_dy & "' "

                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt1
                    Form_gozaresh.ShowDialog()
                    rpt1.Close()
                    ' Any failure in this branch, including the account query, is silently
                    ' ignored. Unlike layout 0, no message is shown.
                    rpt1.Dispose()
                Catch ex As Exception
                End Try
            Else
                ' list_bankriz takes only the period label and the company name. The selection
                ' formula is the same as the NoeMali 4 case.
                Dim rpt1 As New list_bankriz
                chap_samat = True
                seting(rpt1)
                Try
                    Dim mah_sal As String
                    If Trim(TSal.Text) = "" Or Trim(TMah.Text) = "" Then
                        mah_sal = DateFunction.set_name_mah(Val(Mid(t2.Text, 6, 2))) + " ماه سال " & Mid(t2.Text, 1, 4)
                    Else
                        mah_sal = Trim(TMah.Text) & " سال " & TSal.Text
                    End If

                    rpt1.SetParameterValue("tarikh", mah_sal)
                    rpt1.SetParameterValue("name_sh", set_data.name_shercat)
                    rpt1.RecordSelectionFormula = "{nagde_vagozari_daryafty1.salmali}=" & Val(set_data.id_salmali) & " and {nagde_vagozari_daryafty1.code}=" & Val(t1.Text) & " and {nagde_vagozari_daryafty1.code_a}='" & set_data.code_a & "'  and {nagde_vagozari_daryafty1.code_sh}='" & set_data.code_sh & "' and {nagde_vagozari_daryafty1.code_b}='" & set_data.code_b & "' and {nagde_vagozari_daryafty1.code_da}='" & set_data.code_da & "' and {nagde_vagozari_daryafty1.code_dy}='" & set_data.code_dy & "' "

                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt1
                    Form_gozaresh.ShowDialog()
                    rpt1.Close()
                    rpt1.Dispose()
                Catch ex As Exception
                End Try
            End If
        End If
        ' Layout 2 repeats the per-bank loop of layout 0 with list_bankR. Its errors are swallowed
        ' without a message.
        If sheklChaphsat = 2 Then
            Dim dtb_shobab As DataTable = New DataTable
            dtb_shobab = objDbfunctions.FunQry(" SELECT DISTINCT code_g_bankr,code_k_bankr, code_m_bankr, code_t_bankr, code_t2_bankr   FROM          nagde_vagozari_bank where  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code='" & Val(t1.Text) & "'", ClsFunction.DataType.DataTable)
            NextPrint = True
            For i As Integer = 0 To dtb_shobab.Rows.Count - 1
                Dim rpt1 As New list_bankR
                chap_samat = True
                seting(rpt1)
                Try
                    rpt1.SetParameterValue("tarikh", Trim(t2.Text))
                    rpt1.SetParameterValue("name_sh", set_data.name_shercat)
                    rpt1.RecordSelectionFormula = "{nagde_vagozari_daryafty1.salmali}=" & Val(set_data.id_salmali) & " and {nagde_vagozari_daryafty1.code}=" & Val(t1.Text) & " and {nagde_vagozari_bank_show.code_g_bankr}=" & Val(dtb_shobab.Rows(i).Item(0).ToString) & "and {nagde_vagozari_bank_show.code_k_bankr}=" & Val(dtb_shobab.Rows(i).Item(1).ToString) & " and {nagde_vagozari_bank_show.code_m_bankr}=" & Val(dtb_shobab.Rows(i).Item(2).ToString) & " and {nagde_vagozari_bank_show.code_t_bankr}=" & Val(dtb_shobab.Rows(i).Item(3).ToString) & " and {nagde_vagozari_bank_show.code_t2_bankr}=" & Val(dtb_shobab.Rows(i).Item(4).ToString) & " and {nagde_vagozari_daryafty1.code_a}='" & set_data.code_a & "'  and {nagde_vagozari_daryafty1.code_sh}='" & set_data.code_sh & "' and {nagde_vagozari_daryafty1.code_b}='" & set_data.code_b & "' and {nagde_vagozari_daryafty1.code_da}='" & set_data.code_da & "' and {nagde_vagozari_daryafty1.code_dy}='" & set_data.code_dy & "' "
                    ' Same early exit as layout 0. The check comes after seting and parameter
                    ' setup, so that work is done even for a report that is skipped.
                    If NextPrint = False Then Exit For
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt1
                    Form_gozaresh.ShowDialog()
                    rpt1.Close()
                    rpt1.Dispose()
                Catch ex As Exception
                End Try
            Next
        End If


        ' Layout 3 is the whole-record report using list_bankrizR, with the same period-label rule
        ' as layout 1. It has no NoeMali distinction.
        If sheklChaphsat = 3 Then

            Dim rpt1 As New list_bankrizR


            chap_samat = True
            seting(rpt1)
            Try
                Dim mah_sal As String
                If Trim(TSal.Text) = "" Or Trim(TMah.Text) = "" Then
                    mah_sal = DateFunction.set_name_mah(Val(Mid(t2.Text, 6, 2))) + " ماه سال " & Mid(t2.Text, 1, 4)
                Else
                    mah_sal = Trim(TMah.Text) & " سال " & TSal.Text
                End If

                rpt1.SetParameterValue("tarikh", mah_sal)
                rpt1.SetParameterValue("name_sh", set_data.name_shercat)
                rpt1.RecordSelectionFormula = "{nagde_vagozari_daryafty1.salmali}=" & Val(set_data.id_salmali) & " and {nagde_vagozari_daryafty1.code}=" & Val(t1.Text) & " and {nagde_vagozari_daryafty1.code_a}='" & set_data.code_a & "'  and {nagde_vagozari_daryafty1.code_sh}='" & set_data.code_sh & "' and {nagde_vagozari_daryafty1.code_b}='" & set_data.code_b & "' and {nagde_vagozari_daryafty1.code_da}='" & set_data.code_da & "' and {nagde_vagozari_daryafty1.code_dy}='" & set_data.code_dy & "' "

                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt1
                Form_gozaresh.ShowDialog()
                rpt1.Close()
                rpt1.Dispose()
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' The toolbar button only starts print_list. The layout choice happens inside it.
        print_list()
    End Sub

    Private Sub تعریفحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابToolStripMenuItem.Click
        ' Disposing after ShowDialog discards the default form instance, so the next menu click
        ' gets a newly created form rather than reusing the old state.
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub

    Private Sub تعریفحسابوابستهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابوابستهToolStripMenuItem.Click
        Form_tarif_hasab_Vabaste.ShowDialog()
        Form_tarif_hasab_Vabaste.Dispose()
    End Sub

    Private Sub t4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t4.KeyPress
        ' Only digit characters and Backspace (Chr(8)) get through. Any other key is replaced with
        ' Chr(0), which cancels it. This does not affect text set in code.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = Chr(Keys.Back) Then e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBoxX15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX15.TextChanged

    End Sub

    Private Sub چاپToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپToolStripMenuItem.Click
        ' Val(t3.Text) = Nothing compares the number with 0, so empty, non-numeric or zero text
        ' counts as nothing saved and stops the print.
        If Val(t3.Text) = Nothing Then
            Pmsgbox.ShowMessage(1, "فرم مورد نظر ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            ' If CurrentCell is Nothing, reading Selected throws. The Catch turns that into the
            ' same select-a-row message, so both cases end the handler before printing.
            If DataGridView1.CurrentCell.Selected = False Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        Try


            ' noeprinttaki is set to 1 both before and after print, so it is 1 after a normal
            ' return even if print changed it. If print throws, the second assignment is skipped.
            noeprinttaki = 1
            ' The values come from grid columns 27 and 37 through 41 of the current row, each
            ' turned into a number by Val. An empty cell whose Value is Nothing throws on ToString
            ' and is silently swallowed, so nothing is printed.
            print(Val(DataGridView1.CurrentRow.Cells(27).Value.ToString), Val(DataGridView1.CurrentRow.Cells(37).Value.ToString), Val(DataGridView1.CurrentRow.Cells(38).Value.ToString), Val(DataGridView1.CurrentRow.Cells(39).Value.ToString), Val(DataGridView1.CurrentRow.Cells(40).Value.ToString), Val(DataGridView1.CurrentRow.Cells(41).Value.ToString))


            noeprinttaki = 1

        Catch ex As Exception

        End Try
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
        Catch ex As Exception
        End Try
    End Sub


End Class
