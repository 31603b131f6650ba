' Controls the closing, keyboard input and startup of a calculation-entry form. The form's
' behaviour depends on frm_name, which is spliced into table names such as
' p_av_{frm_name}_khososiat and p_av{frm_name}_mohasebat. On show, the toolbar buttons are
' switched on or off depending on whether a row exists in a per-form maximum table. On close, the
' same keys are used either to block an unsaved exit or to delete unfinished property rows, and
' the caller is told through result. These keys are the name in TextBoxX16, code_estakhdam,
' code_khososiat and the five set_data codes. Every query is built by string concatenation, with
' single quotes doubled through SqlText or Replace.
Imports Miritor.modPublic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Imports Microsoft.Office.Interop
Partial Public Class D_Frm_Av_mazaya_Mohasebat
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Decides whether the form may close, and may delete property rows on the way out. e.Cancel is
    ''' set on every path that must keep the form open.
    ''' </summary>
    Private Sub Frm_Av_mazaya_Mohasebat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' result is cleared first, so after the form closes it holds "reset_shavad" only when this
        ' handler actually deleted rows.
        result = ""
        ' Any row returned here means calculation rows exist for the current name and key set.
        ' Together with the two text boxes, this is how pending work is detected.
        dt = objDbfunctions.FunQry("select sabt from p_av" + frm_name + "_mohasebat where  name_" + frm_name + "=N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam =" & "'" & SqlText(code_estakhdam) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  and code_khososiat=" & "'" & SqlText(code_khososiat) & "'", DataType.DataTable)
        ' The check applies only while saving is enabled. For example, text in TextBox1 with save
        ' enabled cancels the close, while the same text with save disabled falls through to the
        ' cleanup branch.
        If (Trim(TextBox1.Text) <> "" Or Trim(TextBox3.Text) <> "" Or dt.Rows.Count > 0) And saveToolStripButton.Enabled Then
            Pmsgbox.ShowMessage(InfoMessage.Warning, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        Else
            'sale_ejra
            If frm_name = "Sanavat" Then
                ' For Sanavat, the unfinished marker column is roozhaye_sal; for every other form
                ' name it is sale_ejra. A zero in that column selects the rows this handler treats
                ' as removable. The code_a to code_dy conditions appear twice, and the repetition
                ' does not change the rows selected.
                dt = objDbfunctions.FunQry(" SELECT name_" & frm_name _
   & " FROM p_av_" & frm_name & "_khososiat" _
           & " WHERE  (name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "')" _
                & "      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  AND (code_estekhdam =" & "'" & SqlText(code_estakhdam) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "' )" & " AND ( code_makhfi = '" & SqlText(code_khososiat) & "') and  (roozhaye_sal = 0) ", DataType.DataTable)
            Else
                ' Same query as the Sanavat branch, except that it filters on sale_ejra = 0.
                dt = objDbfunctions.FunQry(" SELECT name_" & frm_name _
        & " FROM p_av_" & frm_name & "_khososiat" _
                & " WHERE  (name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "')" _
                     & "      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  AND (code_estekhdam =" & "'" & SqlText(code_estakhdam) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "' )" & " AND ( code_makhfi = '" & SqlText(code_khososiat) & "') and  (sale_ejra = 0) ", DataType.DataTable)
            End If

            ' Rows flagged zero in the marker column exist for this key set, so they are
            ' candidates for deletion.
            If dt.Rows.Count > 0 Then
                ' While editing an existing record, the rows are kept and the form closes without
                ' touching them.
                If editToolStripButton.Enabled = True Then

                Else
                    ' If the delete raises an exception, a warning is shown, the close is
                    ' cancelled and result stays empty.
                    Try
                        If frm_name = "Sanavat" Then
                            ' Uses the same filter as the select above, so only the rows just
                            ' counted are removed.
                            objDbfunctions.FunQry("delete from p_av_" & frm_name & "_khososiat where   (dbo.p_av_" & frm_name & "_khososiat.name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "')  AND (dbo.p_av_" & frm_name & "_khososiat.code_estekhdam =" & "'" & SqlText(code_estakhdam) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "' )" & " " + " AND (dbo.p_av_" & frm_name & "_khososiat.code_makhfi = '" & SqlText(code_khososiat) & "') and (roozhaye_sal = 0) ", DataType.DataTable)
                        Else
                            objDbfunctions.FunQry("delete from p_av_" & frm_name & "_khososiat where   (dbo.p_av_" & frm_name & "_khososiat.name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "')  AND (dbo.p_av_" & frm_name & "_khososiat.code_estekhdam =" & "'" & SqlText(code_estakhdam) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "' )" & " " + " AND (dbo.p_av_" & frm_name & "_khososiat.code_makhfi = '" & SqlText(code_khososiat) & "') and (sale_ejra = 0) ", DataType.DataTable)
                        End If
                        ' Tells the caller that property rows were removed and its view needs
                        ' resetting.
                        result = "reset_shavad"
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(InfoMessage.Warning, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        ' Cancelling the close lets the user deal with the rows that could not be
                        ' deleted.
                        e.Cancel = True
                        Exit Sub
                    End Try
                End If
            Else
                ' Finds this name's property rows whose type in p_av_moarefi_{frm_name} equals
                ' N'محاسباتی' and that have no calculation row yet. The LEFT OUTER JOIN plus "sabt
                ' IS NULL" keeps only rows with no partner in p_av{frm_name}_mohasebat. Rows are
                ' matched on name, code_estekhdam, and code_makhfi against code_khososiat.
                dt = objDbfunctions.FunQry("  SELECT     dbo.p_av_" & frm_name & "_khososiat.name_" & frm_name & ", dbo.p_av_" & frm_name & "_khososiat.code_estekhdam, dbo.p_av_" & frm_name & "_khososiat.code_makhfi," & _
                         "dbo.p_av_moarefi_" & frm_name & ".noe_" & frm_name & ", dbo.p_av" & frm_name & "_mohasebat.sabt  " & _
                        " FROM       dbo.p_av_" & frm_name & "_khososiat INNER JOIN " & _
                         " dbo.p_av_moarefi_" & frm_name & " ON dbo.p_av_" & frm_name & "_khososiat.name_" & frm_name & " = dbo.p_av_moarefi_" & frm_name & ".name_" & frm_name & " LEFT OUTER JOIN  " & _
                         " dbo.p_av" & frm_name & "_mohasebat ON dbo.p_av_" & frm_name & "_khososiat.name_" & frm_name & " = dbo.p_av" & frm_name & "_mohasebat.name_" & frm_name & " AND dbo.p_av_" & frm_name & "_khososiat.code_estekhdam = dbo.p_av" & frm_name & "_mohasebat.code_estekhdam AND dbo.p_av_" & frm_name & "_khososiat.code_makhfi = dbo.p_av" & frm_name & "_mohasebat.code_khososiat  " & _
                        " WHERE     (dbo.p_av" & frm_name & "_mohasebat.sabt IS NULL) AND (dbo.p_av_moarefi_" & frm_name & ".noe_" & frm_name & " = N'محاسباتی') AND (dbo.p_av_" & frm_name & "_khososiat.name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "') AND (dbo.p_av_" & frm_name & "_khososiat.code_estekhdam =" & "'" & SqlText(code_estakhdam) & "'      and dbo.p_av_" & frm_name & "_khososiat.code_a='" & SqlText(set_data.code_a) & "'  and dbo.p_av_" & frm_name & "_khososiat.code_sh='" & SqlText(set_data.code_sh) & "' and dbo.p_av_" & frm_name & "_khososiat.code_b='" & SqlText(set_data.code_b) & "' and dbo.p_av_" & frm_name & "_khososiat.code_da='" & SqlText(set_data.code_da) & "' and dbo.p_av_" & frm_name & "_khososiat.code_dy='" & SqlText(set_data.code_dy) & "' ) AND (dbo.p_av_" & frm_name & "_khososiat.code_makhfi = '" & SqlText(code_khososiat) & "')", DataType.DataTable)
                ' When nothing matches, there is nothing half-finished and the form closes without
                ' a prompt.
                If dt.Rows.Count > 0 Then
                    ' Button2 is the default, so pressing Enter answers No and keeps the form
                    ' open.
                    If Pmsgbox.ShowMessage(InfoMessage.Warning, "محاسبات تکمیل نشده است.درصورت خروج خصوصیات مربوطه نیز حذف خواهد شد", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                        e.Cancel = True
                    Else
                        Try
                            ' Unlike the earlier deletes, this one has no roozhaye_sal or
                            ' sale_ejra condition, so it removes every property row for the key
                            ' set.
                            objDbfunctions.FunQry("delete from p_av_" & frm_name & "_khososiat where   (dbo.p_av_" & frm_name & "_khososiat.name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "')  AND (dbo.p_av_" & frm_name & "_khososiat.code_estekhdam =" & "'" & SqlText(code_estakhdam) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "' )" & " " + " AND (dbo.p_av_" & frm_name & "_khososiat.code_makhfi = '" & SqlText(code_khososiat) & "')  ", DataType.DataTable)
                            result = "reset_shavad"
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(InfoMessage.Warning, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            e.Cancel = True
                            Exit Sub
                        End Try

                    End If

                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' Escape, F4, F5 and F8 are handled whatever the save state is. The calculator keys apply only
    ''' while saving is enabled and neither t1 nor t2 has focus, so typing in those two boxes is not
    ''' captured.
    ''' </summary>
    Private Sub Form_Av_mazaya_Mohasebat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            ' Close raises FormClosing above, so the unsaved-data checks still run when leaving by
            ' Escape.
            Me.Close()
        End If
        If (e.KeyCode = Keys.F4) Then
            ' F4 saves, F5 deletes and F8 edits, through the same routines as the toolbar.
            sabt()
        End If
        If (e.KeyCode = Keys.F5) Then
            delete()
        End If
        If (e.KeyCode = Keys.F8) Then
            edite()
        End If
        If saveToolStripButton.Enabled = False Then

        Else

            If (t1.Focused Or t2.Focused) Then

            Else

                ' Each case focuses the matching on-screen button and then calls its click handler
                ' directly with the key event args. Keyboard entry therefore follows the same path
                ' as a mouse click.
                Select Case e.KeyCode


                    Case Keys.Back
                        ' Backspace inside TextboxX_fensaroAll1 is left to that text box for
                        ' editing.
                        If Not TextboxX_fensaroAll1.Focused Then
                            ButtonX_back.Focus()
                            ButtonX_back_Click(Me, e)
                        End If
                    Case Keys.NumPad0, Keys.D0 And e.Modifiers = Keys.None
                        ButtonX_0.Focus()
                        ButtonX_0_Click(Me, e)
                    Case Keys.NumPad1, Keys.D1 And e.Modifiers = Keys.None
                        ButtonX_1.Focus()
                        ButtonX_1_Click(Me, e)
                    Case Keys.NumPad2, Keys.D2 And e.Modifiers = Keys.None
                        ButtonX_2.Focus()
                        ButtonX_2_Click(Me, e)
                    Case Keys.NumPad3, Keys.D3 And e.Modifiers = Keys.None
                        ButtonX_3.Focus()
                        ButtonX_3_Click(Me, e)
                    Case Keys.NumPad4, Keys.D4 And e.Modifiers = Keys.None
                        ButtonX_4.Focus()
                        ButtonX_4_Click(Me, e)
                    Case Keys.NumPad5, Keys.D5 And e.Modifiers = Keys.None
                        ButtonX_5.Focus()
                        ButtonX_5_Click(Me, e)
                    Case Keys.NumPad6, Keys.D6 And e.Modifiers = Keys.None
                        ButtonX_6.Focus()
                        ButtonX_6_Click(Me, e)
                    Case Keys.NumPad7, Keys.D7 And e.Modifiers = Keys.None
                        ButtonX_7.Focus()
                        ButtonX_7_Click(Me, e)
                    Case Keys.NumPad8, Keys.D8 And e.Modifiers = Keys.None
                        ButtonX_8.Focus()
                        ButtonX_8_Click(Me, e)
                    Case Keys.NumPad9, Keys.D9 And e.Modifiers = Keys.None
                        ButtonX_9.Focus()
                        ButtonX_9_Click(Me, e)
                    Case Keys.Decimal, Keys.OemPeriod And e.Modifiers = Keys.None
                        ButtonX_float.Focus()
                        ButtonX_float_Click(Me, e)
                    Case Keys.Add, Keys.Oemplus And e.Modifiers = Keys.Shift
                        ButtonX_jam.Focus()
                        ButtonX_jam_Click(Me, e)

                    Case Keys.Subtract, Keys.OemMinus And e.Modifiers = Keys.None
                        ButtonX_menha.Focus()
                        ButtonX_menha_Click(Me, e)

                    Case Keys.Multiply, Keys.D8 And e.Modifiers = Keys.Shift
                        ButtonX_zarb.Focus()
                        ButtonX_zarb_Click(Me, e)
                    Case Keys.Divide, Keys.OemQuestion And e.Modifiers = Keys.None
                        'tagsim
                        ButtonX_tagsim.Focus()
                        ButtonX_tagsim_Click(Me, e)

                    Case Keys.D9 And e.Modifiers = Keys.Shift
                        ButtonX18.Focus()
                        ButtonX18_Click(Me, e)
                    Case Keys.D0 And e.Modifiers = Keys.Shift
                        ButtonX19.Focus()
                        ButtonX19_Click(Me, e)
                    Case Keys.Oemplus And e.Modifiers = Keys.None
                        ButtonX_mosavi.Focus()
                        ButtonX_mosavi_Click(Me, e)

                End Select




            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on Shown, not Load, so the controls are visible when reset runs. The button states
    ''' below build on the state reset leaves.
    ''' </summary>
    Private Sub Form_Av_mazaya_Mohasebat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        ' With both text boxes empty there is no record to delete. Otherwise delete is offered
        ' only when edit is off.
        If TextBox1.Text = "" And TextBox3.Text = "" Then
            deleteToolStripButton.Enabled = False

        Else
            deleteToolStripButton.Enabled = Not editToolStripButton.Enabled
        End If

        ' These three form names use the table name p_max_sal_soder{frm_name}; all other names use
        ' p_max_salsodore_{frm_name}. Both lookups filter on the same keys.
        If frm_name = "mazaya" Or frm_name = "Sanavat" Or frm_name = "Eydi" Then
            dt = objDbfunctions.FunQry("SELECT  code_makhfi  FROM   p_max_sal_soder" + frm_name + " where name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam =" & "'" & SqlText(code_estakhdam) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  and code_makhfi = '" & SqlText(code_khososiat) & "'", DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT  code_makhfi  FROM   p_max_salsodore_" + frm_name + " where name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam =" & "'" & SqlText(code_estakhdam) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  and code_makhfi = '" & SqlText(code_khososiat) & "'", DataType.DataTable)
        End If

        ' With no matching maximum-table row, all three actions are disabled and the form is
        ' effectively view-only. For example, a code_khososiat with no entry opens with save, edit
        ' and delete all off.
        If dt.Rows.Count < 1 Then
            saveToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = False

        End If

        ' Starts focus on the grid rather than on one of the text boxes.
        ActiveControl = DataGridView2
        ' t1 and t2 are enabled only for three specific insurance-share names, and only while
        ' editing is off. Otherwise they are disabled and cannot take focus, so the KeyDown check
        ' on t1 and t2 never blocks the calculator keys.
        If (Trim(TextBoxX16.Text) = "بیمه تامین اجتماعی سهم کارگر" Or Trim(TextBoxX16.Text) = "بیمه خدمات درمانی سهم کارمند" Or Trim(TextBoxX16.Text) = "بیمه بازنشستگی سهم کارمند") And editToolStripButton.Enabled = False Then
            t1.Enabled = True
            t2.Enabled = True

        Else
            t1.Enabled = False
            t2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Converts the value with CStr and doubles each single quote so it stays inside a quoted SQL
    ''' literal. For example, ab'c becomes ab''c, and the query then contains 'ab''c'.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

End Class
