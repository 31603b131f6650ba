' Marks one budget record as registered or reopens it, copies the pending amounts back into its
' detail rows, and exports those rows to an Excel workbook. Every query is keyed by code_a,
' code_sh, code_b, code_da, code_dy and salmali. sabt sets sabt_hazinejari_motamem to 1. edite
' resets it to 0 and records a FrmFlag row. delete overwrites tadad_motamem and mab_motamem from
' their _p columns. Each action runs only while its own toolbar button is enabled, and each
' success toggles the buttons so only the next allowed actions stay open. sabt_form, set by both
' sabt and edite, drives which grid cells DataGridView1_CellEnter unlocks; Option Compare Text
' makes string comparisons here case-insensitive.
Option Compare Text
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Globalization
Partial Public Class Form_Budget_Motamem_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    Private Sub sabt()

        ' The Save button's Enabled state is the gate, so a call reaching sabt after a successful
        ' save does nothing.
        If Not SaveToolStripButton.Enabled Then

            Exit Sub
        End If
        ' TextBoxX20's text goes through shamsi_to_miliadi.tabdil and must give something IsDate
        ' accepts; otherwise an error message is shown and nothing is written.
        If IsDate(shamsi_to_miliadi.tabdil(TextBoxX20.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        ' EndEdit commits a pending cell edit and clearing CurrentCell leaves edit mode; failures
        ' are ignored so the grid's state never blocks saving.
        Try
            DataGridView1.EndEdit()
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub

        End If

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' Only the budje_date row matching all six keys changes; if none matches, zero rows are
        ' affected and the form still switches to its saved state below.
        cmd.CommandText = " update budje_date set date_motamem=@date_motamem,sabt_hazinejari_motamem=@sabt_hazinejari_motamem " & _
                " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "

        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@date_motamem", Trim(TextBoxX20.Text))
        cmd.Parameters.AddWithValue("@sabt_hazinejari_motamem", 1)
        ' Concatenating with "" turns a Nothing key into an empty string, so every parameter gets
        ' a string value.
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        ' Val gives 1399 for "1399" and 0 for text that does not start with a number.
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        cmd.ExecuteNonQuery()

        ' Saved state: Save and ToolStripButton3 are disabled, only ToolStripButton1 (edite) and
        ' Print stay usable, and the date box is locked.
        sabt_form = True
        SaveToolStripButton.Enabled = False
        ToolStripButton1.Enabled = True
        ToolStripButton3.Enabled = False
        PrintToolStripButton.Enabled = True
        TextBoxX20.Enabled = False


    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        ' Keeps DataGridView11 horizontally aligned with DataGridView1 as the user scrolls.
        DataGridView11.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    ''' <summary>
    ''' Read-only state is recomputed for the current row on every cell entry instead of once after
    ''' loading.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            Dim i As Integer
            ' In sabt_form mode the row is locked first. It reopens, except columns 0–3, only
            ' while Save is enabled, NoeMali is 3 and column 7 holds 1.
            If sabt_form = True Then
                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True

                If SaveToolStripButton.Enabled = True And NoeMali = 3 Then
                    ' A column 7 text of "1" unlocks the row and a blank gives 0 and keeps it
                    ' locked; a Nothing value throws, the outer Catch takes it, and the row stays
                    ' locked.
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 1 Then

                        DataGridView1.CurrentRow.ReadOnly = False
                        DataGridView1.CurrentCell.ReadOnly = False

                        DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                        DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                        DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                        DataGridView1.CurrentRow.Cells(3).ReadOnly = True

                    End If
                    Try

                        ' Columns from index 10 on are always read-only and unsortable; with 10 or
                        ' fewer columns the loop does not run.
                        For i = 10 To DataGridView1.Columns.Count - 1
                            DataGridView1.CurrentRow.Cells(i).ReadOnly = True
                            DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                        Next
                    Catch ex As Exception
                    End Try


                End If

            Else

                ' Outside sabt_form mode the row is editable except columns 0–3, and column 4 is
                ' editable only when column 8 holds 1.
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False

                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                DataGridView1.CurrentRow.Cells(3).ReadOnly = True
                If Not Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 1 Then
                    DataGridView1.CurrentRow.Cells(4).ReadOnly = True


                End If

                Try

                    For i = 10 To DataGridView1.Columns.Count - 1
                        DataGridView1.CurrentRow.Cells(i).ReadOnly = True
                        DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                    Next
                Catch ex As Exception
                End Try


            End If
        Catch ex As Exception
        End Try
        Try
            ' The last grid row is made read-only on every entry, even after an exception above;
            ' an empty grid gives index -1, whose error is ignored.
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).ReadOnly = True
        Catch ex As Exception

        End Try
    End Sub
    Private Sub edite()

        If Not ToolStripButton1.Enabled Then

            Exit Sub
        End If
        Dim dt As New DataTable

        ' Any budje_date row for this key with sabt_motamem '1' blocks reopening and shows an
        ' error.
        dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "متمم بودجه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' When flag is True, a FrmFlagShow row for this form and key, with code '0' and a
        ' different CodeKarbar, blocks reopening and shows that row's NameKarbar.
        If flag = True Then
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code & " and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString()) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If



        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub

        End If

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' Only sabt_hazinejari_motamem is reset to 0; date_motamem keeps the value sabt wrote.
        cmd.CommandText = " update budje_date set sabt_hazinejari_motamem=@sabt_hazinejari_motamem " & _
                 " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "

        cmd.CommandType = CommandType.Text

        cmd.Parameters.AddWithValue("@sabt_hazinejari_motamem", 0)
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        cmd.ExecuteNonQuery()

        ' sabt_form stays True, but with Save now enabled CellEnter unlocks rows whose column 7 is
        ' 1 when NoeMali is 3.
        sabt_form = True
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False

        ' Records the current user as holding this form for this key with code '0', the same
        ' columns the FrmFlagShow check above filters on.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)" & _
       "values('" & code & "','" & Me.Name.Trim & "','0','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)


    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        edite()
    End Sub
    Private Sub delete()
        ' ToolStripButton3 is disabled by sabt and enabled by edite, so reloading works only while
        ' the record is open.
        If Not ToolStripButton3.Enabled Then

            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق بارگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim where1 As String

        where1 = ""
        ' Index 0 selects code_k '1'; any other index, including -1 with nothing selected, selects
        ' '2'.
        If ComboBoxEx1.SelectedIndex = 0 Then
            where1 = " code_k='1' and  "
        Else : where1 = " code_k='2' and  "
        End If
        ' Overwrites tadad_motamem and mab_motamem with tadad_motamem_p and mab_motamem_p for the
        ' selected code_k rows, then reloads through dg_show and set_jammablag.
        objDbfunctions.FunQry("  update   budje_pishnahadi_hazinejari set tadad_motamem=tadad_motamem_p,mab_motamem=mab_motamem_p where  " & where1 & " code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", ClsFunction.DataType.DataTable)



        dg_show()
        set_jammablag()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        delete()
    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEx1.SelectedIndexChanged
        ' Changing the selection reloads with the same pair of calls delete uses afterwards.
        dg_show()
        set_jammablag()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' The dialog opens only while that menu item on Form_Main_mali_a1 is enabled, and the
            ' grid is reloaded after it closes.
            If Form_Main_mali_a1.تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled Then


                Form_tarif_hasab.ShowDialog()
                Try
                    DataGridView1.EndEdit()

                Catch ex As Exception

                End Try
                dg_show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        Try
            ' The dialog opens when DastrasiKarbaranJadid is True or budje_mt_d in the first row
            ' of set_data.dtab is True. And evaluates both sides, so a missing row throws, the
            ' Catch takes it, and nothing opens.
            If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0).Item("budje_mt_d") = False Then
                Exit Sub
            End If
            Form_Budget_Motamem_Daramad.ShowDialog()
            Form_Budget_Motamem_Daramad.Dispose()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click
        Try

            If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0).Item("budje_mt_h_o") = False Then
                Exit Sub
            End If
            ' noe_form is set before ShowDialog so the shared form opens in this mode; access
            ' follows budje_mt_h_o the same way as above.
            Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = "Budget_Motamem"
            Form_Budget_Pishnahadi_Hazine_Omrani99.ShowDialog()
            Form_Budget_Pishnahadi_Hazine_Omrani99.Dispose()
        Catch ex As Exception
        End Try


    End Sub

    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click
        ' No access check here; noe_form is set before the dialog is shown.
        Form_Budget_Mosavab1.noe_form = "Budget_Motamem"
        Form_Budget_Mosavab1.ShowDialog()
        Form_Budget_Mosavab1.Dispose()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help path is built from set_data.buffer and Helpe_Name; a failure to start it is
            ' ignored.
            Process.Start(set_data.buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page2907.htm")
        Catch ex As Exception
        End Try


    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Dim dt As New DataTable
        Dim s As String
        ' Limits the export to CodeGHazine and the same code_k choice as delete.
        If ComboBoxEx1.SelectedIndex = 0 Then
            s = " and (code_g='" & CodeGHazine & "'  and code_k='1' ) "
        Else : s = " and (code_g='" & CodeGHazine & "'  and code_k='2' ) "

        End If
        ' The constant '0' mab column fills sheet column 3, so each row exports code_h, name_t2, 0
        ' and mab_motamem.
        Dim sql As String = "select code_h,name_t2,'0' as mab,mab_motamem from budje_pishnahadi_hazinejari_show " & _
         "where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & _
         "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & s & _
         "   order by code_h"
        dt = New DataTable
        dt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        ' With no rows nothing is exported and no message is shown.
        If dt.Rows.Count < 1 Then
        Else

            ' The thread culture is switched to en-US while Excel is driven and restored at the
            ' end.
            Dim c As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")

            Dim xlApp As New Excel.ApplicationClass

            xlApp.UserControl = True
            xlApp.Workbooks.Add()
            Dim sheet As Object = xlApp.Sheets(1)

            ' Row 1 holds fixed English column headers and row 2 holds captions that include sal.
            sheet.cells(1, 1) = "BgtCode_Level3"
            sheet.cells(1, 2) = "BgtTitle_Level3"
            sheet.cells(1, 3) = "MosavabeSale"
            sheet.cells(1, 4) = "Eslahie"

            sheet.cells(2, 1) = "کد جزء"
            sheet.cells(2, 2) = "عنوان جزء"
            sheet.cells(2, 3) = "مصوب " & sal.ToString
            sheet.cells(2, 4) = "اصلاحیه پیشنهادی " & sal.ToString

            ' Sheet row i holds table row i - 3, so the first record lands on row 3. Columns 0 and
            ' 1 are written as they are, and columns 2 and 3 pass through Val, so "1500" becomes
            ' 1500 and a blank becomes 0.
            For i As Integer = 3 To dt.Rows.Count + 2
                For j As Integer = 0 To dt.Columns.Count - 1
                    If j < 2 Then
                        sheet.cells(i, j + 1) = dt.Rows((i - 3))(j)
                    Else
                        sheet.cells(i, j + 1) = Val(dt.Rows((i - 3))(j).ToString)
                    End If
                Next
            Next

            sheet = Nothing

            ' Clearing SelectedPath makes the folder dialog start without a preset folder.
            FolderBrowserDialog1.SelectedPath = ""
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim fensaro As Excel.Workbook
                fensaro = xlApp.ActiveWorkbook

                ' The file name is name_shercat with one prefix removed, followed by NoeShahr and
                ' sal, saved as .xlsx in the chosen folder.
                fensaro.SaveAs(FolderBrowserDialog1.SelectedPath & "\" & name_shercat.Replace("دهیاری ", "") & " - بودجه مصوب درآمد " & NoeShahr & " سال " & sal.ToString & ".xlsx")


                xlApp.ActiveWorkbook.Close(False)
                xlApp.Quit()
                xlApp = Nothing
                GC.Collect()

                Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
            Else
                ' On cancel the workbook is closed unsaved and Excel quits.
                xlApp.ActiveWorkbook.Close(False)
                xlApp.Quit()
                xlApp = Nothing
            End If
            Threading.Thread.CurrentThread.CurrentCulture = c

        End If

    End Sub

End Class
