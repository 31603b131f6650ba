' A partial Windows Forms class that shows a budget grid for one key set (code_a, code_sh, code_b,
' code_da, code_dy, salmali) and moves it between a registered and an editable state. sabt marks
' the budje_date row as registered (flag 1 plus a date); edite clears that flag back to 0 and
' inserts a FrmFlag row for the current user; delete overwrites the motamem columns from the
' mosavab columns. The toolbar buttons' Enabled states, together with sabt_form and NoeMali, form
' the mode that CellEnter reads to lock or unlock cells. The grid's last row holds the column-5
' total.
Option Compare Text
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Miritor.reportes
Imports bravara
Imports mivirel
Imports System.Runtime.InteropServices
Partial Public Class Form_Budget_Motamem_Hazine_Jari_p99
    Inherits System.Windows.Forms.Form

    Private Sub sabt()
        ' The button's Enabled state is the form's mode, so sabt does nothing unless a prior edite
        ' (or the initial state) has enabled saving.
        If Me.SaveToolStripButton.Enabled = False Then Exit Sub
        ' The Shamsi text is passed through shamsi_to_miliadi.tabdil and IsDate tests the result,
        ' so an unconvertible date stops the save before any database work.
        If IsDate(shamsi_to_miliadi.tabdil(TextBoxX20.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Committing the pending edit and clearing CurrentCell forces the grid to leave the active
        ' cell; any error here is ignored so the save still proceeds.
        Try
            DataGridView1.EndEdit()
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        Dim dr_nega As DialogResult
        dr_nega = Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ' Only an explicit No cancels; any other result goes on to the update.
        If dr_nega = Windows.Forms.DialogResult.No Then Exit Sub
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' Only the budje_date row matching all six keys is changed; grid values are not written
        ' here, since each edited cell is saved on its own through BudgetGrid.SaveCell.
        cmd.CommandText = " update budje_date set date_motamem_p=@date_motamem_p,sabt_hazinejari_motamem_p=@sabt_hazinejari_motamem_p " & _
        " where code_a=@code_a " & _
            " and code_sh=@code_sh" & _
            " and code_b=@code_b" & _
            " and code_da=@code_da" & _
            " and code_dy=@code_dy" & _
            " and salmali=@salmali "
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@date_motamem_p", Trim(TextBoxX20.Text))
        cmd.Parameters.AddWithValue("@sabt_hazinejari_motamem_p", 1)
        ' Concatenating with "" turns a Nothing key into an empty string, so AddWithValue always
        ' receives a string value.
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        ' Val reads the leading number and gives 0 for non-numeric text, e.g. "12abc" becomes 12.
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        cmd.ExecuteNonQuery()
        ' Registered state: save and ToolStripButton3 are disabled, ToolStripButton1 and print are
        ' enabled, and the date box is locked; CellEnter then makes rows read-only.
        sabt_form = True
        Me.SaveToolStripButton.Enabled = False
        Me.ToolStripButton1.Enabled = True
        Me.ToolStripButton3.Enabled = False
        Me.PrintToolStripButton.Enabled = True
        TextBoxX20.Enabled = False

    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        ' DataGridView11 is kept at the same horizontal offset as DataGridView1 while it scrolls.
        DataGridView11.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    ''' <summary>
    ''' With sabt_form True, the entered row is locked unless save is enabled, NoeMali is 3 and
    ''' column 7 is 1; in that case columns 0–3 stay locked. With sabt_form False, the row is
    ''' editable except columns 0–3, and column 4 is also locked unless column 8 is 1. In both
    ''' branches, columns 10 onward are locked and made unsortable.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        Try
            If sabt_form = True Then
                DataGridView1.CurrentRow.[ReadOnly] = True
                DataGridView1.CurrentCell.[ReadOnly] = True
                If SaveToolStripButton.Enabled = True And NoeMali = 3 Then

                    ' If the cell value is Nothing, ToString throws and the outer Catch ends the
                    ' handler, leaving only the flags already set.
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 1 Then
                        DataGridView1.CurrentRow.[ReadOnly] = False
                        DataGridView1.CurrentCell.[ReadOnly] = False
                        DataGridView1.CurrentRow.Cells(0).[ReadOnly] = True
                        DataGridView1.CurrentRow.Cells(1).[ReadOnly] = True
                        DataGridView1.CurrentRow.Cells(2).[ReadOnly] = True
                        DataGridView1.CurrentRow.Cells(3).[ReadOnly] = True

                    End If
                    Try
                        ' With 10 or fewer columns this loop does not run; an error partway
                        ' through only stops the loop.
                        For i As Integer = 10 To DataGridView1.Columns.Count - 1
                            DataGridView1.CurrentRow.Cells(i).[ReadOnly] = True
                            DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                        Next
                    Catch ex As Exception
                    End Try

                End If

            Else
                DataGridView1.CurrentRow.[ReadOnly] = False
                DataGridView1.CurrentCell.[ReadOnly] = False
                DataGridView1.CurrentRow.Cells(0).[ReadOnly] = True
                DataGridView1.CurrentRow.Cells(1).[ReadOnly] = True
                DataGridView1.CurrentRow.Cells(2).[ReadOnly] = True
                DataGridView1.CurrentRow.Cells(3).[ReadOnly] = True
                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> 1 Then
                    DataGridView1.CurrentRow.Cells(4).[ReadOnly] = True
                End If
                Try
                    For i As Integer = 10 To DataGridView1.Columns.Count - 1
                        DataGridView1.CurrentRow.Cells(i).[ReadOnly] = True
                        DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                    Next
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
        Try
            ' The last row holds the column-5 total written by the Click handler, so it is locked
            ' on every cell entry; with no rows the index is -1 and the exception is ignored.
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).[ReadOnly] = True
        Catch ex As Exception

        End Try

    End Sub
    Private Sub edite()
        If Me.ToolStripButton1.Enabled = False Then Exit Sub
        Dim dt As New DataTable
        ' Any budje_date row with sabt_motamem_p = '1' for the same keys blocks the edit and shows
        ' a message.
        dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem_p='1'  and code_a='" _
                             & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "متمم پیشنهادی بودجه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        ' When flag is True, a FrmFlagShow row for this form and these keys held by another
        ' CodeKarbar blocks the edit, and the message names that row's NameKarbar.
        If flag = True Then
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & _
                          "'  and   CodeKarbar <>" & code & " and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" _
                        & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
        End If

        Dim dr_nega As DialogResult
        dr_nega = Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        If dr_nega = Windows.Forms.DialogResult.No Then Exit Sub
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = " update budje_date set sabt_hazinejari_motamem_p=@sabt_hazinejari_motamem_p " & _
        " where code_a=@code_a " & _
            " and code_sh=@code_sh" & _
              " and code_b=@code_b" & _
            " and code_da=@code_da" & _
            " and code_dy=@code_dy" & _
            " and salmali=@salmali "
        cmd.CommandType = CommandType.Text
        ' Setting the flag back to 0 reverses what sabt wrote; the date column is left as it was.
        cmd.Parameters.AddWithValue("@sabt_hazinejari_motamem_p", 0)
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        cmd.ExecuteNonQuery()
        ' sabt_form stays True here, so cells only reopen through CellEnter's branch that needs
        ' save enabled and NoeMali = 3.
        sabt_form = True
        Me.SaveToolStripButton.Enabled = True
        Me.ToolStripButton1.Enabled = False
        Me.ToolStripButton3.Enabled = True
        Me.PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False
        ' Records this user, form and key set in FrmFlag with code '0', the same columns the
        ' FrmFlagShow check above filters on.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code & "','" _
                       & Me.Name.Trim & "','0','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        edite()
    End Sub
    Private Sub delete()
        ' Runs only while ToolStripButton3 is enabled, which is the state set by edite.
        If Me.ToolStripButton3.Enabled = False Then Exit Sub
        Dim dr_nega As DialogResult
        dr_nega = Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق بارگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        If dr_nega = Windows.Forms.DialogResult.No Then Exit Sub
        Dim w1 As String
        w1 = ""
        ' SelectedIndex 0 restricts the update to code_k '1'; every other index, including -1 with
        ' nothing selected, uses '2'.
        If ComboBoxEx1.SelectedIndex = 0 Then
            w1 = " code_k='1' and  "
        Else
            w1 = " code_k='2' and  "
        End If
        ' Copies the mosavab count and amount into both the motamem_p and motamem columns for
        ' every matching row, discarding any values entered earlier.
        objDbfunctions.FunQry("  update   budje_pishnahadi_hazinejari set tadad_motamem_p=tadad_mosavab,mab_motamem_p=mab_mosavab,tadad_motamem=tadad_mosavab,mab_motamem=mab_mosavab where " & w1 & "  code_a='" _
                            & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)


        ' The grid and totals are rebuilt from the database, because the update above changed rows
        ' the grid already shows.
        dg_show()
        set_jammablag()


    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        delete()

    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEx1.SelectedIndexChanged
        ' A change of the combo selects a different code_k set, so the grid and totals are
        ' reloaded.
        dg_show()
        set_jammablag()
    End Sub


   
  
    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        Try
            ' The dialog opens if DastrasiKarbaranJadid is True or the budje_mt_p_d permission
            ' column in dtab's first row is True; an empty dtab throws and is ignored.
            If (DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_mt_p_d") = False) Then Exit Sub
            Form_Budget_Motamem_Daramad_p.ShowDialog()

            ' Disposing the default instance after ShowDialog makes the next reference create a
            ' new form.
            Form_Budget_Motamem_Daramad_p.Dispose()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click
        Try
            If (DastrasiKarbaranJadid = False And dtab.Rows(0).Item("budje_mt_p_h_o") = False) Then Exit Sub
            ' noe_form is set on each open, before ShowDialog, because the instance is disposed
            ' afterward.
            Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = "Budget_Motamem_p"
            Form_Budget_Pishnahadi_Hazine_Omrani99.ShowDialog()
            Form_Budget_Pishnahadi_Hazine_Omrani99.Dispose()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click
        Form_Budget_Mosavab1.noe_form = "Budget_Motamem_P"
        Form_Budget_Mosavab1.ShowDialog()
        Form_Budget_Mosavab1.Dispose()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try


            ' The accounts form opens only if the matching main-menu item is enabled, but the grid
            ' is refreshed in either case.
            If Form_Main_mali_a1.تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = True Then

                Form_tarif_hasab.ShowDialog()

            End If
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception

            End Try
            dg_show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_Budget_Motamem_Hazine_Jari_p_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Me.Invalidated

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help path is built from buffer, Helpe_Name and a fixed page; if the process
            ' cannot start, the error is ignored.
            System.Diagnostics.Process.Start((buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page291.htm"))

        Catch ex As Exception


        End Try
    End Sub

    Private Sub DataGridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.Click
        Try
            ' Clicks on the last (total) row are ignored.
            If DataGridView1.CurrentRow.Index = DataGridView1.Rows.Count - 1 Then


            Else
                ' Only column 11 opens the detail dialog for the row.
                If DataGridView1.CurrentCell.ColumnIndex = 11 Then


                    If NoeMali = 3 Then
                        ' Under NoeMali 3, a row whose column 7 is 1 is refused before the dialog
                        ' opens.
                        If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString.Trim) = 1 Then
                            Pmsgbox.ShowMessage(1, "حساب فوق در سطح وابسته نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub

                        End If


                    End If
                    Form_Budget_M_Hazine_JariE99.Text = DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim & " _ " & DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim
                    Form_Budget_M_Hazine_JariE99.OfficeFormAdorner1.DocumentName = DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim & " _ " & DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim

                    ' Noe is set to 2 before ShowDialog, so the dialog sees it when shown.
                    Form_Budget_M_Hazine_JariE99.Noe = 2
                    Dim index As Integer
                    ' The row index is kept because the dialog and set_jammablag can change
                    ' CurrentRow, and it is used both to save the cell and to restore the
                    ' selection.
                    index = DataGridView1.CurrentRow.Index
                    Form_Budget_M_Hazine_JariE99.ShowDialog()
                    Try
                        ' Both the Latin and the Arabic comma are stripped before Val, e.g.
                        ' "12,500" becomes 12500, and the value is stored in column 5 and saved
                        ' for that row.
                        DataGridView1.CurrentRow.Cells(5).Value = Val(Form_Budget_M_Hazine_JariE99.t2.Text.Replace(",", "").Replace("،", ""))
                        BudgetGrid.SaveCell(DataGridView1, "budje_pishnahadi_hazinejari", index, 5)

                    Catch ex As Exception

                    End Try
                    ' The dialog is disposed only after t2 has been read, since its text is needed
                    ' above.
                    Form_Budget_M_Hazine_JariE99.Dispose()
                    set_jammablag()
                    DataGridView1.CurrentCell = DataGridView1.Rows(index).Cells(11)
                    Try
                        If DataGridView1.Rows.Count > 0 Then
                            Dim s As Double
                            ' Sums column 5 over every row except the last, e.g. 100 and 250 give
                            ' 350, and writes the sum to the total row and TextBoxX4; with only
                            ' the total row, the sum is 0.
                            For i As Integer = 0 To DataGridView1.Rows.Count - 2

                                s = s + Val(DataGridView1.Rows(i).Cells(5).Value.ToString)


                            Next
                            DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(5).Value = s
                            TextBoxX4.Text = s
                        End If
                    Catch ex As Exception

                    End Try

                End If

            End If
          
        Catch ex As Exception

        End Try
      

    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        Form_Tanzimat1.ShowDialog()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Exports the grid as shown to Excel through the shared helper.
        ClsFunction.ExportToExcelKoli(DataGridView1, "")
    End Sub
End Class
