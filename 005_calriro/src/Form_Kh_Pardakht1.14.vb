' Lets the user open ledger, account, bank and cheque-book dialogs from the menus of a grid form,
' using values read from the current row of DataGridView1 or from module-level codes. The four
' ledger handlers return at once while Form_Show_Dafater is visible, set the shared Noe value, and
' open a modal dialog only when the relevant code values are positive. Most dialogs are default
' instances that are disposed after closing, so the next opening builds a new instance. The sh
' flag is reloaded from the samat table after the settings dialog closes, and it gates the
' cheque-book definition dialog. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Janus.Windows.GridEX
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause of the cheque-book definition handler can
    ''' attach to its Click event.
    ''' </summary>
    Friend WithEvents تعریفدستهچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private Sub ToolStripMenuItem3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' While the Form_Show_Dafater dialog is visible this handler does nothing, so a ledger
        ' dialog cannot be opened over it.
        If calriro.Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then
            Try
                ' When there is no current cell, CurrentCell is Nothing and reading Selected
                ' throws; the Catch then shows the same message. Either way the handler exits
                ' before any row cell is read.
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                             MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Noe is assigned before either dialog is shown, so it is already set while that
            ' dialog runs. The ledger handlers use 5, 1, 2 and 3.
            Noe = 5

            ' Val turns blank or non-numeric text into 0, so an empty cell counts as zero. And
            ' does not short-circuit, so all four cells are read. For example, cells 21–24 holding
            ' 3, 4, 5, 7 open the detail ledger.
            If (Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) > 0 And
            Val(DataGridView1.CurrentRow.Cells(22).Value.ToString) > 0 And
            Val(DataGridView1.CurrentRow.Cells(23).Value.ToString) > 0 And
            Val(DataGridView1.CurrentRow.Cells(24).Value.ToString) > 0) Then
                If Form_Daftare_Tafsili.Visible = False Then
                    Form_Daftare_Tafsili.ShowDialog()
                    Form_Daftare_Tafsili.Dispose()
                End If
            End If

            ' This test and the one above exclude each other and differ only in cell 24. For
            ' example, 3, 4, 5, 0 opens Form_Daftare_Moen instead. Any zero among cells 21–23
            ' opens neither dialog.
            If (Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) > 0 And
Val(DataGridView1.CurrentRow.Cells(22).Value.ToString) > 0 And
Val(DataGridView1.CurrentRow.Cells(23).Value.ToString) > 0 And
Val(DataGridView1.CurrentRow.Cells(24).Value.ToString) = 0) Then
                If Form_Daftare_Moen.Visible = False Then
                    Form_Daftare_Moen.ShowDialog()
                    Form_Daftare_Moen.Dispose()
                End If
            End If

        End If
    End Sub


    Private Sub ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem.Click
        If calriro.Form_Show_Dafater.Visible = True Then Exit Sub
        ' Unlike its sibling handlers, this one needs no selected row; only the module-level
        ' code_gv_daramad decides whether the dialog opens.
        Noe = 1
        If code_gv_daramad > 0 Then
            If Form_Daftare_Vabaste1.Visible = False Then
                Form_Daftare_Vabaste1.ShowDialog()
                Form_Daftare_Vabaste1.Dispose()
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If calriro.Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then
            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                             MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' This opens the same Form_Daftare_Vabaste1 as the Noe = 1 and Noe = 3 handlers. Only
            ' Noe and the gating cell (37 here) differ.
            Noe = 2
            If Val(DataGridView1.CurrentRow.Cells(37).Value.ToString) > 0 Then
                If Form_Daftare_Vabaste1.Visible = False Then
                    Form_Daftare_Vabaste1.ShowDialog()
                    Form_Daftare_Vabaste1.Dispose()
                End If
            End If


        End If

    End Sub

    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If calriro.Form_Show_Dafater.Visible = True Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then
            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                             MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Cell 26 gates the dialog here, and Noe = 3 tells this call apart from the others
            ' that open Form_Daftare_Vabaste1.
            Noe = 3
            If Val(DataGridView1.CurrentRow.Cells(26).Value.ToString) > 0 Then
                If Form_Daftare_Vabaste1.Visible = False Then
                    Form_Daftare_Vabaste1.ShowDialog()
                    Form_Daftare_Vabaste1.Dispose()
                End If
            End If


        End If

    End Sub

    Private Sub تعریفحسابToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابToolStripMenuItem.Click
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub

    Private Sub تعریفحسابوابستهToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابوابستهToolStripMenuItem.Click
        Form_tarif_hasab_Vabaste.ShowDialog()
        Form_tarif_hasab_Vabaste.Dispose()
    End Sub

    Private Sub تعریفبانکToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفبانکToolStripMenuItem.Click
        Form_Tarif_Bank.ShowDialog()
        Form_Tarif_Bank.Dispose()
    End Sub

    Private Sub تعریفدستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفدستهچکToolStripMenuItem.Click
        ' Both the sh flag and the matching menu item on Form_Main_mali_a1 must be enabled before
        ' the cheque-book definition dialog opens.
        If sh = True And Form_Main_mali_a1.تعریفدستهچکToolStripMenuItem.Enabled = True Then
            Form_Tarife_Daste_Chek.ShowDialog()
        End If
    End Sub

    Private Sub مروردستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مروردستهچکToolStripMenuItem.Click
        Dim tbl As DataTable
        Try
            If True Then
                ' Cells 11–15 of the current row supply the five account codes that the second
                ' query below matches against.
                Form_Morore_Daste_Cheka.code_g = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)
                Form_Morore_Daste_Cheka.code_k = Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)
                Form_Morore_Daste_Cheka.code_m = Val(DataGridView1.CurrentRow.Cells(13).Value.ToString)
                Form_Morore_Daste_Cheka.code_t = Val(DataGridView1.CurrentRow.Cells(14).Value.ToString)
                Form_Morore_Daste_Cheka.code_t2 = Val(DataGridView1.CurrentRow.Cells(15).Value.ToString)
                Form_Morore_Daste_Cheka.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
                tbl = New DataTable
                ' Single quotes in the cell 2 value are doubled so that the value stays one SQL
                ' string literal. The name lookup is limited to the current fiscal year and the
                ' code_a through code_dy scope values.
                tbl = objDbfunctions.FunQry(" select name_m from code_hasab where code_h='" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString).Replace("'", "''") & "' and salmali=" & id_salmali.ToString & " and code_a='" & code_a & "'  " &
 "and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                ' With no match, TextBox2 stays empty on the fresh instance.
                If tbl.Rows.Count > 0 Then Form_Morore_Daste_Cheka.TextBox2.Text = Trim(tbl.Rows(0)(0).ToString)

                ' The cheque record must match all five account codes, the scope values and the
                ' cheque number taken as Val of cell 4. Rows whose vazeat is 2 are excluded, and
                ' only the first match is used.
                tbl = objDbfunctions.FunQry("select code_d,name_d from moror_dasta_chek  where code_gb ='" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & _
                    "'  and  code_kb ='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "'and code_mb ='" & Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) & _
                    "' and  code_tb ='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) & "'  and  code_t2b ='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & _
                    "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sh_chek='" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and vazeat <> 2 ", ClsFunction.DataType.DataTable)
                If tbl.Rows.Count > 0 Then
                    ' TextBox4 is cleared before it is refilled, so it never briefly shows an
                    ' older value next to the new TextBox3.
                    Form_Morore_Daste_Cheka.TextBox4.Text = ""
                    Form_Morore_Daste_Cheka.TextBox3.Text = Trim(tbl.Rows(0)(0).ToString)
                    Form_Morore_Daste_Cheka.TextBox4.Text = Trim(tbl.Rows(0)(1).ToString)
                    ' data_show is called only after TextBox3 and TextBox4 hold the matched
                    ' record, and only when a match exists.
                    Form_Morore_Daste_Cheka.data_show()
                End If
            Else

                Form_Morore_Daste_Cheka.code_g = 0
                Form_Morore_Daste_Cheka.code_k = 0
                Form_Morore_Daste_Cheka.code_m = 0
                Form_Morore_Daste_Cheka.code_t = 0
                Form_Morore_Daste_Cheka.code_t2 = 0
                Form_Morore_Daste_Cheka.TextBox1.Text = ""
                Form_Morore_Daste_Cheka.TextBox2.Text = ""

            End If
        Catch ex As Exception
            ' Any failure while reading the row or querying, such as a missing current row, resets
            ' the five codes to 0 and the first two text boxes to empty before the dialog is
            ' shown.
            Form_Morore_Daste_Cheka.code_g = 0
            Form_Morore_Daste_Cheka.code_k = 0
            Form_Morore_Daste_Cheka.code_m = 0
            Form_Morore_Daste_Cheka.code_t = 0
            Form_Morore_Daste_Cheka.code_t2 = 0
            Form_Morore_Daste_Cheka.TextBox1.Text = ""
            Form_Morore_Daste_Cheka.TextBox2.Text = ""
        End Try
        ' Shown whether or not filling worked. It is disposed after closing, so the next open starts
        ' from a fresh default instance.
        Form_Morore_Daste_Cheka.ShowDialog()
        Form_Morore_Daste_Cheka.Dispose()
    End Sub

    Private Sub تغییراتتاریختوافقشدهToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تغییراتتاریختوافقشدهToolStripMenuItem.Click
        If DataGridView1.Rows.Count > 0 Then
            Try
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                             MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' A blank cell 4 stops the handler with an error message, and the date-change dialog
            ' is not opened.
            If Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) = "" Then
                Pmsgbox.ShowMessage(1, "تاریخ چک وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
             MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Exceptions thrown while showing or disposing the date-change dialog are caught and
            ' ignored.
            Try
                Form_Kh_Takhertarikhdaryafy.ShowDialog()
                Form_Kh_Takhertarikhdaryafy.Dispose()
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub تنضیماتToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_Tanzimat1.ShowDialog()
        ' After the settings dialog closes, sh is reread from samat for the current scope. If
        ' kotrol_sh_chek is false, sh stays false.
        sh = objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Byte)
        ' When the first flag is true, sh takes the h_ch value, so sh is true only when both
        ' columns are set. For example, kotrol_sh_chek = 1 and h_ch = 0 gives False.
        If sh = True Then sh = objDbfunctions.FunQry("select h_ch from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Byte)
    End Sub
End Class
