' Records or withdraws the approved current-expense registration for one budget unit, and prepares
' and exports its amounts. Every query is keyed by the five set_data codes plus
' set_data.id_salmali. sabt and edite are opposite steps: sabt writes sabt_hazinejari_mosavab = 1
' with a date, and edite writes 0 after two blocking checks. The toolbar Enabled states record
' which step is current, and each action returns early when its own button is off. The grid's
' editable cells are decided on each cell entry from sabt_form, NoeMali and per-row marker
' columns.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading


Partial Public Class Form_Budget_Mosavab_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the five set_data codes that every WHERE clause here filters on. A Nothing code
    ''' becomes an empty string, so the parameter always carries a value instead of being left
    ''' unsupplied.
    ''' </summary>
    Private Sub AddCodeParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, String.Empty))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, String.Empty))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, String.Empty))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, String.Empty))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, String.Empty))
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal, turning ab'c into
    ''' ab''c. Nothing yields an empty string, which also lets the FrmFlag insert and the
    ''' FrmFlagShow query accept missing codes.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return If(value, String.Empty).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs only while the Save button is enabled. The date in TextBoxX20 must convert through
    ''' shamsi_to_miliadi.tabdil into a value IsDate accepts, otherwise an error is shown and
    ''' nothing is written.
    ''' </summary>
    Private Sub sabt()
        If Me.SaveToolStripButton.Enabled = False Then Return
        If IsDate(shamsi_to_miliadi.tabdil(TextBoxX20.Text)) = False Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Commits any pending grid edit before the user confirms. Any failure here is ignored.
            DataGridView1.EndEdit()
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

        ' Answering No leaves the database and all button states untouched.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Return
        Dim cmd As New SqlCommand
        cmd.Connection = objDbfunctions.setcon()
        With cmd
            ' Sets the date and a flag of 1 on the budje_date row matching the five codes and the
            ' Val of id_salmali. The date is stored as the trimmed text typed, not the converted
            ' value.
            .CommandText = " update budje_date set date_mosavab=@date_mosavab,sabt_hazinejari_mosavab=@sabt_hazinejari_mosavab  where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=" & Val(set_data.id_salmali) & " "
            .CommandType = CommandType.Text
            .Parameters.AddWithValue("@date_mosavab", Trim(TextBoxX20.Text))
            .Parameters.AddWithValue("@sabt_hazinejari_mosavab", 1)
            .Parameters.AddWithValue("@code_a", If(set_data.code_a, String.Empty))
            .Parameters.AddWithValue("@code_sh", If(set_data.code_sh, String.Empty))
            .Parameters.AddWithValue("@code_b", If(set_data.code_b, String.Empty))
            .Parameters.AddWithValue("@code_da", If(set_data.code_da, String.Empty))
            .Parameters.AddWithValue("@code_dy", If(set_data.code_dy, String.Empty))
            .ExecuteNonQuery()

        End With
        ' After saving, only ToolStripButton1 and Print stay usable. The date box and the import
        ' button are locked until edite reverses these states.
        sabt_form = True
        Me.SaveToolStripButton.Enabled = False
        Me.ToolStripButton1.Enabled = True
        Me.ToolStripButton3.Enabled = False
        Me.PrintToolStripButton.Enabled = True
        TextBoxX20.Enabled = False
        ToolStripButton5.Enabled = False
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub


    ''' <summary>
    ''' Keeps DataGridView11 at the same horizontal offset as DataGridView1 so the two grids scroll
    ''' together.
    ''' </summary>
    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        DataGridView11.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    ''' <summary>
    ''' Decides editability each time a cell is entered. Once sabt_form is True, the row is locked
    ''' unless Save is enabled, NoeMali is 3 and column 7 holds 1. Otherwise columns 0–3 and from 10
    ''' on are locked, and column 4 is locked unless column 8 holds 1. If a marker cell is Nothing,
    ''' ToString throws and the outer Catch keeps whatever was already applied.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            If sabt_form = True Then
                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True
                If Me.SaveToolStripButton.Enabled = True And NoeMali = 3 Then
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 1 Then
                        DataGridView1.CurrentRow.ReadOnly = False
                        DataGridView1.CurrentCell.ReadOnly = False
                        DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                        DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                        DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                        DataGridView1.CurrentRow.Cells(3).ReadOnly = True
                        Try
                            ' Locks every column from index 10 on in this row and turns off
                            ' sorting for each of those whole columns. A grid with fewer than 11
                            ' columns just skips the loop.
                            For i As Integer = 10 To DataGridView1.Columns.Count - 1
                                DataGridView1.CurrentRow.Cells(i).ReadOnly = True
                                DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                            Next
                        Catch ex As Exception

                        End Try
                    End If
                End If

            Else
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True
                DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                DataGridView1.CurrentRow.Cells(3).ReadOnly = True

                ' Val reads the marker text as a number, so "1" and "1.0" both count as 1, while
                ' empty or non-numeric text gives 0 and locks column 4.
                If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) <> 1 Then
                    DataGridView1.CurrentRow.Cells(4).ReadOnly = True
                End If
                Try
                    For i As Integer = 10 To DataGridView1.Columns.Count - 1
                        DataGridView1.CurrentRow.Cells(i).ReadOnly = True
                        DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                    Next
                Catch ex As Exception

                End Try

            End If

        Catch ex As Exception

        End Try
        ' Whatever branch ran, the last grid row ends up read-only. On an empty grid the index is
        ' -1 and the exception is ignored.
        Try
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).ReadOnly = True
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Withdraws the registration that sabt made, but only while ToolStripButton1 is enabled.
    ''' </summary>
    Private Sub edite()
        If ToolStripButton1.Enabled = False Then Return

        Dim dt As New DataTable

        ' If budje_date already has sabt_mosavab = '1' for these keys, the withdrawal is refused
        ' before any other check.
        Using cmdSelect As New SqlCommand(" select  date_pishnahadi from budje_date where sabt_mosavab='1'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=" & Val(set_data.id_salmali) & "", objDbfunctions.setcon())
            AddCodeParameters(cmdSelect)
            Using da As New SqlDataAdapter(cmdSelect)
                da.Fill(dt)
            End Using
        End Using
        If dt.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' When flag is set, FrmFlagShow is searched for a different CodeKarbar holding this form
        ' on the same codes and salmali. The first match's NameKarbar is named in the refusal.
        If flag = True Then
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & SqlText(Me.Name.Trim) & "'  and   CodeKarbar <>" & code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" + SqlText(set_data.code_a) + "'  and code_sh='" + SqlText(set_data.code_sh) + "' and code_b='" + SqlText(set_data.code_b) + "' and code_da='" + SqlText(set_data.code_da) + "' and code_dy='" + SqlText(set_data.code_dy) + "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Call Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If


        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Return
        Dim cmd As New SqlCommand
        cmd.Connection = objDbfunctions.setcon()

        With cmd
            ' Resets only the flag to 0; date_mosavab keeps the value sabt stored.
            .CommandText = " update budje_date set sabt_hazinejari_mosavab=@sabt_hazinejari_mosavab  where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=" & Val(set_data.id_salmali) & " "

            .CommandType = CommandType.Text
            .Parameters.AddWithValue("@sabt_hazinejari_mosavab", 0)
            .Parameters.AddWithValue("@code_a", If(set_data.code_a, String.Empty))
            .Parameters.AddWithValue("@code_sh", If(set_data.code_sh, String.Empty))
            .Parameters.AddWithValue("@code_b", If(set_data.code_b, String.Empty))
            .Parameters.AddWithValue("@code_da", If(set_data.code_da, String.Empty))
            .Parameters.AddWithValue("@code_dy", If(set_data.code_dy, String.Empty))
            .ExecuteNonQuery()


        End With
        ' sabt_form stays True, so the CellEnter rules for a registered form still apply. The
        ' button states are the reverse of those set after sabt.
        sabt_form = True

        Me.SaveToolStripButton.Enabled = True
        Me.ToolStripButton1.Enabled = False
        Me.ToolStripButton3.Enabled = True
        Me.PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False
        ToolStripButton5.Enabled = True
        ' Records this user, form name, code '0', salmali and the five codes in FrmFlag. These are
        ' the same fields the FrmFlagShow check above filters on. Values go through SqlText so
        ' quotes in them do not break the literal.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & SqlText(code & "") & "','" & SqlText(Me.Name.Trim) & "','0','" & SqlText(set_data.id_salmali & "") & "','" + SqlText(set_data.code_a) + "','" + SqlText(set_data.code_sh) + "','" + SqlText(set_data.code_b) + "','" + SqlText(set_data.code_da) + "','" + SqlText(set_data.code_dy) + "')", ClsFunction.DataType.DataTable)

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        edite()
    End Sub
    ''' <summary>
    ''' Overwrites the approved and both complement amount pairs with the proposed count and amount,
    ''' limited to the code_k group chosen in ComboBoxEx1.
    ''' </summary>
    Private Sub delete()
        Dim code_k As String
        If ToolStripButton3.Enabled = False Then Return
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق بارگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Return
        code_k = ""
        ' Index 0 selects group '1'; any other index, including -1 with nothing selected, selects
        ' '2'. The trailing "and" joins the fragment to the code conditions.
        If ComboBoxEx1.SelectedIndex = 0 Then code_k = " code_k='1' and  " Else code_k = " code_k='2' and  "
        Using cmdUpdate As New SqlCommand("  update   budje_pishnahadi_hazinejari set  tadad_mosavab=tadad_pishnadi, mab_mosavab=mab_pishnadi,tadad_motamem=tadad_pishnadi,mab_motamem=mab_pishnadi,tadad_motamem_p=tadad_pishnadi,mab_motamem_p=mab_pishnadi where " + code_k + " code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=" & Val(set_data.id_salmali) & " ", objDbfunctions.setcon())
            cmdUpdate.CommandType = CommandType.Text
            AddCodeParameters(cmdUpdate)
            cmdUpdate.ExecuteNonQuery()
        End Using

        ' Reloads the grid and its totals so the copied amounts show at once.
        Call dg_show()
        set_jammablag()


    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        delete()


    End Sub
    ''' <summary>
    ''' Switching the group reloads rows for the new code_k and recomputes totals through
    ''' set_jammablag.
    ''' </summary>
    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEx1.SelectedIndexChanged
        Call dg_show()
        set_jammablag()
    End Sub
    ''' <summary>
    ''' Opens the account-definition dialog only when the matching menu item on Form_Main_mali_a1 is
    ''' enabled. The grid is then refreshed to reflect changes made there.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            If Form_Main_mali_a1.تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = True Then
                Form_tarif_hasab.ShowDialog()
                Try
                    Me.DataGridView1.EndEdit()
                Catch ex As Exception

                End Try
                Call dg_show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        Try
            ' Returns without opening the form only when both the DastrasiKarbaranJadid switch and
            ' the budje_ms_d permission are False. And evaluates both sides, so a missing dtab row
            ' throws and is swallowed.
            If False = DastrasiKarbaranJadid And set_data.dtab.Rows(0).Item("budje_ms_d") = False Then Return
            Form_Budget_Mosavab_Daramad1.ShowDialog()
            Form_Budget_Mosavab_Daramad1.Dispose()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click
        Try
            If False = DastrasiKarbaranJadid And set_data.dtab.Rows(0).Item("budje_ms_h_o") = False Then Return
            ' noe_form is set before ShowDialog so the shared form opens in the mode named here.
            ' It is disposed after closing.
            Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = "Budget_Mosavab"
            Form_Budget_Pishnahadi_Hazine_Omrani99.ShowDialog()
            Form_Budget_Pishnahadi_Hazine_Omrani99.Dispose()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click
        Form_Budget_Mosavab1.noe_form = "Budget_Mosavab"
        Form_Budget_Mosavab1.ShowDialog()
        Form_Budget_Mosavab1.Dispose()

    End Sub


    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Opens the help page through the shell using a path built from buffer and Helpe_Name.
            ' A missing file or handler is silently ignored.
            System.Diagnostics.Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3309.htm")
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Exports the current group's rows to a new Excel workbook.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click

        Dim code_k As String
        ' code_g is always bound from CodeGHazine, with the group picked like in delete: index 0
        ' gives '1', anything else gives '2'.
        If ComboBoxEx1.SelectedIndex = 0 Then
            code_k = " and (code_g= @code_g and code_k='1' ) "
        Else
            code_k = " and (code_g=@code_g  and code_k='2' ) "
        End If
        ' Columns 3 and 4 are constant '0' placeholders, so the exported sheet has six columns
        ' ordered by code_h.
        Dim sql As String = "select code_h,name_t2,'0' as mab_g_salmagabl,'0' as mab_mosavab_salgabl,mab_pishnadi,mab_mosavab from budje_pishnahadi_hazinejari_show where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=" & Val(set_data.id_salmali) & code_k & "   order by code_h"
        Dim dt As New DataTable
        Using cmdSelect As New SqlCommand(sql, objDbfunctions.setcon())
            AddCodeParameters(cmdSelect)
            cmdSelect.Parameters.AddWithValue("@code_g", CodeGHazine & String.Empty)
            Using da As New SqlDataAdapter(cmdSelect)
                da.Fill(dt)
            End Using
        End Using
        ' With no matching rows, Excel is never started.
        If dt.Rows.Count < 1 Then Return
        ' The caller's culture is saved, Excel automation runs under en-US, and the saved culture
        ' is restored at the end of the method.
        Dim Culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim _excel As New Microsoft.Office.Interop.Excel.ApplicationClass
        _excel.UserControl = True
        _excel.Workbooks.Add()
        Dim sheet As Object
        sheet = _excel.Sheets(1)

        ' Row 1 holds fixed field keys and row 2 the captions. Year labels derive from sal: with
        ' sal 1400, columns 3 to 6 read 1398, 1399, 1399 and 1400.
        sheet.cells(1, 1) = "BgtCode_Level3"
        sheet.cells(1, 2) = "BgtTitle_Level3"
        sheet.cells(1, 3) = "AmalkardeSale_2"
        sheet.cells(1, 4) = "MosavabeSale_1"
        sheet.cells(1, 5) = "PishbiniSale"
        sheet.cells(1, 6) = "MosavabeSale"
        sheet.cells(2, 1) = "کد جزء"
        sheet.cells(2, 2) = "عنوان جزء"
        sheet.cells(2, 3) = "وصولی قطعی " & (sal - 2).ToString
        sheet.cells(2, 4) = "مصوب " & (sal - 1).ToString
        sheet.cells(2, 5) = "پیشنهاد " & (sal - 1).ToString
        sheet.cells(2, 6) = "مصوب " & sal.ToString

        ' Data starts at sheet row 3, so table row r goes to row r + 3. The first two columns are
        ' copied as-is and the rest pass through Val, so blank or non-numeric amounts become 0.
        For i As Integer = 3 To dt.Rows.Count + 2
            For ii As Integer = 0 To dt.Columns.Count - 1
                If ii < 2 Then
                    sheet.cells(i, ii + 1) = dt.Rows(i - 3).Item(ii)
                Else
                    sheet.cells(i, ii + 1) = Val(dt.Rows(i - 3).Item(ii).ToString)
                End If

            Next
        Next
        sheet = Nothing
        FolderBrowserDialog1.SelectedPath = ""
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The file name drops one leading word from name_shercat and adds NoeShahr and sal,
            ' saving as .xlsx in the chosen folder.
            _excel.ActiveWorkbook.SaveAs(System.IO.Path.Combine(FolderBrowserDialog1.SelectedPath, name_shercat.Replace("دهیاری ", "") + " - بودجه مصوب هزینه جاری " + NoeShahr + " سال " & sal.ToString & ".xlsx"))
            _excel.ActiveWorkbook.Close(False, Type.Missing, Type.Missing)
            _excel.Quit()
            _excel = Nothing
            GC.Collect()
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading, MsgBoxStyle.OkOnly)
        Else
            ' When the folder dialog is cancelled, the workbook is closed unsaved and Excel is
            ' quit without a message.
            _excel.ActiveWorkbook.Close(False, Type.Missing, Type.Missing)
            _excel.Quit()
            _excel = Nothing
        End If
        Thread.CurrentThread.CurrentCulture = Culture
    End Sub
    ''' <summary>
    ''' Imports amounts from an Excel file. It does nothing while the import button is off (the
    ''' approved budget registered or held by another user).
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Repeats the button check so the handler stays inert if raised while the button is
        ' disabled.
        If ToolStripButton5.Enabled = False Then Return
        Dim FilePath As System.IO.FileInfo
        Try
            OpenFileDialog1.FileName = ""
        Catch ex As Exception

        End Try

        With OpenFileDialog1
            .Filter = "Microsoft Excel(*.xls,*.xlsx)| *.xls;*.xlsx; "
            .FilterIndex = 1
        End With
        ' Only a confirmed file choice continues. It shows SplashScreen1 modally with noe set to
        ' 13; cancelling leaves the form unchanged.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FilePath = New System.IO.FileInfo(OpenFileDialog1.FileName)
            SplashScreen1.noe = 13
            SplashScreen1.ShowDialog()
        End If

    End Sub
End Class
