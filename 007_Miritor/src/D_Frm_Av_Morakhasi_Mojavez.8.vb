' Drives the leave-permit record screen for the current salmali, with the number typed in TextBox5
' as the key. Changing TextBox5 loads the record from p_morakhasi_mojavez_show, then set_sabt
' picks one of three control layouts from the record's sabt and flag columns. Grid clicks and key
' releases go through dg_select, which only writes TextBox5, so every load takes that same path.
' edit() writes sabt 0 and flag 1 to claim a record before set_sabt_edit unlocks its fields. The
' Enter and Down keys move focus from the number to the date, then to the personnel code and the
' leave type, opening modal pickers on the way. The methods share the form-level dt,
' code_morakhasi, code_khososiat, mabna and sh_hokm.
Imports System.Data.SqlClient
Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

    Private Sub edit()
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''' ویرایش مرخصی ھا''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        If EditToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox5.Focus()
            Exit Sub
        End If
        ' Gets the Persnel_motabar list for today's Shamsi date and narrows it to the entered
        ' personnel code, doubling single quotes so the code stays one RowFilter literal.
        dt = objDbfunctions.Exec_SP(1, "Persnel_motabar", "@date_rooz", Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), "", 0, "", 0, "", "")
        dt.DefaultView.RowFilter = " code_p ='" & Replace(Trim(TextBox6.Text), "'", "''") & "' "

        Try
            ' The comparison does nothing; it works as an existence probe. Reading item 0 of an
            ' empty filtered view throws, and the catch refuses the edit.
            If Trim(dt.DefaultView.Item(0)("sh_hokm").ToString) <> "" Then
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "مرخصی های مربوط به کد پرسنلی فوق قابل اصلاح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox5.Focus()
            Exit Sub
        End Try

        ' Val turns the text into a number, so "0012" and "12" select the same shomare. A missing
        ' row means another session deleted it, and the form is reset.
        dt = objDbfunctions.FunQry("SELECT shomare FROM p_av_morakhasi_mojavez where shomare ='" & Val(TextBox5.Text) & "' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            reset()
            Exit Sub
        End If
        ' Records whose flag is set are treated as held by another session and cannot be claimed.
        dt = objDbfunctions.FunQry("SELECT flag from p_av_morakhasi_mojavez where shomare='" & Val(TextBox5.Text) & "' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        If MyRecord.Edit_Enable("p_av_morakhasi_mojavez", Trim(TextBox5.Text), True) = False Then
            Exit Sub
        End If
        ' The value 7 is DialogResult.No, so declining the prompt leaves the record untouched.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = 7 Then
            Exit Sub
        End If
        ' The lock check and the flag read are repeated after the prompt, because another session
        ' may claim the record while the dialog waits.
        If MyRecord.Edit_Enable("p_av_morakhasi_mojavez", Trim(TextBox5.Text), True) = False Then
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT flag from p_av_morakhasi_mojavez where shomare='" & Val(TextBox5.Text) & "' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        ' Claims the record: flag 1 makes the checks above reject it for other sessions, and sabt
        ' 0 marks it as unsaved.
        objDbfunctions.FunQry("update p_av_morakhasi_mojavez set sabt='0',flag='1' where shomare='" & Val(TextBox5.Text) & "' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        set_sabt_edit()
        TextBoxX16.Focus()
    End Sub
    ''' <summary>
    ''' Edit layout: the number box is disabled so the loaded record cannot be swapped, which also
    ''' makes dg_select ignore the grid. Save and Delete are enabled while Edit and New are not, and
    ''' the date and time controls are left to set_mabna.
    ''' </summary>
    Private Sub set_sabt_edit()
        TextBox5.Enabled = False
        TextBoxX16.Enabled = True
        TextBox6.Enabled = True

        TextBoxX5.Enabled = True
        set_mabna()

        SaveToolStripButton.Enabled = True
        DeleteToolStripButton.Enabled = True
        EditToolStripButton.Enabled = False
        newToolStripButton.Enabled = False

    End Sub

    Private Sub set_sabt()
        ''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''' کنترل وضعیت ثبت''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_av_morakhasi_mojavez where shomare ='" & Val(TextBox5.Text) & "' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True Then 'مقدار سبت
                TextBox5.Enabled = True
                TextBoxX16.Enabled = False
                TextBox6.Enabled = False

                TextBoxX5.Enabled = False

                date_start.Enabled = False
                date_end.Enabled = False
                mm_az.Enabled = False
                hh_az.Enabled = False
                mm_ta.Enabled = False
                hh_ta.Enabled = False
                in_date.Enabled = False

                SaveToolStripButton.Enabled = False
                DeleteToolStripButton.Enabled = False
                EditToolStripButton.Enabled = True
                newToolStripButton.Enabled = True
            Else
                set_sabt_edit()
            End If
        Else
            TextBox5.Enabled = True
            TextBoxX16.Enabled = True
            TextBox6.Enabled = True

            TextBoxX5.Enabled = True

            date_start.Enabled = True
            date_end.Enabled = True
            mm_az.Enabled = True
            hh_az.Enabled = True
            mm_ta.Enabled = True
            hh_ta.Enabled = True
            in_date.Enabled = True

            SaveToolStripButton.Enabled = True
            DeleteToolStripButton.Enabled = False
            EditToolStripButton.Enabled = False
            newToolStripButton.Enabled = True
        End If
    End Sub
    ''''''''' نمایش اطلاعات''''''''''
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''' نمایش اطلاعات در چند حالت''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''
        TextBoxX5.Text = ""

        ' This local dt hides the form-level one, so loading a record does not overwrite the table
        ' that edit() and the key handlers use.
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT  tarikh, code_p, code_morakhasi, code_khososiat, name_karkard, start_date, end_date, start_hh, start_mm, end_hh, end_mm, in_date,sh_hokm,mabna,sagfe_m_rooz,sagfe_m_saat,sagfe_m_dagige,zakhire_m_rooz,zakhire_m_saat,zakhire_m_dagige from  p_morakhasi_mojavez_show where  shomare='" & Val(TextBox5.Text) & "' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' Column indexes follow the SELECT order, for example 0 for tarikh into TextBoxX16, 13
            ' for mabna and 12 for sh_hokm.
            TextBoxX16.Text = Trim(dt.Rows(0)(0).ToString)
            TextBox6.Text = Trim(dt.Rows(0)(1).ToString)
            code_morakhasi = Val(dt.Rows(0)(2).ToString)
            code_khososiat = Val(dt.Rows(0)(3).ToString)

            mabna = Trim(dt.Rows(0)(13).ToString)
            date_start.Text = Trim(dt.Rows(0)(5).ToString)
            in_date.Text = Trim(dt.Rows(0)(11).ToString)

            TextBoxX5.Text = Trim(dt.Rows(0)(4).ToString)
            date_end.Text = Trim(dt.Rows(0)(6).ToString)
            ' When mabna equals this literal, the record has no clock times, so the hour and
            ' minute boxes are emptied. Otherwise they are filled from columns 7 to 10.
            If mabna = "روز" Then
                hh_az.Clear()
                mm_az.Clear()

                hh_ta.Clear()
                mm_ta.Clear()
            Else
                hh_az.Text = Val(dt.Rows(0)(7).ToString)
                mm_az.Text = Val(dt.Rows(0)(8).ToString)

                hh_ta.Text = Val(dt.Rows(0)(9).ToString)
                mm_ta.Text = Val(dt.Rows(0)(10).ToString)
            End If

            sh_hokm = Trim(dt.Rows(0)(12).ToString)


            ' Pads single digits to two places, for example start_hh 7 becomes "07". Boxes that
            ' were cleared have length 0 and stay empty.
            If Len(Trim(mm_az.Text)) = 1 Then mm_az.Text = "0" & Trim(mm_az.Text)
            If Len(Trim(hh_az.Text)) = 1 Then hh_az.Text = "0" & Trim(hh_az.Text)

            If Len(Trim(mm_ta.Text)) = 1 Then mm_ta.Text = "0" & Trim(mm_ta.Text)
            If Len(Trim(hh_ta.Text)) = 1 Then hh_ta.Text = "0" & Trim(hh_ta.Text)

            sagf_rooz.Text = Trim(dt.Rows(0)(14).ToString)
            sagf_saat.Text = Trim(dt.Rows(0)(15).ToString)
            sagf_dagige.Text = Trim(dt.Rows(0)(16).ToString)

            zakhire_rooz.Text = Trim(dt.Rows(0)(17).ToString)
            zakhire_saat.Text = Trim(dt.Rows(0)(18).ToString)
            zakhire_dagige.Text = Trim(dt.Rows(0)(19).ToString)


        Else
            ' A number above max_shomare() is refused and the box is cleared. Clearing raises
            ' TextChanged again with empty text.
            If Val(TextBox5.Text) > max_shomare() Then
                Pmsgbox.ShowMessage(1, "شماره  " & max_shomare() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox5.Clear()
                TextBox5.Focus()
                Exit Sub
            End If
            ' A number that is free and not above the maximum starts a blank entry dated today in
            ' Shamsi form, with the codes reset to 0.
            TextBoxX16.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
            TextBox6.Text = ""
            code_morakhasi = 0
            code_khososiat = 0
            mabna = ""
            TextBoxX5.Text = ""
            date_start.Text = ""
            date_end.Text = ""
            hh_az.Text = ""
            mm_az.Text = ""

            hh_ta.Text = ""
            mm_ta.Text = ""
            in_date.Text = ""
            sh_hokm = ""

            sagf_rooz.Text = ""
            sagf_saat.Text = ""
            sagf_dagige.Text = ""
            zakhire_rooz.Text = ""
            zakhire_saat.Text = ""
            zakhire_dagige.Text = ""
        End If
        set_sabt()

        ' Values below 1 are cleared. The re-entered handler sees the box already empty, so Clear
        ' does not change the text again and the recursion stops.
        If Val(TextBox5.Text) < 1 Then
            TextBox5.Clear()
        Else

        End If
    End Sub

    Private Sub dg_select()
        ' During an edit TextBox5 is disabled, and grid selections are ignored so they cannot
        ' replace the record being changed.
        If TextBox5.Enabled = False Then
            Exit Sub
        End If
        If DataGridView3.SelectedRows.Count = 0 Then Exit Sub
        Dim dt_new As New DataTable
        Try

            ' Column 0 of the grid holds shomare. The row is checked again because the grid may be
            ' stale.
            dt_new = objDbfunctions.FunQry("select shomare FROM p_av_morakhasi_mojavez where shomare  = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and salmali='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
            If dt_new.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                reset()
                Exit Sub
            End If
            ' Setting the text raises TextBox5_TextChanged, which does the actual loading. Any
            ' exception, such as a null cell value, is silently ignored.
            TextBox5.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)

            DataGridView3.CurrentRow.Selected = True

        Catch ex As Exception

        End Try


    End Sub

    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick

        If DataGridView3.SelectedRows.Count = 0 Then Exit Sub
        dg_select()

    End Sub

    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp


        ' Runs on every key release, so moving through rows with the arrow keys loads each record
        ' in turn. Right then moves focus to tarikh_search.
        dg_select()

        If e.KeyCode = Keys.Right Then
            tarikh_search.Focus()
        End If

    End Sub


    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown


        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            TextBoxX16.Focus()
        End If

    End Sub

    'تاریخ ثبت
    Private Sub TextBoxX16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX16.KeyDown

        If e.KeyCode = Keys.Up Then TextBox5.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The Shamsi text is valid only if its Gregorian conversion passes IsDate, and focus
            ' stays here until it does.
            If Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX16.Text))) Then
                Pmsgbox.ShowMessage(1, " لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                TextBox6.Focus()
                ' An empty personnel code opens the personnel picker modally, marked with frm_name
                ' "morakhasi". The picker is disposed afterwards so the next opening starts fresh.
                If Trim(TextBox6.Text) = "" Then
                    F1_Frm_Av_persnel_motabar_vam.frm_name = "morakhasi"
                    F1_Frm_Av_persnel_motabar_vam.ShowDialog()
                    F1_Frm_Av_persnel_motabar_vam.Dispose()
                End If
            End If

        End If
    End Sub

    'کد پرسنلی
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown

        If e.KeyCode = Keys.Up Then TextBoxX16.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Not Trim(TextBox6.Text) = "" Then
                ' First checks that the code exists at all in p_etlate_persnel, using an
                ' N-prefixed literal so Unicode codes match.
                dt = objDbfunctions.FunQry("select name_p from p_etlate_persnel where code_p = N'" & Replace(Trim(TextBox6.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد پرسنلی " & Trim(TextBox6.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextBox6.Focus()
                    Exit Sub
                End If
                ' Then checks that the code also appears in today's Persnel_motabar list, using
                ' the same empty-view probe as edit().
                dt = objDbfunctions.Exec_SP(1, "Persnel_motabar", "@date_rooz", Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), "", 0, "", 0, "", "")
                dt.DefaultView.RowFilter = " code_p ='" & Replace(Trim(TextBox6.Text), "'", "''") & "' "


                Try
                    If Trim(dt.DefaultView.Item(0)("sh_hokm").ToString) <> "" Then
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "کد پرسنلی فوق نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TextBox6.Focus()
                    Exit Sub
                End Try


                TextBoxX5.Focus()
                ' Once the code is accepted, an empty leave type opens the leave-type picker.
                ' set_mabna runs afterwards so the controls follow the chosen type.
                If TextBoxX5.Text = "" Then
                    F1_Frm_morakhasiha.frm_name = "mojavez_morakhasi"
                    F1_Frm_morakhasiha.ShowDialog()
                    F1_Frm_morakhasiha.Dispose()
                    set_mabna()
                End If

            End If
        End If

        ' Enter or Down on an empty code skips the block above and lands here: the user is
        ' prompted and the personnel picker opens.
        If Trim(TextBox6.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            Pmsgbox.ShowMessage(1, "لطفا پرسنل را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            F1_Frm_Av_persnel_motabar_vam.frm_name = "morakhasi"
            F1_Frm_Av_persnel_motabar_vam.ShowDialog()
            F1_Frm_Av_persnel_motabar_vam.Dispose()
        End If

        ' F1 opens the personnel picker whatever the box holds.
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Av_persnel_motabar_vam.frm_name = "morakhasi"
            F1_Frm_Av_persnel_motabar_vam.ShowDialog()
            F1_Frm_Av_persnel_motabar_vam.Dispose()

        End If
    End Sub


End Class
