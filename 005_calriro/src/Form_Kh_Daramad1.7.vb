' Option Compare Text makes string comparisons in this file case-insensitive. The form previews
' two Crystal report variants, each filtered by the session's fiscal year, the five organization
' codes in set_data and the number typed in t1. Its menu items set the shared variable noe to a
' distinct number before opening the ledger forms (Form_Daftare_Tafsili, Form_Daftare_Moen,
' Form_Daftare_Vabaste1), choosing which form from account codes held in shared variables or in
' columns of the selected DataGridView1 row. Leaving t1 checks the FrmFlagShow table for another
' user holding the same number; only if none is found does it call insert. Date and amount boxes
' are reformatted on every keystroke, and arrow or Enter keys chain focus through t51 to t57.
Option Compare Text

Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Previews report daramad1 in the modal Form_gozaresh viewer. The name parameter comes from
    ''' set_data, and the selection formula keeps only rows of the current fiscal year, the code in
    ''' t1 and the five organization codes.
    ''' </summary>
    Private Sub print1()
        Dim r1 As New daramad1

        r1.SetParameterValue("name_sh", Trim(set_data.name_shercat))
        ' Val(t1.Text) puts the code into the formula as a bare number, so "12a" becomes 12 and
        ' non-numeric text becomes 0. The organization codes go in quoted as text.
        r1.RecordSelectionFormula = "{daramad1.salmali}=" + Trim(set_data.id_salmali.ToString) + " and {daramad1.code_d}=" & Val(t1.Text) & "  and {daramad1.code_a}='" & set_data.code_a & "'  and {daramad1.code_sh}='" & set_data.code_sh & "' and {daramad1.code_b}='" & set_data.code_b & "' and {daramad1.code_da}='" & set_data.code_da & "' and {daramad1.code_dy}='" & set_data.code_dy & "'  "
        ' Here rep_set.seting runs after the parameter and filter are set; print2 calls it before
        ' setting them.
        rep_set.seting(r1)

        Form_gozaresh.CrystalReportViewer1.ReportSource = r1
        Form_gozaresh.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same filter and viewer as print1, but for report daramad2; the formula still names fields of
    ''' the daramad1 table.
    ''' </summary>
    Private Sub print2()
        Dim r As New daramad2
        rep_set.seting(r)
        r.SetParameterValue("name_sh", Trim(set_data.name_shercat))
        r.RecordSelectionFormula = "{daramad1.salmali}=" + Trim(set_data.id_salmali.ToString) + " and {daramad1.code_d}=" & Val(t1.Text) & "  and {daramad1.code_a}='" & set_data.code_a & "'  and {daramad1.code_sh}='" & set_data.code_sh & "' and {daramad1.code_b}='" & set_data.code_b & "' and {daramad1.code_da}='" & set_data.code_da & "' and {daramad1.code_dy}='" & set_data.code_dy & "'  "
        Form_gozaresh.CrystalReportViewer1.ReportSource = r
        Form_gozaresh.ShowDialog()
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' Stores the print variant "n" in the shared noe_print before building the report;
        ' ToolStripButton4 stores "m" for print2.
        noe_print = "n"
        print1()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Every ledger-opening handler returns at once while Form_Show_Dafater is visible, so no
        ' ledger dialog opens over it.
        If Form_Show_Dafater.Visible = True Then Exit Sub
        noe = 1

        ' Tafsili is chosen only when all four daryaftkonande codes are positive. Moen is chosen
        ' when the first three are positive and the t code is exactly 0. The two tests exclude
        ' each other, and if any of the first three is 0 neither form opens. VB's And evaluates
        ' every operand.
        If code_g_daryaftkonande > 0 And code_k_daryaftkonande > 0 And code_m_daryaftkonande > 0 And code_t_daryaftkonande > 0 Then
            If Form_Daftare_Tafsili.Visible = False Then
                Form_Daftare_Tafsili.ShowDialog()
                ' Disposing the default instance after the modal dialog closes means the next
                ' ShowDialog gets a fresh form. Form_Daftare_Moen is not disposed, so it keeps its
                ' state between openings.
                Form_Daftare_Tafsili.Dispose()
            End If
        End If
        If code_g_daryaftkonande > 0 And code_k_daryaftkonande > 0 And code_m_daryaftkonande > 0 And code_t_daryaftkonande = 0 Then
            If Form_Daftare_Moen.Visible = False Then
                Form_Daftare_Moen.ShowDialog()
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        If Form_Show_Dafater.Visible = True Then Exit Sub
        ' Same Tafsili/Moen choice as ToolStripMenuItem1, but driven by the daramad code set and
        ' marked with noe = 2.
        noe = 2
        If code_g_daramad > 0 And code_k_daramad > 0 And code_m_daramad > 0 And code_t_daramad > 0 Then
            If Form_Daftare_Tafsili.Visible = False Then
                Form_Daftare_Tafsili.ShowDialog()
                Form_Daftare_Tafsili.Dispose()
            End If
        End If
        If code_g_daramad > 0 And code_k_daramad > 0 And code_m_daramad > 0 And code_t_daramad = 0 Then
            If Form_Daftare_Moen.Visible = False Then
                Form_Daftare_Moen.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Form_Show_Dafater.Visible = True Then Exit Sub

        noe = 3
        ' Only the single gv code decides whether Form_Daftare_Vabaste1 opens. It is not disposed
        ' here, unlike in ToolStripMenuItem6 and 7.
        If code_gv_daryaftkonande > 0 Then
            If Form_Daftare_Vabaste1.Visible = False Then
                Form_Daftare_Vabaste1.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem.Click
        If Form_Show_Dafater.Visible = True Then Exit Sub

        noe = 4
        ' Same as ToolStripMenuItem2, but using code_gv_daramad and noe = 4.
        If code_gv_daramad > 0 Then
            If Form_Daftare_Vabaste1.Visible = False Then
                Form_Daftare_Vabaste1.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then
            ' CurrentCell can be Nothing when the grid has no current cell, and reading Selected
            ' then throws. The catch turns that case into the same error dialog as an unselected
            ' cell.
            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Column 18 holds the account the row refers to; 0 or non-numeric text means no
            ' account, so nothing opens.
            If Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "حساب مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub


            End If
            noe = 5

            ' Column 21 picks the ledger: a positive value opens Tafsili and exactly 0 opens Moen.
            ' For example, a cell "0" opens Form_Daftare_Moen, while a negative value opens
            ' nothing.
            If Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) > 0 Then


                If Form_Daftare_Tafsili.Visible = False Then
                    Form_Daftare_Tafsili.ShowDialog()
                    Form_Daftare_Tafsili.Dispose()
                End If
            End If
            If Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) = 0 Then
                If Form_Daftare_Moen.Visible = False Then
                    Form_Daftare_Moen.ShowDialog()
                End If

            End If

        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then

            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try


            ' In this variant column 13 is the required account column, and column 16 alone
            ' decides whether Tafsili opens; there is no Moen fallback.
            If Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "حساب مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub


            End If
            noe = 10
            If Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) > 0 Then


                If Form_Daftare_Tafsili.Visible = False Then
                    Form_Daftare_Tafsili.ShowDialog()
                    Form_Daftare_Tafsili.Dispose()
                End If
            End If


        End If
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then
            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            ' Rows here need no account check. Column 23 > 0 is enough to open
            ' Form_Daftare_Vabaste1, which is then disposed.
            noe = 7
            If Val(DataGridView1.CurrentRow.Cells(23).Value.ToString) > 0 Then
                If Form_Daftare_Vabaste1.Visible = False Then
                    Form_Daftare_Vabaste1.ShowDialog()
                    Form_Daftare_Vabaste1.Dispose()
                End If
            End If

        End If
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then
            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            noe = 8
            ' Same as ToolStripMenuItem6, but column 30 is tested and noe is 8.
            If Val(DataGridView1.CurrentRow.Cells(30).Value.ToString) > 0 Then
                If Form_Daftare_Vabaste1.Visible = False Then
                    Form_Daftare_Vabaste1.ShowDialog()
                    Form_Daftare_Vabaste1.Dispose()
                End If
            End If

        End If
    End Sub
    Private Sub t1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyUp
        ' Keeps focus in t1 and moves the caret to the end after each key release, so typing
        ' always appends.
        Me.ActiveControl = t1
        t1.SelectionStart = Len(t1.Text)
    End Sub


    Private Sub ListBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Enter
        ' Entering either list box sends focus straight to BindingNavigator1, so the list boxes
        ' never keep focus.
        Me.ActiveControl = BindingNavigator1
    End Sub
    Private Sub دفتردرآمدفیشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دفتردرآمدفیشToolStripMenuItem.Click
        If Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then
            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                Exit Sub
            End Try
            ' Uses the same noe value and column 16 as ToolStripMenuItem4, but skips the column 13
            ' check. It adds a Moen fallback when column 16 is 0 and column 15 is positive.
            noe = 10
            If Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) > 0 Then
                If Form_Daftare_Tafsili.Visible = False Then
                    Form_Daftare_Tafsili.ShowDialog()
                    Form_Daftare_Tafsili.Dispose()
                End If
            End If
            If Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) = 0 And Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) > 0 Then
                If Form_Daftare_Moen.Visible = False Then
                    Form_Daftare_Moen.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub تعریفحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابToolStripMenuItem.Click
        ' Each definition form opens modally and is disposed on close, so the next click gets a
        ' new instance.
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub

    Private Sub تعریفحسابوابستهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابوابستهToolStripMenuItem.Click
        Form_tarif_hasab_Vabaste.ShowDialog()
        Form_tarif_hasab_Vabaste.Dispose()
    End Sub

    Private Sub تعریفبانکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفبانکToolStripMenuItem.Click
        Form_Tarif_Bank.ShowDialog()
        Form_Tarif_Bank.Dispose()
    End Sub

    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub
    ''' <summary>
    ''' Returns True unless another user has this form open on the same code. The default comes from
    ''' assigning the function name, so an empty t1 returns True without querying.
    ''' </summary>
    Private Function test_shabake() As Boolean
        test_shabake = True
        If Trim(t1.Text) <> "" Then
            Dim dt As New DataTable

            ' Finds FrmFlagShow rows for this form name and code, the same fiscal year and
            ' organization, and a CodeKarbar different from the current user. Text values have
            ' single quotes doubled (code_a "a'b" becomes "a''b"), and numbers pass through Val.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Replace(Me.Name.Trim, "'", "''") & "'  and CodeKarbar <>" & Val(set_data.code) & " and code =" & Val(t1.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' A match is ignored when t1 equals TextBox22. NameKarbar from the first matching
                ' row is stored in namekarbar for the caller's message.
                If Trim(t1.Text) <> Trim(TextBox22.Text) Then
                    namekarbar = Trim(dt.Rows(0).Item("NameKarbar").ToString)
                    Return False
                End If
            End If

        End If


    End Function
    Private Sub t1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.Leave

        ' test_shabake must run first because it fills namekarbar, which the message uses. On a
        ' lock, focus returns to t1 and insert is skipped.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        Else

        End If

        If Trim(t1.Text) <> "" Then
            insert()
        End If

    End Sub


    Private Sub تغییراتتاریختوافقشدهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تغییراتتاریختوافقشدهToolStripMenuItem.Click
        ' Requires a selected row with a non-empty column 4 before opening
        ' Form_Kh_Takhertarikhdaryafy. Unlike the ledger items, it has no Form_Show_Dafater guard,
        ' and any exception from the dialog is discarded.
        If DataGridView1.Rows.Count > 0 Then
            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            If Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) = "" Then
                Pmsgbox.ShowMessage(1, "تاریخ فیش وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
            Try


                Form_Kh_Takhertarikhdaryafy.ShowDialog()
                Form_Kh_Takhertarikhdaryafy.Dispose()
            Catch ex2 As Exception

            End Try
        End If
    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged

    End Sub

    Private Sub t24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t24.TextChanged
        If Trim(t24.Text) <> "//" And Trim(t24.Text) <> "" Then
            ' Strips slashes, reads the digits as a number and masks them as ####/##/##, so
            ' "14020115" becomes "1402/01/15". The assignment raises TextChanged again, but the
            ' masked text reformats to itself.
            t24.Text = Format(Val(Replace(t24.Text, "/", "")), "####/##/##")
            t24.SelectionStart = Len(t24.Text)
        Else
            ' A value of 0 formats to "//". The re-raised event then lands here and empties the
            ' box; an empty box stays empty.
            t24.Text = ""

        End If
    End Sub

    Private Sub t22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t22.TextChanged
        ' Removes the existing commas and regroups the number, so "1234567" becomes "1,234,567".
        ' Val stops at the first non-digit, so "12a3" keeps 12, and 0 formats to an empty box
        ' because every placeholder is #. The caret moves to the end since the text was replaced.
        t22.Text = Format(Val(Replace(t22.Text, ",", "")), "###,###,###,###,###,###")
        t22.SelectionStart = Len(t22.Text)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        noe_print = "m"
        print2()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Dim help1 As String
        Try
            ' The help page path is built from set_data.buffer. Process.Start opens it with the
            ' associated program, and any failure, such as a missing file, is ignored.
            help1 = set_data.buffer & "\helpSh\Help_Shahrdari_files\Page2257.htm"
            System.Diagnostics.Process.Start(help1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles SelectedTabChanged: the first tab focuses t1 and every other
    ''' tab focuses t51.
    ''' </summary>
    Private Sub Tab2_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab2.SelectedTabChanged
        If Tab2.SelectedTabIndex = 0 Then
            t1.Focus()
        Else
            t51.Focus()
        End If
    End Sub

    Private Sub t51_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t51.KeyDown
        ' Enter and Down move to the next field; t51, as the first in the chain, has no Up
        ' handling.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t52.Focus()
        End If
    End Sub

    Private Sub t52_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t52.KeyDown
        ' From t52 through t56, Up returns to the previous box, while Enter or Down advances,
        ' ending at t57.
        If e.KeyCode = Keys.Up Then
            t51.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t53.Focus()
        End If
    End Sub

    Private Sub t53_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t53.KeyDown
        If e.KeyCode = Keys.Up Then
            t52.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t54.Focus()
        End If
    End Sub

    Private Sub t54_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t54.KeyDown
        If e.KeyCode = Keys.Up Then
            t53.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t55.Focus()
        End If
    End Sub

    Private Sub t55_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t55.KeyDown
        If e.KeyCode = Keys.Up Then
            t54.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t56.Focus()
        End If
    End Sub

    Private Sub t56_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t56.KeyDown
        If e.KeyCode = Keys.Up Then
            t55.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t57.Focus()
        End If
    End Sub
End Class
