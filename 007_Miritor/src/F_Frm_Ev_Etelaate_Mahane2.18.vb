' Handles the toolbar, menu and grid events of a monthly payroll entry form. The calculate button
' checks the employment code, the year and the month against the system start date. When earlier
' salary calculations exist, it requires sanad_kol rows for the previous month. It locks the grid
' if sanad2 already holds the current month's entry, then shows the splash dialog in mode 4. The
' filter combo rebuilds NoeMohasebe and reloads the grid through dg_show. Column resizing in
' DataGridView1 is mirrored onto grouped columns of DataGridView2, and the form-level dt table is
' reused as scratch space by several handlers.
Imports MiriTor.DateFunction
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

#Region " محاسبه حقوق "
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' An empty or blank t2 stops the calculation before any query runs.
        If Trim(t2.Text) = "" Then
            ShowMessage(1, "لطفا کد استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Val returns 0 for empty or non-numeric text, so a missing year also fails this check.
        If Val(t3.Text) < 1300 Then
            ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Rejects a year before sal_system, or the same year with a month before mah_system. The
        ' month is SelectedIndex + 1 because the combo index starts at zero.
        If set_data.sal_system > Val(t3.Text) Or (set_data.sal_system = Val(t3.Text) And set_data.mah_system > Val(c1.SelectedIndex + 1).ToString) Then
            ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t3.Focus()
            Exit Sub
        End If

        Dim dtSanadMah As New DataTable
        ' Finds earlier calculations for this employment code within the current company keys: any
        ' earlier year, or the same year with an earlier month. Example: year 1401 with
        ' SelectedIndex 4 (month 5) matches months 1 to 4 of 1401 and every month of earlier
        ' years.
        dtSanadMah = objDbfunctions.FunQry(" select * from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "' " & _
               " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
               "  and ((sal_jari=" & Val(t3.Text) & " and mah_jari<" & Val(c1.SelectedIndex) + 1 & " )or sal_jari<" & Val(t3.Text) & ")  ", ClsFunction.DataType.DataTable)
        ' Builds day 10 of the selected month, converts it to Gregorian, steps back one month and
        ' converts it back, which yields a date in the previous month. Day 10 exists in every
        ' month, so DateAdd never clamps the day, and a first month rolls back into the prior
        ' year.
        Dim day As Date = DateAdd(DateInterval.Month, -1, CDate(shamsi_to_miliadi.tabdil(Trim(t3.Text) & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "/10")))
        Dim tar As String = MiladiToShamsi.tabdil(day.Year, day.Month, day.Day)
        If dtSanadMah.Rows.Count > 0 Then
            ' Characters 1 to 4 and 6 to 7 of tar are read as year and month, which assumes a
            ' four-digit year followed by a separator. Example: tar "1400/02/10" with t1 = 25
            ' gives "shr_1400_02_25".
            Dim noe_atf = Trim("shr_" & Mid(tar, 1, 4) & "_" & Mid(tar, 6, 2) & "_" & Trim(t1.Text))
            dt = objDbfunctions.FunQry("select code_s,date_s,sharh_articl,code_h,name_t as name_h ,mab_bad as bad,mab_bas as bas,code_g,code_k,code_m,code_t from sanad_kol where noe_atf='" & Replace(noe_atf, "'", "''") & "'" & _
                    "and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                    "   order by r ", ClsFunction.DataType.DataTable)
            ' The previous month's entries are demanded only when earlier calculations exist and
            ' both SabtHogogBadon flags are False.
            If dt.Rows.Count < 1 And SabtHogogBadonSanadMAhGAbl = False And SabtHogogBadonSanadMAhGAblEstekhdam = False Then
                ShowMessage(1, "برای ماه قبل سند ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
        End If


        ' Unlocks the grid and the copy menu first, so a lock set while viewing another month does
        ' not carry over.
        DataGridView1.ReadOnly = False
        کپیبهسایرپرسنلToolStripMenuItem.Enabled = True
        ' When NoeMali is nonzero and sanad2 already holds the current month's shr_ key for this
        ' employee, the grid becomes read-only and copying to other staff is disabled.
        If set_narmafzar.NoeMali <> 0 Then
            Dim noe_atf = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
            Dim noe_atf2 = Trim("sph_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString)
            dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & Replace(noe_atf, "'", "''") & "' and code_a='" & set_data.code_a & "' " & _
                    " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                    "  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                DataGridView1.ReadOnly = True
                کپیبهسایرپرسنلToolStripMenuItem.Enabled = False
            End If
        End If


        ' noe is set before the modal ShowDialog so the value is in place while the dialog runs.
        ' The form is disposed once it closes.
        SplashScreen1.noe = 4
        SplashScreen1.ShowDialog()
        SplashScreen1.Dispose()
    End Sub
#End Region

#Region " ایجاد تغییر در لیست چهارستونی"
    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll1.TextChanged
        ' A lone "0" is cleared so the box shows empty instead of zero.
        If Trim(TextboxX_fensaroAll1.Text) = "0" Then
            TextboxX_fensaroAll1.Clear()
        End If
    End Sub

#End Region

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
    End Sub
    Private Sub Combobox_fensaro1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combobox_fensaro1.SelectedIndexChanged
        ' Index 0 leaves the filter empty, which shows everyone. Index 1 keeps code_p values that
        ' already have a calculation for the chosen year and month, and index 2 keeps those
        ' without one. The text starts with " and " so it can be appended to an existing WHERE
        ' clause.
        NoeMohasebe = ""
        If Combobox_fensaro1.SelectedIndex = 1 Then
            NoeMohasebe = " and code_p in(select code_p from p_M_Mohasebe_Hogog where sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " )  "
        End If
        If Combobox_fensaro1.SelectedIndex = 2 Then
            NoeMohasebe = " and code_p not in (select code_p from p_M_Mohasebe_Hogog where sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " )  "
        End If
        dg_show()

    End Sub

    Private Sub DataGridView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged
        Try
            ' Widths are summed per group, keyed by the first character of each visible column
            ' name. The match is case-sensitive, and any other prefix counts toward cash.
            Dim kosorat As Integer = 0
            Dim sayerkasoorat As Integer = 0
            Dim anvakhatime As Integer = 0
            Dim eztrari As Integer = 0
            Dim cash As Integer = 0
            If DataGridView1.Rows.Count > 0 Then
                For i = 0 To DataGridView1.Columns.Count - 1
                    If DataGridView1.Columns(i).Visible = True Then
                        Select Case Mid(DataGridView1.Columns(i).Name, 1, 1)
                            Case "k"
                                ' Example: visible k columns of width 80 and 60 make the k1
                                ' summary column 140 wide.
                                kosorat = kosorat + DataGridView1.Columns(i).Width

                            Case "M"

                                sayerkasoorat = sayerkasoorat + DataGridView1.Columns(i).Width

                            Case "C"

                                anvakhatime = anvakhatime + DataGridView1.Columns(i).Width

                            Case "t"

                                eztrari = eztrari + DataGridView1.Columns(i).Width
                            Case Else
                                cash = cash + DataGridView1.Columns(i).Width
                        End Select
                    End If
                Next

                Try
                    ' Each summary column in DataGridView2 takes the total width of its group, so
                    ' the group headers line up over DataGridView1. If any named column is
                    ' missing, the exception skips the remaining assignments without notice.
                    DataGridView2.Columns("AColumn3").Width = cash
                    DataGridView2.Columns("k" & 1).Width = kosorat
                    DataGridView2.Columns("M" & 2).Width = sayerkasoorat
                    DataGridView2.Columns("C" & 3).Width = anvakhatime
                    DataGridView2.Columns("t" & 4).Width = eztrari
                    ' Groups with zero total width are hidden, while k1 and AColumn3 stay visible.
                    If sayerkasoorat = 0 Then DataGridView2.Columns("M" & 2).Visible = False Else DataGridView2.Columns("M" & 2).Visible = True
                    If anvakhatime = 0 Then DataGridView2.Columns("C" & 3).Visible = False Else DataGridView2.Columns("C" & 3).Visible = True
                    If eztrari = 0 Then DataGridView2.Columns("t" & 4).Visible = False Else DataGridView2.Columns("t" & 4).Visible = True
                Catch ex As Exception

                End Try

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub کپیازماههایقبلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کپیازماههایقبلToolStripMenuItem.Click
        ' Val of an empty or zero box gives 0, which blocks copying.
        If Val(TextboxX_fensaroAll1.Text) = 0 Then
            ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Only columns from index 14 onward can be copied. With no current cell, CurrentCell
            ' is Nothing and the resulting exception shows the same message.
            If DataGridView1.CurrentCell.ColumnIndex < 14 Then
                ShowMessage(1, "لطفا ستون مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            ShowMessage(1, "لطفا ستون مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_estakhdam='" & Val(t1.Text) & "' " & _
               "       AND sal_jari='" & Val(t3.Text) & "'  and  mah_jari='" & Val(c1.SelectedIndex + 1).ToString & "'   ", ClsFunction.DataType.DataTable)
        ' Copying is refused when this employment code already has a calculation for the chosen
        ' year and month, unless BSH is nonzero.
        If dt.Rows.Count > 0 And Fensaro.set_data.BSH = 0 Then
            ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        F_Frm_Ev_Etelaate_MahaneCopy1.ShowDialog()


    End Sub

    Private Sub DataGridView1_Layout(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles DataGridView1.Layout


    End Sub

    Private Sub ToolStripButton6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Export runs only when the grid has at least one row.
        If DataGridView1.Rows.Count > 0 Then
            ClsFunction.ExportToExceldgolde(DataGridView1)
        End If
    End Sub
End Class
