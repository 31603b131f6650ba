' Edits the details of one decree for the employee selected in F_Frm_Ev_Ahkam. Load reads the row
' selected in that form's grids, clears the inputs, calls reset and set_sabt, and shows or hides
' controls according to set_narmafzar.NoeMali. The key handlers then move focus along a fixed
' chain: tt1, t11, tt2, cc1, tt3, tt5 or tt6, tt7, tt8, tt4 or t22, tt10, t22, and finally the
' toolbar. Dates are checked along the way, and F1 opens lookup dialogs. FormClosing blocks
' closing while a matching decree row still has sabt false.
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    Private Sub F_Frm_Ev_Ahkam_Moshakhasat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Reads the sabt flag of the decree whose number is held in t5.Tag, matched on the five
        ' set_data codes. Each value has its single quotes doubled so it fits inside the quoted
        ' SQL literal.
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" + Replace(Trim(t5.Tag), "'", "''") + "'    and code_a='" + Replace(set_data.code_a, "'", "''") + "'  and code_sh='" + Replace(set_data.code_sh, "'", "''") + "' and code_b='" + Replace(set_data.code_b, "'", "''") + "' and code_da='" + Replace(set_data.code_da, "'", "''") + "' and code_dy='" + Replace(set_data.code_dy, "'", "''") + "'  ", ClsFunction.DataType.DataTable)

        ' The check runs only when a row exists and ToolStripButton8 is disabled. If no row is
        ' found, the form closes without a prompt.
        If dt.Rows.Count > 0 And ToolStripButton8.Enabled = False Then
            If dt.Rows(0)(0) = False Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Cancelling here also stops Escape from closing the form, because Escape goes
                ' through Close() and raises this event.
                e.Cancel = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' Form-level shortcuts: Escape closes the form, F4 calls sabt, F5 calls delete and F8 calls
    ''' edite. The keys are tested independently, so each press can match at most one of them.
    ''' </summary>
    Private Sub Frm_Ev_Ahkam_Moshakhasat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Close()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F5 Then
            delete()
        End If
        If e.KeyCode = Keys.F8 Then
            edite()
        End If
    End Sub

    Private Sub Frm_Ev_Ahkam_Moshakhasat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' These six updates set a name column in six tables to a string that differs from the
        ' matched one only in its spacing. After the first run, later loads find no rows to
        ' change.
        objDbfunctions.FunQry("update   p_taahodat_estekhdam_hesab set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update  p_av_taahodat_khososiat set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update     p_av_moarefi_taahodat set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   p_avtaahodat_mohasebat set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   p_M_Mohasebe_Moavage set  name_amalkar=N'مقرری  ماه اول - معافیت کارکنان'  where  name_amalkar=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   p_M_Mohasebe_Hogog set  name_amalkar=N'مقرری  ماه اول - معافیت کارکنان'  where  name_amalkar=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)

        ' Fills the shared dtCopy on F_Frm_Ev_Ahkam_Hogog with the name_mazaya and mablag columns
        ' of rows whose sh_hokm is -1000. This gives that table its column shape, whether or not
        ' any rows exist.
        F_Frm_Ev_Ahkam_Hogog.dtCopy = objDbfunctions.FunQry("select name_mazaya,mablag  from p_Ev_Ahkam_Hogog where sh_hokm=N'-1000'     ", ClsFunction.DataType.DataTable)

        ' If DataGridView2 has no current row, reading the cell throws. The Catch then leaves
        ' sh_hokm empty instead of stopping the load.
        Try
            sh_hokm = Trim(F_Frm_Ev_Ahkam.DataGridView2.CurrentRow.Cells(1).Value.ToString)
        Catch ex As Exception
            sh_hokm = ""
        End Try
        ' Unlike sh_hokm, these reads have no guard, so DataGridView1 must have a current row with
        ' at least five cells when this form opens. Cells 3 and 4 are joined with a space.
        t1.Text = Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString)
        t2.Text = Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(3).Value.ToString + " " + F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(4).Value.ToString)
        cc1.SelectedIndex = 0
        cc2.SelectedIndex = 0
        tt15.Text = ""
        c2.SelectedIndex = 0
        c3.SelectedIndex = 0
        CheckBox1.Checked = False
        CheckBox2.Checked = False

        tt4.Clear()

        tdeh.Clear()

        Troz.Clear()

        tsals.Text = ""
        tmahs.Text = ""
        ChEstekhdamDaem.Checked = False
        trozs.Text = ""
        tt10.Clear()
        ' The order matters: inputs are cleared first, then reset runs, then c1 gets its first
        ' item, and only then does set_sabt run. Otherwise set_sabt would work on stale values.
        reset()
        c1.SelectedItem = c1.Items(0)
        set_sabt()
        ' When NoeMali is 1, the tdeh field and its label are hidden.
        If set_narmafzar.NoeMali = 1 Then
            tdeh.Visible = False
            LabelX22.Visible = False
        End If

        ' For any NoeMali other than 3 or 4, one group of fields is hidden and another group is
        ' shown. ButtonX8 appears in both lists, so it ends up visible.
        If set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 4 Then
            LabelX23.Visible = False
            CC2.Visible = False
            tt15.Visible = False
            LabelX24.Visible = False
            CheckBox2.Visible = False
            LabelX17.Visible = False
            tt4.Visible = False
            LabelX12.Visible = False
            LabelX20.Visible = False
            tt10.Visible = False
            ButtonX8.Visible = False
            LabelX19.Visible = False
            CheckBox1.Visible = False
            LabelX8.Visible = False
            cc1.Visible = False

            LabelX1.Visible = True
            C2.Visible = True
            C3.Visible = True
            LabelX29.Visible = True
            LabelX18.Visible = True
            LabelX25.Visible = True
            t10.Visible = True
            ButtonX8.Visible = True
            LabelX26.Visible = True
            tsals.Visible = True
            LabelX27.Visible = True
            tmahs.Visible = True
            LabelX28.Visible = True
            trozs.Visible = True
            ChEstekhdamDaem.Visible = False

        End If

    End Sub

   

    Private Sub Frm_Ev_Ahkam_Moshakhasat_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs each time the form is shown. It changes the sharh column to nvarchar(max) so that
        ' longer descriptions can be stored.
        objDbfunctions.FunQry(" ALTER TABLE [dbo].[p_Ev_Ahkam_Moshakhasat]  ALTER COLUMN [sharh] [nvarchar](max) NULL ", ClsFunction.DataType.DataTable)
        If set_narmafzar.NoeMali = 0 Then
            t15.Enabled = False
        End If
        ' If tt1 is disabled, focus goes to ButtonX4 and the input chain is skipped.
        If tt1.Enabled = False Then
            Me.ActiveControl = ButtonX4
        Else
            tt1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Start of the entry chain. F1 opens the decree-type picker. Enter or Down moves on to t11.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt1.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' Disposing the default instance after ShowDialog means the next use creates a fresh
            ' form. The same pattern is used for every lookup in this class.
            F1_Frm_NoeAhkam.ShowDialog()
            F1_Frm_NoeAhkam.Dispose()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(tt1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نوع حکم را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' After the error, the picker opens at once. tt1 is checked again afterwards, so
                ' the caret leaves tt1 only if the picker put a value into it.
                F1_Frm_NoeAhkam.ShowDialog()
                F1_Frm_NoeAhkam.Dispose()
                If Trim(tt1.Text) = "" Then
                    tt1.Focus()
                Else
                    t11.Focus()
                End If
            Else
                t11.Focus()
            End If
        End If

    End Sub


    ''' <summary>
    ''' The decree number is required. Once it is filled, the employment-type picker opens
    ''' automatically, but only when tt2 is still empty.
    ''' </summary>
    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            tt1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t5.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره حکم را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t5.Focus()
                Exit Sub
            Else

                If Trim(tt2.Text) = "" Then
                    ' frm_name is set before the dialog opens so the picker is told which caller
                    ' opened it. The same string is used again below.
                    F1_Frm_estekhdam1.frm_name = "Frm_Ev_Ahkam_Moshakhasat"
                    F1_Frm_estekhdam1.ShowDialog()
                    F1_Frm_estekhdam1.Dispose()
                End If
                tt2.Focus()
                Exit Sub
            End If


        End If

    End Sub

    ''' <summary>
    ''' Up goes back to t11 and F1 opens the employment-type picker. Enter or Down requires a value,
    ''' and tt2 is checked again after the forced picker, just as tt1 is.
    ''' </summary>
    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt2.KeyDown
        If e.KeyCode = Keys.Up Then
            t11.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "Frm_Ev_Ahkam_Moshakhasat"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(tt2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_estekhdam1.frm_name = "Frm_Ev_Ahkam_Moshakhasat"
                F1_Frm_estekhdam1.ShowDialog()
                F1_Frm_estekhdam1.Dispose()

                If Trim(tt2.Text) = "" Then
                    tt2.Focus()
                Else
                    cc1.Focus()
                End If
            Else
                cc1.Focus()
            End If

        End If

    End Sub


    ''' <summary>
    ''' Setting e.Handled stops the combo box from also using Right, Left or Enter to change its
    ''' selection. Right goes back to tt2, and Enter or Left goes on to tt3.
    ''' </summary>
    Private Sub cc1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cc1.KeyDown

        If e.KeyCode = Keys.Right Then
            e.Handled = True
            tt2.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            tt3.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same arrow rules as cc1, but Enter or Left first requires c1 to have text before focus moves
    ''' to t8.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown

        If e.KeyCode = Keys.Right Then
            e.Handled = True
            tt2.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True

            If Trim(c1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نوع خدمات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                c1.Focus()
            Else
                t8.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Up returns to c1, Enter or Down goes to t11, and F1 opens the organisational-post lookup.
    ''' </summary>
    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Up Then
            c1.Focus()
        End If


        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t11.Focus()

        End If

        If e.KeyCode = Keys.F1 Then
            F1_Frm_poste_sazemani.frm_name = "Frm_Ev_Ahkam_Moshakhasat"
            F1_Frm_poste_sazemani.ShowDialog()
            F1_Frm_poste_sazemani.Dispose()

        End If


    End Sub

    ''' <summary>
    ''' ElseIf makes the three keys exclusive. F1 opens the shared list form with a frm_name for the
    ''' service-place lookup.
    ''' </summary>
    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyDown
        If e.KeyCode = Keys.Up Then
            tt1.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tt2.Focus()

        ElseIf e.KeyCode = Keys.F1 Then
            F1_Frm_List0.frm_name = "Frm_Ev_Ahkam_Moshakhasat_mahalkhadmat"
            F1_Frm_List0.ShowDialog()
            F1_Frm_List0.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down skips tt5 when it is disabled and lands on tt6. F1 opens the same list form
    ''' used by t11, but with a different frm_name.
    ''' </summary>
    Private Sub t13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt3.KeyDown
        If e.KeyCode = Keys.Up Then
            cc1.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If tt5.Enabled = True Then
                tt5.Focus()
            Else
                tt6.Focus()
            End If

        ElseIf e.KeyCode = Keys.F1 Then
            F1_Frm_List0.frm_name = "Frm_Ev_Ahkam_Moshakhasat_shogl"
            F1_Frm_List0.ShowDialog()
            F1_Frm_List0.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' tt4 is only reached from tt8. Up goes back there, and Enter or Down goes to tt10.
    ''' </summary>
    Private Sub tt4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt4.KeyDown
        If e.KeyCode = Keys.Up Then
            tt8.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tt10.Focus()

        End If
    End Sub

    ''' <summary>
    ''' tt10 is the last optional field before the description box t22.
    ''' </summary>
    Private Sub tt10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt10.KeyDown
        If e.KeyCode = Keys.Up Then
            tt4.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t22.Focus()

        End If
    End Sub

    ''' <summary>
    ''' F1 opens the account picker. Up returns to tt3. Enter or Down focuses tt6 and then tt5, so
    ''' tt5 ends up holding the focus.
    ''' </summary>
    Private Sub t15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t15.KeyDown

        If e.KeyCode = Keys.F1 Then
            Form_Entekhabe_Hesab.ShowDialog()
            Form_Entekhabe_Hesab.Dispose()
        End If

        If e.KeyCode = Keys.Up Then
            tt3.Focus()

        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tt6.Focus()
            tt5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The date in tt5 is converted with shamsi_to_miliadi.tabdil and accepted only if IsDate
    ''' agrees. On failure, the text is selected so it can be typed over.
    ''' </summary>
    Private Sub t18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt5.KeyDown
        If e.KeyCode = Keys.Up Then
            tt3.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            If Not IsDate(shamsi_to_miliadi.tabdil(Trim(tt5.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt5.Focus()
                tt5.SelectAll()
            Else
                tt6.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Up goes back to tt5, or to tt3 when tt5 is disabled, which matches the forward path out of
    ''' tt3.
    ''' </summary>
    Private Sub t19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt6.KeyDown
        If e.KeyCode = Keys.Up Then
            If tt5.Enabled = True Then
                tt5.Focus()
            Else
                tt3.Focus()
            End If

        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
           

            ' tt6 must always hold a valid date. Unlike tt8, an empty value is rejected here.
            If Not IsDate(shamsi_to_miliadi.tabdil(Trim(tt6.Text))) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt6.Focus()
                tt6.SelectAll()
                Exit Sub
            Else
                tt7.Focus()
            End If

        End If
    End Sub

    Private Sub t20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt7.KeyDown
        If e.KeyCode = Keys.Up Then
            tt6.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
           
            ' controle_tarikh_system is given the tt7 text and a label. When it returns False,
            ' focus stays here and neither the order check nor the move runs.
            If DateFunction.controle_tarikh_system(tt7.Text, "اجرا") = False Then
                tt7.Focus()
                Exit Sub
            End If

            ' The two dates are compared as text, which orders them correctly only when both have
            ' the ####/##/## shape. For example, 1399/05/01 sorts below 1400/01/01, so a tt7 of
            ' 1399/05/01 with a tt5 of 1400/01/01 is rejected.
            If Trim(tt7.Text) < Trim(tt5.Text) Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرا نباید از تاریخ استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt7.Focus()
                tt7.SelectAll()
                Exit Sub
            End If

            If tt8.Enabled = True Then
                tt8.Focus()
            Else
                t22.Focus()
            End If


        End If
    End Sub

    Private Sub t21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tt8.KeyDown
        If e.KeyCode = Keys.Up Then
            tt7.Focus()

        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' tt8 is optional: an empty box passes, and only non-empty text that fails conversion
            ' is rejected.
            If Not IsDate(shamsi_to_miliadi.tabdil(Trim(tt8.Text))) And Not Trim(tt8.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt8.Focus()
                tt8.SelectAll()
                Exit Sub
            Else
                ' tt4 is next only if it is both enabled and visible. Load hides it when NoeMali
                ' is neither 3 nor 4, and in that case focus skips to t22.
                If tt4.Enabled = True And tt4.Visible Then
                    tt4.Focus()
                Else
                    t22.Focus()
                End If

            End If


        End If
    End Sub


    Private Sub t22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t22.KeyDown
        ' Up leaves t22 only when all of its text is selected. Otherwise Up keeps moving the caret
        ' inside the text. Empty text also counts as fully selected.
        If e.KeyCode = Keys.Up And Me.t22.SelectedText = Me.t22.Text Then
            e.Handled = True
            tt8.Focus()


        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t22.DeselectAll()
            ' Making the BindingNavigator the active control lets the Select call put keyboard
            ' focus on ToolStripButton4, the end of the chain.
            Me.ActiveControl = BindingNavigator1
            ToolStripButton4.Select()
        End If

    End Sub


    Private Sub t22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t22.KeyPress
        ' Character 13 is Enter. Marking it handled stops it from being inserted into t22 as a
        ' line break, and focus is sent to the toolbar, as in KeyDown.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Me.ActiveControl = BindingNavigator1
            ToolStripButton4.Select()
        End If
    End Sub

    ''' <summary>
    ''' Reformats whatever is typed as digits with slashes. For example, 13990501 becomes
    ''' 1399/05/01. Assigning Text raises this event again, but the second pass produces the same
    ''' string and stops. The caret is moved to the end so typing can continue.
    ''' </summary>
    Private Sub t18_TextChanged(sender As Object, e As EventArgs) Handles tt5.TextChanged
        ' A zero value formats to "//" because the # placeholders drop zeros. The next pass then
        ' sees "//" and clears the box, so entering 0 empties tt5.
        If Not Trim(tt5.Text) = "//" And Not Trim(tt5.Text) = "" Then
            tt5.Text = Format(Val(Replace(tt5.Text, "/", "")), "####/##/##")
            tt5.SelectionStart = Len(tt5.Text)
        Else
            tt5.Clear()

        End If
    End Sub

End Class
