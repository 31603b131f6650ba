' Prints slips for rows of DataGridView1 from two menu items. The all-rows handler calls
' print_fishHame3 for each inner grid row to fill the "fish_hogog" table of dshame. It then binds
' that data set to a rep_fish_hogogHame4 report, takes parameter values from the controls of
' G_Frm_M_gozaresh_Hogog01a, and shows the report modally in the shared Form_gozaresh viewer. The
' single-row handler checks the selection, then passes the current row index to print_fishA5.
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

#Region "Private Sub همه پرسنل فرمت 2"


    Private Sub همهپرسنلفرمت2ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles همهپرسنلفرمت2ToolStripMenuItem.Click
        ' At least three rows are needed so the loop below runs once or more.
        If DataGridView1.Rows.Count > 2 Then

            Try
                ' Emptied first so the report's data source holds only what this run's loop
                ' produces.
                dshame.Tables("fish_hogog").Rows.Clear()
                ' Skips row 0 and the last grid row: with 5 rows, indices 1, 2 and 3 are printed.
                For i As Integer = 1 To DataGridView1.Rows.Count - 2
                    print_fishHame3(i, "hame", True)
                Next


                Dim objReportC As New rep_fish_hogogHame4

                rep_set.seting(objReportC)
                ' Bound only after the loop has finished filling dshame.
                objReportC.SetDataSource(dshame)
                objReportC.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                objReportC.SetParameterValue("mah", Trim(DateFunction.set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
                objReportC.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
                ' When NoeMali is 3, the company parameter is built from a fixed prefix and TDeh;
                ' otherwise name_shercat is used.
                If set_narmafzar.NoeMali = 3 Then objReportC.SetParameterValue("shercat", "دهیاری " + Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text)) Else objReportC.SetParameterValue("shercat", Trim(name_shercat))
                ' Checking CheckBx2 prints the slip with a blank date; otherwise dRemoteDate is
                ' converted to a Shamsi date string.
                If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
                    objReportC.SetParameterValue("tarikh", "")
                Else
                    objReportC.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
                End If

                objReportC.SetParameterValue("mablag_pardakhty", 0)
                Dim horof As String = ""
                Dim shmare_hesab As String = ""

                Try
                    ' The amount is fixed at 0, so this converts 0 to words; if the call throws,
                    ' horof stays empty.
                    horof = DateFunction.tabdel_harf(0)
                Catch ex As Exception
                End Try


                objReportC.SetParameterValue("mablag_pardakhty_ba_horof", horof)
                ' shmare_hesab is never assigned in this method, so the account number in this
                ' text is empty.
                objReportC.SetParameterValue("sharh", "مبلغ " + horof + " حقوق مزایای ماه " + DateFunction.set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) + " سال" & (Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text)) + "به شماره حساب" + shmare_hesab + " واریز شد")
                objReportC.SetParameterValue("code_p", "")
                objReportC.SetParameterValue("name_p", "")
                If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
                    objReportC.SetParameterValue("NoeNarafzar", "3")
                Else
                    objReportC.SetParameterValue("NoeNarafzar", "1")
                End If

                ' Only index 2 of C2 switches to the alternative slip title.
                If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
                    objReportC.SetParameterValue("Noe", "فیش معوقه حقوق ماه")

                Else
                    objReportC.SetParameterValue("Noe", "فیش حقوق ماه")
                End If

                ' Any error while showing the report ends the print with an error message.
                Try


                    Form_gozaresh.CrystalReportViewer1.ReportSource = objReportC

                    Form_gozaresh.ShowDialog()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Finally
                    ' Runs whether or not the viewer failed, detaching the report from the shared
                    ' viewer before closing and disposing it.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    objReportC.Close()
                    objReportC.Dispose()
                End Try
            Catch ex As Exception
                ' Catches failures from clearing the table, filling rows or setting report
                ' parameters.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub


#End Region
#Region "Private Sub یک پرسنل A5"

    Private Sub یکپرسنلA5ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles یکپرسنلA5ToolStripMenuItem.Click
        Try
            ' Requires exactly one selected row, at least three rows, and a current cell that is
            ' not on the last row. A missing current cell throws and is reported by the Catch
            ' below.
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 AndAlso DataGridView1.CurrentCell.RowIndex <> DataGridView1.Rows.Count - 1 Then

                print_fishA5(DataGridView1.CurrentCell.RowIndex, "taki", False)
            Else
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
#End Region
End Class
