' Prints a request report for the selected voucher row and opens a copy dialog from the toolbar.
' The print handler checks, in order, that the voucher is registered, that a row is selected and
' that it has a positive amount. It then loads the matching article from Sanad2Del using filters
' from set_data, the grid and TextBox1. It fills one of two report layouts, chosen by
' formatDarkhastSanad, and shows it modally in Form_gozaresh. Any exception appears as a message
' box.
Imports Microsoft.Office.Interop
Imports bravara.reppclas
Imports calriro.ClsFormatNumber
Imports DevComponents.DotNetBar
Imports miritor.Pmsgbox

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    #Region "شرح خواهی سند صورت حسابداری   "
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            ' CheckBox2 must be ticked. Otherwise the error names the number typed in TextBox1 and
            ' the handler stops before touching the grid or database.
            If (Not CheckBox2.Checked) Then
                Pmsgbox.ShowMessage(1, "سند شماره " + TextBox1.Text + " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' If the grid is empty or sh is False, the handler ends with no message at all.
            If (DataGridView1.Rows.Count > 0 And sh = True) Then
                Try
                    ' With no current cell, reading CurrentCell.Selected throws, so the catch
                    ' shows the same select-a-row error.
                    If (DataGridView1.CurrentCell.Selected = False) Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                Try
                    ' Column 12 is read as a Boolean into chek, and a value that cannot convert,
                    ' such as DBNull or text, falls back to False.
                    chek = CBool(DataGridView1.CurrentRow.Cells(12).Value)
                Catch ex As Exception
                    chek = False
                End Try

                ' A blank or null amount in column 5 counts as no amount, so nothing is printed.
                If (Convert.ToString(DataGridView1.CurrentRow.Cells(5).Value).Trim <> "" AndAlso CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0) Then
                    Dim dtshar As New DataTable
                    ' The row is matched on fiscal year, the five codes from set_data (single
                    ' quotes doubled), r from column 17 and code_s from TextBox1. Val keeps only
                    ' leading digits, so a TextBox1 of "12a" searches code_s=12 and non-numeric
                    ' text gives 0.
                    dtshar = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh,sharh_articl from Sanad2Del where salmali=" + set_data.id_salmali.ToString + " and code_a='" + Replace(set_data.code_a, "'", "''") + "'  and code_sh='" + Replace(set_data.code_sh, "'", "''") + "' and code_b='" + Replace(set_data.code_b, "'", "''") + "' and code_da='" + Replace(set_data.code_da, "'", "''") + "' and code_dy='" + Replace(set_data.code_dy, "'", "''") + "'  and r=" + CStr(Val(DataGridView1.CurrentRow.Cells(17).Value.ToString)) + " and code_s=" + CStr(Val(TextBox1.Text)) + "", ClsFunction.DataType.DataTable)

                    ' Only the first returned row feeds the report, and no match means nothing is
                    ' printed and no message shown.
                    If (dtshar.Rows.Count > 0) Then

                        ' Only the values 0 and 1 produce a report. Any other formatDarkhastSanad
                        ' value skips printing silently.
                        If (formatDarkhastSanad = 0) Then
                            Dim report As New DarkhastAlalhesab
                            ' chap_samat is set before rep_set.seting(report) is called, in both
                            ' layouts.
                            chap_samat = True
                            rep_set.seting(report)
                            report.SetParameterValue("date", Trim(dtshar.Rows(0)("dae_ch").ToString))
                            report.SetParameterValue("mab_a", Trim(dtshar.Rows(0)("mab_bas").ToString))
                            ' The words parameter is built from the same trimmed mab_bas text as
                            ' mab_a, so both always describe one amount.
                            report.SetParameterValue("mab_h", DateFunction.mablaghorofi(Trim((dtshar.Rows(0)("mab_bas").ToString))))
                            report.SetParameterValue("sh_chek", Trim(dtshar.Rows(0)("shomare").ToString))
                            ' These three parameters are always sent empty, so the report shows
                            ' nothing for them.
                            report.SetParameterValue("name_b", "")
                            report.SetParameterValue("shobe", "")
                            report.SetParameterValue("shomare", "")
                            report.SetParameterValue("darvagh", Trim(dtshar.Rows(0)("vagh").ToString))
                            report.SetParameterValue("babat", Trim(dtshar.Rows(0)("sharh_articl").ToString))
                            report.SetParameterValue("sherkat", set_data.name_shercat)
                            report.SetParameterValue("ShSanad", TextBox1.Text.Trim())
                            report.SetParameterValue("dates", TextBox2.Text.Trim())
                            ' ShowDialog blocks until the viewer is closed, so the handler returns
                            ' only after the user dismisses the report.
                            Form_gozaresh.CrystalReportViewer1.ReportSource = report
                            Form_gozaresh.ShowDialog()
                        End If

                        If (formatDarkhastSanad = 1) Then
                            ' This layout takes the same parameters as the first one plus sharh.
                            Dim report As New DarkhastAlalhesab2
                            chap_samat = True
                            rep_set.seting(report)
                            report.SetParameterValue("date", Trim(dtshar.Rows(0)("dae_ch").ToString))
                            report.SetParameterValue("mab_a", Trim(dtshar.Rows(0)("mab_bas").ToString))
                            report.SetParameterValue("mab_h", DateFunction.mablaghorofi(Trim((dtshar.Rows(0)("mab_bas").ToString))))
                            report.SetParameterValue("sh_chek", Trim(dtshar.Rows(0)("shomare").ToString))
                            report.SetParameterValue("name_b", "")
                            report.SetParameterValue("shobe", "")
                            report.SetParameterValue("shomare", "")
                            report.SetParameterValue("darvagh", Trim(dtshar.Rows(0)("vagh").ToString))
                            report.SetParameterValue("babat", Trim(dtshar.Rows(0)("sharh_articl").ToString))
                            report.SetParameterValue("sherkat", set_data.name_shercat)
                            report.SetParameterValue("ShSanad", TextBox1.Text.Trim())
                            report.SetParameterValue("dates", TextBox2.Text.Trim())
                            ' sharh is set only here, so TextBox3's text appears only in the
                            ' second layout.
                            report.SetParameterValue("sharh", TextBox3.Text.Trim())
                            Form_gozaresh.CrystalReportViewer1.ReportSource = report
                            Form_gozaresh.ShowDialog()
                        End If

                    End If
                End If
            End If

        Catch ex As Exception
            ' Failures from the query, CDec or report setup all end up here and show only the
            ' exception message.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the copy-selection dialog only when the grid holds at least one row. Errors from the
    ''' dialog are caught and ignored without a message.
    ''' </summary>
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        Try
            If (DataGridView1.Rows.Count < 1) Then
                Pmsgbox.ShowMessage(1, "لطفا سند مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Focus returns to TextBox1 so the user can enter a voucher number before trying
                ' again.
                TextBox1.Focus()
                Exit Sub
            End If
            Form_entakhab_shand_aCopy.ShowDialog()

        Catch ex As Exception
        End Try

    End Sub
#End Region

End Class
