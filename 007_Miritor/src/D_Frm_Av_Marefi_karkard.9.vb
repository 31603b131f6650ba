' Event handlers for a form with three grids: DataGridView2 rows hold a name_karkard in column 0
' and an olaviat in column 1, DataGridView3 rows hold an employment code in column 0 and a check
' in column 3, and DataGridView4 rows describe p_av_karkard_khososiat entries. The two move
' buttons swap the olaviat of the current DataGridView2 row with a neighbour, call dg_show_karkard
' and put the cursor on the neighbour's index. Copy and paste must run in order:
' ToolStripMenuItem2 fills the shared copy fields, and the paste item then clones that source row
' for every checked employment code under the name in TextBoxX9. The updates and inserts are
' scoped by the five set_data codes, and names pass through SqlText before being placed inside
' N'...' literals.
Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so a name placed inside an N'...' literal cannot end it early; for
    ''' example, O'Neil becomes O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Moves the current item up one place by swapping its olaviat with the row above. Example: the
    ''' current row 3 has olaviat 5 and row 2 has olaviat 4. The first update gives the current name
    ''' 4, the second gives the name above 5, and the cursor then goes to row 2.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' Needs a current cell on a selected row; row 0 has nothing above it and is left alone.
        If DataGridView2.CurrentCell Is Nothing Then Exit Sub
        If DataGridView2.CurrentRow.Selected = False Then Exit Sub
        If DataGridView2.CurrentCell.RowIndex = 0 Then Exit Sub
        ' Val reads the leading number of the cell text, so a blank priority becomes 0.
        Dim txt1 As Integer = Val(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        Dim txt2 As Integer = Val(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex - 1).Cells(1).Value.ToString)

        ' Each update matches on name_karkard plus the five set_data codes. Both names and both
        ' priorities are read from the grid before either update runs, and the grid is only
        ' refreshed after both.
        dt = objDbfunctions.FunQry("update p_av_karkard set olaviat='" & txt2 & _
         "' " & _
        "  where name_karkard = N'" & SqlText(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)) & "' and code_a='" & set_data.code_a & _
                                        "' " & _
                                        " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & _
                                          "' and code_da='" & set_data.code_da & _
                                          "' and code_dy='" & set_data.code_dy & _
                                          "'   " _
                   , ClsFunction.DataType.DataTable)

        dt = objDbfunctions.FunQry("update p_av_karkard set olaviat='" & txt1 & _
          "'  " & _
         " where name_karkard = N'" & SqlText(Trim(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex - 1).Cells(0).Value.ToString)) & "' " & _
                                        " and code_a='" & set_data.code_a & _
                                        "' " & _
                                        " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & _
                                        "' and code_da='" & set_data.code_da & _
                                        "' and code_dy='" & set_data.code_dy & _
                                          "'  " _
                   , ClsFunction.DataType.DataTable)

        ' The target index is computed before dg_show_karkard runs, while CurrentCell still refers
        ' to the old row.
        Dim index As Integer = DataGridView2.CurrentCell.RowIndex - 1

        dg_show_karkard()

        ' Setting the cursor on index and selecting that row meets both guards at the top again,
        ' so the button can be pressed again right away.
        DataGridView2.CurrentCell = DataGridView2.Rows(index).Cells(0)

        DataGridView2.CurrentRow.Selected = True
    End Sub
    ''' <summary>
    ''' Mirror of ButtonX3 that swaps with the row below. The last row is skipped because it has no
    ''' row below, and the cursor ends one row further down.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click

        If DataGridView2.CurrentCell Is Nothing Then Exit Sub
        If DataGridView2.CurrentRow.Selected = False Then Exit Sub
        If DataGridView2.CurrentCell.RowIndex = DataGridView2.Rows.Count - 1 Then Exit Sub
        Dim txt1 As Integer = Val(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        Dim txt2 As Integer = Val(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(1).Value.ToString)

        dt = objDbfunctions.FunQry("update p_av_karkard set olaviat='" & txt2 & _
         "' " & _
        "  where name_karkard = N'" & SqlText(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)) & "' " & _
                                        " and code_a='" & set_data.code_a & _
                                        "' " & _
                                        " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & _
                                        "' and code_da='" & set_data.code_da & _
                                        "' and code_dy='" & set_data.code_dy & _
                                          "'  " _
                   , ClsFunction.DataType.DataTable)

        dt = objDbfunctions.FunQry("update p_av_karkard set olaviat='" & txt1 & _
          "'  " & _
         " where name_karkard = N'" & SqlText(Trim(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(0).Value.ToString)) & "' " & _
                                        " and code_a='" & set_data.code_a & _
                                        "' " & _
                                        " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & _
                                        "' and code_da='" & set_data.code_da & _
                                        "' and code_dy='" & set_data.code_dy & _
                                          "'  " _
                   , ClsFunction.DataType.DataTable)

        Dim index As Integer = DataGridView2.CurrentCell.RowIndex + 1

        dg_show_karkard()

        DataGridView2.CurrentCell = DataGridView2.Rows(index).Cells(0)

        DataGridView2.CurrentRow.Selected = True
    End Sub
    ''' <summary>
    ''' Keyboard navigation: Down or Enter moves focus to the save button on BindingNavigator1, and
    ''' Up goes back to CheckBoxX1.
    ''' </summary>
    Private Sub CheckBoxX10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX10.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Up Then
            CheckBoxX1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pastes the copied feature row onto every checked employment code. An empty IdEstekhdamCopy
    ''' means no copy has been made since the last paste, so the user is asked to copy first.
    ''' </summary>
    Private Sub جایگذاریخصوصیاتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریخصوصیاتToolStripMenuItem.Click
        If IdEstekhdamCopy = "" Then
            Pmsgbox.ShowMessage(1, "لطفا خصوصیات مورد نظر را کپی نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Commits any pending cell edit so that a checkbox just clicked counts in column 3;
            ' errors from the commit are ignored.
            DataGridView3.EndEdit()
        Catch ex As Exception

        End Try
        Try

            ' Builds a comma list of the checked codes for an IN clause; for example, checked
            ' codes 12 and 15 give "12,15". n counts them, and a count of zero stops with a
            ' message.
            Dim str As String = ""
            Dim n As Integer = 0
            For i As Integer = 0 To DataGridView3.Rows.Count - 1
                If DataGridView3.Rows(i).Cells(3).Value = True Then

                    If str = "" Then
                        str = Val(DataGridView3.Rows(i).Cells(0).Value.ToString).ToString
                    Else
                        str = str & "," & Val(DataGridView3.Rows(i).Cells(0).Value.ToString).ToString
                    End If
                    n += 1
                End If
            Next
            If n = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim dt1 As New DataTable
            ' The period test matches rows from the copied year and month onward. With salcopy
            ' 1402 and mahcopy 7, it takes months 7 and later of 1402 and any later year. Payroll
            ' rows in p_M_Mohasebe_Hogog give the first warning. Otherwise, existing feature rows
            ' for the copied name give the second, and if neither exists a plain confirm is shown.
            ' Answering No to any of these stops the paste.
            dt1 = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where code_estakhdam in (" & str & ") and ((sal_jari='" & salcopy & "' and mah_jari>='" & mahcopy & "')or sal_jari>'" & salcopy & "')   " _
                   , ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, "برای نوع استخدام انتخابی حقوق ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            Else
                dt1 = objDbfunctions.FunQry("select code_estekhdam from p_av_karkard_khososiat where  name_karkard=N'" & SqlText(NamekarkardCopy) & "' and code_estekhdam in (" & str & ") and ((sale_sodor='" & salcopy & "' and mahe_sodor>='" & mahcopy & "')or sale_sodor>'" & salcopy & "')   " _
                         , ClsFunction.DataType.DataTable)
                If dt1.Rows.Count > 0 Then
                    If Pmsgbox.ShowMessage(1, "برای نوع استخدام انتخابی خصوصیات ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                Else
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                End If
            End If
            Dim dt_estekhdam As New DataTable, dt_karkard As New DataTable
            ' str is reused to collect the INSERT statements, so the code list is cleared from it
            ' first.
            str = ""
            For i As Integer = 0 To DataGridView3.Rows.Count - 1
                If DataGridView3.Rows(i).Cells(3).Value = True Then
                    ' The same two period checks are run for each code alone, to choose which
                    ' insert form that code gets.
                    dt_estekhdam = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where code_estakhdam ='" & Val(DataGridView3.Rows(i).Cells(0).Value.ToString) & "' and ((sal_jari='" & salcopy & "' and mah_jari>='" & mahcopy & "')or sal_jari>'" & salcopy & "')   " _
                   , ClsFunction.DataType.DataTable)
                    dt_karkard = objDbfunctions.FunQry("select code_estekhdam from p_av_karkard_khososiat where  name_karkard=N'" & SqlText(NamekarkardCopy) & "' and code_estekhdam ='" & Val(DataGridView3.Rows(i).Cells(0).Value.ToString) & "' and ((sale_sodor='" & salcopy & "' and mahe_sodor>='" & mahcopy & "')or sale_sodor>'" & salcopy & "')   " _
                 , ClsFunction.DataType.DataTable)
                    Dim Str_MakhfiKhosososiat As String = ""
                    ' The new code_makhfi is one above the highest for the target name and this
                    ' code in the current scope. A NULL max turns into an empty string, Val makes
                    ' that 0, and the first row gets 1.
                    dt1 = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_karkard_khososiat where name_karkard = N'" & SqlText(Trim(TextBoxX9.Text)) & "' and code_estekhdam = '" & Val(DataGridView3.Rows(i).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & _
                               "' " & _
                               " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & _
                                 "' and code_da='" & set_data.code_da & _
                                 "' and code_dy='" & set_data.code_dy & _
                                 "'  " _
                     , ClsFunction.DataType.DataTable)
                    If dt1.Rows.Count > 0 Then
                        Str_MakhfiKhosososiat = Val(dt1.Rows(0).Item(0).ToString) + 1
                    Else
                        Str_MakhfiKhosososiat = 1
                    End If
                    If max_code_makhfi_khososiat() > 999999999 Then Str_MakhfiKhosososiat = 0
                    ' When payroll or later feature rows exist for the code, the copy has
                    ' sale_sodor, mahe_sodor, sale_ejra, mahe_ejra and sabt set to '0'; otherwise
                    ' those columns come from the source row. In both cases the source is the row
                    ' selected by NamekarkardCopy, IdEstekhdamCopy and IdKhososiyatCoy, and the
                    ' copy takes the name in TextBoxX9. If no source row matches, the
                    ' INSERT...SELECT adds nothing.
                    If dt_estekhdam.Rows.Count > 0 Or dt_karkard.Rows.Count > 0 Then
                        str = str & " insert into p_av_karkard_khososiat select N'" & SqlText(TextBoxX9.Text.Trim) & "' as name_karkard, '" & Str_MakhfiKhosososiat & "' as  code_makhfi, '" & Val(DataGridView3.Rows(i).Cells(0).Value.ToString) & "'   as code_estekhdam, '0' as sale_sodor,'0' as mahe_sodor,'0' as sale_ejra, '0' as  mahe_ejra, noe_karkard, estegrar, entegal, anbashtgar, moavage, '0' as sabt, geyre_faal, code_a, code_sh, code_b, code_da,code_dy from p_av_karkard_khososiat where name_karkard=N'" & SqlText(NamekarkardCopy) & "' and code_estekhdam = '" & IdEstekhdamCopy & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_makhfi='" & IdKhososiyatCoy & "'   "
                    Else
                        str = str & " insert into p_av_karkard_khososiat select N'" & SqlText(TextBoxX9.Text.Trim) & "' as name_karkard, '" & Str_MakhfiKhosososiat & "' as  code_makhfi, '" & Val(DataGridView3.Rows(i).Cells(0).Value.ToString) & "'   as code_estekhdam, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, noe_karkard, estegrar, entegal, anbashtgar, moavage, sabt, geyre_faal, code_a, code_sh, code_b, code_da,code_dy from p_av_karkard_khososiat where name_karkard=N'" & SqlText(NamekarkardCopy) & "' and code_estekhdam = '" & IdEstekhdamCopy & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_makhfi='" & IdKhososiyatCoy & "'   "
                    End If
                End If
            Next

            ' All inserts go out in one transaction. When nothing was checked, no call is made.
            If str <> "" Then
                If Not objDbfunctions.funNonQry(str) Then Throw New Exception(objDbfunctions.strerr)
            End If
            ' After the batch succeeds, the grid is reloaded and both copy ids are cleared, so
            ' another paste needs a new copy; salcopy, mahcopy and NamekarkardCopy keep their
            ' values.
            dg_show_estekhdam()
            IdEstekhdamCopy = ""
            IdKhososiyatCoy = ""
        Catch ex As Exception
            ' Any failure in the paste shows the error's own message.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Records the source for a later paste. Columns 0 and 2 of DataGridView4 are bound to
    ''' sale_sodor and sale_ejra before reading, and the year copied comes from column 2.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
            DataGridView4.Columns(2).DataPropertyName = "sale_ejra"



            ' Each value goes through Val, so the copy fields hold numeric strings, or "0" for
            ' blanks. All cells are read before any copy field is set, so a missing row keeps the
            ' last copy whole.
            Dim newIdEstekhdam = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            ' Column 10 becomes IdKhososiyatCoy, which the paste matches against code_makhfi, and
            ' column 11 becomes mahcopy.
            Dim newIdKhososiyat = Val(DataGridView4.CurrentRow.Cells(10).Value.ToString)
            Dim newSal = Val(DataGridView4.CurrentRow.Cells(2).Value.ToString)
            Dim newMah = Val(DataGridView4.CurrentRow.Cells(11).Value.ToString)
            IdEstekhdamCopy = newIdEstekhdam
            IdKhososiyatCoy = newIdKhososiyat
            salcopy = newSal
            mahcopy = newMah
            NamekarkardCopy = TextBoxX9.Text.Trim

        Catch ex As Exception
            ' Any exception in the block, such as no current row in either grid, ends up here.
            Pmsgbox.ShowMessage(1, "لطفا خصوصیت مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets or clears column 3 of every DataGridView3 row to follow CheckBx1; this is the check
    ''' column the paste reads.
    ''' </summary>
    Private Sub CheckBx1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx1.CheckedChanged
        If CheckBx1.Checked = True And DataGridView3.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView3.Rows.Count - 1
                DataGridView3.Rows(i).Cells(3).Value = True
            Next
        End If
        If CheckBx1.Checked = False And DataGridView3.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView3.Rows.Count - 1
                DataGridView3.Rows(i).Cells(3).Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checking CheckBx2 ticks column 2 on every DataGridView2 row except the one named تعطیلات.
    ''' Convert.ToString turns an empty cell into "" so that Trim does not fail. Unchecking clears
    ''' every row, that one included.
    ''' </summary>
    Private Sub CheckBx2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBx2.CheckedChanged
        If CheckBx2.Checked = True And DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                If Convert.ToString(DataGridView2.Rows(i).Cells(0).Value).Trim <> "تعطیلات" Then
                    DataGridView2.Rows(i).Cells(2).Value = True
                End If
            Next
        End If
        If CheckBx2.Checked = False And DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                DataGridView2.Rows(i).Cells(2).Value = False
            Next
        End If
    End Sub


    ''' <summary>
    ''' Stores the current item name in NamekarkardKoliCopy and clears NoekarkardCopy, then checks
    ''' whether the item has any feature rows.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            NamekarkardKoliCopy = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)

            NoekarkardCopy = ""

            Dim dt_khososiat As New DataTable
            ' The correlated subquery keeps, for each code_estekhdam, only the row with the
            ' highest code_makhfi under this name.
            dt_khososiat = objDbfunctions.FunQry("select code_makhfi,code_estekhdam,sale_sodor,mahe_sodor from p_av_karkard_khososiat as a  where name_karkard=N'" & SqlText(NamekarkardKoliCopy) & "' and  code_makhfi in (select max(code_makhfi) from p_av_karkard_khososiat where  name_karkard=N'" & SqlText(NamekarkardKoliCopy) & "' and a.code_estekhdam=code_estekhdam  ) " _
                         , ClsFunction.DataType.DataTable)

            ' When no rows come back, the user is told that no feature rows exist.
            ' NamekarkardKoliCopy still holds the chosen name, because it was set before the
            ' query.
            If dt_khososiat.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "برای کارکرد انتخابی خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            ' A missing current row or a failed query ends up here, and the user is asked to pick
            ' an item.
            Pmsgbox.ShowMessage(1, "لطفا کارکرد مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


    End Sub

End Class
