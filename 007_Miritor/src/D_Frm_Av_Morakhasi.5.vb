' Handles delete, edit and the toolbar and field enable states for two records on this form: a
' header row in p_av_moarefi_morakhasi keyed by TextboxX_chekadAll1, and detail rows in
' p_av_morakhasi_khososiat keyed by that code plus code_khososiat. Each delete and edit first
' checks its toolbar button, reads the row again by key, and asks for confirmation before writing.
' Edits set the row's sabt column to 0 (the header edit also sets flag to 1) and then call a
' set_sabt_* method, which reads the columns back and switches the controls between a locked
' browse state and an open editing state. set_enable_unlock and set_enable_mabna open the detail
' fields, and set_enable_mabna enables the amount boxes by the noe_karkard value found for
' name_morakhasi.
Imports chekad.modPublic
Partial Public Class D_Frm_Av_Morakhasi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the detail row for the current header and code_khososiat. Both keys pass through
    ''' Val, so an empty or non-numeric box becomes 0 and text such as "12ab" becomes 12; the
    ''' existence check and the delete use the same converted keys.
    ''' </summary>
    Private Sub delete_khososiat()
        ' Does nothing unless the last set_sabt_* call left deletion enabled, which ties this
        ' method to the toolbar state.
        If Me.deleteToolStripButton.Enabled = False Then : Exit Sub : End If

        dt = objDbfunctions.FunQry("SELECT code_khososiat FROM p_av_morakhasi_khososiat where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "' and code_khososiat ='" & Val(Me.code_khososiat.Text) & "'", ClsFunction.DataType.DataTable)
        ' No matching row means there is nothing to delete; the user is told and nothing else
        ' changes.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Answering No leaves both the row and the form untouched.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            objDbfunctions.FunQry("delete from p_av_morakhasi_khososiat where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "' and code_khososiat='" & Val(Me.code_khososiat.Text) & "'", ClsFunction.DataType.DataTable)
            ' The detail fields are cleared only when the delete returned without an exception.
            reset_khososiat()
        Catch ex As Exception
            ' Any exception from the delete lands here and shows the in-use message;
            ' reset_khososiat is skipped, so the form keeps its values.
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Same steps as delete_khososiat for the header row, keyed only by code_morakhasi; rows in
    ''' p_av_morakhasi_khososiat are not touched here.
    ''' </summary>
    Private Sub delete_morakhasi()
        If Me.deleteToolStripButton.Enabled = False Then : Exit Sub : End If

        dt = objDbfunctions.FunQry("SELECT code_morakhasi FROM p_av_moarefi_morakhasi where code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            objDbfunctions.FunQry("delete from p_av_moarefi_morakhasi where code_morakhasi='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
            reset_morakhasi()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Puts the current detail row into editing. It checks the row still exists, asks Edit_Enable
    ''' with the key "code~code_khososiat" (header 5 and detail 3 give "5~3"), confirms, writes
    ''' sabt='0' and lets set_sabt_khososiat read that back to unlock the fields.
    ''' </summary>
    Private Sub edit_khososiat()
        If Me.editToolStripButton.Enabled = False Then : Exit Sub : End If

        dt = objDbfunctions.FunQry("SELECT code_khososiat FROM p_av_morakhasi_khososiat where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "' and code_khososiat ='" & Val(Me.code_khososiat.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' A missing row resets the detail fields, so the form no longer shows it.
            Call reset_khososiat()
            Exit Sub
        End If

        ' The Edit_Enable key uses trimmed text rather than Val, so a box holding "05" gives
        ' "05~..." while the SQL above used 5.
        If MyRecord.Edit_Enable("p_av_morakhasi_khososiat", Trim(Me.TextboxX_chekadAll1.Text) + "~" + Trim(Me.code_khososiat.Text), True) = False Then : Exit Sub : End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then : Exit Sub : End If

        ' Edit_Enable is asked again after the confirmation, so a False result at that point still
        ' stops the update after the user said Yes.
        If MyRecord.Edit_Enable("p_av_morakhasi_khososiat", Trim(Me.TextboxX_chekadAll1.Text) + "~" + Trim(Me.code_khososiat.Text), True) = False Then : Exit Sub : End If

        ' Clearing sabt is what set_sabt_khososiat tests next; with sabt False it takes the
        ' unlocked branch and enables save and delete.
        objDbfunctions.FunQry("update p_av_morakhasi_khososiat set sabt='0' where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "' and code_khososiat ='" & Val(Me.code_khososiat.Text) & "' ", ClsFunction.DataType.DataTable)
        Call set_sabt_khososiat()
        Me.sale_ejra.Focus()
    End Sub
    ''' <summary>
    ''' Opens the header row for editing. Besides the existence check it reads flag twice, before
    ''' and after the confirmation, and stops if flag is True. Only then does it write sabt='0' and
    ''' flag='1', so a later run of this method for the same code sees flag True and stops.
    ''' </summary>
    Private Sub edit_morakhasi()
        If Me.editToolStripButton.Enabled = False Then : Exit Sub : End If

        ' A blank TextBoxX1 stops the edit before any query runs.
        If Trim(Me.TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام مرخصی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBoxX1.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT code_morakhasi FROM p_av_moarefi_morakhasi where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Call reset_morakhasi()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_morakhasi where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' Edit_Enable is keyed by the trimmed code alone for the header table.
        If MyRecord.Edit_Enable("p_av_moarefi_morakhasi", Trim(Me.TextboxX_chekadAll1.Text), True) = False Then : Exit Sub : End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then : Exit Sub : End If

        If MyRecord.Edit_Enable("p_av_moarefi_morakhasi", Trim(Me.TextboxX_chekadAll1.Text), True) = False Then : Exit Sub : End If
        dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_morakhasi where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        ' With flag set to 1, set_sabt_morakhasi treats the row like a saved one and shows the
        ' locked state when it is looked up by name.
        objDbfunctions.FunQry("update p_av_moarefi_morakhasi set sabt='0',flag='1' where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        Call set_sabt_edit_morakhasi()
        Me.TextBoxX1.Focus()
    End Sub
    ''' <summary>
    ''' Editing state for the header: save and delete on, edit and new off, and the key box locked
    ''' so the code being edited cannot change. megyas stays enabled only when the header has no
    ''' detail rows; with one or more it is locked.
    ''' </summary>
    Private Sub set_sabt_edit_morakhasi()
        Me.saveToolStripButton.Enabled = True
        Me.deleteToolStripButton.Enabled = True
        Me.editToolStripButton.Enabled = False
        Me.newToolStripButton.Enabled = False
        Me.TextboxX_chekadAll1.Enabled = False
        Me.TextBoxX1.Enabled = True
        Me.ComboBox2.Enabled = True
        dt = objDbfunctions.FunQry("select code_khososiat from p_av_morakhasi_khososiat where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Me.megyas.Enabled = False
        Else
            Me.megyas.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Chooses the header's control state by looking the row up by name_karkard from TextBoxX1, not
    ''' by code. The name is trimmed and single quotes are doubled for the N'' literal, so a'b is
    ''' sent as a''b.
    ''' </summary>
    Private Sub set_sabt_morakhasi()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_av_moarefi_morakhasi where name_karkard =N'" & Replace(Trim(Me.TextBoxX1.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' If either sabt or flag is True the row is read-only, with only edit and new
            ' available; a row with both False goes to the editing state.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                Me.TextboxX_chekadAll1.Enabled = True
                Me.TextBoxX1.Enabled = False
                Me.ComboBox2.Enabled = False
                Me.megyas.Enabled = False
                Me.saveToolStripButton.Enabled = False
                Me.deleteToolStripButton.Enabled = False
                Me.editToolStripButton.Enabled = True
                Me.newToolStripButton.Enabled = True
            Else
                set_sabt_edit_morakhasi()
            End If
        Else
            ' No row has this name, so the form is in new-record mode: save and all inputs on,
            ' delete and edit off.
            Me.saveToolStripButton.Enabled = True
            Me.deleteToolStripButton.Enabled = False
            Me.editToolStripButton.Enabled = False
            Me.newToolStripButton.Enabled = True
            Me.TextboxX_chekadAll1.Enabled = True
            Me.TextBoxX1.Enabled = True
            Me.ComboBox2.Enabled = True
            Me.megyas.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Enables every detail input for editing. ejaze_pishEstefade is shown and enabled only when
    ''' megyas has its first item selected, and hidden otherwise. f1_beduneHogug follows the checked
    ''' state of morakhasi_beduneHogug, and set_enable_mabna then handles the amount boxes.
    ''' </summary>
    Private Sub set_enable_unlock()

        Me.sale_ejra.Enabled = True
        Me.mahe_ejra.Enabled = True
        Me.moaser_bazkharid.Enabled = True
        Me.estegrar.Enabled = True
        Me.geyre_faal.Enabled = True
        Me.adame_mojavez.Enabled = True

        If Me.megyas.SelectedIndex = 0 Then
            Me.ejaze_pishEstefade.Visible = True
            Me.ejaze_pishEstefade.Enabled = True
        Else
            Me.ejaze_pishEstefade.Visible = False
        End If
        Me.morakhasi_beduneHogug.Enabled = True
        Me.f1_beduneHogug.Enabled = Me.morakhasi_beduneHogug.Checked
        Me.zakhire.Enabled = True

        Me.sharh.Enabled = True
        call set_enable_mabna()

    End Sub
    Private Sub set_enable_mabna()
        ' Looks up noe_karkard for name_morakhasi under the current code_estekhdam and
        ' code_makhfi_karkard; with no match the method returns and leaves the amount boxes as
        ' they were.
        dt = objDbfunctions.FunQry("select noe_karkard from p_av_karkard_khososiat where name_karkard=N'" & Replace(Trim(Me.name_morakhasi.Text), "'", "''") & "' and code_estekhdam = '" & code_estekhdam & "' and code_makhfi='" & code_makhfi_karkard & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Exit Sub
        End If
        ' entegale_kol and mande_sabet depend on zakhire; unchecking zakhire also unchecks them
        ' and empties the three zakhire_m boxes.
        Me.entegale_kol.Enabled = Me.zakhire.Checked
        Me.mande_sabet.Enabled = Me.zakhire.Checked
        If Me.zakhire.Checked = False Then
            Me.entegale_kol.Checked = False
            Me.mande_sabet.Checked = False
            Me.zakhire_m_saat.Clear()
            Me.zakhire_m_dagige.Clear()
            Me.zakhire_m_rooz.Clear()
        End If
        Dim noe_karkard As String
        noe_karkard = Trim(dt.Rows(0).Item(0).ToString)
        ' Each of the three noe_karkard values enables a different set of sagfe_m and zakhire_m
        ' boxes: the first only rooz, the second rooz, saat and dagige, the third saat and dagige
        ' with rooz cleared. zakhire_m boxes also need zakhire checked, and any other value
        ' changes none of them.
        If noe_karkard = "روز" Then
            Me.sagfe_m_rooz.Enabled = True
            Me.zakhire_m_rooz.Enabled = Me.zakhire.Checked
            Me.sagfe_m_saat.Enabled = False
            Me.zakhire_m_saat.Enabled = False
            Me.sagfe_m_dagige.Enabled = False
            Me.zakhire_m_dagige.Enabled = False
        ElseIf noe_karkard = "روز/ساعت/دقیقه" Then
            Me.sagfe_m_rooz.Enabled = True
            Me.zakhire_m_rooz.Enabled = Me.zakhire.Checked
            Me.sagfe_m_saat.Enabled = True
            Me.zakhire_m_saat.Enabled = Me.zakhire.Checked
            Me.sagfe_m_dagige.Enabled = True
            Me.zakhire_m_dagige.Enabled = Me.zakhire.Checked
        ElseIf noe_karkard = "ساعت / دقیقه" Then
            Me.sagfe_m_rooz.Enabled = False
            Me.zakhire_m_rooz.Enabled = False
            Me.zakhire_m_rooz.Clear()
            Me.sagfe_m_saat.Enabled = True
            Me.zakhire_m_saat.Enabled = Me.zakhire.Checked
            Me.sagfe_m_dagige.Enabled = True
            Me.zakhire_m_dagige.Enabled = Me.zakhire.Checked
        End If

        ' A mande box is enabled only when mande_sabet is checked and its matching zakhire_m box
        ' is enabled; with the third value and zakhire checked, mande_rooz stays off while
        ' mande_saat and mande_dagige open.
        Me.mande_dagige.Enabled = Me.mande_sabet.Checked And Me.zakhire_m_dagige.Enabled
        Me.mande_rooz.Enabled = Me.mande_sabet.Checked And Me.zakhire_m_rooz.Enabled
        Me.mande_saat.Enabled = Me.mande_sabet.Checked And Me.zakhire_m_saat.Enabled
        ' An unchecked mande_sabet empties all three mande boxes.
        If Me.mande_sabet.Checked = False Then
            Me.mande_dagige.Clear()
            Me.mande_rooz.Clear()
            Me.mande_saat.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Sets the detail area from the sabt of the current detail row. True gives a read-only view
    ''' with edit and new; False, as left by edit_khososiat, unlocks the fields with code_khososiat
    ''' locked and save and delete on; no row means a new entry with code_khososiat and save on but
    ''' delete and edit off.
    ''' </summary>
    Private Sub set_sabt_khososiat()
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_av_morakhasi_khososiat where code_morakhasi ='" & Val(Me.TextboxX_chekadAll1.Text) & "' and code_khososiat ='" & Val(Me.code_khososiat.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                Me.code_khososiat.Enabled = True
                Me.sale_ejra.Enabled = False
                Me.mahe_ejra.Enabled = False
                Me.geyre_faal.Enabled = False
                Me.sagfe_m_rooz.Enabled = False
                Me.sagfe_m_saat.Enabled = False
                Me.sagfe_m_dagige.Enabled = False

                Me.moaser_bazkharid.Enabled = False
                Me.estegrar.Enabled = False
                Me.adame_mojavez.Enabled = False

                ' In the locked state ejaze_pishEstefade keeps the same visibility rule as
                ' set_enable_unlock but stays disabled.
                If Me.megyas.SelectedIndex = 0 Then
                    Me.ejaze_pishEstefade.Visible = True
                    Me.ejaze_pishEstefade.Enabled = False
                Else
                    Me.ejaze_pishEstefade.Visible = False
                End If

                Me.morakhasi_beduneHogug.Enabled = False
                Me.f1_beduneHogug.Enabled = False
                Me.zakhire.Enabled = False
                Me.zakhire_m_rooz.Enabled = False
                Me.zakhire_m_saat.Enabled = False
                Me.zakhire_m_dagige.Enabled = False

                Me.mande_sabet.Enabled = False
                Me.mande_dagige.Enabled = False
                Me.mande_rooz.Enabled = False
                Me.mande_saat.Enabled = False
                Me.entegale_kol.Enabled = False
                Me.sharh.Enabled = False
                Me.saveToolStripButton.Enabled = False
                Me.deleteToolStripButton.Enabled = False
                Me.editToolStripButton.Enabled = True
                Me.newToolStripButton.Enabled = True

            Else
                ' code_khososiat is locked while an existing row is open, so the key that
                ' delete_khososiat reads stays the one edit_khososiat opened.
                Me.code_khososiat.Enabled = False
                Call set_enable_unlock()
                Me.saveToolStripButton.Enabled = True
                Me.deleteToolStripButton.Enabled = True
                Me.editToolStripButton.Enabled = False
                Me.newToolStripButton.Enabled = False

            End If
        Else
            ' For a new row the key box stays open, because the user still has to enter
            ' code_khososiat.
            Me.code_khososiat.Enabled = True
            Call set_enable_unlock()
            Me.saveToolStripButton.Enabled = True
            Me.deleteToolStripButton.Enabled = False
            Me.editToolStripButton.Enabled = False
            Me.newToolStripButton.Enabled = True

        End If
    End Sub
End Class
