' Records or reverts the approval of an income budget, copies proposed figures into the approved
' columns, controls which grid cells can be edited, and exports the budget rows to Excel. Every
' database action targets the rows matching the five unit codes and the fiscal year held in
' set_data. sabt and edite flip the sabt_daramad_mosavab flag on the matching budje_date row. They
' also set sabt_form, which CellEnter reads to lock or unlock cells, and toggle the toolbar
' buttons so only the opposite action stays available. Each toolbar action first checks its own
' button's Enabled state, so that state doubles as a guard against running an action out of order.
Option Compare Text
Imports System.Data.SqlClient
Imports System
Imports System.Globalization


Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Public Class Form_Budget_Mosavab_Daramad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks the income budget as approved. It converts and validates the date, commits pending
    ''' grid edits, asks for confirmation, then updates budje_date and locks the form.
    ''' </summary>
    Private Sub sabt()
        ' After one save has disabled the button, sabt does nothing, so the flag cannot be written
        ' twice.
        If SaveToolStripButton.Enabled = False Then Return
        ' TextBoxX20 holds a Shamsi date. Its converted form must parse as a date before the raw
        ' text is stored in date_mosavab.
        If IsDate(shamsi_to_miliadi.tabdil(TextBoxX20.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Return
        End If
        ' EndEdit pushes the value still being typed into the grid, and clearing CurrentCell ends
        ' edit mode. Errors are ignored so that a failed commit does not block the save.
        Try
            DataGridView1.EndEdit()
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim cmd7 As New SqlClient.SqlCommand
        cmd7.Connection() = ClsFunction.setcon()
        ' Writing 1 to sabt_daramad_mosavab marks this unit's income as approved for the year.
        cmd7.CommandText = " update budje_date set date_mosavab=@date_mosavab,sabt_daramad_mosavab=@sabt_daramad_mosavab  where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "
        cmd7.CommandType = CommandType.Text
        cmd7.Parameters.AddWithValue("@date_mosavab", Trim(TextBoxX20.Text))
        cmd7.Parameters.AddWithValue("@sabt_daramad_mosavab", 1)
        ' If(x, "") substitutes an empty string when a code is Nothing. The same applies to the
        ' four codes that follow.
        cmd7.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd7.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd7.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd7.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd7.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        ' Val gives 0 for text that is not numeric.
        cmd7.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd7.ExecuteNonQuery()
        ' With sabt_form set to True, every later CellEnter makes the cell read-only. Edit and
        ' Print stay enabled, while Save, Load and ToolStripButton5 are turned off.
        sabt_form = True
        SaveToolStripButton.Enabled = False
        ToolStripButton1.Enabled = True
        ToolStripButton3.Enabled = False
        PrintToolStripButton.Enabled = True

        TextBoxX20.Enabled = False
        ToolStripButton5.Enabled = False
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    ''' <summary>
    ''' Copies the horizontal offset so the columns of DataGridView3 stay lined up with
    ''' DataGridView1 while scrolling.
    ''' </summary>
    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        DataGridView3.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub
    ''' <summary>
    ''' Read-only state is set again each time a cell is entered, so it always follows the current
    ''' value of sabt_form.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If sabt_form = True Then
            DataGridView1.CurrentRow.ReadOnly = True
            DataGridView1.CurrentCell.ReadOnly = True
        Else
            Dim i As Integer
            DataGridView1.CurrentRow.ReadOnly = False
            DataGridView1.CurrentCell.ReadOnly = False
            ' Even in edit mode, columns 0 to 3 and every column from index 10 onward stay locked,
            ' which leaves only columns 4 to 9 editable.
            DataGridView1.CurrentRow.Cells(0).ReadOnly = True
            DataGridView1.CurrentRow.Cells(1).ReadOnly = True
            DataGridView1.CurrentRow.Cells(2).ReadOnly = True
            DataGridView1.CurrentRow.Cells(3).ReadOnly = True

            Try
                ' Sorting is turned off for the locked columns so that a header click cannot
                ' reorder the rows.
                For i = 10 To DataGridView1.Columns.Count - 1
                    DataGridView1.CurrentRow.Cells(i).ReadOnly = True
                    DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            Catch ex As Exception
            End Try
        End If
        Try
            ' The last row is locked in both modes. On an empty grid the index is -1 and throws,
            ' and the Catch swallows that.
            DataGridView1.Rows(DataGridView1.Rows.Count - 1).ReadOnly = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reverts the approval so the figures can be changed again. It is refused when the whole
    ''' budget is already approved or when another user holds the form.
    ''' </summary>
    Private Sub edite()
        If ToolStripButton1.Enabled = False Then Exit Sub
        Dim dtab As New DataTable
        ' This checks sabt_mosavab, a flag separate from the sabt_daramad_mosavab flag that this
        ' routine clears.
        dtab = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_mosavab='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' When flag is set, any FrmFlagShow row with code '0' that belongs to a different user for
        ' the same unit and year blocks the revert. The first such row supplies the name shown in
        ' the message.
        If flag = True Then
            dtab = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code & " and code ='0' and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " & Trim(dtab.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim cmd7 As New SqlClient.SqlCommand
        cmd7.Connection() = ClsFunction.setcon()
        ' Uses the same WHERE clause as sabt but writes 0 to the flag and leaves date_mosavab as
        ' it was.
        cmd7.CommandText = " update budje_date set sabt_daramad_mosavab=@sabt_daramad_mosavab  where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali "
        cmd7.CommandType = CommandType.Text
        cmd7.Parameters.AddWithValue("@sabt_daramad_mosavab", 0)
        cmd7.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd7.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd7.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd7.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd7.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd7.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd7.ExecuteNonQuery()
        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False

        ' Unlike the other controls, whose states reverse sabt's toggles, the date box stays
        ' disabled after a revert.
        TextBoxX20.Enabled = False

        ToolStripButton5.Enabled = True
        ' Records the current user, this form's name, code '0', the year and the five unit codes
        ' in FrmFlag. These are the same fields the check above filters on.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da," & _
                              " code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','0','" & CStr(set_data.id_salmali) & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        edite()
    End Sub
    ''' <summary>
    ''' Copies proposed amounts into the approved and supplementary columns for the current unit and
    ''' year, then redisplays the data. Nothing is deleted.
    ''' </summary>
    Private Sub delete()
        If ToolStripButton3.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق بارگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
        ' mab_boje_p overwrites mab_boje_m, mab_boje_motamem and mab_boje_motamem_p, and sahm_jari
        ' overwrites the three sahm_* columns. Any approved amounts already entered are replaced.
        objDbfunctions.FunQry(" update     budje_pishnahadi_daramad  set mab_boje_m=mab_boje_p,sahm_jari_m=sahm_jari,mab_boje_motamem=mab_boje_p,sahm_jarie_motamem=sahm_jari,mab_boje_motamem_p=mab_boje_p,sahm_jarie_motamem_p=sahm_jari where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        ' The grid is reloaded first, then set_jammablag runs after the data has been refreshed.
        dg_show()
        set_jammablag()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        delete()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' The account-definition dialog opens only when the matching item on the main form is
            ' enabled. After it closes, the grid is reloaded so it shows any changes.
            If Form_Main_mali_a1.تعریفسرفصلهایحسابداریToolStripMenuItem.Enabled = True Then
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
            ' Continues only when DastrasiKarbaranJadid is True or the user's budje_ms_d column is
            ' True. If set_data.dtab has no rows, the indexer throws and the Catch ends the
            ' handler silently.
            If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0).Item("budje_ms_d") = False Then Exit Sub
            ' And binds tighter than Or, so the condition reads as (year ≥ 1399 with NoeMali 1) or
            ' (year ≥ 1402 with NoeMali 3). For example, year 1400 with NoeMali 3 opens the older
            ' form.
            If set_data.salmali >= 1399 And set_narmafzar.NoeMali = 1 Or set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3 Then
                Form_Budget_Mosavab_Hazine_Jari99.ShowDialog()
                Form_Budget_Mosavab_Hazine_Jari99.Dispose()
            Else

                Form_Budget_Mosavab_Hazine_Jari.ShowDialog()
                Form_Budget_Mosavab_Hazine_Jari.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click
        Try
            If DastrasiKarbaranJadid = False And set_data.dtab.Rows(0).Item("budje_ms_h_o") = False Then Exit Sub
            If set_data.salmali >= 1399 And set_narmafzar.NoeMali = 1 Or set_data.salmali >= 1402 And set_narmafzar.NoeMali = 3 Then
                ' noe_form is set to "Budget_Mosavab" before ShowDialog, so the shared form has
                ' that value when it opens.
                Form_Budget_Pishnahadi_Hazine_Omrani99.noe_form = "Budget_Mosavab"
                Form_Budget_Pishnahadi_Hazine_Omrani99.ShowDialog()
                Form_Budget_Pishnahadi_Hazine_Omrani99.Dispose()
            Else
                Form_Budget_Pishnahadi_Hazine_Omrani1.noe_form = "Budget_Mosavab"
                Form_Budget_Pishnahadi_Hazine_Omrani1.ShowDialog()
                Form_Budget_Pishnahadi_Hazine_Omrani1.Dispose()
            End If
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
            Dim helpfile As String
            ' The help path is built from set_data.buffer and the main form's Helpe_Name.
            ' Process.Start opens the .htm file with its default program, and any failure is
            ' ignored.
            helpfile = set_data.buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3309.htm"
            Process.Start(helpfile)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Writes this unit's income budget rows to a new Excel workbook and saves it in a folder the
    ''' user picks. The workbook is discarded if the user cancels.
    ''' </summary>
    Private Sub SaveB()
        ' Three columns are the literal '0'. The select order must match header columns 1 to 9
        ' below, because cells are filled by position.
        Dim sql As String = "select code_h_t2,name_t2,'0' as mab_p_v_g_dore_gabl,'0' as  mab_p_b_m_dore_gabl,mab_p_v_g_sa_mabna_baravord,mab_p_v_g_noh_mabna_baravord,'0' as sharjam,mab_boje_p,mab_boje_m  from budje_pishnahadi_daramad_show where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "     order by code_h_t2"

        Dim dtab As New DataTable
        dtab = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)

        ' When there are no rows, Excel is never started.
        If dtab.Rows.Count < 1 Then Return
        ' The thread culture is switched to en-US for the Excel automation calls, which can fail
        ' under some non-English cultures, and it is restored at the end.
        Dim oldCI As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

        Dim appXL As ApplicationClass
        Dim wbXl As Workbook
        Dim shXl As Object

        appXL = New Microsoft.Office.Interop.Excel.ApplicationClass

        appXL.UserControl = True
        appXL.Workbooks.Add()
        shXl = appXL.Sheets(1)
        ' Row 1 holds field names and row 2 holds Persian captions, so data starts at row 3.
        shXl.cells(1, 1) = "BgtCode_Level3"
        shXl.cells(1, 2) = "BgtTitle_Level3"
        shXl.cells(1, 3) = "AmalkardeSale_2"
        shXl.cells(1, 4) = "MosavabeSale_1"
        shXl.cells(1, 5) = "AmalkardeSale3_2"
        shXl.cells(1, 6) = "AmalkardeSale9_1"
        shXl.cells(1, 7) = "SarJam"
        shXl.cells(1, 8) = "PishbiniSale"
        shXl.cells(1, 9) = "MosavabeSale"


        shXl.cells(2, 1) = "کد جزء"
        shXl.cells(2, 2) = "عنوان جزء"

        ' Captions are offsets from sal. For example, with sal = 1403, columns 3 and 5 show 1401,
        ' columns 4, 6 and 8 show 1402, and column 9 shows 1403.
        shXl.cells(2, 3) = "وصولی قطعی " & (sal - 2).ToString
        shXl.cells(2, 4) = "مصوب " & (sal - 1).ToString
        shXl.cells(2, 5) = "وصولی قطعی 3 ماهه آخر " & (sal - 2).ToString
        shXl.cells(2, 6) = "وصولی قطعی 9 ماهه اول " & (sal - 1).ToString
        shXl.cells(2, 7) = "سرجمع"
        shXl.cells(2, 8) = "پیشنهاد " & (sal - 1).ToString
        shXl.cells(2, 9) = "مصوب " & sal.ToString


        ' Sheet row i holds DataTable row i - 3. The code and title columns are copied as they
        ' are, and every other column goes through Val so it becomes a number, with empty text
        ' giving 0.
        For i As Integer = 3 To dtab.Rows.Count + 2
            For j As Integer = 0 To dtab.Columns.Count - 1
                If j < 2 Then
                    shXl.cells(i, j + 1) = dtab.Rows(i - 3).Item(j)
                Else
                    shXl.cells(i, j + 1) = Val(dtab.Rows(i - 3).Item(j).ToString)
                End If
            Next
        Next

        shXl = Nothing
        FolderBrowserDialog1.SelectedPath = ""
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            wbXl = appXL.ActiveWorkbook
            ' The file name combines the company name with one prefix word removed, NoeShahr and
            ' sal, and the file is saved as .xlsx in the chosen folder.
            wbXl.SaveAs(IO.Path.Combine(FolderBrowserDialog1.SelectedPath, set_data.name_shercat.Replace("دهیاری ", "") & " - بودجه مصوب درآمد " & NoeShahr & " سال " & sal.ToString & ".xlsx"))
            ' Close(False) discards the workbook without a prompt, and Quit ends the Excel
            ' instance.
            appXL.ActiveWorkbook.Close(False)
            appXL.Quit()
            appXL = Nothing
            ' Forces a collection so released COM references are freed and the Excel process can
            ' exit.
            GC.Collect()
            Pmsgbox.ShowMessage(1, "ارسال به ایکسل انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
        Else

            ' On cancel, the workbook is closed unsaved and Excel is shut down the same way.
            appXL.ActiveWorkbook.Close(False)
            appXL.Quit()
            appXL = Nothing
        End If
        System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
    End Sub

End Class
