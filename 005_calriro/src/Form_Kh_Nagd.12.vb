' Edits and prints a batch of cheques: the button validates the record, saves a new header when
' none exists, reloads the grid, and fills the total and count boxes. Grid events keep column 8 (a
' True/False selection) committed, lock or unlock column 6, and renumber rows after sorting. F1 on
' column 6 opens an account picker, then writes the row's bank-account codes back to daryaft2.
' Each query shares one filter: the code in t1, id_salmali, and the five set_data codes. The
' toolbar button prints the batch through a Crystal report using the same code and id_salmali.
Option Compare Text
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click


        ' If test_shabake returns False, the record is treated as held by another user: the
        ' message names t1 and namekarbar, and nothing is saved.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        ' A bank account in t5 is required before anything is inserted or reloaded.
        If Trim(t5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب بانک را انتخاب نمایید ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t5.Focus()
            Exit Sub
        End If



        ' nagde is set from the radio button before insert and db_show are called.
        If r1.Checked = True Then
            nagde = True
        Else
            nagde = False
        End If

        ' An empty t1 means the header has not been saved yet, so insert runs first. db_show runs
        ' in every case.
        If Trim(t1.Text) = "" Then
            insert()
        End If
        Call db_show()


        ' SUM without GROUP BY still returns one row when nothing matches, with a null value; Val
        ' of its empty text gives 0, so t7 shows 0 rather than staying blank.
        dt = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        nagde_vagozari_daryafty_show where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)


        ' Totals are shown only when TextBox22 holds the same code as t1. Because And does not
        ' short-circuit, both sides are always evaluated.
        If dt.Rows.Count > 0 And TextBox22.Text = t1.Text Then
            t7.Clear()
            t7.Text = Val(dt.Rows(0).Item(0).ToString)
        Else
            t7.Clear()
        End If


        ' This query returns one row per cheque, so the row count is the number of cheques. Three
        ' matching cheques put "3" in t8.
        dt = objDbfunctions.FunQry(" SELECT  (mablag_chek)  FROM        nagde_vagozari_daryafty_show where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 And TextBox22.Text = t1.Text Then
            t8.Clear()
            t8.Text = dt.Rows.Count
        Else
            t8.Clear()
        End If

        ' Focus lands on column 8 of the first row so the user can start marking cheques at once.
        If DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(8)
            DataGridView1.Rows(0).Cells(1).Selected = False
            DataGridView1.Rows(0).Cells(8).Selected = True
            DataGridView1.EndEdit()
        End If


    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave


        Try

        Catch ex As Exception

        End Try


    End Sub

    Private Sub DataGridView1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp



        ' Ending the edit on column 8 commits the selection immediately. The F1 handler reads that
        ' committed value.
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 8 Then
                Escape_ket = True
                DataGridView1.EndEdit()
            End If
        Catch ex As Exception

        End Try

        Try

            ' If chek_in_bank fails, column 6 is locked. Otherwise it is unlocked only when t3 is
            ' zero; a nonzero t3 leaves its read-only state unchanged.
            If chek_in_bank(DataGridView1.CurrentCell.RowIndex, 0) = False Then
                DataGridView1.CurrentRow.Cells(6).ReadOnly = True
                Exit Sub
            End If

            If Val(t3.Text) = 0 Then
                DataGridView1.CurrentRow.Cells(6).ReadOnly = False
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            If DataGridView1.Rows.Count > 0 Then

                ' Sorting reorders the rows, so column 0 is renumbered from 1. Zero or blank
                ' values in columns 10 and 12 display as empty. A Nothing cell throws, and the
                ' catch silently stops the loop.
                For index = 0 To DataGridView1.Rows.Count - 1
                    If Val(DataGridView1.Rows(index).Cells(10).Value.ToString) = 0 Then
                        DataGridView1.Rows(index).Cells(10).Value = ""
                    End If

                    If Val(DataGridView1.Rows(index).Cells(12).Value.ToString) = 0 Then
                        DataGridView1.Rows(index).Cells(12).Value = ""
                    End If

                    DataGridView1.Rows(index).Cells(0).Value = index + 1

                Next
            Else
                t8.Clear()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        ' Escape_ket is True only after Escape; any other key clears it.
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Escape_ket = True
        Else
            Escape_ket = False
        End If

        Try


            ' F1 acts only on column 6, and only for a row whose column 8 is True.
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 6 Then

                If DataGridView1.CurrentRow.Cells(8).Value = True Then

                    ' When NoeMali is 4, the main-account picker opens only if t3 is zero. In
                    ' every other case, the bank picker opens.
                    If NoeMali = 4 Then
                        If Val(t3.Text) = 0 Then
                            Form_entakhab_hasab_asli.noe = 12341
                            Form_entakhab_hasab_asli.ShowDialog()
                            Form_entakhab_hasab_asli.Dispose()

                        End If

                    Else
                        Form_entakhab_hasab_bank.noe = 3
                        Form_entakhab_hasab_bank.ShowDialog()
                        Form_entakhab_hasab_bank.Dispose()

                    End If

                    ' Codes in columns 37 to 41 are written to the daryaft2 row whose id is in
                    ' column 27. This update runs even when no picker was shown. CDec throws on
                    ' empty cells, which lands in the catch.
                    objDbfunctions.FunQry("update daryaft2 set code_g_bank='" & CDec(DataGridView1.CurrentRow.Cells(37).Value.ToString) & "', code_k_bank='" & CDec(DataGridView1.CurrentRow.Cells(38).Value.ToString) & "',code_m_bank='" & CDec(DataGridView1.CurrentRow.Cells(39).Value.ToString) & "',code_t_bank='" & CDec(DataGridView1.CurrentRow.Cells(40).Value.ToString) & "',code_t2_bank='" & CDec(DataGridView1.CurrentRow.Cells(41).Value.ToString) & "' where id='" & CDec(DataGridView1.CurrentRow.Cells(27).Value.ToString) & "' and  salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                Else
                    Pmsgbox.ShowMessage(1, "لطفا چک مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            End If

        Catch ex As Exception
            ' Any failure, including an empty code cell, shows the same message as an unselected
            ' row.
            Pmsgbox.ShowMessage(1, "لطفا چک مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Dim repo As New vosol_chek_melatA4
        ' chap_samat is cleared before seting receives the report.
        chap_samat = False
        seting(repo)

        ' The filter converts id_salmali and t1 with Val, so an empty t1 selects code 0.
        repo.RecordSelectionFormula = "{nagde_vagozari_daryafty1.salmali}=" & Val(id_salmali) & " and {nagde_vagozari_daryafty1.code}=" & Val(t1.Text) & " "
        Form_gozaresh.CrystalReportViewer1.ReportSource = repo
        Form_gozaresh.ShowDialog()
    End Sub

End Class
