' Two toolbar handlers turn the rows of DataGridView1 into a printed report. The first clears the
' fish_hogog table in dshame and calls print_fishHame once per data row. It then binds a
' rep_fish_hogogHame report to dshame, fills its parameters from fields on
' G_Frm_M_gozaresh_Hogog01a, and shows it modally in Form_gozaresh. The second calls print_fish
' for one chosen row. Any exception is reported through ShowMessage.
Imports CrystalDecisions.CrystalReports.Engine
Imports TextboxX_fensaroAll
Imports Janus.Data
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try

            ' More than two rows are required because the loop skips row 0 and the last row. With
            ' 5 rows, i takes the values 1, 2 and 3.
            If DataGridView1.Rows.Count > 2 Then


                Try
                    ' Clearing the table first means the report carries only the rows added during
                    ' this click, not rows left over from an earlier one.
                    dshame.Tables("fish_hogog").Rows.Clear()

                    For i As Integer = 1 To DataGridView1.Rows.Count - 2

                        print_fishHame(i, "hame", True)
                    Next
                    Dim rep As New rep_fish_hogogHame
                    seting(rep)
                    rep.SetDataSource(dshame)
                    rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                    ' SelectedIndex is zero-based, so adding 1 gives the month number passed to
                    ' set_name_mah. Index 0 becomes 1.
                    rep.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
                    rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
                    ' When NoeMali is 3, the shercat parameter is built from the TDeh text with a
                    ' fixed prefix instead of from name_shercat.
                    If NoeMali = 3 Then
                        rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
                    Else
                        rep.SetParameterValue("shercat", Trim(name_shercat))
                    End If
                    ' If CheckBx2 is checked, the date parameter is left blank. Otherwise it is
                    ' built from dRemoteDate through tabdil.
                    If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
                        rep.SetParameterValue("tarikh", "")
                    Else
                        rep.SetParameterValue("tarikh", (tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)))
                    End If
                    ' The payment amount is fixed at 0. If tabdel_harf(0) throws, kol_prdakhti
                    ' stays an empty string and the report still runs.
                    rep.SetParameterValue("mablag_pardakhty", 0)
                    Dim sharh_hesab As String = ""
                    Dim kol_prdakhti As String = ""
                    Try
                        kol_prdakhti = tabdel_harf(0)
                    Catch ex As Exception

                    End Try
                    rep.SetParameterValue("mablag_pardakhty_ba_horof", kol_prdakhti)
                    ' Only this one name_shercat value gets the short account-number text. Since
                    ' sharh_hesab is never assigned, that text ends empty, and so does the account
                    ' part of the longer sentence.
                    If name_shercat = "شهرداری قصابه" Then
                        rep.SetParameterValue("sharh", " شماره حساب " & sharh_hesab)
                    Else
                        rep.SetParameterValue("sharh", "مبلغ " & kol_prdakhti & " حقوق مزایای ماه " & set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.C1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & sharh_hesab & " واریز شد")

                    End If


                    rep.SetParameterValue("code_p", "")
                    rep.SetParameterValue("name_p", "")
                    If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
                        rep.SetParameterValue("NoeNarafzar", "3")
                    Else
                        rep.SetParameterValue("NoeNarafzar", "1")
                    End If
                    ' Index 2 of C2 selects the alternate Noe title; every other index uses the
                    ' default title.
                    If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
                        rep.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
                    Else
                        rep.SetParameterValue("Noe", "فیش حقوق ماه")
                    End If

                    Try
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                        Form_gozaresh.ShowDialog()
                    Catch ex As Exception
                        ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Finally
                        ' Finally closes and disposes the report whether or not showing it
                        ' succeeded.
                        rep.Close()
                        rep.Dispose()
                    End Try
                Catch ex As Exception
                    ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End If
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Public Sub ToolStripButton4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try


            ' Printing needs exactly one selected row, more than two rows in the grid, and a
            ' current row that is not the grid's last row. The current row index is then passed to
            ' print_fish.
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 AndAlso Not DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                print_fish(DataGridView1.CurrentCell.RowIndex, "taki", False)
            Else
                ' When the form is not visible, row 1 is printed without needing a selection.
                If DataGridView1.Rows.Count > 0 And Visible = False Then
                    print_fish(1, "taki", False)
                Else
                    ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub



End Class
