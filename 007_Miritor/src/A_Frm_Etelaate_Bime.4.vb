' Loads one p_kargah record into this form and sets which controls and toolbar buttons are enabled
' from the row's stored sabt and flag values. A code can be typed into TextboxX_chekadAll9 or
' picked from DataGridView1. Every p_kargah query is scoped by the code_a, code_sh, code_b,
' code_da and code_dy values in set_data, and each query result passes through the shared dt
' field. Editing first checks FrmFlagShow for another user holding the record, then writes a
' FrmFlag row for the current user and marks the p_kargah row before unlocking the fields. KeyDown
' handlers chain focus through the fields to the save button, and a separate public method fills
' DataGridView5 from p_darsade_bazneshastegi.
#Region "Imports"


#End Region

Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region
#Region "edit"
    ''' <summary>
    ''' Starts editing the code shown in TextboxX_chekadAll9. The steps run in this order: reject an
    ''' empty code, confirm the row still exists, refuse if another user holds it, ask for
    ''' confirmation, check again, then claim the record and unlock the fields. Claiming inserts a
    ''' FrmFlag row keyed by the form name plus "_1", the code, salmali '0' and the set_data scope,
    ''' and sets sabt='0', flag='1' on the p_kargah row.
    ''' </summary>
    Private Sub edit_kargah()

        If Trim(Me.TextboxX_chekadAll9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextboxX_chekadAll9.Focus()
            Exit Sub
        End If

        ' Val turns the text into a number before it is quoted into the query, so "007" and "7"
        ' match the same row and non-numeric text becomes 0.
        dt = objDbfunctions.FunQry("SELECT code_kargah FROM p_kargah where code_kargah ='" & Val(Me.TextboxX_chekadAll9.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_kargah()
            Exit Sub
        End If
        ' The CodeKarbar <> current-user test means only other users' entries block the edit; an
        ' entry left by the current user does not stop them.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(Me.TextboxX_chekadAll9.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " + Trim(dt.Rows(0).Item("NameKarbar").ToString) + " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' The lock check is repeated because the Yes/No prompt is modal, and another user may
            ' open the same record while it is shown. Without the second check, both users could
            ' pass and both insert FrmFlag rows.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(Me.TextboxX_chekadAll9.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " + Trim(dt.Rows(0).Item("NameKarbar").ToString) + " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            Else

                objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "_1','" & Val(Me.TextboxX_chekadAll9.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
                ' This sets flag to '1', which set_sabt_kargah treats as the read-only state.
                ' set_sabt_edit_kargah then disables the code box, so TextChanged does not rerun
                ' set_sabt_kargah for this record while it is being edited.
                objDbfunctions.FunQry("update p_kargah set sabt='0',flag='1' where code_kargah='" & Val(Me.TextboxX_chekadAll9.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                set_sabt_edit_kargah()
                Me.TextboxX_chekadAll24.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the edit-mode layout. The code box is locked so the record being edited cannot be
    ''' swapped, save and delete are offered, edit and new are off, and all data fields are enabled.
    ''' dg1_select relies on the disabled code box to ignore grid clicks during this mode.
    ''' </summary>
    Private Sub set_sabt_edit_kargah()

        Me.TextboxX_chekadAll9.Enabled = False
        saveToolStripButton1.Enabled = True
        deleteToolStripButton1.Enabled = True
        editToolStripButton1.Enabled = False
        newToolStripButton1.Enabled = False
        Me.TextboxX_chekadAll24.Enabled = True
        Me.CheckBox1.Enabled = True
        Me.TextboxX_chekadAll1.Enabled = True
        Me.TextboxX_chekadAll10.Enabled = True
        Me.TextboxX_chekadAll6.Enabled = True
        Me.TextboxX_chekadAll11.Enabled = True
        Me.TextboxX_chekadAll12.Enabled = True
        Me.TextboxX_chekadAll13.Enabled = True

    End Sub

#End Region
#Region "set_sabt"

    ''' <summary>
    ''' Picks the form mode from the stored row. If sabt or flag is set, the form is read-only with
    ''' edit/new enabled. If neither is set, it is editable with the code box left open. If no row
    ''' exists, it is in new-entry mode, where delete is off.
    ''' </summary>
    Private Sub set_sabt_kargah()

        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_kargah where code_kargah ='" & Val(Me.TextboxX_chekadAll9.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Item(0) is sabt and Item(1) is flag, following the column order of the SELECT;
            ' either one being true gives the read-only layout.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                Me.TextboxX_chekadAll9.Enabled = True
                Me.TextboxX_chekadAll24.Enabled = False
                Me.CheckBox1.Enabled = False
                Me.TextboxX_chekadAll1.Enabled = False
                Me.TextboxX_chekadAll10.Enabled = False
                Me.TextboxX_chekadAll6.Enabled = False
                Me.TextboxX_chekadAll11.Enabled = False
                Me.TextboxX_chekadAll12.Enabled = False
                Me.TextboxX_chekadAll13.Enabled = False
                saveToolStripButton1.Enabled = False
                deleteToolStripButton1.Enabled = False
                editToolStripButton1.Enabled = True
                newToolStripButton1.Enabled = True
            Else
                ' set_sabt_edit_kargah disables the code box, so it is re-enabled afterwards. The
                ' record is editable here, yet the user can still move to another code.
                set_sabt_edit_kargah()
                Me.TextboxX_chekadAll9.Enabled = True
            End If
        Else
            Me.TextboxX_chekadAll9.Enabled = True
            saveToolStripButton1.Enabled = True
            deleteToolStripButton1.Enabled = False
            editToolStripButton1.Enabled = False
            newToolStripButton1.Enabled = True
            Me.TextboxX_chekadAll24.Enabled = True
            Me.CheckBox1.Enabled = True
            Me.TextboxX_chekadAll1.Enabled = True
            Me.TextboxX_chekadAll10.Enabled = True
            Me.TextboxX_chekadAll6.Enabled = True
            Me.TextboxX_chekadAll11.Enabled = True
            Me.TextboxX_chekadAll12.Enabled = True
            Me.TextboxX_chekadAll13.Enabled = True

        End If

    End Sub

#End Region
#Region "Textboxt9"

    ''' <summary>
    ''' Runs on every text change, including each keystroke, the value set by dg1_select and each
    ''' Clear. Typing "12" therefore looks up code 1 and then code 12. It reads p_kargah_show rather
    ''' than p_kargah, and ends by calling set_sabt_kargah to pick the mode for whatever code is now
    ''' shown.
    ''' </summary>
    Private Sub TextboxX_fensaroAll9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll9.TextChanged


        ' The Item(n) indexes below depend on the column order of this SELECT; inserting a column
        ' would shift every field assignment.
        dt = objDbfunctions.FunQry("SELECT shomare_kargah,name_kargah,radif_peyman,name_karfarma,code_sazeman,name_shobe,address,nerkhe_hage_bime,geyre_faal from p_kargah_show where code_kargah='" & Val(Me.TextboxX_chekadAll9.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Me.TextboxX_chekadAll24.Text = Trim(dt.Rows(0).Item(0).ToString)
            Me.TextboxX_chekadAll1.Text = Trim(dt.Rows(0).Item(1).ToString)
            Me.TextboxX_chekadAll10.Text = Trim(dt.Rows(0).Item(2).ToString)
            Me.TextboxX_chekadAll11.Text = Trim(dt.Rows(0).Item(3).ToString)
            ' code_sazeman is kept in a field rather than a control; CInt(Val(...)) gives 0 for an
            ' empty value.
            code_sazeman = CInt(Val(dt.Rows(0).Item(4).ToString))
            Me.TextboxX_chekadAll6.Text = Trim(dt.Rows(0).Item(5).ToString)
            Me.TextboxX_chekadAll12.Text = Trim(dt.Rows(0).Item(6).ToString)
            Me.TextboxX_chekadAll13.Text = Trim(dt.Rows(0).Item(7).ToString)
            Me.CheckBox1.Checked = CBool(dt.Rows(0).Item(8))
        Else
            ' When no row exists, a code above max_code_kargah() is refused: the box is cleared
            ' and the method exits before set_sabt_kargah runs. Clearing fires this handler again
            ' with empty text. Example: if max_code_kargah() returns 20 and 25 is typed, the
            ' message shows 20 and the box is emptied.
            If Val(Me.TextboxX_chekadAll9.Text) > max_code_kargah() Then

                Pmsgbox.ShowMessage(1, "کد  " & max_code_kargah() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextboxX_chekadAll9.Clear()
                Me.TextboxX_chekadAll9.Focus()
                Exit Sub

            End If
            ' A code at or below max_code_kargah() with no row is treated as a new entry, so every
            ' field and code_sazeman are reset for fresh input.
            Me.TextboxX_chekadAll24.Clear()
            Me.TextboxX_chekadAll1.Clear()
            Me.TextboxX_chekadAll10.Clear()
            Me.TextboxX_chekadAll11.Clear()
            Me.TextboxX_chekadAll6.Clear()
            Me.TextboxX_chekadAll12.Clear()
            Me.TextboxX_chekadAll13.Clear()
            Me.CheckBox1.Checked = False
            code_sazeman = 0
        End If
        set_sabt_kargah()
        ' Codes below 1, such as "0" or text that Val reads as 0, are wiped after the mode is set.
        ' The Clear reruns this handler once with empty text.
        If Val(Me.TextboxX_chekadAll9.Text) < 1 Then
            Me.TextboxX_chekadAll9.Clear()
            Exit Sub
        End If
    End Sub

#End Region
#Region "dg1_select"

    ''' <summary>
    ''' Loads the grid's current row by writing its first cell into the code box; the resulting
    ''' TextChanged does the actual loading and mode selection. Nothing happens while the code box
    ''' is disabled, which is the edit layout, so a click cannot replace a record that is being
    ''' edited.
    ''' </summary>
    Private Sub dg1_select()

        If Me.TextboxX_chekadAll9.Enabled = False Then Exit Sub

        If Me.DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If
        ' Exceptions, for example from a null CurrentRow or cell value, are shown as a message
        ' instead of escaping the event handler.
        Try

            ' Confirms the row still exists in p_kargah, since the grid may show data loaded
            ' before another user deleted it; if it is gone, the form is reset.
            dt = objDbfunctions.FunQry("select code_kargah FROM p_kargah where code_kargah = '" & Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_kargah()
                Exit Sub
            End If
            Me.TextboxX_chekadAll9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
            ' Re-selecting the current row keeps the highlight on the row just loaded.
            Me.DataGridView1.CurrentRow.Selected = True


        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

#End Region
#Region "DataGridView1"

    ''' <summary>
    ''' Both a click and a key release, such as arrow keys moving the current row, go through
    ''' dg1_select, so keyboard navigation loads records too.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg1_select()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg1_select()
    End Sub


#End Region

#Region "TextboxX_fensaroAll9_KeyDown"

    ''' <summary>
    ''' Enter or Down from the code box moves to CheckBox1, the start of the field chain. The chain
    ''' then runs 24, 1, 10, 11, 6, 12, 13 and the save button, with Up stepping back one field.
    ''' </summary>
    Private Sub TextboxX_fensaroAll9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.CheckBox1.Focus()
        End If
    End Sub

#End Region
#Region "TextboxX_fensaroAll24_KeyDown"

    ''' <summary>
    ''' Moving forward needs a non-empty value; otherwise the message is shown and focus stays here.
    ''' </summary>
    Private Sub TextboxX_fensaroAll24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll24.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.CheckBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_chekadAll24.Text) <> "" Then
                Me.TextboxX_chekadAll1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد کارگاه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextboxX_chekadAll24.Focus()
            End If
        End If
    End Sub

#End Region
#Region "TextboxX_fensaroAll1_KeyDown"

    Private Sub TextboxX_fensaroAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll1.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextboxX_chekadAll24.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_chekadAll1.Text) <> "" Then
                Me.TextboxX_chekadAll10.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام کارگاه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextboxX_chekadAll1.Focus()
            End If

        End If
    End Sub

#End Region
#Region "TextboxX_fensaroAll10_KeyDown"

    ''' <summary>
    ''' Unlike its neighbours, this field has no empty check, so it may be left blank.
    ''' </summary>
    Private Sub TextboxX_fensaroAll10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll10.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextboxX_chekadAll1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.TextboxX_chekadAll11.Focus()
        End If
    End Sub

#End Region
#Region "TextboxX_fensaroAll11_KeyDown"

    ''' <summary>
    ''' After a non-empty value here, focus moves to field 6. If field 6 is still empty, the
    ''' F1_Frm_Sazeman dialog opens at once with frm_name "Form_kargah". Disposing it after
    ''' ShowDialog makes the next My.Forms access create a fresh instance.
    ''' </summary>
    Private Sub TextboxX_fensaroAll11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll11.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextboxX_chekadAll10.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_chekadAll11.Text) <> "" Then
                Me.TextboxX_chekadAll6.Focus()
                If Trim(Me.TextboxX_chekadAll6.Text) = "" Then
                    My.Forms.F1_Frm_Sazeman.frm_name = "Form_kargah"
                    My.Forms.F1_Frm_Sazeman.ShowDialog()
                    My.Forms.F1_Frm_Sazeman.Dispose()
                End If

            Else
                Pmsgbox.ShowMessage(1, "لطفا نام کارفرما را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextboxX_chekadAll11.Focus()
            End If

        End If
    End Sub

#End Region
#Region "TextboxX_fensaroAll6_KeyDown"

    ''' <summary>
    ''' F1 always opens the F1_Frm_Sazeman picker. Enter or Down on an empty field first shows the
    ''' message and then also opens the picker, because the later condition repeats the empty test.
    ''' With a value present, focus simply moves to field 12.
    ''' </summary>
    Private Sub TextboxX_fensaroAll6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll6.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextboxX_chekadAll11.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_chekadAll6.Text) <> "" Then
                Me.TextboxX_chekadAll12.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا شعبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If e.KeyCode = Keys.F1 Or ((Trim(Me.TextboxX_chekadAll6.Text) = "") And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down)) Then
            My.Forms.F1_Frm_Sazeman.frm_name = "Form_kargah"
            My.Forms.F1_Frm_Sazeman.ShowDialog()
            My.Forms.F1_Frm_Sazeman.Dispose()
        End If
    End Sub

#End Region
#Region "TextboxX_fensaroAll12_KeyDown"

    Private Sub TextboxX_fensaroAll12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll12.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextboxX_chekadAll6.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_chekadAll12.Text) <> "" Then
                Me.TextboxX_chekadAll13.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا آدرس را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextboxX_chekadAll12.Focus()
            End If
        End If
    End Sub

#End Region
#Region "TextboxX_fensaroAll13_KeyDown"

    ''' <summary>
    ''' Setting ActiveControl to the navigator strip before calling Select puts keyboard focus on
    ''' the strip, so the save item takes the highlight.
    ''' </summary>
    Private Sub TextboxX_fensaroAll13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll13.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextboxX_chekadAll12.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = Me.BindingNavigator1
            Me.saveToolStripButton1.Select()

        End If
    End Sub

#End Region

#Region "ButtonX5_Click"


    ''' <summary>
    ''' Opens B_Frm_sazeman modally, then disposes it so the next open starts from a new default
    ''' instance.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click

        My.Forms.B_Frm_sazeman.ShowDialog()
        My.Forms.B_Frm_sazeman.Dispose()

    End Sub
#End Region

#Region "dataGridView5"
    ''' <summary>
    ''' Public refresh of DataGridView5 from p_darsade_bazneshastegi, ordered by tarikh_ejra and,
    ''' unlike the p_kargah queries, not filtered by the set_data scope. Detaching the old source is
    ''' guarded; if that throws, the grid is left unchanged.
    ''' </summary>
    Public Sub dg_show_bazneshastegi()
        Try
            Me.DataGridView5.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        'show----------------
        dt = objDbfunctions.FunQry("SELECT  tarikh_ejra,code_dastgah,sahme_karfarma,sahme_karkonan,code_makhfi,Address from p_darsade_bazneshastegi  order by tarikh_ejra", ClsFunction.DataType.DataTable)
        ' AutoGenerateColumns is off and columns are bound by index, so the grid must already hold
        ' at least six designer columns in this order.
        Me.DataGridView5.AutoGenerateColumns = False
        Me.DataGridView5.DataSource = dt
        Me.DataGridView5.Columns(0).DataPropertyName = "tarikh_ejra"
        Me.DataGridView5.Columns(1).DataPropertyName = "code_dastgah"
        Me.DataGridView5.Columns(2).DataPropertyName = "sahme_karfarma"
        Me.DataGridView5.Columns(3).DataPropertyName = "sahme_karkonan"
        Me.DataGridView5.Columns(4).DataPropertyName = "code_makhfi"
        Me.DataGridView5.Columns(5).DataPropertyName = "Address"


        ' Removes the default selection from the first row. When the result is empty, CurrentRow
        ' is Nothing and the exception is swallowed.
        Try
            Me.DataGridView5.CurrentRow.Selected = False

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
