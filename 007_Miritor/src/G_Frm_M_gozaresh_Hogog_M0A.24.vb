' Prints one combined pay-slip report for the grid rows. It clears the "fish_hogog" table in
' dshame, refills it through print_fishHame for each row, then binds dshame to a new
' rep_fish_hogogHame. It sets the report's parameters from controls on G_Frm_M_gozaresh_Hogog01a
' and shows the report in the Form_gozaresh dialog.
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
     
        ' The loop below covers indexes 1 through Count-2, skipping the first and last grid rows,
        ' so with three rows only row 1 is printed.
        If DataGridView1.Rows.Count > 2 Then
            Try
                ' Clearing first stops rows from an earlier print from staying in the report data.
                dshame.Tables("fish_hogog").Rows.Clear()
                For i As Integer = 1 To DataGridView1.Rows.Count - 2
                    print_fishHame(i, "hame", True)
                Next i
             
                Dim rep As New rep_fish_hogogHame
                rep_set.seting(rep)
                rep.SetDataSource(dshame)
                rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                ' SelectedIndex is zero-based, so adding 1 gives the month number: index 0 becomes
                ' "1".
                rep.SetParameterValue("mah", Trim(DateFunction.set_name_mah(CStr(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))))
                rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
                If set_narmafzar.NoeMali = 3 Then
                    rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
                Else
                    rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
                End If
                If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
                    rep.SetParameterValue("tarikh", "")
                Else
                    ' The date printed is dRemoteDate converted to a Shamsi date, unless CheckBx2
                    ' blanks it.
                    rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
                End If

                rep.SetParameterValue("mablag_pardakhty", 0)
                Dim hesabBank As String = ""
                Dim mb As String = ""
                Try
                    ' If tabdel_harf throws, mb stays empty, and that empty text is used in both
                    ' parameters below.
                    mb = DateFunction.tabdel_harf(0)
                Catch ex As Exception
                End Try
                rep.SetParameterValue("mablag_pardakhty_ba_horof", mb)
                rep.SetParameterValue("sharh", "مبلغ " & mb & " حقوق مزایای ماه " & DateFunction.set_name_mah(CStr(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & hesabBank & " واریز شد")
                rep.SetParameterValue("code_p", "")
                rep.SetParameterValue("name_p", "")
                If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
                    rep.SetParameterValue("NoeNarafzar", "3")
                Else
                    rep.SetParameterValue("NoeNarafzar", "1")
                End If
                ' Only index 2 selects the arrears title; every other index prints the ordinary
                ' slip title.
                If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
                    rep.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
                Else
                    rep.SetParameterValue("Noe", "فیش حقوق ماه")
                End If

                Try
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                    Form_gozaresh.ShowDialog()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                    ' The report is detached from the viewer before it is closed and disposed,
                    ' even when the dialog throws.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    rep.Close()
                    rep.Dispose()
                End Try


            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub
End Class
