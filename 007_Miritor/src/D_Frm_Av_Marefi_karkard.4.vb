' Manages the list of work names on this form: loading a stored name from a grid, filtering that
' grid, and putting a stored record into edit mode. TextBox2.Text holds the name being typed,
' while TextBox2.Tag holds the name of the record that was loaded, so edit and existence checks
' query by the Tag and survive a typed change. Every query is narrowed by the five code_* values
' of set_data, and names go into the SQL with single quotes doubled. set_sabt_karkard and
' set_sabt_edit_karkard set the toolbar and name-box enabled state that the other methods later
' test, so one of them runs after each change of the loaded record. Editing writes a FrmFlag row
' under the form name plus "_1" for the current user, and FrmFlagShow is checked for such rows
' from other users before editing starts.
Imports fensaro.ClsFunction
Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the loaded record into edit mode after a chain of checks: the name is not blank, the
    ''' row still exists, no other user holds it open, and MyRecord.Edit_Enable and
    ''' DateFunction.amel_in_mohasebat allow it. Any failed check shows a message and leaves the
    ''' buttons as they were, except a vanished row, which resets the form.
    ''' </summary>
    Private Sub edit_karkard()

        ' The disabled Edit button doubles as a guard, so a call that does not come from the
        ' button cannot start an edit the current state forbids.
        If editToolStripButton.Enabled = False Then Exit Sub

        If Trim(TextBox2.Text) = "" Then
            ShowMessage(1, "لطفا نام کارکرد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If

        ' Looks the row up by the Tag, not the typed text. A name O'Neil is sent as N'O''Neil' so
        ' the quote does not end the literal.
        dt = objDbfunctions.FunQry("SELECT name_karkard FROM p_av_karkard where name_karkard =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_karkard()
            Exit Sub
        Else
            ' Any FrmFlagShow row for this form, this name and the same code_* scope whose
            ' CodeKarbar differs from the current user means someone else has the record open.
            ' That user's NameKarbar goes into the message.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & set_data.code_karbar & " and code =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If MyRecord.Edit_Enable("p_av_karkard", TextBox2.Tag, True) = True Then
                If DateFunction.amel_in_mohasebat(Trim(TextBox2.Tag), "karkard", True) = False Then
                    If ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                    ' The same checks run again because time passes while the user answers the
                    ' dialog, and another user may have opened or changed the record meanwhile.
                    If DateFunction.amel_in_mohasebat(Trim(TextBox2.Tag), "karkard", True) = False Then
                        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & set_data.code_karbar & " and code =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        Else
                            ' Records the current user as holding this record, so the check on
                            ' other users above stops anyone else from editing it at the same
                            ' time.
                            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "_1',N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
                            If MyRecord.Edit_Enable("p_av_karkard", TextBox2.Tag, True) = True Then


                                ' Clearing sabt and setting flag switches the stored row to its
                                ' editable state, which later makes set_sabt_karkard keep edit
                                ' mode instead of the read-only buttons.
                                objDbfunctions.FunQry("update p_av_karkard set sabt='0',flag='1' where name_karkard =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                set_sabt_edit_karkard()
                                TextBox2.Focus()
                            End If
                        End If
                    End If
                End If

            End If
        End If



    End Sub

    ''' <summary>
    ''' Edit mode: Save and Delete are on, Edit and New are off so the user must finish or delete,
    ''' and the name box is editable.
    ''' </summary>
    Private Sub set_sabt_edit_karkard()
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False

        TextBox2.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets the buttons from the stored row matching the typed name. A row with sabt or flag set is
    ''' read-only, and Edit is offered unless SysFensaro is set. A row with both clear reopens edit
    ''' mode. With no row, the name is treated as new, so only Save and New are enabled.
    ''' </summary>
    Private Sub set_sabt_karkard()
        ' Unlike the other lookups this uses the typed Text, so a name just typed in is checked
        ' against the stored rows as well.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_av_karkard where name_karkard =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then

                TextBox2.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                dt = objDbfunctions.FunQry("SELECT SysFensaro from p_av_karkard where name_karkard =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                ' The DBNull test comes first because comparing a DBNull SysFensaro to True would
                ' throw. A null value leaves Edit enabled.
                If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0).Item(0)) Then
                    If dt.Rows(0).Item(0) = True Then editToolStripButton.Enabled = False
                End If
                NewToolStripButton.Enabled = True


            Else

                set_sabt_edit_karkard()

            End If
        Else

            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox2.Enabled = True

        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Enter or Down with a non-empty name moves focus to ButtonX4, whose click runs
        ' sabt_jozi_1. A blank name shows an error and keeps focus in the box.
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                ButtonX4.Focus()
            Else
                ShowMessage(1, "لطفا نام کارکرد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reacts to the current row of whichever tab is selected by checking that the row still exists
    ''' in its table and then copying its key into the editing fields.
    ''' </summary>
    Private Sub dg_select()


        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"

                If DataGridView2.SelectedRows.Count = 0 Then Exit Sub

                dt = objDbfunctions.FunQry("select sabt from p_av_karkard where name_karkard =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                ' While the loaded record is editable and its stored sabt is False, an edit is in
                ' progress, so a grid click is ignored rather than overwriting the unsaved name.
                If dt.Rows.Count > 0 And TextBox2.Enabled = True Then
                    If dt.Rows(0).Item(0) = False Then Exit Sub
                End If


                dt = objDbfunctions.FunQry("select sabt from p_av_karkard where name_karkard = N'" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_karkard()
                    Exit Sub

                End If
                ' Text and Tag both get the row's name, so later edit queries target this row even
                ' if the user then retypes the text.
                TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                TextBox2.Tag = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                set_sabt_karkard()


            Case "TabItem3"
                If DataGridView3.SelectedRows.Count = 0 Then Exit Sub
                ' Val turns the first cell's text into a number, so "12" matches code 12 and text
                ' with no leading digits becomes 0.
                dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_estekhdam()
                    Exit Sub
                End If
                TextBoxX9.Text = Trim(TextBoxX6.Text)
                ' The Try lets a missing second cell value leave TextboxX_fensaroAll2 unchanged
                ' instead of raising.
                Try
                    TextboxX_fensaroAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                Catch ex As Exception
                End Try

            Case "TabItem4"
                ' A disabled TextboxX_fensaroAll1 means that tab is not accepting a selection, so
                ' nothing is loaded.
                If TextboxX_fensaroAll1.Enabled = False Then Exit Sub

                Try
                    ' Column 10 of DataGridView4 holds the code_makhfi key. An error in this
                    ' lookup is swallowed, and the copy below still runs.
                    dt = objDbfunctions.FunQry("select code_makhfi from p_av_karkard_khososiat where code_makhfi = '" & Val(DataGridView4.CurrentRow.Cells(10).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        ShowMessage(1, "ردیف فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_khososiat()
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try

                Try
                    TextboxX_fensaroAll1.Text = Trim(DataGridView4.CurrentRow.Cells(10).Value.ToString)
                    DataGridView4.CurrentRow.Selected = True

                Catch ex As Exception
                End Try


        End Select
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' Keyboard moves through the grid load each row as they do with a click. The Right key hands
    ''' focus back to the search box TextBox3.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
        If e.KeyCode = Windows.Forms.Keys.Right Then TextBox3.Focus()
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If DataGridView2.SelectedRows.Count = 0 Then Exit Sub
        Try
            ' Double-clicking runs sabt_jozi_1 only for the row that is already loaded, as checked
            ' against the Tag, and never for this one fixed name.
            If DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "تعطیلات" Then Exit Sub
            If Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) <> Trim(TextBox2.Tag) Then Exit Sub

        Catch ex As Exception
        End Try

        sabt_jozi_1()


    End Sub

    Private Sub Textbox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Filtering is blocked while a loaded record is editable, because the refresh below clears
        ' TextBox2 and its Tag.
        If TextBox2.Tag <> "" And TextBox2.Enabled = True Then Exit Sub

        If Trim(TextBox3.Text) <> "" Then
            ' s1 is the WHERE clause that dg_show_karkard reads. An empty search sets it to "",
            ' which removes the filter.
            s1 = " where  " & ClsFunction.toPersianSQL(" name_karkard like N'%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show_karkard()
        ' Clearing Text and Tag drops the loaded record, and set_sabt_karkard then sets the
        ' buttons from the empty name.
        TextBox2.Clear()
        TextBox2.Tag = ""
        set_sabt_karkard()


    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try

                ' Clearing the current cell first means that setting row 0 below registers as a
                ' change, even when row 0 was already current.
                Me.DataGridView2.CurrentCell = Nothing

            Catch ex As Exception
            End Try
            Me.ActiveControl = Me.DataGridView2

            ' With no rows, Rows(0) throws, and the Try leaves the grid focused with nothing
            ' selected.
            Try
                Me.DataGridView2.CurrentCell = Me.DataGridView2.Rows(0).Cells(0)
                Me.DataGridView2.Rows(0).Selected = True

            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        sabt_jozi_1()
    End Sub


End Class
