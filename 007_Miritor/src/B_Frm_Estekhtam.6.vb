' Keyboard navigation and lookup logic for an employment data-entry form. KeyDown handlers move
' focus through the fields in a fixed order, refuse to move past an empty required field, and open
' a picker dialog on F1 or when a lookup found nothing. TextChanged handlers turn a typed branch
' or group number into its name by querying the database, filtered by the five set_data codes.
' They also keep the matching key in a form field for later use. Checkbox handlers keep c2
' exclusive of c3 and c4 and clear the fields of whichever side was turned off, and every lookup
' overwrites the shared dt field.
Partial Public Class B_Frm_Estekhtam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' c6 decides where the keyboard goes next. When it is checked, the Co2 group follows;
    ''' otherwise Enter or Down skips straight to Save. Up goes back to t18 when c5 is checked and
    ''' to c5 when it is not.
    ''' </summary>
    Private Sub c6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c6.KeyDown
        If e.KeyCode = Keys.Up Then
            If c5.Checked = True Then
                t18.Focus()
            Else
                c5.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If c6.Checked = True Then
                Co2.Focus()
            Else
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Co2 sits between c6 and t21 in the focus order: Left returns to c6, and Enter or Right moves
    ''' on to t21.
    ''' </summary>
    Private Sub Co2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Co2.KeyDown
        If e.KeyCode = Keys.Left Then c6.Focus()

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then t21.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Down is gated on t4, the name filled by t3_TextChanged, not on t3 itself, so a
    ''' number that matched no row blocks the move just as an empty box does.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then c1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t4.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه مالیاتی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Dispose after ShowDialog drops the default instance, so the next use of
                ' F1_Frm_maliat builds a fresh dialog; focus is then put back on t3 for another
                ' try.
                F1_Frm_maliat.ShowDialog()
                F1_Frm_maliat.Dispose()
                t3.Focus()
            Else
                t5.Focus()
            End If
        End If

        ' F1 opens the same picker at any time, whether or not t4 is filled.
        If e.KeyCode = Keys.F1 Then
            F1_Frm_maliat.ShowDialog()
            F1_Frm_maliat.Dispose()
        End If
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then t3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Same gate as in t3_KeyDown: t6 holds the group name looked up by t5_TextChanged.
            If Trim(t6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا گروه مالیاتی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' frm_name is set before every ShowDialog of this dialog, here and under F1, each
                ' time to the same value.
                F1_Frm_goroh_maliati.frm_name = "B_Frm_Estekhtam"
                    F1_Frm_goroh_maliati.ShowDialog()
                    F1_Frm_goroh_maliati.Dispose()
                    t5.Focus()
                Else
                ' Focus passes to c2 and then straight on to t7, so t7 ends up focused; c2 is
                ' reached only with Up from t7.
                c2.Focus()
                    t7.Focus()
            End If
        End If

        If e.KeyCode = Keys.F1 Then
            F1_Frm_goroh_maliati.frm_name = "B_Frm_Estekhtam"
            F1_Frm_goroh_maliati.ShowDialog()
            F1_Frm_goroh_maliati.Dispose()
        End If
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then c2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            ' t8 is filled only by t7_TextChanged, so Enter stays blocked until the number in t7
            ' matches a row.
            If Trim(t8.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه بیمه تامین اجتماعی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_taminejtamaiy.ShowDialog()
                F1_Frm_taminejtamaiy.Dispose()
                t7.Focus()
            Else
                t9.Focus()

            End If

        End If

        If e.KeyCode = Keys.F1 Then
            F1_Frm_taminejtamaiy.ShowDialog()
            F1_Frm_taminejtamaiy.Dispose()
        End If
    End Sub

    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        If e.KeyCode = Keys.Up Then t7.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Unlike the lookup fields, t9 is checked on its own text; blank or spaces-only input
            ' shows the error and keeps focus here.
            If Trim(t9.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t9.Focus()
            Else

                    ' Focus passes through c3 and ends on t10.
                    c3.Focus()

                    t10.Focus()
            End If

        End If
    End Sub

    Private Sub t10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t10.KeyDown
        If e.KeyCode = Keys.Up Then c3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t11.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه بیمه درمانی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' t10 and t13 open the same F1_Frm_Sazeman dialog; the only difference between
                ' them is the frm_name value set just before, here and under F1.
                F1_Frm_Sazeman.frm_name = "B_Frm_Estekhtam_bimedarmani"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
                t10.Focus()
            Else
                t12.Focus()
            End If
        End If

        If e.KeyCode = Keys.F1 Then
            F1_Frm_Sazeman.frm_name = "B_Frm_Estekhtam_bimedarmani"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
    End Sub

    Private Sub t12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t12.KeyDown
        If e.KeyCode = Keys.Up Then t10.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t12.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t12.Focus()
            Else
                ' As after t9, focus passes through c4 and ends on t13.
                c4.Focus()

                    t13.Focus()
            End If
        End If
    End Sub

    Private Sub t13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyDown
        If e.KeyCode = Keys.Up Then c4.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t14.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه بیمه بازنشستگی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Same pattern as t10_KeyDown, with the frm_name value used for t13.
                F1_Frm_Sazeman.frm_name = "B_Frm_Estekhtam_bimebazneshastagi"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
                t13.Focus()
            Else
                t15.Focus()
            End If
        End If

        If e.KeyCode = Keys.F1 Then
            F1_Frm_Sazeman.frm_name = "B_Frm_Estekhtam_bimebazneshastagi"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
    End Sub

    Private Sub t15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t15.KeyDown
        If e.KeyCode = Keys.Up Then t13.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t15.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t15.Focus()
            Else
                ' Focus passes through c5 and ends on t18.
                c5.Focus()
                t18.Focus()
            End If
        End If
    End Sub

    Private Sub t18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t18.KeyDown
        ' Up goes to Co1, not to c5 or t15.
        If e.KeyCode = Keys.Up Then Co1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t18.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t18.Focus()
            Else
                ' From here c6_KeyDown decides between the Co2 group and Save.
                c6.Focus()
            End If
        End If
    End Sub

    Private Sub t21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t21.KeyDown
        If e.KeyCode = Keys.Up Then Co2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t21.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t21.Focus()
            Else
                ' BindingNavigator1 is made the active control before SaveToolStripButton is
                ' selected, the same two steps used in c6_KeyDown, so keyboard focus leaves the
                ' entry fields.
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches rows with geyre_faal '0' and sabt '1' inside the current set_data scope. Single
    ''' quotes in the typed number are doubled, so a ' cannot end the SQL literal early.
    ''' </summary>
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        If Trim(t3.Text) <> "" Then
            dt = modPublic.objDbfunctions.FunQry("SELECT shomare_parvande,name_shobe,shomare_shobe,name_moadi from p_etelaate_maliat_show where  geyre_faal='0' and sabt='1' and shomare_shobe='" & Replace(Trim(t3.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "' " & _
    " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' With several matches only the first row is used; with none, sh_parvande and t4 are
            ' cleared so values from an earlier number do not remain.
            If dt.Rows.Count > 0 Then
                sh_parvande = Trim(dt.Rows(0).Item(0).ToString) '' shomare parvande
                t4.Text = Trim(dt.Rows(0).Item(1).ToString)
            Else
                sh_parvande = ""
                t4.Text = ""
            End If
        Else
            ' Setting t3.Text to "" raises TextChanged again only if the text changed. For "  "
            ' the handler runs once more, sees "", and sets "" again, which raises nothing, so it
            ' stops after one extra call.
            sh_parvande = ""
            t3.Text = ""
            t4.Text = ""
        End If
    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        ' Val reads the leading number, so "12a" looks up group 12, while "0", "-" or "abc" give 0
        ' and reach the else branch, which empties t5; a lone 0 therefore cannot stay in the box.
        ' Only Val's numeric result is placed in the SQL, never the raw text.
        If Val(t5.Text) <> 0 Then
            ' The group must also appear in p_jadvale_maliati under a code_makhfi listed in
            ' p_jadval_peyvastmaliat for the same scope, so a group with no such link is treated
            ' as not found.
            dt = modPublic.objDbfunctions.FunQry("SELECT code_gorohe_maliati,name_gorohe_maliati from p_gorohe_maliati where  code_gorohe_maliati='" & Val(t5.Text) & "' and " & _
    " code_gorohe_maliati  in( select  code_gorohe_maliati from p_jadvale_maliati where code_makhfi in(select  code_makhfi from p_jadval_peyvastmaliat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ))  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t6.Text = Trim(dt.Rows(0).Item(1).ToString)
            Else
                t6.Text = ""
            End If
        Else
            t5.Text = ""
            t6.Text = ""
        End If
    End Sub


    Private Sub t7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        If Trim(t7.Text) <> "" Then
            dt = modPublic.objDbfunctions.FunQry("SELECT code_kargah,shomare_shobe from p_kargah_show where  geyre_faal='0' and shomare_shobe ='" & Replace(Trim(t7.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "' " & _
   " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' code_kargah keeps the first matching row's key, and t8 receives that row's
            ' shomare_shobe, so t8 is non-empty whenever a row matched.
            If dt.Rows.Count > 0 Then
                code_kargah = Trim(dt.Rows(0).Item(0).ToString)
                t8.Text = Trim(dt.Rows(0).Item(1).ToString)
            Else
                code_kargah = ""
                t8.Text = ""
            End If
        Else
            t7.Text = ""
            code_kargah = ""
            t8.Text = ""
        End If
    End Sub

    Private Sub t10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t10.TextChanged
        If Trim(t10.Text) <> "" Then
            ' Only rows whose noe equals the N-prefixed literal and whose geyre_faal is '0' are
            ' searched. code_sazeman passes through Val and CInt, so a non-numeric value becomes
            ' 0, the same as no match.
            dt = modPublic.objDbfunctions.FunQry("SELECT name_shobe,code_sazeman from p_sazeman_show where noe = N'بیمه' and geyre_faal='0'  and shomare_shobe ='" & Replace(Trim(t10.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "' " & _
   " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                code_sazman_bimedarmani = CInt(Val(dt.Rows(0).Item(1).ToString))
                t11.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                code_sazman_bimedarmani = 0
                t11.Text = ""
            End If
        Else
            t10.Text = ""
            code_sazman_bimedarmani = 0
            t11.Text = ""
        End If
    End Sub
    Private Sub t13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t13.TextChanged
        If Trim(t13.Text) <> "" Then
            ' Same query as t10_TextChanged; only the target field code_sazman_bimebazneshastagi
            ' and the name box t14 differ.
            dt = modPublic.objDbfunctions.FunQry("SELECT name_shobe,code_sazeman from p_sazeman_show where noe = N'بیمه' and geyre_faal='0'  and shomare_shobe ='" & Replace(Trim(t13.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "' " & _
   " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                code_sazman_bimebazneshastagi = CInt(Val(dt.Rows(0).Item(1).ToString))
                t14.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                code_sazman_bimebazneshastagi = 0
                t14.Text = ""
            End If
        Else
            t13.Text = ""
            code_sazman_bimebazneshastagi = 0
            t14.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Space is handled at KeyUp: when c2 is checked, c3 and c4 are turned off and t10 to t15
    ''' emptied. Clearing t10 and t13 fires their TextChanged handlers, which reset both code_sazman
    ''' fields to 0.
    ''' </summary>
    Private Sub c2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyUp
        If e.KeyCode = Keys.Space Then

            If c2.Checked = True Then
                c3.Checked = False
                c4.Checked = False
                t12.Clear()
                t10.Clear()
                t11.Clear()
                t13.Clear()
                t14.Clear()
                t15.Clear()
            End If
        End If
        End Sub

    ''' <summary>
    ''' Mouse path for the same rule. Despite its name it is wired to MouseUp, and it acts only when
    ''' c2 ends up checked, so unchecking c2 clears nothing.
    ''' </summary>
    Private Sub c2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.MouseUp
        If c2.Checked = True Then
            c3.Checked = False
            c4.Checked = False
            t12.Clear()
            t10.Clear()
            t11.Clear()
            t13.Clear()
            t14.Clear()
            t15.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Handles both c3 and c4: if either is checked, c2 is turned off and t7 to t9 emptied.
    ''' Clearing t7 also resets code_kargah through t7_TextChanged.
    ''' </summary>
    Private Sub c3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c3.KeyUp, c4.KeyUp
        If e.KeyCode = Keys.Space Then

            If c3.Checked = True Or c4.Checked = True Then
                c2.Checked = False
                t7.Clear()
                t8.Clear()
                t9.Clear()

            End If
        End If
        End Sub

    ''' <summary>
    ''' Mouse counterpart of c3_KeyUp, wired to MouseUp of both c3 and c4.
    ''' </summary>
    Private Sub c3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c3.MouseUp, c4.MouseUp
        If c3.Checked = True Or c4.Checked = True Then
            c2.Checked = False
            t7.Clear()
            t8.Clear()
            t9.Clear()

        End If
    End Sub

    Private Sub GroupPanel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupPanel2.Click

    End Sub

    Private Sub c3_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c3.Click

    End Sub

    Private Sub تعریفپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفپرسنلToolStripMenuItem.Click
        ' Reset first, so a failed read leaves 0 instead of the code from an earlier call.
        codeestekhdamcopy = 0

        Try
            ' With no current row, CurrentRow is Nothing; the resulting error is caught and the
            ' select-row message shown. A non-numeric first cell gives 0 through Val without any
            ' error.
            codeestekhdamcopy = CInt(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
