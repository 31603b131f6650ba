' Option Compare Text makes string comparisons case-insensitive. The form class drives Enter-key
' movement through the grid's columns and opens modal dialogs when key cells are still empty. Its
' menu handlers insert or delete Takhsis2 rows and then reload the grid with db_show. Every
' statement is filtered by the same key set: t1 (or TextBox22 in Takhsis2_qry) as code_d, the
' set_data code values and set_data.id_salmali. sabt_ereor runs before saving: it can purge
' incomplete rows, reloads the grid, and then checks the totals and the date.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Takhsis1
    Inherits System.Windows.Forms.Form

#Region "****  Function  *****"

#Region " دکمه های قسمت CrudButtomDetail "

    ''' <summary>
    ''' توکم مقدار دهی کلید اینتر با عملیاتهای  انجام شده     
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' y receives the current column index but is not read later in this handler.
        Dim y As Integer
        Try
            ' With an empty grid nothing happens, and the i = -5 assignment at the end is skipped
            ' too.
            If DataGridView1.Rows.Count > 0 Then
                If e.KeyCode = Keys.Enter Then
                    y = DataGridView1.CurrentCell.ColumnIndex
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' Automatic cursor advance runs only while k is -1; the jump to row m, column
                    ' k below handles the other case.
                    If k = -1 Then
                        ' Enter on column 5 (ColumnIndex + 1 = 6) wraps back to column 1 of the
                        ' same row instead of moving right. The next branch does the same work and
                        ' only covers the other row/i combinations.
                        If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 = 6 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                            ' When column 1 reads as 0 through Val and Val(t4.Text) is 0,
                            ' Form_entakhab_hasab_asli is shown modally with noe = 2005. noe is
                            ' reset to 0 afterwards so later openings of that form do not inherit
                            ' 2005.
                            If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) = 0 And DataGridView1.CurrentCell.ColumnIndex = 1 And Val(t4.Text) = 0 Then
                                Form_sanad_ha1a.s3 = ""
                                Form_entakhab_hasab_asli.noe = 2005
                                Form_entakhab_hasab_asli.ShowDialog()
                                Form_entakhab_hasab_asli.noe = 0
                            End If
                            Exit Sub

                        ElseIf (i = 1 Or DataGridView1.CurrentCell.RowIndex > 0) And DataGridView1.CurrentCell.ColumnIndex + 1 = 6 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                            If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) = 0 And DataGridView1.CurrentCell.ColumnIndex = 1 And Val(t4.Text) = 0 Then
                                Form_sanad_ha1a.s3 = ""
                                Form_entakhab_hasab_asli.noe = 2005
                                Form_entakhab_hasab_asli.ShowDialog()
                                Form_entakhab_hasab_asli.noe = 0
                            End If
                            Exit Sub
                        ElseIf i = 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 6 Then
                            ' With i = 0 and the cursor left of column 5, Enter moves one cell
                            ' right on the same row.
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                        ElseIf i = 1 And DataGridView1.CurrentCell.ColumnIndex + 1 < 6 Then
                            ' With i = 1 the target is one column right and one row up. Example:
                            ' from row 3, column 2 the cursor lands on row 2, column 3.
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                        End If
                    End If
                    ' When both k and m are set, the cursor jumps to row m, column k. Then j, k
                    ' and m are reset to -1 so the jump happens only once.
                    If k > -1 And m > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(k)

                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                        k = -1
                        m = -1
                        ' Landing on column 5 of the last row with a positive value calls insert1,
                        ' moves back to column 1, and opens the same dialog with noe = 2005.
                        ' e.Handled marks the key as consumed.
                        If DataGridView1.CurrentCell.ColumnIndex = 5 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And Val(DataGridView1.CurrentCell.Value) > 0 Then
                            e.Handled = True
                            insert1()
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(1)

                            Form_sanad_ha1a.s3 = ""
                            Form_entakhab_hasab_asli.noe = 2005
                            Form_entakhab_hasab_asli.ShowDialog()
                            Form_entakhab_hasab_asli.noe = 0
                            Exit Sub
                        End If
                    End If
                    ' This inner Try keeps an exception from the cell reads below (for example
                    ' ToString on an empty cell) from skipping the i = -5 assignment.
                    Try
                        ' All of these must hold: column 8 is positive, column 2 and Val(t4.Text)
                        ' are 0, the cursor is on column 2, and column 1 contains "607002" or
                        ' "608002".
                        If Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) = 0 And Val(t4.Text) = 0 And DataGridView1.CurrentCell.ColumnIndex = 2 And (InStr(DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim, "607002", CompareMethod.Text) > 0 Or InStr(DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim, "608002", CompareMethod.Text) > 0) Then
                            Form_entakhab_hasab_vabasteMarkazHazine3.noe = 2000
                            ' shart is a SQL fragment built from columns 8 to 12 taken through
                            ' Val. Example: cells "3","1","2","0","0" give " and (code_g='3' and
                            ' code_k='1' and  code_m='2' and  code_t='0' and code_t2='0' ) ".
                            Form_entakhab_hasab_vabasteMarkazHazine3.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "' ) "
                            Form_entakhab_hasab_vabasteMarkazHazine3.ShowDialog()
                            Form_entakhab_hasab_vabasteMarkazHazine3.noe = 0
                        End If
                        ' Same lookup as above, triggered whenever the cursor rests on an empty
                        ' column 1.
                        If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) = 0 And DataGridView1.CurrentCell.ColumnIndex = 1 And Val(t4.Text) = 0 Then
                            Form_sanad_ha1a.s3 = ""
                            Form_entakhab_hasab_asli.noe = 2005
                            Form_entakhab_hasab_asli.ShowDialog()
                            Form_entakhab_hasab_asli.noe = 0
                        End If
                    Catch ex As Exception
                    End Try

                End If
                ' This runs on every key release while the grid has rows, not only on Enter. The
                ' Exit Sub paths above skip it.
                i = -5
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' دکمه نمایش فرم تعریف حساب
    ''' </summary>
    ''' <remarks></remarks>    
    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        ' Form_tarif_hasab is shown modally, so this handler blocks until that form closes.
        Form_tarif_hasab.ShowDialog()
    End Sub

    ''' <summary>
    ''' دکمه اضافه کردن تعریف حساب وابسته به برنامه
    ''' </summary>
    ''' <remarks></remarks>    
    Private Sub تعریفحسابوابستهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفحسابوابستهToolStripMenuItem.Click
        ' The dialog opens only while the main form's menu item is enabled. sal is set from
        ' Val(set_data.id_salmali) before showing it.
        If Form_Main_mali_a1.تعریفمراکزهزینهToolStripMenuItem.Enabled = True Then
            Form_tarif_hasab_Vabaste.sal = Val(set_data.id_salmali)

            Form_tarif_hasab_Vabaste.ShowDialog()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' دکمه اضافه کردن یک سطر جدید در جدول Takhsis2 به برنامه
    ''' </summary>
    ''' <remarks></remarks>    
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' EndEdit commits a pending cell edit so the values read below are current. Failures
            ' are ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Try
            ' An insert needs at least one row and a selected current cell. If CurrentCell is
            ' Nothing, the access throws and the Catch shows the same message.
            If DataGridView1.Rows.Count < 1 Then Exit Sub
            If DataGridView1.CurrentCell.Selected = False Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch exception As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' When test_shabake returns False, the action is refused and the message names namekarbar.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        ' Nothing happens when t1 is blank. When Val(t4.Text) is not 0, only a message is shown.
        If Trim(t1.Text) <> "" Then
            If Val(t4.Text) = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    ' Despite its name, selectedCount ends up holding the highest r value found in
                    ' column 7. Convert.ToString turns an empty cell into "", which Val reads as
                    ' 0.
                    Dim selectedCount As Integer = 0
                    For Each gridRow As DataGridViewRow In DataGridView1.Rows
                        selectedCount = Math.Max(selectedCount, CInt(Val(Convert.ToString(gridRow.Cells(7).Value))))
                    Next
                    Dim SelectRowMove As Integer = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    ' The loop shifts r up by one, from the highest value down to the current
                    ' row's r. Going downward means each UPDATE moves into a slot that is already
                    ' free. Example: r = 1..4 with the current row at r = 2 runs 4→5, 3→4, then
                    ' 2→3.
                    For i As Integer = selectedCount To SelectRowMove Step -1
                        Dim newcmd2 As New SqlCommand
                        newcmd2.Connection = ClsFunction.setcon()
                        newcmd2.CommandText = " update Takhsis2 set r=@r  where code_d=@code_d  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and salmali=@salmali and r=@r_old"
                        newcmd2.CommandType = CommandType.Text
                        newcmd2.Parameters.AddWithValue("@r", i + 1)
                        newcmd2.Parameters.AddWithValue("@code_d", t1.Text)
                        newcmd2.Parameters.AddWithValue("@code_a", set_data.code_a)
                        newcmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        newcmd2.Parameters.AddWithValue("@code_b", set_data.code_b)
                        newcmd2.Parameters.AddWithValue("@code_da", set_data.code_da)
                        newcmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        newcmd2.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
                        newcmd2.Parameters.AddWithValue("@r_old", i)
                        newcmd2.ExecuteNonQuery()
                    Next

                    Dim newcmd As New SqlCommand
                    newcmd.Connection = ClsFunction.setcon()
                    ' The new row reuses the current row's r, which the loop has just vacated, and
                    ' gets a fixed Noe literal.
                    newcmd.CommandText = "insert into Takhsis2(salmali,code_d,r,  code_a, code_sh, code_b, code_da, code_dy,Noe)values(@salmali,@code_d,@r,  @code_a, @code_sh, @code_b, @code_da, @code_dy,N'نقدی')"

                    newcmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                    newcmd.Parameters.AddWithValue("@code_d", t1.Text)
                    newcmd.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                    newcmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    newcmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    newcmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    newcmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    newcmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    newcmd.ExecuteNonQuery()

                    ' The grid is reloaded so it shows the shifted and inserted rows.
                    db_show()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub


    ''' <summary>
    ''' دکمه حذف یک سطر از برنامه است
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        '' حذف سطر جديد
        Try
            ' The delete is refused when the grid has only one row.
            If DataGridView1.Rows.Count < 1 Then Exit Sub
            If DataGridView1.Rows.Count = 1 Then
                Pmsgbox.ShowMessage(1, "ردیف یک قابل حذف نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If DataGridView1.CurrentCell.Selected = False Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch exception As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Val(t4.Text) = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                ' The confirmation shows the column 0 value, but the DELETE matches on the column
                ' 7 value (r).
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    Dim newcmd As New SqlCommand
                    newcmd.Connection = ClsFunction.setcon()
                    newcmd.CommandText = " delete from Takhsis2 where  r=@r  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy      and code_d=@code_d and salmali=@salmali "
                    newcmd.CommandType = CommandType.Text
                    newcmd.Parameters.AddWithValue("@r", CStr(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)))
                    newcmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    newcmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    newcmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    newcmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    newcmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    newcmd.Parameters.AddWithValue("@code_d", t1.Text)
                    newcmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
                    ' A failed DELETE is ignored, and the grid is still reloaded.
                    Try
                        newcmd.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    db_show()
                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

#End Region

    ''' <summary>
    '''  رويال توابع مربوط به كنترل اطلاعات فرم قبل از ثبت           
    ''' </summary>
    ''' <remarks></remarks>
    Private Function sabt_ereor() As Boolean
        Dim etelaat_sahih As Boolean
        Try
            ' Commits any pending grid edit before the checks read the database.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        etelaat_sahih = False
        Dim dt0 As New DataTable
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        Dim dt3 As New DataTable
        ' A row counts as incomplete when code_h is empty, code_g is '0', code_k = 7 with code_m =
        ' 2 and code_goroh = 0, or both mab1 and mab2 are 0.
        dt0 = Takhsis2_qry(" SELECT * from  Takhsis2  where code_d=@code_d  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and (code_h='' or code_g='0' or (code_k=7   and code_m=2   and code_goroh=0) or (mab1=0 and mab2=0)  )  and salmali=@salmali  ")
        If dt0.Rows.Count > 0 Or dt1.Rows.Count > 0 Or dt3.Rows.Count > 0 Then
            ' Answering No jumps straight to the return with etelaat_sahih still False, so nothing
            ' is deleted.
            If Pmsgbox.ShowMessage(1, "اطلاعات برخی از ردیفها تکمیل نمی باشد آیا می خواهید حذف شوند؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                GoTo Into_tabe
            End If
        End If
        ' The DELETE uses the same condition as the count query. It also runs when no incomplete
        ' rows were found, and then removes nothing.
        Takhsis2_qry(" delete  from  Takhsis2  where code_d=@code_d  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and (code_h='' or code_g='0' or (code_k=7   and code_m=2   and  code_goroh=0)  or (mab1=0 and mab2=0) )  and salmali=@salmali  ")
        ' The grid is reloaded after the purge, before t5 and t6 are checked.
        db_show()
        ' Each total may hold at most 15 characters once commas are removed. Example:
        ' "1,234,567,890,123,456" becomes 16 digits and is rejected.
        If Len(Trim(Replace(t5.Text, ",", ""))) > 15 Or Len(Trim(Replace(t6.Text, ",", ""))) > 15 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 15 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ElseIf date1() = False Then
            t2.Focus()
        ElseIf Val(Replace(t5.Text, ",", "")) = 0 And Val(Replace(t6.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات کامل وارد نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            etelaat_sahih = True
        End If

' The label is reached both after the No answer and after the normal checks. etelaat_sahih starts False, so
' only the final Else sets True.
Into_tabe:
        Return etelaat_sahih
    End Function

    ''' <summary>
    ''' Runs any statement with the same seven parameters bound every time, with code_d taken from
    ''' Val(TextBox22.Text). Callers pass only SQL text. For a DELETE, Fill still executes the
    ''' command and returns an empty table.
    ''' </summary>
    Private Function Takhsis2_qry(ByVal qry As String) As DataTable
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = qry
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code_d", Val(TextBox22.Text))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        Dim dt As New DataTable
        ' The adapter runs the command through Fill, so SELECT and DELETE both go through this one
        ' path.
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        Return dt
    End Function

#End Region
End Class
