' Handles the toolbar and menu actions of a salary grid: printing pay slips for one row or a run
' of rows through print_fish2, showing how a chosen amount was calculated, and printing a worker
' certificate report. Each action reads DataGridView1's current row and column. The calculation
' and certificate actions also read the shared period and organisation fields (sal, mah, code_a,
' code_sh, code_b, code_da, code_dy) to filter queries sent through objDbfunctions.FunQry. Results
' appear in modal dialogs, so each action ends before control returns to the grid, and errors are
' reported through Pmsgbox instead of being raised.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles
Imports System.Math
Imports System.Drawing.Printing
Imports Janus.Windows.GridEX

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints one pay slip in "taki" mode for the row holding the current cell.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Needs exactly one selected row and at least three rows in the grid. The current cell
        ' must also not be on the grid's last row, which is never treated as a person. Any other
        ' state shows the same "personnel not selected" message.
        If Me.DataGridView1.SelectedRows.Count = 1 And Me.DataGridView1.Rows.Count > 2 Then
            If Me.DataGridView1.CurrentCell.RowIndex <> Me.DataGridView1.Rows.Count - 1 Then
                print_fish2(Me.DataGridView1.CurrentCell.RowIndex, "taki")
            Else
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Else
            Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    ''' <summary>
    ''' Prints a pay slip in "hame" mode for every row except the first and the last, after a Yes/No
    ''' confirmation.
    ''' </summary>
    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click
        If Me.DataGridView1.Rows.Count > 2 Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید برای همه پرسنل انتخابی فیش حقوق چاپ شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' The bounds skip row 0 and the last row. With 5 rows, print_fish2 runs for indexes 1,
            ' 2 and 3. With two rows or fewer, nothing happens and no message is shown.
            For i As Integer = 1 To Me.DataGridView1.Rows.Count - 2
                print_fish2(i, "hame")
            Next
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the formula behind the amount in the current cell and shows it, term by term, in
    ''' Frm_NahveMohasebeHohog. The stored formula (Formol) and the stored numbers (Mohasebe) are
    ''' split into matching token lists and paired by position.
    ''' </summary>
    Private Sub نحوهمحاسبهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نحوهمحاسبهToolStripMenuItem.Click
        Dim sum As String
        Dim sum_bakaya As String
        Try
            Dim name_amalkar_ As String = Trim(Me.DataGridView1.Columns(Me.DataGridView1.CurrentCell.ColumnIndex).HeaderText.ToString())
            ' The grid header for social insurance differs from the stored item name, so it is
            ' mapped to the worker-share name before the lookup.
            If name_amalkar_ = "بیمه تامین اجتماعی" Then
                name_amalkar_ = "بیمه تامین اجتماعی سهم کارگر"

            End If
            Dim dt As New DataTable
            ' Looks up the item for the current person (code in cell 0) and the current period,
            ' used as both the reference and the current year and month. noe_amalkar is matched by
            ' the first character of the column's Name, not its header.
            dt = objDbfunctions.FunQry("select Formol ,Mohasebe from p_M_Mohasebe_Hogog_Mohasebe where  sal_moaser='" & sal & "' and mah_moaser='" & Val(mah) & "' and sal_jari='" & sal & "'    and mah_jari='" & Val(mah) & "' and code_p='" & Me.DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim() & "'  and  name_amalkar=N'" & name_amalkar_ & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  noe_amalkar like '" & Mid(Trim(Me.DataGridView1.Columns(Me.DataGridView1.CurrentCell.ColumnIndex).Name.ToString()), 1, 1) & "%'", ClsFunction.DataType.DataTable)
            ' dtMohasebe supplies a table whose Formol text column and numeric sal_moaser column
            ' hold the rows added below. sal_moaser is used here as the value column.
            dtMohasebe = objDbfunctions.FunQry("select Formol , cast(sal_moaser as numeric(18,2)) as sal_moaser from p_M_Mohasebe_Hogog_Mohasebe where  sal_moaser='-1000'", ClsFunction.DataType.DataTable)
            ' With no matching row the item is reported as non-computational. A row with an empty
            ' formula shows nothing.
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).Item(0).ToString.Trim <> "" Then
                    ' Mid(..., 2) drops the first character of the stored text. The Mohasebe text
                    ' below is cut the same way.
                    Frm_NahveMohasebeHohog.TextBox1.Text = Mid(dt.Rows(0).Item(0).ToString.Trim, 2)
                    Dim i As Integer = 0
                    Dim sum_bakaya_ As Integer = 0
                    ' Existing "~" characters are removed first, then every operator word or
                    ' symbol becomes "~". The formula therefore ends up as "~"-separated operand
                    ' names. Example: "=base*days" becomes "base~days".
                    Dim mohasebeText As String = Mid(dt.Rows(0).Item(0).ToString.Trim, 2).Replace("~", "").Replace("ضربدر", "~").Replace("بعلاوه", "~").Replace("منهای", "~").Replace("مساوی", "~").Replace("تقسیم بر", "~").Replace("*", "~").Replace("+", "~").Replace("-", "~").Replace("/", "~")
                    ' Spaces are removed and parentheses also become "~". A trailing "~" is added
                    ' so the last number is closed like the others. Example: "=3000000*30" becomes
                    ' "3000000~30~".
                    Dim bakayaText As String = Mid(dt.Rows(0).Item(1).ToString.Trim, 2).Replace("~", "").Replace(" ", "").Replace("*", "~").Replace("+", "~").Replace("-", "~").Replace("/", "~").Replace("(", "~").Replace(")", "~") + "~"
                    ' Characters collect in sum until a "~" or the last character. A non-blank
                    ' token then becomes a row with value 0. For "base~days", the '~' adds "base",
                    ' and the final 's' is appended to "day", adding "days".
                    For i = 0 To mohasebeText.Length - 1
                        ' Errors are caught per character, so a failing step skips only that
                        ' character and the loop continues.
                        Try

                            If mohasebeText(i) <> "~" And i <> mohasebeText.Length - 1 Then
                                sum &= mohasebeText(i)
                            Else
                                If sum.Trim <> "" Then
                                    If i = mohasebeText.Length - 1 Then
                                        dtMohasebe.Rows.Add(sum.Trim & mohasebeText(i), 0)
                                    Else
                                        dtMohasebe.Rows.Add(sum.Trim, 0)

                                    End If
                                End If

                                sum = ""
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                    sum_bakaya_ = 0
                    ' Pairs each number with the formula row at index sum_bakaya_. For
                    ' "3000000~30~" against rows base and days, the result is base=3000000 and
                    ' days=30.
                    For i = 0 To bakayaText.Length - 1
                        Try
                            If bakayaText(i) <> "~" And i <> bakayaText.Length - 1 Then
                                sum_bakaya &= bakayaText(i)
                            Else
                                If sum_bakaya.Trim <> "" Then
                                    ' A formula token that is itself a positive number (Val > 0)
                                    ' is a constant, not an operand. Its row is deleted and the
                                    ' index stays put, because deleting a newly added row removes
                                    ' it and shifts the next row into that index. The number read
                                    ' now is dropped. Example: "base/30" with "9000000/30" leaves
                                    ' only base=9000000.
                                    If Val(dtMohasebe.Rows(sum_bakaya_)(0)) > 0 Then
                                        dtMohasebe.Rows(sum_bakaya_).Delete()
                                    Else
                                        If i = bakayaText.Length - 1 Then
                                            dtMohasebe.Rows(sum_bakaya_)(1) = CDec(sum_bakaya)
                                        Else
                                            dtMohasebe.Rows(sum_bakaya_)(1) = CDec(sum_bakaya)
                                        End If
                                        sum_bakaya_ += 1

                                    End If

                                End If

                                sum_bakaya = ""
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                    ' The last row always carries the amount actually shown in the grid cell, so
                    ' the parts can be compared with the result.
                    dtMohasebe.Rows.Add("مبلغ محاسبه شده", Val(Me.DataGridView1.CurrentCell.Value))
                    Frm_NahveMohasebeHohog.DataGridView1.DataSource = Nothing
                    ' Columns are not generated. The dialog's two designed columns are bound by
                    ' name to Formol and sal_moaser.
                    Frm_NahveMohasebeHohog.DataGridView1.AutoGenerateColumns = False
                    Frm_NahveMohasebeHohog.DataGridView1.DataSource = dtMohasebe
                    Frm_NahveMohasebeHohog.DataGridView1.Columns(0).DataPropertyName = "Formol"
                    Frm_NahveMohasebeHohog.DataGridView1.Columns(1).DataPropertyName = "sal_moaser"

                    Dim Style As New DataGridViewCellStyle
                    Style.BackColor = Color.WhiteSmoke
                    Frm_NahveMohasebeHohog.DataGridView1.AlternatingRowsDefaultCellStyle = Style
                    ' Clearing the current cell can throw, depending on the grid's state, so the
                    ' failure is ignored to keep the dialog usable.
                    Try
                        Frm_NahveMohasebeHohog.DataGridView1.CurrentCell = Nothing
                    Catch ex As Exception

                    End Try

                    ' Highlights the final "calculated amount" row added above.
                    Frm_NahveMohasebeHohog.DataGridView1.Rows(Frm_NahveMohasebeHohog.DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = SystemColors.Highlight

                    Frm_NahveMohasebeHohog.OfficeFormAdorner1.DocumentName = "                                                            نحوه محاسبه " & Me.DataGridView1.Columns(Me.DataGridView1.CurrentCell.ColumnIndex).HeaderText.Trim()

                    Frm_NahveMohasebeHohog.Text = "                                                            نحوه محاسبه " & Me.DataGridView1.Columns(Me.DataGridView1.CurrentCell.ColumnIndex).HeaderText.Trim()
                    ' Modal, so the method ends only after the dialog is closed.
                    Frm_NahveMohasebeHohog.ShowDialog()
                End If
            Else
                Pmsgbox.ShowMessage(1, "آیتم مورد نظر محاسباتی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' Any failure, such as no current cell or current row, is shown as a message instead
            ' of propagating.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Builds and shows the TarefeKarkonan Crystal report for the selected worker. It uses a daily
    ''' wage, a month-length and weekday offset, and three signatories valid on the business date.
    ''' </summary>
    Private Sub ToolStripLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel2.Click


        Try
            ' Column indexes are found by header text. Index 0 means "not found", since column 0
            ' holds the personnel code and is never one of these columns.
            Dim colC As Integer = 0
            Dim colC1 As Integer = 0

            'حقوق پایه
            For i As Integer = 0 To Me.DataGridView1.ColumnCount - 1
                If Me.DataGridView1.Columns(i).HeaderText = "حقوق پایه" Then
                    colC = i
                    Exit For
                End If
            Next
            If colC1 = 0 Then
                For i As Integer = 0 To Me.DataGridView1.ColumnCount - 1
                    If Me.DataGridView1.Columns(i).HeaderText = "کارکرد موثر" Then
                        colC1 = i
                        Exit For
                    End If
                Next
            End If

            If Me.DataGridView1.SelectedRows.Count = 1 And Me.DataGridView1.Rows.Count > 2 Then
                If Me.DataGridView1.CurrentCell.RowIndex <> Me.DataGridView1.Rows.Count - 1 Then


                    ' Rejects a missing base-salary column, a missing effective-work column, or
                    ' zero effective work. This keeps the wage division below from dividing by
                    ' zero.
                    If colC = 0 OrElse colC1 = 0 OrElse Val(Me.DataGridView1.CurrentRow.Cells(colC1).Value.ToString()) = 0 Then
                        Pmsgbox.ShowMessage(1, "حقوق پایه یا کارکرد موثر پرسنل مورد نظر معتبر نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    Dim br As New TarefeKarkonan
                    ' Wage = base salary / effective work, rounded to a whole number. Example:
                    ' 9000000 / 30 gives 300000. The result is kept as text for the report
                    ' parameters.
                    Dim ojrat As String = Math.Round(Val(Me.DataGridView1.CurrentRow.Cells(colC).Value.ToString()) / Val(Me.DataGridView1.CurrentRow.Cells(colC1).Value.ToString()))
                    ' The month name and year come from another form's controls (c1, t1), not from
                    ' sal and mah. Cell 1 supplies the person's name.
                    br.SetParameterValue("P1", " نام و نام خانوادگی : " & Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString()) & " در ماه : " & Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)) & " سال : " & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " با اجرت " & ojrat & " ")

                    br.SetParameterValue("ojrat", ojrat)
                    br.SetParameterValue("name_sh", Trim(set_data.name_shercat))

                    ' Cell 2 is read as the number of days worked for the certificate sentence.
                    br.SetParameterValue("p2", "گواهی می شود آقا/خانم " & Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString()) & " در ماه : " & Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)) & " سال : " & Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " در شهرداری " & Trim(set_data.name_shercat) & " بمدت " & Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString()) & " روز بعنوان کارگر روزمزد کار کرده است ")


                    '-------------------------------------------------------------
                    If G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1 < 7 Then
                        br.SetParameterValue("maxDate", "31")
                    End If
                    If G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1 > 6 And G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1 < 12 Then
                        br.SetParameterValue("maxDate", "30")
                    End If
                    If G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1 = 12 Then
                        br.SetParameterValue("maxDate", "29")
                    End If
                    ' The first day of the period sal/mah is converted by tabdil into a DateTime
                    ' so its weekday can be read.
                    Dim shanbe_miladi As DateTime = Convert.ToDateTime(tabdil(sal.ToString() & "/" & mah.ToString() & "/" & "01"))
                    Dim day_mah As Integer = shanbe_miladi.DayOfWeek

                    Dim radif As Integer = 0
                    ' radif is minus the number of days from Saturday to the 1st of the month. A
                    ' month starting on Saturday gives 0, Tuesday gives -3, and Friday gives -6.
                    Select Case day_mah
                        Case DayOfWeek.Saturday
                            radif = 0
                        Case DayOfWeek.Sunday
                            radif = -1
                        Case DayOfWeek.Monday
                            radif = -2
                        Case DayOfWeek.Tuesday
                            radif = -3
                        Case DayOfWeek.Wednesday
                            radif = -4
                        Case DayOfWeek.Thursday
                            radif = -5
                        Case DayOfWeek.Friday
                            radif = -6

                    End Select
                    br.SetParameterValue("date", radif)

                    Dim samat1 = ""
                    Dim samat2 = ""
                    Dim samat3 = ""
                    Dim name1 = ""
                    Dim name2 = ""
                    Dim name3 = ""
                    '---------------------اول

                    Dim dtk As New DataTable
                    Dim date_ As String = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/" & "01"
                    ' The signatory lookups use set_data.date_roze as the date. A signatory
                    ' matches when this date falls between date_as and date_ta inclusive.
                    date_ = set_data.date_roze
                    ' Each of the three queries takes only its first row. When no signatory is
                    ' valid for a position, its title and name stay empty strings.
                    dtk = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_ & "' and date_ta>='" & date_ & "' and amzakonade=N'اول'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dtk.Rows.Count > 0 Then
                        samat1 = Trim(dtk.Rows(0).Item(0).ToString)
                        name1 = Trim(dtk.Rows(0).Item(1).ToString)
                    End If
                    dtk = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_ & "' and date_ta>='" & date_ & "' and amzakonade=N'دوم'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dtk.Rows.Count > 0 Then
                        samat2 = Trim(dtk.Rows(0).Item(0).ToString)
                        name2 = Trim(dtk.Rows(0).Item(1).ToString)
                    End If

                    dtk = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_ & "' and date_ta>='" & date_ & "' and amzakonade=N'سوم'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dtk.Rows.Count > 0 Then
                        samat3 = Trim(dtk.Rows(0).Item(0).ToString)
                        name3 = Trim(dtk.Rows(0).Item(1).ToString)
                    End If


                    br.SetParameterValue("samat1", samat1)
                    br.SetParameterValue("name1", name1)

                    br.SetParameterValue("samat2", samat2)
                    br.SetParameterValue("name2", name2)

                    br.SetParameterValue("samat3", samat3)
                    br.SetParameterValue("name3", name3)

                    Form_gozaresh.CrystalReportViewer1.ReportSource = br
                    Form_gozaresh.ShowDialog()
                    ' The viewer's source is cleared before the report is closed and disposed, so
                    ' the viewer is not left pointing at a disposed document.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    br.Close()
                    br.Dispose()

                Else
                    Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            Else
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' Failures in the lookups, the date conversion or the report are shown as a message
            ' and abort the action.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click

    End Sub
End Class
