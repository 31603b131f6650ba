' Saves this form's settings into p_Ev_Ahkam_Sayer for the record keyed by sh_hokm and the five
' set_data codes (code_a, code_sh, code_b, code_da, code_dy). sabt runs its checks in a fixed
' order: toolbar state, the selection on F_Frm_Ev_Ahkam, existence in p_Ev_Ahkam_Moshakhasat, then
' the c1 tax-file check. It then asks for confirmation, checks existence again, and builds and
' runs one parameterized insert or update. The form-level fields sh_hokm, sh_parvande, code_kargah
' and the code_sazman_* values supply saved values, and each query overwrites the shared dt field.
' SelectCodeP runs a query whose only bound parameter is @code_p.
Partial Public Class F_Frm_Ev_Ahkam_Sayer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point of the save: a failed check shows a message and returns before anything is
    ''' written, and set_sabt runs only after the command succeeds.
    ''' </summary>
    Sub sabt() '----------******----------

        ' Returns with no message when ToolStripButton4 is disabled, so the button's state governs
        ' this path into the save, not only clicks on the button.
        If ToolStripButton4.Enabled = False Then
            Exit Sub
        End If

        '----------****#**----------
        If F_Frm_Ev_Ahkam.c1.SelectedItem <> F_Frm_Ev_Ahkam.c1.Items.Item(0) Then


            ' Saving goes on only while F_Frm_Ev_Ahkam.c1 shows its first item; any other
            ' selection ends here with an error.
            Pmsgbox.ShowMessage(1, "پرسنل فعال انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        

        '----------****)/(****----------
        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" + sh_hokm + "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        ' Confirms the record still exists in p_Ev_Ahkam_Moshakhasat under all six key values;
        ' zero rows means there is nothing to attach these settings to.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            ' The parent grid is refreshed before this form closes so it stops listing the missing
            ' record; Exit Sub after Close keeps the rest of sabt from running on the closing
            ' form.
            F_Frm_Ev_Ahkam.dg2_show()
            Me.Close()
            Exit Sub
        End If

        '----------****)))----------
        If c1.Checked = True Then
            ' Only when c1 is checked: looks for sh_parvande among rows of p_etelaate_maliat_show
            ' with geyre_faal='0' and sabt='1' under the same five codes.
            dt = objDbfunctions.FunQry("SELECT shomare_parvande from p_etelaate_maliat_show where  geyre_faal='0' and sabt='1' and shomare_parvande='" + sh_parvande + "'    and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
            ' The missing-file error fires only when t3 has text; with t3 blank and no match,
            ' control falls through to the t6 test. Because the tests form an If/ElseIf, a blank
            ' t6 is reported only when the first test did not fire.
            If dt.Rows.Count < 1 And Trim(t3.Text) <> "" Then

                Pmsgbox.ShowMessage(1, "اطلاعات مالیات فوق توسط کاربر دیگری اصلاح شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                t3.Focus()
                Exit Sub
            ElseIf Trim(t6.Text) = "" Then

                Pmsgbox.ShowMessage(1, "لطفا گروه مالیاتی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                t5.Focus()
                Exit Sub
            End If
        End If


        If c2.Checked = True Then
            If Trim(t9.Text) = "" Then


            End If

        End If
        If c3.Checked = True Then
            If Trim(t12.Text) = "" Then

            End If
        End If
        If c4.Checked = True Then
            If Trim(t15.Text) = "" Then
            End If
        End If
        If c5.Checked = True Then
            If Trim(t18.Text) = "" Then
            End If
        End If
        If c6.Checked = True Then
            If Trim(t21.Text) = "" Then
            End If
        End If

        '----------****###****----------
        Dim cmd_sabt As SqlClient.SqlCommand
        ' ex_sabt is the variable named in the Catch below, so its declared type limits that
        ' handler to SqlException; an exception of any other type is not caught in sabt.
        Dim ex_sabt As SqlClient.SqlException
        '----------****(#####)----------


        '----------****###****----------
        dt = objDbfunctions.FunQry("SELECT olaviat FROM p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" + sh_hokm + "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)


        dt = SelectCodeP("select code_p FROM p_Ev_Etelaate_Mahane where sabt='1' and code_p= @code_p and sh_hokm='" + sh_hokm + "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", Trim(t1.Text))
        If dt.Rows.Count > 0 Then

        End If
        ' The confirmation comes after the checks, so the user is asked only once the input has
        ' passed them; answering No writes nothing.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub


        ' The existence check is repeated after the dialog because the row may have been removed
        ' while the question was open; unlike the first check, this failure leaves the form open.
        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" + sh_hokm + "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then

            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT olaviat FROM p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" + sh_hokm + "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
            dt = SelectCodeP("select code_p FROM p_Ev_Etelaate_Mahane where sabt='1' and code_p= @code_p    and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and sh_hokm=N'" + sh_hokm + "'   ", Trim(t1.Text))
            If dt.Rows.Count > 0 Then

            End If

            ' Whether a p_Ev_Ahkam_Sayer row already exists for these six keys decides below
            ' between insert and update.
            dt = objDbfunctions.FunQry("select   sh_hokm from p_Ev_Ahkam_Sayer where sh_hokm=N'" + sh_hokm + "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            '-----------------
            cmd_sabt = New SqlClient.SqlCommand
            ' The command uses the connection returned by ClsFunction.setcon with no transaction,
            ' so the write and the later FrmFlag delete run as separate statements.
            cmd_sabt.Connection = ClsFunction.setcon

            If dt.Rows.Count < 1 Then

                ' Insert path: code_p comes from trimmed t1 and is written only here; the other
                ' columns are bound after the If so both branches share them.
                cmd_sabt.CommandText = "insert into p_Ev_Ahkam_Sayer( code_p,sh_hokm,shomare_parvande,code_gorohe_maliati,code_taminejtemai,shomare_bimetaminejtemai,code_bimedarmani,shomare_bimedarmani,code_bimebazneshastagi, shomare_bimebazneshastagi,code_bimedana,shomare_bimedana,code_bimealborz,shomare_bimealborz,sabt,flag,chek_taminejtemai,chek_bimedarmani,chek_bimebazneshastagi,chek_darayi,chek_takmili,chek_omr,mafiattakmili,mafiatomr    ,  code_a, code_sh, code_b, code_da, code_dy,Pasandaz,mafiatBaz)values(@code_p,@sh_hokm,@shomare_parvande,@code_gorohe_maliati,@code_taminejtemai,@shomare_bimetaminejtemai,@code_bimedarmani,@shomare_bimedarmani,@code_bimebazneshastagi, @shomare_bimebazneshastagi,@code_bimedana,@shomare_bimedana,@code_bimealborz,@shomare_bimealborz,@sabt,@flag,@chek_taminejtemai,@chek_bimedarmani,@chek_bimebazneshastagi,@chek_darayi,@chek_takmili,@chek_omr,@mafiattakmili,@mafiatomr ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@Pasandaz,@mafiatBaz)"
                cmd_sabt.Parameters.AddWithValue("@code_p", Trim(t1.Text))

                '----------******----------
                cmd_sabt.Parameters.AddWithValue("@sh_hokm", sh_hokm)

                '----------****a----------
                cmd_sabt.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd_sabt.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd_sabt.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd_sabt.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd_sabt.Parameters.AddWithValue("@code_dy", set_data.code_dy)

            Else
                ' Update path: sh_hokm and the five codes appear only in the WHERE clause, so they
                ' select the row, and code_p keeps its stored value.
                cmd_sabt.CommandText = " update p_Ev_Ahkam_Sayer set  shomare_parvande=@shomare_parvande,code_gorohe_maliati=@code_gorohe_maliati,code_taminejtemai=@code_taminejtemai,shomare_bimetaminejtemai=@shomare_bimetaminejtemai,code_bimedarmani=@code_bimedarmani,shomare_bimedarmani=@shomare_bimedarmani,code_bimebazneshastagi=@code_bimebazneshastagi, shomare_bimebazneshastagi=@shomare_bimebazneshastagi,code_bimedana=@code_bimedana,shomare_bimedana=@shomare_bimedana,code_bimealborz=@code_bimealborz,shomare_bimealborz=@shomare_bimealborz,sabt=@sabt,flag=@flag,chek_taminejtemai=@chek_taminejtemai, chek_bimedarmani=@chek_bimedarmani, chek_bimebazneshastagi=@chek_bimebazneshastagi, chek_darayi=@chek_darayi,chek_takmili=@chek_takmili,chek_omr=@chek_omr,mafiattakmili=@mafiattakmili,mafiatomr=@mafiatomr,Pasandaz=@Pasandaz,mafiatBaz=@mafiatBaz where sh_hokm=@sh_hokm     and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                cmd_sabt.Parameters.AddWithValue("@sh_hokm", sh_hokm)
                cmd_sabt.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd_sabt.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd_sabt.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd_sabt.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd_sabt.Parameters.AddWithValue("@code_dy", set_data.code_dy)

            End If
            '-----------------


            If sh_parvande <> "" Then
                ' Text keys that are empty are stored as NULL instead of "": sh_parvande, trimmed
                ' t5 and code_kargah each get DBNull when blank.
                cmd_sabt.Parameters.AddWithValue("@shomare_parvande", sh_parvande)
            Else
                cmd_sabt.Parameters.AddWithValue("@shomare_parvande", DBNull.Value)
            End If
            If Trim(t5.Text) <> "" Then
                cmd_sabt.Parameters.AddWithValue("@code_gorohe_maliati", Trim(t5.Text))
            Else
                cmd_sabt.Parameters.AddWithValue("@code_gorohe_maliati", DBNull.Value)
            End If
            If code_kargah <> "" Then
                cmd_sabt.Parameters.AddWithValue("@code_taminejtemai", code_kargah)
            Else
                cmd_sabt.Parameters.AddWithValue("@code_taminejtemai", DBNull.Value)
            End If
            ' The number boxes t9, t12, t15, t18 and t21 are saved trimmed even when blank, so an
            ' empty box stores an empty string, not NULL.
            cmd_sabt.Parameters.AddWithValue("@shomare_bimetaminejtemai", Trim(t9.Text))
            ' Numeric codes are stored only when greater than zero; for example
            ' code_sazman_bimedarmani = 0 (or negative) stores NULL in code_bimedarmani. The same
            ' rule applies to the bimebazneshastagi, bimedana and bimealborz codes.
            If code_sazman_bimedarmani > 0 Then
                cmd_sabt.Parameters.AddWithValue("@code_bimedarmani", code_sazman_bimedarmani)
            Else
                cmd_sabt.Parameters.AddWithValue("@code_bimedarmani", DBNull.Value)
            End If
            cmd_sabt.Parameters.AddWithValue("@shomare_bimedarmani", Trim(t12.Text))
            If code_sazman_bimebazneshastagi > 0 Then
                cmd_sabt.Parameters.AddWithValue("@code_bimebazneshastagi", code_sazman_bimebazneshastagi)
            Else
                cmd_sabt.Parameters.AddWithValue("@code_bimebazneshastagi", DBNull.Value)
            End If
            cmd_sabt.Parameters.AddWithValue("@shomare_bimebazneshastagi", Trim(t15.Text))
            If code_sazman_bimedana > 0 Then
                cmd_sabt.Parameters.AddWithValue("@code_bimedana", code_sazman_bimedana)
            Else
                cmd_sabt.Parameters.AddWithValue("@code_bimedana", DBNull.Value)
            End If
            cmd_sabt.Parameters.AddWithValue("@shomare_bimedana", Trim(t18.Text))
            If code_sazman_bimealborz > 0 Then
                cmd_sabt.Parameters.AddWithValue("@code_bimealborz", code_sazman_bimealborz)
            Else
                cmd_sabt.Parameters.AddWithValue("@code_bimealborz", DBNull.Value)
            End If
            cmd_sabt.Parameters.AddWithValue("@shomare_bimealborz", Trim(t21.Text))
            ' sabt is always stored as 1 and flag as 0, on insert and update alike.
            cmd_sabt.Parameters.AddWithValue("@sabt", 1)
            cmd_sabt.Parameters.AddWithValue("@flag", 0)

            ' Each check box becomes 1 or 0 in its chek_ column: c2 to chek_taminejtemai, c3 to
            ' chek_bimedarmani, c4 to chek_bimebazneshastagi, c1 to chek_darayi, c5 to
            ' chek_takmili, c6 to chek_omr.
            If c2.Checked = True Then
                cmd_sabt.Parameters.AddWithValue("@chek_taminejtemai", 1)
            Else
                cmd_sabt.Parameters.AddWithValue("@chek_taminejtemai", 0)
            End If
            If c3.Checked = True Then
                cmd_sabt.Parameters.AddWithValue("@chek_bimedarmani", 1)
            Else
                cmd_sabt.Parameters.AddWithValue("@chek_bimedarmani", 0)
            End If
            If c4.Checked = True Then
                cmd_sabt.Parameters.AddWithValue("@chek_bimebazneshastagi", 1)
            Else
                cmd_sabt.Parameters.AddWithValue("@chek_bimebazneshastagi", 0)
            End If
            If c1.Checked = True Then
                cmd_sabt.Parameters.AddWithValue("@chek_darayi", 1)
            Else
                cmd_sabt.Parameters.AddWithValue("@chek_darayi", 0)
            End If
            If c5.Checked = True Then
                cmd_sabt.Parameters.AddWithValue("@chek_takmili", 1)
            Else
                cmd_sabt.Parameters.AddWithValue("@chek_takmili", 0)
            End If
            If c6.Checked = True Then
                cmd_sabt.Parameters.AddWithValue("@chek_omr", 1)
            Else
                cmd_sabt.Parameters.AddWithValue("@chek_omr", 0)
            End If

            ' The combo position, not its text, is stored; with nothing selected SelectedIndex is
            ' -1, so -1 is written. Co3 below follows the same rule for mafiatBaz.
            cmd_sabt.Parameters.AddWithValue("@mafiattakmili", Co1.SelectedIndex)
            cmd_sabt.Parameters.AddWithValue("@mafiatomr", Co2.SelectedIndex)

            '----------****!#!----------
            If CheckBx1.Checked = True Then
                ' CheckBx1 maps to Pasandaz in the same 1/0 way as the other check boxes.
                cmd_sabt.Parameters.AddWithValue("@Pasandaz", 1)
            Else
                cmd_sabt.Parameters.AddWithValue("@Pasandaz", 0)
            End If
            cmd_sabt.Parameters.AddWithValue("@mafiatBaz", Co3.SelectedIndex)

        ' Only ExecuteNonQuery and the FrmFlag cleanup are guarded. The cleanup runs only after a
        ' successful write and deletes the FrmFlag row for this form name, set_data.code_karbar,
        ' code = sh_hokm, salmali '0' and the five codes.
        Try

            '----------****%----------
            cmd_sabt.ExecuteNonQuery()

            '----------****^^----------
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" + sh_hokm + " and salmali='0' and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)


        Catch ex_sabt

            '----------****%----------
            If InStr(ex_sabt.Message, "FK_p_Ev_Ahkam_Sayer_p_etelaate_maliat") <> 0 Then
                ' Each branch recognises a foreign-key failure by finding the constraint name in
                ' the message text. It reports that the referenced row is gone, opens the matching
                ' picker modally and disposes it, then exits without calling set_sabt. The first
                ' matching name wins.
                Pmsgbox.ShowMessage(1, " اطلاعات مالیات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                ' F1_Frm_maliat is shown with no frm_name assigned, unlike the
                ' F1_Frm_goroh_maliati and F1_Frm_Sazeman branches.
                F1_Frm_maliat.ShowDialog()
                F1_Frm_maliat.Dispose()

                t3.Focus()
                Exit Sub
            ElseIf InStr(ex_sabt.Message, "FK_p_Ev_Ahkam_Sayer_p_gorohe_maliati1") <> 0 Then
                Pmsgbox.ShowMessage(1, " گروه مالیاتی فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                ' frm_name is assigned before ShowDialog here and in the F1_Frm_Sazeman branches,
                ' with a different string in each branch.
                F1_Frm_goroh_maliati.frm_name = "F_Frm_Ev_Ahkam_Sayer"
                F1_Frm_goroh_maliati.ShowDialog()
                F1_Frm_goroh_maliati.Dispose()

                t3.Focus()
                Exit Sub

            ElseIf InStr(ex_sabt.Message, "FK_p_Ev_Ahkam_Sayer_p_kargah") <> 0 Then
                Pmsgbox.ShowMessage(1, " شعبه بیمه تامین اجتماعی فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                F1_Frm_taminejtamaiy.ShowDialog()
                F1_Frm_taminejtamaiy.Dispose()

                t7.Focus()
                Exit Sub

            ElseIf InStr(ex_sabt.Message, "FK_p_Ev_Ahkam_Sayer_p_sazeman_bimedarmani") <> 0 Then
                Pmsgbox.ShowMessage(1, " شعبه بیمه درمانی فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                ' The same F1_Frm_Sazeman form is opened for the bimedarmani, bimedana,
                ' bimebazneshastagi and bimealborz failures; only the frm_name string assigned
                ' before ShowDialog differs.
                F1_Frm_Sazeman.frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedarmani"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()

                t10.Focus()
                Exit Sub


            ElseIf InStr(ex_sabt.Message, "FK_p_Ev_Ahkam_Sayer_p_sazeman_bimedana") <> 0 Then
                Pmsgbox.ShowMessage(1, " شعبه بیمه دانا فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                F1_Frm_Sazeman.frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedana"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()

                Exit Sub

            ElseIf InStr(ex_sabt.Message, "FK_p_Ev_Ahkam_Sayer_p_sazeman_bimebazeneshatagi") <> 0 Then
                Pmsgbox.ShowMessage(1, " شعبه بیمه بازنشستگی فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                F1_Frm_Sazeman.frm_name = "F_Frm_Ev_Ahkam_Sayer_bimebazneshastagi"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()

                t13.Focus()
                Exit Sub

            ElseIf InStr(ex_sabt.Message, "FK_p_Ev_Ahkam_Sayer_p_sazeman_bimealborz") <> 0 Then
                Pmsgbox.ShowMessage(1, " شعبه بیمه البرز فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                F1_Frm_Sazeman.frm_name = "code_sazman_bimealborz"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()

                t19.Focus()
                Exit Sub

            Else
                ' Any other SqlException text is shown unchanged and the save stops without
                ' set_sabt.
                Pmsgbox.ShowMessage(1, ex_sabt.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End Try

        ' Reached only when ExecuteNonQuery succeeded, because every Catch branch ends in Exit
        ' Sub.
        set_sabt()
    End Sub

    Private Function SelectCodeP(ByVal sql As String, ByVal codeP As String) As System.Data.DataTable
        Dim table As New System.Data.DataTable
        Using cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon)
            cmd.Parameters.AddWithValue("@code_p", codeP)
            ' SqlDataAdapter.Fill opens the connection if it is closed and returns it to that
            ' state afterwards, so this works whether or not setcon is open. The Using blocks
            ' dispose the command and adapter but not the connection.
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(table)
            End Using
        End Using
        Return table
    End Function

End Class
