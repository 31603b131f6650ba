' Validates the order entered on this form and saves it to p_Ev_Ahkam_Moshakhasat, either
' inserting a new row or updating the row saved earlier. The save runs in this order: field and
' reference checks, a confirmation prompt, then one parameterised insert or update, and finally
' follow-up updates to this person's other records. Every query is limited to the same code_a,
' code_sh, code_b, code_da and code_dy scope. t5.Tag holds the order number of the last save, and
' ToolStripButton4 shows whether a save has happened; both carry state from one call to the next.
' After saving, the order type read from p_Ev_Anvae_Hokm decides whether a follow-up dialog opens,
' and which one.
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when ToolStripButton4 is already disabled on entry. Every other path
    ''' leaves the default False, including a save that completes, so callers cannot use the result
    ''' to tell whether a write happened.
    ''' </summary>
    Private Function sabt() As Boolean
        If ToolStripButton4.Enabled = False Then
            sabt = True
            Exit Function
        End If
        ' sabt_erore runs here and again after the confirmation prompt. A False result at either
        ' point ends the method without writing anything.
        If sabt_erore() = False Then
            Exit Function
        End If

        '------------------ Start Check Input Data
        If cc1.Text.Trim = "روز" And NoeMali = 3 Then
            ' Val returns 0 for empty or non-numeric text, so a blank Troz counts as missing
            ' whenever the work type is "day" and NoeMali is 3.
            If Val(Troz.Text) = 0 Then
                Pmsgbox.ShowMessage(1, "تعداد روز را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
        End If

        ' The daily-hours work type reuses the same Troz box, so the zero test is the same and
        ' only the message differs.
        If cc1.Text.Trim = "ساعت روزانه" And NoeMali = 3 Then
            If Val(Troz.Text) = 0 Then
                Pmsgbox.ShowMessage(1, "تعداد ساعت روزانه را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
        End If

        ' Rechecks that the entered job code still exists in p_shogl. An empty tt3 finds no row
        ' but is let through by the Trim test.
        dt = objDbfunctions.FunQry("SELECT code_shogl FROM p_shogl where code_shogl =N'" & Replace(Trim(tt3.Text), "'", "''") & "'    ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 And Trim(tt3.Text) <> "" Then
            Pmsgbox.ShowMessage(1, " شغل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function

        End If

        ' Looks up the place of service by the numeric value of t11 within the current scope. As
        ' with the job check, a blank t11 is allowed.
        dt = objDbfunctions.FunQry("SELECT code_mahal FROM p_mahal where code_mahal ='" & Val(t11.Text) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 And Trim(t11.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "محل خدمت فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If


        ' Runs only for scope code_a "03" with NoeMali 3. When tt2 is 1 the tt10 value is checked,
        ' otherwise tt4 is checked. Either value may not exceed the number of days from 1380/01/01
        ' to the execution date in tt7. For example, if tt7 converts to ten days after that start,
        ' a value of 11 is rejected and 10 passes.
        If code_a = "03" Then
            If Val(tt2.Text) = 1 And NoeMali = 3 Then
                If Val(tt10.Text) > Val(DateDiff(DateInterval.Day, DateValue(shamsi_to_miliadi.tabdil("1380/01/01")), DateValue(shamsi_to_miliadi.tabdil(tt7.Text)))) Then
                    Pmsgbox.ShowMessage(1, "سابقه از سال 1382 به بعد محاسبه می شود", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If
            If Val(tt2.Text) <> 1 And NoeMali = 3 Then
                If Val(tt4.Text) > Val(DateDiff(DateInterval.Day, DateValue(shamsi_to_miliadi.tabdil("1380/01/01")), DateValue(shamsi_to_miliadi.tabdil(tt7.Text)))) Then
                    Pmsgbox.ShowMessage(1, "سابقه از سال 1382 به بعد محاسبه می شود", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Function
        End If
        If sabt_erore() = False Then
            Exit Function
        End If

        ' Taken before the write so the same priority value goes into the insert, the later lookup
        ' of the previous order, and the salary dialog.
        Dim olaviat As Integer = max_olavit()

        '------------------------------------------------------------------------- 
        Dim com As SqlClient.SqlCommand
        ' t5.Tag holds the order number from the last successful save. If that number is found,
        ' the existing row is updated, even if t5.Text has since been edited. In that case the
        ' WHERE clause matches the old number and sh_hokm is set to the new one.
        dt = objDbfunctions.FunQry("SELECT sh_hokm FROM p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        com = New SqlClient.SqlCommand
        com.Connection = ClsFunction.setcon()
        ' Only the insert sets code_p, olaviat and the scope columns. An update keeps the person,
        ' priority and scope of the existing row.
        If dt.Rows.Count < 1 Then
            com.CommandText = "insert into p_Ev_Ahkam_Moshakhasat(code_p,olaviat, sh_hokm, code_shogle, date_sodor, name_hokm, code_estakhdam,code_post, code_mahal_khadmat, code_markaz_hazine, date_estakhdam, noe_khadmat, date_ejra, date_atabar, sharh, flag, sabt,estekhdame_jadid,  code_a, code_sh, code_b, code_da, code_dy,NoeKar,Sabege,Shagel,SabegeDehtar,Shagelkh,TedadDeh,Troz  ,NoeEsar,DarsadJanbazi,sanavatsal,sanavatmah,sanavatroz,Tabage,ChEstekhdamDaem)values(@code_p,@olaviat, @sh_hokm, @code_shogle, @date_sodor, @name_hokm, @code_estakhdam,@code_post, @code_mahal_khadmat, @code_markaz_hazine, @date_estakhdam, @noe_khadmat, @date_ejra, @date_atabar, @sharh, @flag, @sabt,@estekhdame_jadid,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@NoeKar,@Sabege,@Shagel,@SabegeDehtar,@Shagelkh,@TedadDeh,@Troz  ,@NoeEsar,@DarsadJanbazi,@sanavatsal,@sanavatmah,@sanavatroz,@Tabage,@ChEstekhdamDaem)"
            com.Parameters.AddWithValue("@code_p", Trim(t1.Text))
            com.Parameters.AddWithValue("@olaviat", olaviat)
            com.Parameters.AddWithValue("@code_a", code_a)
            com.Parameters.AddWithValue("@code_sh", code_sh)
            com.Parameters.AddWithValue("@code_b", code_b)
            com.Parameters.AddWithValue("@code_da", code_da)
            com.Parameters.AddWithValue("@code_dy", code_dy)

        Else

            com.CommandText = " update p_Ev_Ahkam_Moshakhasat set  estekhdame_jadid=@estekhdame_jadid,sh_hokm=@sh_hokm,code_shogle=@code_shogle,date_sodor=@date_sodor,name_hokm=@name_hokm,code_estakhdam=@code_estakhdam,code_post=@code_post,code_mahal_khadmat=@code_mahal_khadmat,code_markaz_hazine=@code_markaz_hazine,date_estakhdam=@date_estakhdam, noe_khadmat=@noe_khadmat,date_ejra=@date_ejra,date_atabar=@date_atabar, sharh=@sharh,flag=@flag,sabt=@sabt,NoeKar=@NoeKar,Sabege=@Sabege,Shagel=@Shagel,SabegeDehtar=@SabegeDehtar,Shagelkh=@Shagelkh,TedadDeh=@TedadDeh,Troz=@Troz  ,NoeEsar=@NoeEsar,DarsadJanbazi=@DarsadJanbazi,sanavatsal=@sanavatsal,sanavatmah=@sanavatmah,sanavatroz=@sanavatroz,Tabage=@Tabage,ChEstekhdamDaem=@ChEstekhdamDaem   where sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "


        End If

        ' The parameters from here on are shared by both the insert and the update, so each one
        ' must keep matching a placeholder in both command texts.
        com.Parameters.AddWithValue("@sh_hokm", Trim(t5.Text))
        com.Parameters.AddWithValue("@code_shogle", Trim(tt3.Text))
        com.Parameters.AddWithValue("@date_sodor", Trim(tt6.Text))
        com.Parameters.AddWithValue("@name_hokm", Trim(tt1.Text))
        com.Parameters.AddWithValue("@code_estakhdam", Val(tt2.Text))

        ' A missing or non-positive id_sazman is stored as NULL rather than 0. Val treats empty
        ' text as 0.
        If Val(id_sazman) < 1 Then
            com.Parameters.AddWithValue("@code_post", DBNull.Value)
        Else
            com.Parameters.AddWithValue("@code_post", id_sazman)
        End If
        If Trim(t11.Text) = "" Then
            com.Parameters.AddWithValue("@code_mahal_khadmat", DBNull.Value)
        Else

            com.Parameters.AddWithValue("@code_mahal_khadmat", Trim(t11.Text))
        End If


        ' The cost centre is stored as the ComboBox position, and is -1 when nothing is selected.
        ' Reordering c2's items would change what existing rows mean.
        com.Parameters.AddWithValue("@code_markaz_hazine", c2.SelectedIndex)


        com.Parameters.AddWithValue("@date_estakhdam", Trim(tt5.Text))
        com.Parameters.AddWithValue("@noe_khadmat", Trim(c1.Text))
        com.Parameters.AddWithValue("@date_ejra", Trim(tt7.Text))
        com.Parameters.AddWithValue("@date_atabar", Trim(tt8.Text))

        com.Parameters.AddWithValue("@sharh", Trim(t22.Text))
        com.Parameters.AddWithValue("@flag", 0)

        com.Parameters.AddWithValue("@sabt", 1)
        ' The new-employment flag follows whether the hire-date box tt5 is editable, not its
        ' content.
        If tt5.Enabled = True Then
            com.Parameters.AddWithValue("@estekhdame_jadid", 1)
        Else
            com.Parameters.AddWithValue("@estekhdame_jadid", 0)
        End If

        ' NoeKar, NoeEsar and Tabage are also stored as item positions, so the order of cc1, cc2
        ' and c3 items is part of the stored data.
        com.Parameters.AddWithValue("@NoeKar", cc1.SelectedIndex)
        com.Parameters.AddWithValue("@Sabege", Val(tt4.Text))
        com.Parameters.AddWithValue("@SabegeDehtar", Val(tt10.Text))
        ' The two checkboxes and ChEstekhdamDaem are passed as Boolean values.
        com.Parameters.AddWithValue("@Shagel", CheckBox1.Checked)
        com.Parameters.AddWithValue("@Shagelkh", CheckBox2.Checked)
        com.Parameters.AddWithValue("@TedadDeh", Val(tdeh.Text))
        com.Parameters.AddWithValue("@Troz", Val(Troz.Text))

        com.Parameters.AddWithValue("@NoeEsar", Val(cc2.SelectedIndex))
        com.Parameters.AddWithValue("@DarsadJanbazi", Val(tt15.Text))
        com.Parameters.AddWithValue("@sanavatsal", Val(tsals.Text))
        com.Parameters.AddWithValue("@sanavatmah", Val(tmahs.Text))
        com.Parameters.AddWithValue("@sanavatroz", Val(trozs.Text))
        com.Parameters.AddWithValue("@Tabage", c3.SelectedIndex)
        com.Parameters.AddWithValue("@ChEstekhdamDaem", ChEstekhdamDaem.Checked)

        Try
            ' If this throws, none of the follow-up updates below run, because they come after it
            ' inside the same Try.
            com.ExecuteNonQuery()

            '----------------------- all the other sabke hokm if estekhdam change
            objDbfunctions.FunQry("update p_Ev_Ahkam_Moshakhasat   set  date_estakhdam='" & Replace(Trim(tt5.Text), "'", "''") & "' where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

            ' Reached only after the write and the statement that copies tt5's hire date to every
            ' record of this person in scope. It removes this user's FrmFlag row for this form,
            ' keyed by the old order number in t5.Tag with salmali '0'.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =N'" & Replace(Trim(t5.Tag), "'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' If any call in this block throws an SqlException, the handler below treats it like a
            ' failed write and ends the method.
            SabtSayer()

        Catch ex As SqlClient.SqlException
            ' Errors are recognised by searching the server's message text for constraint names.
            ' The first test needs the full message wording, not just the constraint name. Any
            ' other SqlException shows its own message and ends the save, and other exception
            ' types are not caught here.
            If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_Ev_Ahkam_Moshakhasat_p_etlate_persnel'. The conflict occurred in database 'Fensaro', table 'p_etlate_persnel', column 'code_p'") <> 0 Then
                ' The method ends after the message, so none of the post-save steps (grid refresh,
                ' Tag update, button state) run.
                Pmsgbox.ShowMessage(1, "پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            ElseIf InStr(ex.Message, "FK_p_Ev_Ahkam_Moshakhasat_p_Ev_Anvae_Hokm") <> 0 Then
                Pmsgbox.ShowMessage(1, " نوع حکم فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                F1_Frm_NoeAhkam.ShowDialog()
                F1_Frm_NoeAhkam.Dispose()
                tt1.Focus()
                Exit Function
            ElseIf InStr(ex.Message, "FK_p_Ev_Ahkam_Moshakhasat_p_poste_sazemani") <> 0 Then
                Pmsgbox.ShowMessage(1, " پست سازمانی فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' frm_name is set before ShowDialog. The same F1_Frm_List0 instance is reused
                ' below with different frm_name values for place of service and job.
                F1_Frm_poste_sazemani.frm_name = "Frm_Ev_Ahkam_Moshakhasat"
                F1_Frm_poste_sazemani.ShowDialog()
                F1_Frm_poste_sazemani.Dispose()
                t8.Focus()
                Exit Function
            ElseIf InStr(ex.Message, "FK_p_Ev_Ahkam_Moshakhasat_p_mahal") <> 0 Then
                Pmsgbox.ShowMessage(1, " محل خدمت فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                F1_Frm_List0.frm_name = "Frm_Ev_Ahkam_Moshakhasat_mahalkhadmat"
                F1_Frm_List0.ShowDialog()
                F1_Frm_List0.Dispose()
                t11.Focus()
                Exit Function
            ElseIf InStr(ex.Message, "FK_p_Ev_Ahkam_Moshakhasat_p_shogl") <> 0 Then
                Pmsgbox.ShowMessage(1, " شغل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                F1_Frm_List0.frm_name = "Frm_Ev_Ahkam_Moshakhasat_shogl"
                F1_Frm_List0.ShowDialog()
                F1_Frm_List0.Dispose()
                tt3.Focus()
                Exit Function
            Else
                ' Any unmatched SqlException shows the server's own text, right aligned.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If


        End Try
        ' Everything from here on runs only after a successful write.
        F_Frm_Ev_Ahkam.dg2_show()
        ' Storing the saved number in Tag makes the next save of this form update this row instead
        ' of inserting a new one.
        t5.Tag = Trim(t5.Text)
        ' Once enabled, a later call to sabt returns True at its first test without saving again.
        ToolStripButton4.Enabled = True
        set_sabt()

        ' Finds this person's order with the highest priority below the one just saved, excluding
        ' the current order number. For example, with priorities 1, 2 and 3 and a save at 3, the
        ' row at 2 is returned.
        dt = objDbfunctions.FunQry("SELECT name_hokm,olaviat from p_Ev_Ahkam_Moshakhasat   where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and   olaviat in (select max(olaviat) from   p_Ev_Ahkam_Moshakhasat   where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and  olaviat <" & olaviat & " and sh_hokm <>N'" & Replace(Trim(t5.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' The previous order's priority is read before dt is reused. The next query string
            ' also reads the name from the old dt before the assignment replaces it.
            Dim i_old As Integer = Val(dt.Rows(0).Item(1).ToString)
            ' Continues only if the previous order's type has status "end of service".
            dt = objDbfunctions.FunQry("SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where anvan =N'" & Replace(Trim(dt.Rows(0).Item(0).ToString), "'", "''") & "' and vaziat=N'پایان خدمت'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Dim y_date As String = ""
                Dim d_moArr As Date
                Dim m_moArr As Date
                Dim g_MoArr As Date
                y_date = ""
                ' The three dates are identical: each is one day before the Gregorian form of tt7.
                ' If tt7 converts to 21 March, y_date becomes the Shamsi form of 20 March.
                d_moArr = DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text)))
                m_moArr = DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text)))
                g_MoArr = DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text)))
                y_date = MiladiToShamsi.tabdil(d_moArr.Year, m_moArr.Month, g_MoArr.Day)

                ' Closes the previous end-of-service order by setting its date_atabar to the day
                ' before the new execution date.
                objDbfunctions.FunQry("update p_Ev_Ahkam_Moshakhasat   set date_atabar='" & y_date & "' where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and   olaviat='" & i_old & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

            End If
        End If


        ' Reads the type of the order just saved. Column 0 (noe) decides which dialog follows, and
        ' column 1 (vaziat) decides the end-of-service update.
        dt = objDbfunctions.FunQry("SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where anvan =N'" & Replace(Trim(tt1.Text), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' When the new order itself ends service, every salary order of this person in
            ' p_Ev_Ahkam_Moshakhasat_show with an empty or NULL date_atabar gets the day before
            ' tt7 as its date_atabar.
            If Trim(dt.Rows(0).Item(1).ToString) = "پایان خدمت" Then
                Dim y_date As String = ""
                Dim g_MoArr As Date
                Dim m_moArr As Date
                Dim d_moArr As Date
                g_MoArr = DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text)))
                m_moArr = DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text)))
                d_moArr = DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text)))
                y_date = MiladiToShamsi.tabdil(g_MoArr.Year, m_moArr.Month, d_moArr.Day)

                objDbfunctions.FunQry("update p_Ev_Ahkam_Moshakhasat   set date_atabar='" & y_date & "' where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   olaviat in (select olaviat from   p_Ev_Ahkam_Moshakhasat_show   where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and  noe_hokm=N'حقوق' and  (date_atabar='' or date_atabar is null)      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )", ClsFunction.DataType.DataTable)


            End If
            ' Non-salary types open the other-orders form only for insurance-type or tax-type
            ' changes; other non-salary statuses open nothing. All remaining types open the salary
            ' form.
            If Trim(dt.Rows(0).Item(0).ToString) = "غیر حقوق" Then

                Select Case Trim(dt.Rows(0).Item(1).ToString)

                    Case "تغییر نوع بیمه", "تغییر نوع مالیات"
                        ' Fields are filled in before ShowDialog, and the form is disposed after
                        ' it closes.
                        F_Frm_Ev_Ahkam_Sayer.sh_hokm = Trim(t5.Text)
                        F_Frm_Ev_Ahkam_Sayer.t1.Text = Trim(t1.Text)
                        F_Frm_Ev_Ahkam_Sayer.t2.Text = Trim(t2.Text)

                        F_Frm_Ev_Ahkam_Sayer.ShowDialog()
                        F_Frm_Ev_Ahkam_Sayer.Dispose()
                End Select
            Else

                '---------------------- call frm modat ejra amri
                F_Frm_Ev_Ahkam_Hogog.olaviat = olaviat
                F_Frm_Ev_Ahkam_Hogog.anvan = Trim(tt1.Text)
                F_Frm_Ev_Ahkam_Hogog.t1.Text = Trim(t1.Text)
                F_Frm_Ev_Ahkam_Hogog.data_ejra = Trim(tt7.Text)
                F_Frm_Ev_Ahkam_Hogog.t2.Text = Trim(t2.Text)
                F_Frm_Ev_Ahkam_Hogog.sh_hokm = Trim(t5.Text)
                F_Frm_Ev_Ahkam_Hogog.code_estakhdam = Val(tt2.Text)
                F_Frm_Ev_Ahkam_Hogog.ShowDialog()
            End If
        End If
    End Function

End Class
