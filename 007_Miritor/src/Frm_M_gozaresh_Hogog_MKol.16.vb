' Prints payroll slips for the rows of DataGridView1 and routes several menu items to the form's
' existing print routines. Each bulk handler first clears the "fish_hogog" table in the shared
' dshame dataset, then calls a per-row routine, so dshame must not be cleared between those calls
' and the report binding. It then builds a Crystal report bound to dshame and takes its parameters
' from the controls of G_Frm_M_gozaresh_Hogog01a. Finally it shows the report modally in
' Form_gozaresh and closes and disposes it afterwards.
Imports System.Data.Odbc
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.GridEX
Imports DevComponents.DotNetBar
Imports Microsoft.Office.Interop
Imports calriro
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the grid has more than two rows. The parameters set below are filled the same
    ''' way as in the handler for all personnel without overtime, which differs only in its report
    ''' class and per-row call.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            If DataGridView1.Rows.Count > 2 Then
                Try
                    ' The table is cleared first so that each run starts from an empty table, and
                    ' rows from an earlier print are not mixed into the new report.
                    dshame.Tables("fish_hogog").Rows.Clear()
                    Dim h As Integer
                    ' Skips row 0 and the last row. For example, with Rows.Count = 5 the loop
                    ' calls the routine for h = 1, 2 and 3.
                    For h = 1 To DataGridView1.Rows.Count - 2
                        Call print_fishHame2(h, "hame")

                    Next


                    Dim rep As New rep_fish_hogogHame2
                    rep_set.seting(rep)
                    rep.SetDataSource(dshame)
                    rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                    ' Months are passed as SelectedIndex + 1, so the first combo entry becomes
                    ' month 1 and index 6 becomes month 7.
                    rep.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))

                    rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
                    ' When NoeMali() returns 3, the organisation name is a fixed prefix plus the
                    ' TDeh text. Otherwise it is the stored company name.
                    If set_narmafzar.NoeMali() = 3 Then
                        rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
                    Else
                        rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
                    End If

                    ' A checked CheckBx2 leaves the date blank. Otherwise the date is dRemoteDate
                    ' converted by MiladiToShamsi.tabdil from its year, month and day.
                    If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
                        rep.SetParameterValue("tarikh", "")
                    Else

                        rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
                    End If
                    ' The paid amount is fixed at 0, and shara is never assigned after this, so
                    ' the account number in the description is always empty.
                    rep.SetParameterValue("mablag_pardakhty", 0)
                    Dim shara As String = ""

                    Dim Mablag_ba_horof As String = ""
                    ' If tabdel_harf(0) throws, the error is ignored and the amount in words stays
                    ' an empty string.
                    Try
                        Mablag_ba_horof = tabdel_harf(0)
                    Catch ex As Exception

                    End Try

                    rep.SetParameterValue("mablag_pardakhty_ba_horof", Mablag_ba_horof)
                    ' This is an exact string comparison against the stored company name. A match
                    ' gives a short description containing only the account label. Any other name
                    ' gives a full sentence with the amount in words, month and year.
                    If set_data.name_shercat = "شهرداری dradato" Then
                        rep.SetParameterValue("sharh", " شماره حساب " & shara)
                    Else
                        ' Val(SelectedIndex) + 1 gives the same month number as the "mah"
                        ' parameter above.
                        rep.SetParameterValue("sharh", "مبلغ " & Mablag_ba_horof & " حقوق مزایای ماه " & set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shara & " واریز شد")
                    End If

                    ' The person code and name are blank because this report covers every listed
                    ' row, not one person.
                    rep.SetParameterValue("code_p", "")
                    rep.SetParameterValue("name_p", "")

                    ' CheckBx1 selects "3" and an unchecked box selects "1" for NoeNarafzar.
                    If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
                        rep.SetParameterValue("NoeNarafzar", "3")
                    Else
                        rep.SetParameterValue("NoeNarafzar", "1")
                    End If
                    ' Only combo index 2 selects the alternative slip title. Every other index
                    ' uses the default title.
                    If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
                        rep.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
                    Else
                        rep.SetParameterValue("Noe", "فیش حقوق ماه")
                    End If
                    ' Errors here and in the report setup are shown in a message. The outermost
                    ' block still swallows its own errors.
                    Try
                        ' ShowDialog blocks until the viewer closes, so the Finally block releases
                        ' the report only after the user is done with it.
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                        Form_gozaresh.ShowDialog()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Finally
                        rep.Close()
                        rep.Dispose()
                    End Try

                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Errors from print1 are shown in a message instead of leaving the handler.
    ''' </summary>
    Private Sub فرمت1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت1ToolStripMenuItem.Click

        Try
            Call print1()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub فرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت2ToolStripMenuItem.Click
        Try
            Call print2()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' There is no Try block here, so an exception from print is not caught in this handler.
    ''' </summary>
    Private Sub فرمت3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت3ToolStripMenuItem.Click
        Call print()
    End Sub

    Private Sub فرمت1ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت1ToolStripMenuItem1.Click
        ' The other handler is called with Nothing for both sender and event arguments, so it
        ' receives no source or event data.
        ToolStripButton8_Click(Nothing, Nothing)
    End Sub

    Private Sub فرمت2ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت2ToolStripMenuItem1.Click
        ToolStripButton6_Click(Nothing, Nothing)
    End Sub

    Private Sub یکپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles یکپرسنلToolStripMenuItem.Click
        ToolStripButton4_Click_1(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Follows the same steps as ToolStripButton6_Click. The differences are that each row goes to
    ''' print_fishHame with False as its third argument and the report is rep_fish_hogogHame3.
    ''' </summary>
    Private Sub همهپرسنلبدوناضافهکاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles همهپرسنلبدوناضافهکاریToolStripMenuItem.Click
        Try
            If DataGridView1.Rows.Count > 2 Then
                Try
                    dshame.Tables("fish_hogog").Rows.Clear()
                    Dim h As Integer
                    ' Uses the same row range as the other bulk print: index 1 through Rows.Count
                    ' - 2.
                    For h = 1 To DataGridView1.Rows.Count - 2
                        Call print_fishHame(h, "hame", False)

                    Next


                    Dim rep As New rep_fish_hogogHame3
                    rep_set.seting(rep)
                    rep.SetDataSource(dshame)
                    rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
                    rep.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))

                    rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
                    If set_narmafzar.NoeMali() = 3 Then
                        rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
                    Else
                        rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
                    End If

                    If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
                        rep.SetParameterValue("tarikh", "")
                    Else

                        rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
                    End If
                    ' As in the other bulk print, the amount is 0 and the account text stays
                    ' empty, so the amount in words comes from tabdel_harf(0).
                    rep.SetParameterValue("mablag_pardakhty", 0)
                    Dim shara As String = ""

                    Dim Mablag_ba_horof As String = ""
                    Try
                        Mablag_ba_horof = tabdel_harf(0)
                    Catch ex As Exception

                    End Try

                    rep.SetParameterValue("mablag_pardakhty_ba_horof", Mablag_ba_horof)
                    If set_data.name_shercat = "شهرداری dradato" Then
                        rep.SetParameterValue("sharh", " شماره حساب " & shara)
                    Else
                        rep.SetParameterValue("sharh", "مبلغ " & Mablag_ba_horof & " حقوق مزایای ماه " & set_name_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1) & " سال" & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "به شماره حساب" & shara & " واریز شد")
                    End If

                    rep.SetParameterValue("code_p", "")
                    rep.SetParameterValue("name_p", "")

                    If G_Frm_M_gozaresh_Hogog01a.CheckBx1.Checked = True Then
                        rep.SetParameterValue("NoeNarafzar", "3")
                    Else
                        rep.SetParameterValue("NoeNarafzar", "1")
                    End If
                    If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
                        rep.SetParameterValue("Noe", "فیش معوقه حقوق ماه")
                    Else
                        rep.SetParameterValue("Noe", "فیش حقوق ماه")
                    End If
                    Try
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                        Form_gozaresh.ShowDialog()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Finally
                        ' The report is closed and disposed whether or not showing it failed.
                        rep.Close()
                        rep.Dispose()
                    End Try

                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prints one slip for the current row through print_fishTashim in "taki" mode.
    ''' </summary>
    Private Sub تسهیمبههمهدهیاریهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تسهیمبههمهدهیاریهاToolStripMenuItem.Click
        Try
            ' Both conditions are always evaluated because And does not short-circuit. Exactly one
            ' selected row and more than two grid rows are required. Any other case shows the "not
            ' selected" message.
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then


                ' The last grid row is treated as no selection. For example, with Rows.Count = 4,
                ' current row 3 is rejected and row 2 is printed. Row 0 passes this check, unlike
                ' the bulk loops, which skip it.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                    Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Else

                    ' The grid row index is passed as it is, so print_fishTashim receives the same
                    ' index numbering as the bulk loops.
                    Call print_fishTashim(DataGridView1.CurrentCell.RowIndex, "taki")

                End If
            Else

                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
