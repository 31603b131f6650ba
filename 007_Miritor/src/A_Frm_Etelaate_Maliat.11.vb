' Loads, unlocks and locks for editing one financial-information record in p_etelaate_maliat,
' identified by the number typed in TextboxX_fensaroAll7 and scoped by code_a, code_sh, code_b,
' code_da and code_dy. Typing a code fills the fields from p_etelaate_maliat_show. If no row
' exists, the fields are cleared for a new entry and postal code, phone and address are prefilled
' from sharcat. set_sabt_etelaat then picks which controls are enabled from the row's sabt and
' flag columns. edit_etelaat checks that the record still exists and that no other user holds it,
' writes a FrmFlag lock row, and switches to the edit layout. Every query reuses the shared dt
' field, so each result must be read before the next query runs.
Imports Fensaro.Fensaro_txt
Imports Fensaro.Chekade_ino_dehyari
Imports Miritor.modPublic
Imports System.Data.OleDb
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each guard exits without writing anything. Only when all of them pass are the FrmFlag row
    ''' and the sabt/flag update written.
    ''' </summary>
    Private Sub edit_etelaat()

        If Trim(TextboxX_fensaroAll7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextboxX_fensaroAll7.Focus()
            Exit Sub
        End If

        ' Val turns the typed code into a number before it goes into the SQL, so "007" is matched
        ' as '7' and "12abc" as '12'.
        dt = objDbfunctions.FunQry("SELECT code_etelaat FROM p_etelaate_maliat where code_etelaat ='" & Val(TextboxX_fensaroAll7.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", 1)

        ' No row means the record is gone. The form is reset through reset_etelaat instead of
        ' being left showing stale data.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            reset_etelaat()
            Exit Sub
        End If

        ' Looks for a FrmFlagShow row with this form's name plus "_1", the same code, salmali '0'
        ' and the same scope values, held by a user other than code_karbar. The first such row
        ' supplies the name shown in the message.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll7.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", 1)

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' A False result from Edit_Enable for this table and the TextboxX_fensaroAll8 text stops
        ' the edit before the user is asked anything.
        If MyRecord.Edit_Enable("p_etelaate_maliat", Trim(TextboxX_fensaroAll8.Text), 1) = False Then

            Exit Sub
        End If

        ' Answering No leaves both the database and the control states unchanged.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

            Exit Sub
        End If

        ' Edit_Enable and the other-user check are repeated after the modal prompt because the
        ' database can change while the question waits for an answer.
        If MyRecord.Edit_Enable("p_etelaate_maliat", Trim(TextboxX_fensaroAll8.Text), 1) = False Then

            Exit Sub
        End If

        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll7.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", 1)

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The lock row uses the same form name, code, salmali and scope values that the
        ' FrmFlagShow check filters on, so another user's edit_etelaat for this record can detect
        ' it.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "_1','" & Val(TextboxX_fensaroAll7.Text) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", 1)
        ' With flag set to 1, a later set_sabt_etelaat for this code takes its read-only branch.
        ' The edit layout here comes from set_sabt_edit_etelaat instead.
        objDbfunctions.FunQry("update p_etelaate_maliat set sabt='0',flag='1' where code_etelaat='" & Val(TextboxX_fensaroAll7.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", 1)

        set_sabt_edit_etelaat()

        ' Appending a space raises ComboBox1.TextChanged, which re-runs the taxpayer-type handler
        ' now that the fields are enabled. That enables ComboBox2 or TextboxX_fensaroAll9 to
        ' match the type. It must stay after set_sabt_edit_etelaat.
        ComboBox1.Text = ComboBox1.Text & " "
        ' Focus lands on the first editable data field once the layout is settled.
        TextboxX_fensaroAll8.Focus()

    End Sub
    ''' <summary>
    ''' Edit layout: the code box is locked so a different record cannot be loaded mid-edit, the
    ''' data fields plus Save and Delete are enabled, and Edit and New are disabled. ComboBox2 and
    ''' TextboxX_fensaroAll9 are not set here; the ComboBox1 handler decides them.
    ''' </summary>
    Private Sub set_sabt_edit_etelaat()

        TextboxX_fensaroAll7.Enabled = False
        TextboxX_fensaroAll8.Enabled = True
        CheckBox1.Enabled = True
        ComboBox1.Enabled = True
        TextboxX_fensaroAll25.Enabled = True
        TextboxX_fensaroAll10.Enabled = True
        TextboxX_fensaroAll11.Enabled = True
        TextboxX_fensaroAll12.Enabled = True
        t1.Enabled = True
        t2.Enabled = True
        TextboxX_fensaroAll13.Enabled = True
        TextboxX_fensaroAll14.Enabled = True
        TextboxX_fensaroAll15.Enabled = True
        TextboxX_fensaroAll16.Enabled = True
        TextboxX_fensaroAll17.Enabled = True
        TextboxX_fensaroAll18.Enabled = True
        TextboxX_fensaroAll19.Enabled = True
        TextboxX_fensaroAll20.Enabled = True
        TextboxX_fensaroAll21.Enabled = True
        TextboxX_fensaroAll22.Enabled = True
        TextboxX_fensaroAll23.Enabled = True
        TextboxX_fensaroAll24.Enabled = True
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False

    End Sub
    ''' <summary>
    ''' Chooses one of three layouts. If the row has sabt or flag true, the form is read-only with
    ''' Edit and New available. If the row has both false, the edit layout is used with the code box
    ''' reopened. If there is no row, the new-record layout is used: everything is editable, Save is
    ''' on, and Delete and Edit are off.
    ''' </summary>
    Private Sub set_sabt_etelaat()


        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_etelaate_maliat where code_etelaat ='" & Val(TextboxX_fensaroAll7.Text) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", 1)
        If dt.Rows.Count > 0 Then

            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_fensaroAll7.Enabled = True
                TextboxX_fensaroAll8.Enabled = False
                CheckBox1.Enabled = False
                ComboBox1.Enabled = False
                TextboxX_fensaroAll25.Enabled = False
                TextboxX_fensaroAll10.Enabled = False
                TextboxX_fensaroAll11.Enabled = False
                TextboxX_fensaroAll12.Enabled = False
                t1.Enabled = False
                t2.Enabled = False
                TextboxX_fensaroAll13.Enabled = False
                TextboxX_fensaroAll14.Enabled = False
                TextboxX_fensaroAll15.Enabled = False
                TextboxX_fensaroAll16.Enabled = False
                TextboxX_fensaroAll17.Enabled = False
                TextboxX_fensaroAll18.Enabled = False
                TextboxX_fensaroAll19.Enabled = False
                TextboxX_fensaroAll20.Enabled = False
                TextboxX_fensaroAll21.Enabled = False
                TextboxX_fensaroAll22.Enabled = False
                TextboxX_fensaroAll23.Enabled = False
                TextboxX_fensaroAll24.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True

            Else
                ' set_sabt_edit_etelaat disables the code box, so it is re-enabled afterwards to
                ' let the user move to another code.
                set_sabt_edit_etelaat()
                TextboxX_fensaroAll7.Enabled = True
            End If


        Else
            ' No row for this code, so Delete and Edit are off because there is nothing stored yet
            ' to act on.
            TextboxX_fensaroAll7.Enabled = True
            TextboxX_fensaroAll8.Enabled = True
            CheckBox1.Enabled = True
            ComboBox1.Enabled = True
            TextboxX_fensaroAll25.Enabled = True
            TextboxX_fensaroAll10.Enabled = True
            TextboxX_fensaroAll11.Enabled = True
            TextboxX_fensaroAll12.Enabled = True
            t1.Enabled = True
            t2.Enabled = True
            TextboxX_fensaroAll13.Enabled = True
            TextboxX_fensaroAll14.Enabled = True
            TextboxX_fensaroAll15.Enabled = True
            TextboxX_fensaroAll16.Enabled = True
            TextboxX_fensaroAll17.Enabled = True
            TextboxX_fensaroAll18.Enabled = True
            TextboxX_fensaroAll19.Enabled = True
            TextboxX_fensaroAll20.Enabled = True
            TextboxX_fensaroAll21.Enabled = True
            TextboxX_fensaroAll22.Enabled = True
            TextboxX_fensaroAll23.Enabled = True
            TextboxX_fensaroAll24.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
        End If
        ' The same space-append trick as in edit_etelaat, so ComboBox2 and TextboxX_fensaroAll9
        ' follow whichever layout was just chosen.
        ComboBox1.Text = ComboBox1.Text & " "

    End Sub
    ''' <summary>
    ''' Runs on every change to the code text, so typing "12" loads for "1" and then for "12". The
    ''' Item indices below follow the column order of this SELECT; adding or reordering a column
    ''' shifts every index after it.
    ''' </summary>
    Private Sub TextboxX_fensaroAll7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll7.TextChanged
        dt = objDbfunctions.FunQry("SELECT code_etelaat,shomare_parvande,geyre_faal,noe_moadi1,noe_moadi2,code_sazeman,shomare_shobe,nam,famili_sherkat,name_shobe,TIN_codemeli,code_vahede_maliati,name_edare_kol,code_posti,tel,address,code_meli_1,nam_1,famili_1,semat_1,code_meli_2,nam_2,famili_2,semat_2 from p_etelaate_maliat_show where code_etelaat='" & Val(TextboxX_fensaroAll7.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", 1)
        If dt.Rows.Count > 0 Then


            TextboxX_fensaroAll8.Text = Trim(dt.Rows(0).Item(1).ToString)
            ' geyre_faal is assigned straight to Checked, so the column value must convert to
            ' Boolean.
            CheckBox1.Checked = dt.Rows(0).Item(2)
            ' Setting SelectedIndex raises SelectedIndexChanged at once. The type handler
            ' therefore runs while the controls still have the previous layout, and
            ' set_sabt_etelaat reruns it later.
            ComboBox1.SelectedIndex = Val(dt.Rows(0).Item(3).ToString)
            ComboBox2.SelectedIndex = Val(dt.Rows(0).Item(4).ToString)
            ' code_sazeman is kept in a field rather than a control. It is zeroed when the code
            ' has no row and when TextboxX_fensaroAll25 is erased with Delete or Backspace.
            code_sazeman = Val(dt.Rows(0).Item(5).ToString)
            TextboxX_fensaroAll25.Text = Trim(dt.Rows(0).Item(6).ToString)
            TextboxX_fensaroAll9.Text = Trim(dt.Rows(0).Item(7).ToString)
            TextboxX_fensaroAll10.Text = Trim(dt.Rows(0).Item(8).ToString)
            TextBoxX5.Text = Trim(dt.Rows(0).Item(9).ToString)
            TextboxX_fensaroAll11.Text = Trim(dt.Rows(0).Item(10).ToString)
            TextboxX_fensaroAll12.Text = Trim(dt.Rows(0).Item(11).ToString)
            TextboxX_fensaroAll13.Text = Trim(dt.Rows(0).Item(12).ToString)
            TextboxX_fensaroAll14.Text = Trim(dt.Rows(0).Item(13).ToString)
            TextboxX_fensaroAll15.Text = Trim(dt.Rows(0).Item(14).ToString)
            TextboxX_fensaroAll16.Text = Trim(dt.Rows(0).Item(15).ToString)
            TextboxX_fensaroAll17.Text = Trim(dt.Rows(0).Item(16).ToString)
            TextboxX_fensaroAll18.Text = Trim(dt.Rows(0).Item(17).ToString)
            TextboxX_fensaroAll19.Text = Trim(dt.Rows(0).Item(18).ToString)
            TextboxX_fensaroAll20.Text = Trim(dt.Rows(0).Item(19).ToString)
            TextboxX_fensaroAll21.Text = Trim(dt.Rows(0).Item(20).ToString)
            TextboxX_fensaroAll22.Text = Trim(dt.Rows(0).Item(21).ToString)
            TextboxX_fensaroAll23.Text = Trim(dt.Rows(0).Item(22).ToString)
            TextboxX_fensaroAll24.Text = Trim(dt.Rows(0).Item(23).ToString)
        Else
            ' For example, if max_code_etelaat returns 8 and the user types 9, the message names 8
            ' and the box is cleared. Typing 8 passes this check and gives a blank new-entry form.
            ' Clear raises this handler again with empty text.
            If Val(TextboxX_fensaroAll7.Text) > max_code_etelaat() Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code_etelaat() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextboxX_fensaroAll7.Clear()
                TextboxX_fensaroAll7.Focus()
                Exit Sub
            End If

            ' TextboxX_fensaroAll14 to 16 are not cleared here because they are filled from
            ' sharcat just below.
            TextboxX_fensaroAll8.Clear()
            CheckBox1.Checked = False
            ComboBox1.SelectedItem = Nothing
            ComboBox2.SelectedItem = Nothing
            TextboxX_fensaroAll25.Clear()
            code_sazeman = 0
            TextboxX_fensaroAll9.Clear()
            TextboxX_fensaroAll10.Clear()
            TextBoxX5.Clear()
            TextboxX_fensaroAll11.Clear()
            t1.Clear()
            t2.Clear()
            TextboxX_fensaroAll12.Clear()
            TextboxX_fensaroAll13.Clear()
            TextboxX_fensaroAll17.Clear()
            TextboxX_fensaroAll18.Clear()
            TextboxX_fensaroAll19.Clear()
            TextboxX_fensaroAll20.Clear()
            TextboxX_fensaroAll21.Clear()
            TextboxX_fensaroAll22.Clear()
            TextboxX_fensaroAll23.Clear()
            TextboxX_fensaroAll24.Clear()

            ' sharcat is read without a filter, and only its first row supplies the postal code,
            ' phone and address defaults.
            dt = objDbfunctions.FunQry("SELECT code_posty,tel,address from sharcat ", 1)
            If dt.Rows.Count > 0 Then

                TextboxX_fensaroAll14.Text = Trim(dt.Rows(0).Item(0).ToString)
                TextboxX_fensaroAll15.Text = Trim(dt.Rows(0).Item(1).ToString)
                TextboxX_fensaroAll16.Text = Trim(dt.Rows(0).Item(2).ToString)
            Else
                TextboxX_fensaroAll14.Clear()
                TextboxX_fensaroAll15.Clear()
                TextboxX_fensaroAll16.Clear()
            End If

        End If
        ' ShOmareShobe and ShenaseMeli come from the base table, not the view. When there is no
        ' row, t1 and t2 keep their values, which the new-entry branch above has already cleared.
        dt = objDbfunctions.FunQry("SELECT ShOmareShobe,ShenaseMeli from p_etelaate_maliat where code_etelaat='" & Val(TextboxX_fensaroAll7.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", 1)
        If dt.Rows.Count > 0 Then

            t1.Text = dt.Rows(0).Item(0).ToString.Trim
            t2.Text = dt.Rows(0).Item(1).ToString.Trim

        End If


        ' The layout is chosen only after the fields are filled, so its closing ComboBox1 trick
        ' sees the loaded taxpayer type.
        set_sabt_etelaat()
        ' Val gives 0 for text such as "0" or "abc", so any code below 1 is wiped from the box.
        If Val(TextboxX_fensaroAll7.Text) < 1 Then
            TextboxX_fensaroAll7.Clear()

        Else

        End If

    End Sub
    ''' <summary>
    ''' Mouse clicks and keyboard movement in the grid (KeyUp) both go through dg_select.
    ''' </summary>
    Private Sub DataGridView3_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        dg_select()
    End Sub

    ''' <summary>
    ''' Handles TextChanged as well as SelectedIndexChanged, so appending a space to ComboBox1.Text
    ''' is enough to rerun this logic.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged, ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex
            ' Type 1 has no sub-type: ComboBox2 is emptied and locked. TextboxX_fensaroAll9 is
            ' editable only in edit mode, the national-code label is shown and the ID box accepts
            ' at most 10 characters.
            Case 1
                ComboBox2.SelectedItem = Nothing
                ComboBox2.Enabled = False

                ' TextboxX_fensaroAll8's enabled state stands in for "form is in edit mode".
                If TextboxX_fensaroAll8.Enabled = True Then
                    TextboxX_fensaroAll9.Enabled = True
                Else
                    TextboxX_fensaroAll9.Enabled = False
                End If

                LabelX_tin.Visible = False
                LabelXcode_meli.Visible = True
                TextboxX_fensaroAll11.MaxLength = 10
            ' For type 0, TextboxX_fensaroAll9 is emptied and the ID box takes a 12-character
            ' TIN.
            Case 0

                If TextboxX_fensaroAll8.Enabled = True Then
                    ComboBox2.Enabled = True
                Else
                    ComboBox2.Enabled = False
                End If

                TextboxX_fensaroAll9.Clear()
                TextboxX_fensaroAll9.Enabled = False
                LabelX_tin.Visible = True
                LabelXcode_meli.Visible = False
                TextboxX_fensaroAll11.MaxLength = 12
            ' This also covers SelectedIndex -1, for example after SelectedItem = Nothing for a
            ' new code. Both controls are enabled here without checking edit mode.
            Case Else
                ComboBox2.Enabled = True
                TextboxX_fensaroAll9.Enabled = True

        End Select
    End Sub
    ''' <summary>
    ''' Handled on KeyUp, so a single Delete or Backspace ends up clearing the whole organisation
    ''' choice (code_sazeman, TextBoxX5 and TextboxX_fensaroAll25), not just one character.
    ''' </summary>
    Private Sub TextboxX_fensaroAll25_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll25.KeyUp

        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then

            code_sazeman = 0
            TextBoxX5.Clear()
            TextboxX_fensaroAll25.Clear()
        ElseIf e.KeyCode = Keys.F1 Then
            ' frm_name is set before ShowDialog because the dialog runs and closes entirely inside
            ' that call. It is disposed right after it returns.
            F1_Frm_Sazeman.frm_name = "Etelaate_maliati"
            With F1_Frm_Sazeman
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down only moves focus. The record has already been loaded by TextChanged as the
    ''' code was typed.
    ''' </summary>
    Private Sub TextboxX_fensaroAll7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextboxX_fensaroAll8.Focus()
        End If
    End Sub
End Class
