' Loads the record picked in one of three grid tabs into the form's edit fields and runs the
' benefit grid's quick search. dg_select works by tab: it first re-queries the database, scoped by
' the five set_data codes, to confirm the row still exists, then copies the row's cells into
' controls and class-level fields. The grid's click and key-up events call dg_select, and TextBox3
' rebuilds the filter s1 before refreshing the grid through dg_show_mazaya. sabt_jozi_1 is reached
' from ButtonX4 or from a double-click, and the double-click path only reaches it when the clicked
' row is the record already loaded.
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll

    ''################################ تعریف مزایا ##########################################################
    ''انتخاب رکوردها
    Private Sub dg_select()

        ' Work depends on the selected tab's Name, so a tab other than these three leaves the
        ' fields unchanged.
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"     ' تعریف مزایا

                ' With no selected row there is nothing to load, and the CurrentRow reads below
                ' are not attempted.
                If DataGridView2.SelectedRows.Count = 0 Then
                    Exit Sub
                End If
                ''''' check status rec
                dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_mazaya where name_mazaya = N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' " & _
                                           "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                ' This first query uses TextBox2.Tag, which is the name of the record already
                ' loaded, not the row just clicked.
                If dt.Rows.Count > 0 Then
                    ' If the loaded record's sabt is False, the edit button is disabled and
                    ' TextBoxX3 is enabled, the new selection is ignored and the current field
                    ' values stay.
                    If dt.Rows(0)(0) = False And editToolStripButton.Enabled = False And TextBoxX3.Enabled = True Then
                        Exit Sub
                    End If
                End If
                ' The clicked row is looked up by the name in cell 0, with single quotes doubled,
                ' under the same five scope codes.
                dt = objDbfunctions.FunQry("select sabt,AzHesabShaks from p_av_moarefi_mazaya where name_mazaya = N'" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' " & _
                                           "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                ' Zero rows means the record is gone from the table, so the user is told, the
                ' benefit fields are reset and loading stops.
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_mazaya()
                    Exit Sub
                End If
                ' Ch1 is set from the database row read by this query, not from a grid cell.
                Ch1.Checked = dt.Rows(0).Item("AzHesabShaks")

                TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                ' Tag holds the loaded name, which the next dg_select query and the double-click
                ' check both compare against.
                TextBox2.Tag = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                ComboBox4.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                TextBoxX3.Text = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
                TextBoxX2.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)

                ''''''''''''''''''' آدرس ها''''''''''''''''''
                Try
                    ' Val reads a leading number and gives 0 for non-numeric text, e.g. "12abc"
                    ' gives 12. An exception here stops the remaining assignments silently, and
                    ' the later fields keep their earlier values. Cells 4 and 10 are not read.
                    code_g = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
                    code_k = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
                    code_m = Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)
                    code_t = Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)
                    code_t2 = Val(DataGridView2.CurrentRow.Cells(9).Value.ToString)

                    code_v1 = Val(DataGridView2.CurrentRow.Cells(11).Value.ToString)
                    code_v2 = Val(DataGridView2.CurrentRow.Cells(12).Value.ToString)

                    code_m1 = Val(DataGridView2.CurrentRow.Cells(13).Value.ToString)
                    code_m2 = Val(DataGridView2.CurrentRow.Cells(14).Value.ToString)
                    code_m3 = Val(DataGridView2.CurrentRow.Cells(15).Value.ToString)
                Catch b As Exception

                End Try

                ' Runs only after all fields are filled from the row.
                set_sabt_mazaya()

                ''############################################### تعریف استخدام
            Case "TabItem3"
                If DataGridView3.SelectedRows.Count = 0 Then
                    Exit Sub
                End If
                ' Cell 0 passes through Val, so the code is compared as a number in text form.
                dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' " & _
                                          "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_estekhdam()
                    Exit Sub
                End If

                ' TextBoxX9 is copied from TextBoxX6, not from the grid.
                TextBoxX9.Text = Trim(TextBoxX6.Text)
                Try
                    TextboxX_fensaroAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                Catch b As Exception

                End Try


                ''############################################### تعریف خصوصیات

            Case "TabItem4"
                ' The features tab loads nothing while its code box is disabled.
                If TextboxX_fensaroAll1.Enabled = False Then
                    Exit Sub
                End If
                Try
                    ' Cell 13 holds the code_makhfi value. If this lookup throws, the exception is
                    ' swallowed and the code is still copied below.
                    dt = objDbfunctions.FunQry("select code_makhfi from p_av_mazaya_khososiat where code_makhfi = '" & Val(DataGridView4.CurrentRow.Cells(13).Value.ToString) & "' " & _
                                           "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "ردیف فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_khososiat()
                        Exit Sub
                    End If
                Catch b As Exception

                End Try
                Try
                    TextboxX_fensaroAll1.Text = Trim(DataGridView4.CurrentRow.Cells(13).Value.ToString)
                    DataGridView4.CurrentRow.Selected = True
                Catch b As Exception

                End Try

        End Select
    End Sub

    ''' <summary>
    ''' A mouse click loads the clicked row.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' KeyUp fires after arrow keys have moved the current row, so the new row is loaded. The Right
    ''' key then moves focus to the search box.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If DataGridView2.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        ' A record with this fixed name is never passed to sabt_jozi_1 by double-click.
        If TextBox2.Text.Trim = "رند کردن حقوق" Then
            Exit Sub
        End If

        Try
            ' The double-click commits only the row already loaded. If the comparison throws,
            ' execution still reaches sabt_jozi_1.
            If Not Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) = Trim(TextBox2.Tag) Then
                Exit Sub
            End If
        Catch b As Exception

        End Try

        sabt_jozi_1()
    End Sub

    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        ' Entering the search box clears ComboBox3's selection and text.
        ComboBox3.SelectedItem = Nothing : ComboBox3.Text = ""
    End Sub
    Private Sub Textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' While a record is loaded (Tag not empty) and TextBox2 is enabled, typing does not
        ' filter.
        If Not TextBox2.Tag = "" And TextBox2.Enabled = True Then
            Exit Sub
        End If
        ''************************************* جستجوی سریع مزایا
        If Not Trim(TextBox3.Text) = "" Then
            ' Typing ab sets s1 to " and  " plus the toPersianSQL form of " name_mazaya like
            ' N'%ab%' ". An empty box clears the filter.
            s1 = " and  " + ClsFunction.toPersianSQL(" name_mazaya like N'%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show_mazaya()

        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox4.SelectedItem = Nothing
        TextBoxX3.Clear()
        TextBoxX2.Clear()

        ' Only these five codes are zeroed here.
        code_t = 0 : code_m = 0 : code_k = 0 : code_g = 0 : code_t2 = 0

        set_sabt_mazaya()
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        ' Return moves focus into the grid and selects its first row. On an empty grid, Rows(0)
        ' throws, the error is caught, and the grid is left with no selection.
        If e.KeyCode = Keys.Return Then
            Try
                DataGridView2.CurrentCell = Nothing
            Catch b As Exception

            End Try

            Me.ActiveControl = DataGridView2
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.Rows(0).Selected = True

            Catch b As Exception

            End Try

        End If
        ' Left arrow moves focus on to ComboBox3.
        If e.KeyCode = Keys.Left Then
            ComboBox3.Focus()
        End If
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ' The button calls sabt_jozi_1 without the name and row-match checks that the double-click
        ' applies.
        sabt_jozi_1()
    End Sub

End Class
