' Builds payroll slip reports from the rows of DataGridView1 and shows them in the shared
' Form_gozaresh viewer. Both bulk handlers follow the same path: clear the "fish_hogog" table of
' dshame, fill it row by row through a print_fish helper, bind a Crystal report to dshame, set its
' parameters from the filter controls on G_Frm_M_gozaresh_Hogog01a, show the viewer modally, then
' detach and dispose the report. Most menu items simply forward to toolbar handlers with Nothing
' arguments, so those handlers must not depend on sender or e. One handler instead prints the
' current row alone through print_fishTashim after checking the selection.
Imports System.Data.OleDb
Imports dsh = Miritor.DataSet1
Imports Microsoft.Office.Interop

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Also reached from the second format menu item with Nothing arguments, so sender and e are
    ''' never read here.
    ''' </summary>
    Private Sub ToolStripButton11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Rows 1 through Count - 2 are printed, so row 0 and the last row are skipped; with 5 rows
        ' x runs 1, 2, 3, and with 2 or fewer rows nothing is printed or shown.
        If DataGridView1.Rows.Count > 2 Then
            Try
                ' Cleared first so slips left over from an earlier run are not printed again with
                ' this batch.
                dshame.Tables("fish_hogog").Rows.Clear()
                For x As Integer = 1 To DataGridView1.Rows.Count - 2

                    print_fishHame2(x, "hame")
                Next
                ' The report is created only after the table is filled, because SetDataSource
                ' binds the DataSet as it stands at that point.
                Dim rep_fish As New rep_fish_hogogHame2
                rep_set.seting(rep_fish)
                rep_fish.SetDataSource(dshame)
                rep_fish.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                ' SelectedIndex is zero-based, so index 0 gives month 1; with nothing selected, -1
                ' + 1 passes 0.
                rep_fish.SetParameterValue("mah", Trim(DateFunction.set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
                rep_fish.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
                ' When NoeMali is 3, the "shercat" parameter is a fixed Persian prefix followed by
                ' the TDeh text; otherwise set_data.name_shercat is used.
                If set_narmafzar.NoeMali = 3 Then
                    rep_fish.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
                Else
                    rep_fish.SetParameterValue("shercat", Trim(set_data.name_shercat))
                End If
                ' Checking CheckBx2 leaves the date blank; otherwise dRemoteDate is converted with
                ' MiladiToShamsi.tabdil from its year, month and day.
                If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked Then
                    rep_fish.SetParameterValue("tarikh", "")
                Else
                    rep_fish.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
                End If
                ' The paid amount is fixed at zero for the bulk slip, and the worded amount below
                ' is also derived from zero.
                rep_fish.SetParameterValue("mablag_pardakhty", 0)
                Dim shomare_hesab As String = ""
                Dim abgedad_pardakht As String = ""
                ' If tabdel_harf throws, the error is swallowed and the worded amount stays an
                ' empty string rather than aborting the print.
                Try
                    abgedad_pardakht = DateFunction.tabdel_harf(0)

                Catch ex As Exception

                End Try
                rep_fish.SetParameterValue("mablag_pardakhty_ba_horof", abgedad_pardakht)

                rep_fish.SetParameterValue("sharh", "مبلغ " & abgedad_pardakht & " حقوق مزایای ماه " & DateFunction.set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد")
                ' Person code and name are blank because one report holds every printed row rather
                ' than a single person.
                rep_fish.SetParameterValue("code_p", "")
                rep_fish.SetParameterValue("name_p", "")
                ' CheckBx1 picks the "NoeNarafzar" value "3"; unchecked passes "1".
                If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked Then
                    rep_fish.SetParameterValue("NoeNarafzar", "3")
                Else
                    rep_fish.SetParameterValue("NoeNarafzar", "1")
                End If
                ' Only index 2 of C2 selects the alternative title; any other index, including -1,
                ' gets the default one.
                If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
                    rep_fish.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
                Else
                    rep_fish.SetParameterValue("Noe", "فیش حقوق ماه")
                End If
                ' A viewer failure is shown to the user as an error message.
                Try
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_fish
                    ' ShowDialog blocks until the viewer closes, so the Finally block runs only
                    ' after the user is done with the report.
                    Form_gozaresh.ShowDialog()

                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Finally
                    ' The viewer form is shared, so its source is cleared before Close and Dispose
                    ' to keep it from holding a disposed report for its next use.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    rep_fish.Close()
                    rep_fish.Dispose()
                End Try
            Catch ex As Exception
                ' Catches failures from filling the table or setting parameters, which happen
                ' before the viewer is opened.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If

    End Sub

    Private Sub فرمت1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت1ToolStripMenuItem.Click
        ' Direct call with no checks of its own; print decides what to do when the grid is empty.
        print()
    End Sub

    Private Sub فرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت2ToolStripMenuItem.Click
        print2()
    End Sub

    Private Sub فرمت1ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت1ToolStripMenuItem1.Click
        ' Forwards with Nothing arguments, so ToolStripButton8_Click must not read sender or e.
        ToolStripButton8_Click(Nothing, Nothing)

    End Sub

    Private Sub فرمت2ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت2ToolStripMenuItem1.Click
        ' Runs the bulk print above exactly as the toolbar button does.
        ToolStripButton11_Click_1(Nothing, Nothing)

    End Sub

    Private Sub یکپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles یکپرسنلToolStripMenuItem.Click
        ' Forwards to the single-person handler; its selection checks apply unchanged.
        ToolStripButton1_Click(Nothing, Nothing)

    End Sub

    Private Sub چاپخالیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپخالیToolStripMenuItem.Click
        ' Forwarding keeps menu and toolbar behaviour identical, since only one handler holds the
        ' logic.
        ToolStripButton5_Click(Nothing, Nothing)

    End Sub

    Private Sub پایانکارفردیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles پایانکارفردیToolStripMenuItem.Click
        ToolStripButton6_Click(Nothing, Nothing)

    End Sub

    Private Sub چاپپایانکارکلیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپپایانکارکلیToolStripMenuItem.Click
        ' This target is a ToolStripLabel click handler, called directly even though labels are
        ' not buttons.
        ToolStripLabel1_Click(Nothing, Nothing)

    End Sub

    Private Sub تعرفهانجامکارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعرفهانجامکارToolStripMenuItem.Click
        ToolStripLabel2_Click(Nothing, Nothing)

    End Sub

    Private Sub پایانکارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles پایانکارToolStripMenuItem.Click
        ToolStripLabel3_Click(Nothing, Nothing)

    End Sub

    Private Sub فوقالعادهکاراییToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فوقالعادهکاراییToolStripMenuItem.Click
        ToolStripLabel4_Click(Nothing, Nothing)

    End Sub

    Private Sub چاپلستمابهالتفاوتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپلستمابهالتفاوتToolStripMenuItem.Click
        ' Like the other forwards, no selection or row checks are made here.
        ToolStripButton10_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Same flow and row range as ToolStripButton11_Click_1, except rows are filled by
    ''' print_fishHame with False as its third argument and the report is rep_fish_hogogHame3.
    ''' </summary>
    Private Sub همهپرسنلبدوناضافهکاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles همهپرسنلبدوناضافهکاریToolStripMenuItem.Click
        If DataGridView1.Rows.Count > 2 Then
            Try
                ' Cleared so this report is not mixed with rows left by the other bulk print,
                ' which fills the same table.
                dshame.Tables("fish_hogog").Rows.Clear()
                For x As Integer = 1 To DataGridView1.Rows.Count - 2

                    print_fishHame(x, "hame", False)
                Next
                Dim rep_fish As New rep_fish_hogogHame3
                rep_set.seting(rep_fish)
                rep_fish.SetDataSource(dshame)
                rep_fish.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                rep_fish.SetParameterValue("mah", Trim(DateFunction.set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
                rep_fish.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
                If set_narmafzar.NoeMali = 3 Then
                    rep_fish.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
                Else
                    rep_fish.SetParameterValue("shercat", Trim(set_data.name_shercat))
                End If
                If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked Then
                    rep_fish.SetParameterValue("tarikh", "")
                Else
                    rep_fish.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
                End If
                rep_fish.SetParameterValue("mablag_pardakhty", 0)
                Dim shomare_hesab As String = ""
                Dim abgedad_pardakht As String = ""
                Try
                    abgedad_pardakht = DateFunction.tabdel_harf(0)

                Catch ex As Exception

                End Try
                rep_fish.SetParameterValue("mablag_pardakhty_ba_horof", abgedad_pardakht)

                ' Built exactly as in the other bulk handler; any wording change has to be made in
                ' both places.
                rep_fish.SetParameterValue("sharh", "مبلغ " & abgedad_pardakht & " حقوق مزایای ماه " & DateFunction.set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shomare_hesab & " واریز شد")
                rep_fish.SetParameterValue("code_p", "")
                rep_fish.SetParameterValue("name_p", "")
                If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked Then
                    rep_fish.SetParameterValue("NoeNarafzar", "3")
                Else
                    rep_fish.SetParameterValue("NoeNarafzar", "1")
                End If
                If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
                    rep_fish.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
                Else
                    rep_fish.SetParameterValue("Noe", "فیش حقوق ماه")
                End If
                Try
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep_fish
                    Form_gozaresh.ShowDialog()

                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Finally
                    ' Same shared-viewer cleanup as the other bulk handler.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    rep_fish.Close()
                    rep_fish.Dispose()
                End Try
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If


    End Sub

    Private Sub تسهیمبههمهدهیاریهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تسهیمبههمهدهیاریهاToolStripMenuItem.Click
        Try
            ' Requires exactly one selected row and more than two rows in total; either failure
            ' shows the same "not selected" message.
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
                ' The current cell, not the selected row, decides which row prints; if it sits on
                ' the last row it is rejected as no person chosen.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                    Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else
                    ' The row index is passed as is with "taki"; print_fishTashim handles building
                    ' and showing the output.
                    print_fishTashim(DataGridView1.CurrentCell.RowIndex, "taki")

                End If
            Else
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            End If
        Catch ex As Exception
            ' Any exception from the checks or from print_fishTashim is reported in a message box
            ' instead of propagating.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


End Class
