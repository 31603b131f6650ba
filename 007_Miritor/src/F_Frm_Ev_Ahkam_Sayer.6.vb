' Handles the toolbar commands, keyboard shortcuts and code-lookup text boxes of a form whose data
' is keyed by sh_hokm together with code_a, code_sh, code_b, code_da and code_dy. Every query here
' repeats that scope. Toolbar buttons and the F4, F5 and F8 keys go to sabt, delete and edite.
' edite runs a chain of existence, in_Etelate_mahane and other-user checks before it writes a
' FrmFlag row for the current user and reopens the p_Ev_Ahkam_Sayer row. delete removes that row
' and the user's FrmFlag entry. The TextChanged handlers turn a typed code into a shown name and
' sometimes a stored numeric code, resetting both on no match. Each query overwrites the shared dt
' field, so it only holds the result of the latest call.
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Partial Public Class F_Frm_Ev_Ahkam_Sayer
    Inherits System.Windows.Forms.Form



    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        sabt()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Escape closes the form, and F4, F5 and F8 do the same as ToolStripButton4, ToolStripButton5
    ''' and ToolStripButton2. The same handler also serves keys pressed on BindingNavigator1.
    ''' </summary>
    Private Sub F_Frm_Ev_Ahkam_Sayer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, BindingNavigator1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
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
    ''' <summary>
    ''' Returns without doing anything when ToolStripButton2 is disabled, so the F8 shortcut follows
    ''' the same enabled state as the button.
    ''' </summary>
    Private Sub edite()

        If ToolStripButton2.Enabled = False Then
            Exit Sub
        End If

        ' Requires the first item of c1 on the F_Frm_Ev_Ahkam form to be selected; any other
        ' selection stops with an error message.
        If My.Forms.F_Frm_Ev_Ahkam.c1.SelectedItem <> My.Forms.F_Frm_Ev_Ahkam.c1.Items(0) Then
            Pmsgbox.ShowMessage(1, "پرسنل فعال انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Stops if no p_Ev_Ahkam_Sayer row exists for the current sh_hokm and scope. sh_hokm has
        ' its single quotes doubled before it goes into the N'...' literal.
        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Ahkam_Sayer where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If


        ' Column 0 of this result is date_sodor and column 1 is code_estakhdam, and the
        ' in_Etelate_mahane call below reads them by position.
        dt = objDbfunctions.FunQry("SELECT date_sodor,code_estakhdam FROM p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Passes code_estakhdam, then the first four characters and the two characters from
        ' position six of the trimmed date_sodor. Each goes through Val, so non-numeric text
        ' becomes 0. A True result ends the edit with nothing written.
        If MyRecord.in_Etelate_mahane(CInt(Val(dt.Rows(0)(1).ToString)), CInt(Val(Mid(Trim(dt.Rows(0)(0).ToString), 1, 4))), CInt(Val(Mid(Trim(dt.Rows(0)(0).ToString), 6, 2))), True, Trim(t1.Text)) Then
            Exit Sub
        End If
        ' Looks for a FrmFlagShow entry by any user other than code_karbar for this form, sh_hokm
        ' and scope with salmali '0'. The first row's NameKarbar is named in the refusal message.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code ='" & Replace(sh_hokm, "'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' Only an explicit No cancels, and the first button is the default.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub

        End If


        ' Repeats the in_Etelate_mahane, existence and other-user checks after the confirmation
        ' dialog. Anything that changed while the question was open still stops the edit before
        ' any write.
        dt = objDbfunctions.FunQry("SELECT date_sodor,code_estakhdam FROM p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If MyRecord.in_Etelate_mahane(CInt(Val(dt.Rows(0)(1).ToString)), CInt(Val(Mid(Trim(dt.Rows(0)(0).ToString), 1, 4))), CInt(Val(Mid(Trim(dt.Rows(0)(0).ToString), 6, 2))), True, Trim(t1.Text)) Then
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code ='" & Replace(sh_hokm, "'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            ' Records the current user with the same column values that the FrmFlagShow check
            ' filters on: form name, sh_hokm, salmali '0' and the scope.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "','" & Replace(sh_hokm, "'", "''") & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)


            ' Writes sabt '0' to the p_Ev_Ahkam_Sayer row before set_sabt is called. Focus ends on
            ' t3 because it is focused after c1.
            objDbfunctions.FunQry("update p_Ev_Ahkam_Sayer set sabt='0' where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            set_sabt()
            c1.Focus()
            t3.Focus()


            ' Sets flag to '1' on the same row in a separate statement after set_sabt.
            objDbfunctions.FunQry("update p_Ev_Ahkam_Sayer set flag='1' where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

            ' Runs only on this success path, after both updates. When Shagel is True, c2 and c3
            ' are left unchecked and cannot be changed.
            If Shagel = True Then
                c2.Checked = False
                c2.Enabled = False

                c3.Checked = False
                c3.Enabled = False

            End If

        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        edite()
    End Sub

    Private Sub delete()
        ' Returns at once when ToolStripButton5 is disabled, so F5 follows the button's state.
        ' Only an explicit No in the confirmation cancels.
        If ToolStripButton5.Enabled = False Then
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub

        End If
        ' Any exception from the statements below shows the in-use message. If the
        ' p_Ev_Ahkam_Sayer delete throws, the FrmFlag entry is kept and set_sabt is not called.
        Try


            objDbfunctions.FunQry("delete from p_Ev_Ahkam_Sayer where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' Removes only the current user's entry (CodeKarbar equal to code_karbar) for this
            ' form, sh_hokm and scope, leaving other users' entries in place.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code ='" & Replace(sh_hokm, "'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


            set_sabt()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        delete()
    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        If Trim(t3.Text) <> "" Then
            ' Finds a p_etelaate_maliat_show row with geyre_faal '0', sabt '1' and shomare_shobe
            ' equal to the trimmed text. Only the first match is used: column 0 goes to
            ' sh_parvande and column 1 to t4.
            dt = objDbfunctions.FunQry("SELECT shomare_parvande,name_shobe,shomare_shobe,name_moadi from p_etelaate_maliat_show where  geyre_faal='0' and sabt='1' and shomare_shobe='" & Replace(Trim(t3.Text), "'", "''") & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                sh_parvande = Trim(dt.Rows(0)(0).ToString)
                t4.Text = Trim(dt.Rows(0)(1).ToString)
            Else
                sh_parvande = ""
                t4.Text = ""

            End If

        Else
            ' Whitespace-only input, such as three spaces, trims to empty, so the box is reset to
            ' an empty string along with sh_parvande and t4.
            sh_parvande = ""
            t3.Text = ""
            t4.Text = ""
        End If

    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        ' Val reads the leading number, so "12" and "12 ab" both look up group 12. Empty or
        ' non-numeric text gives 0 and clears t5 and t6.
        If Val(t5.Text) <> 0 Then
            ' A code matches only if p_jadvale_maliati uses it for a code_makhfi that is listed in
            ' p_jadval_peyvastmaliat within the same scope. Otherwise t6 is emptied.
            dt = objDbfunctions.FunQry("SELECT code_gorohe_maliati,name_gorohe_maliati from p_gorohe_maliati where  code_gorohe_maliati='" & Val(t5.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  code_gorohe_maliati  in( select  code_gorohe_maliati from p_jadvale_maliati where code_makhfi in(select  code_makhfi from p_jadval_peyvastmaliat   where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ))  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t6.Text = Trim(dt.Rows(0)(1).ToString)
            Else
                t6.Text = ""
            End If
        Else
            t5.Text = ""
            t6.Text = ""
        End If


    End Sub

    Private Sub t7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged

    End Sub

    Private Sub t10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t10.TextChanged
        If Trim(t10.Text) <> "" Then
            ' Searches p_sazeman_show for a row with the fixed noe value, geyre_faal '0' and
            ' shomare_shobe equal to the trimmed text. Column 1 goes through Val into
            ' code_sazman_bimedarmani and column 0 into t11. No match or empty input leaves 0 and
            ' an empty t11.
            dt = objDbfunctions.FunQry("SELECT name_shobe,code_sazeman from p_sazeman_show where noe = N'بیمه' and geyre_faal='0'  and shomare_shobe ='" & Replace(Trim(t10.Text), "'", "''") & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                code_sazman_bimedarmani = Val(dt.Rows(0)(1).ToString)
                t11.Text = Trim(dt.Rows(0)(0).ToString)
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
            ' Same lookup as for t10, filling code_sazman_bimebazneshastagi and t14, with 0 and
            ' empty text when nothing matches.
            dt = objDbfunctions.FunQry("SELECT name_shobe,code_sazeman from p_sazeman_show where noe = N'بیمه' and geyre_faal='0'  and shomare_shobe ='" & Replace(Trim(t13.Text), "'", "''") & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                code_sazman_bimebazneshastagi = Val(dt.Rows(0)(1).ToString)
                t14.Text = Trim(dt.Rows(0)(0).ToString)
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

    Private Sub t16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t16.TextChanged
        If Trim(t16.Text) <> "" Then
            ' Same lookup again, filling code_sazman_bimedana and t17; empty input also clears t16
            ' itself.
            dt = objDbfunctions.FunQry("SELECT name_shobe,code_sazeman from p_sazeman_show where noe = N'بیمه' and geyre_faal='0'  and shomare_shobe ='" & Replace(Trim(t16.Text), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                code_sazman_bimedana = Val(dt.Rows(0)(1).ToString)
                t17.Text = Trim(dt.Rows(0)(0).ToString)
            Else
                code_sazman_bimedana = 0
                t17.Text = ""

            End If

        Else
            t16.Text = ""
            code_sazman_bimedana = 0
            t17.Text = ""
        End If
    End Sub

    Private Sub t19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t19.TextChanged
        If Trim(t19.Text) <> "" Then
            ' Same lookup, filling code_sazman_bimealborz and t20. Like the other three, it uses
            ' only the first matching row.
            dt = objDbfunctions.FunQry("SELECT name_shobe,code_sazeman from p_sazeman_show where noe = N'بیمه' and geyre_faal='0'  and shomare_shobe ='" & Replace(Trim(t19.Text), "'", "''") & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                code_sazman_bimealborz = Val(dt.Rows(0)(1).ToString)
                t20.Text = Trim(dt.Rows(0)(0).ToString)
            Else
                code_sazman_bimealborz = 0
                t20.Text = ""

            End If

        Else
            t19.Text = ""
            code_sazman_bimealborz = 0
            t20.Text = ""
        End If
    End Sub
End Class
