' Validates the personnel fields on this form and saves them into p_etlate_persnel as a single
' row, inserting it or updating it. The checks in sabt_p run in a fixed order, and the first one
' that fails shows a Persian message, moves focus to the offending control and leaves. Every
' lookup and the final write are limited to the scope given by code_a, code_sh, code_b, code_da
' and code_dy. After the user confirms, one parameterized SqlCommand writes the row. On success
' the matching FrmFlag row is deleted and reset_p is called; a foreign-key failure on a city
' column reopens the city list dialog.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class C_Frm_Etlate_persnel12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point for saving the current record. Nothing is written unless every validation passes
    ''' and the user answers Yes.
    ''' </summary>
    Private Sub sabt_p()

        ' A disabled Save button stops the whole save, so the routine does nothing even when it is
        ' called from somewhere other than the button.
        If SaveToolStripButton.Enabled = False Then
            Return
        End If
        ' Runs on every save, before any validation, and widens sh_shanasname to nvarchar(50). The
        ' result of this call is discarded.
        objDbfunctions.FunQry(" ALTER TABLE p_etlate_persnel  ALTER COLUMN   sh_shanasname  [nvarchar](50) ", ClsFunction.DataType.DataTable)


        ' i is a flag: it becomes 1 when any of the first three text boxes is blank, and each
        ' blank box gets its warning label shown.
        Dim i As Integer = 0

        If Trim(TextBox1.Text) = "" Then Label1.Visible = True : i = 1
        If Trim(TextBox2.Text) = "" Then Label2.Visible = True : i = 1
        If Trim(TextBox3.Text) = "" Then Label3.Visible = True : i = 1

        ' Shows a single message for all missing starred fields, then puts focus on the first
        ' blank box in form order and leaves.
        If i = 1 Then
            Pmsgbox.ShowMessage(1, "لطفا موارد ستاره دار را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            If Trim(TextBox1.Text) = "" Then TextBox1.Focus() : Exit Sub
            If Trim(TextBox2.Text) = "" Then TextBox2.Focus() : Exit Sub
            If Trim(TextBox3.Text) = "" Then TextBox3.Focus() : Exit Sub
            If Trim(TextBox4.Text) = "" Then TextBox4.Focus() : Exit Sub
            If Trim(TextBox5.Text) = "" Then TextBox5.Focus() : Exit Sub
            If Trim(TextBox6.Text) = "" Then TextBox6.Focus() : Exit Sub
            If Trim(TextBox7.Text) = "" Then TextBox7.Focus() : Exit Sub
            If Trim(TextBox8.Text) = "" Then TextBox8.Focus() : Exit Sub
            If Trim(TextBox9.Text) = "" Then TextBox9.Focus() : Exit Sub
            If Trim(TextBox10.Text) = "" Then TextBox10.Focus() : Exit Sub
            If IsDate(shamsi_to_miliadi.tabdil(TextBox11.Text)) = False Then TextBox11.Focus() : Exit Sub
            If Trim(ComboBox1.Text) = "" Then ComboBox1.Focus() : Exit Sub
            If Trim(ComboBox2.Text) = "" Then ComboBox2.Focus() : Exit Sub
            Exit Sub
        End If

        ' The issue date may be left blank or as "//" (slashes only). Anything else must turn into
        ' a valid date after shamsi_to_miliadi.tabdil converts it.
        If Trim(TextBoxX2.Text) <> "" And Trim(TextBoxX2.Text) <> "//" And IsDate(shamsi_to_miliadi.tabdil(TextBoxX2.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ صدور را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus() : Exit Sub
        End If


        ' Rejects a national code shorter than 10 characters. An empty box also fails here, so an
        ' empty code never reaches the duplicate checks below.
        If Len(TextBox10.Text) < 10 Then
            Pmsgbox.ShowMessage(1, "کد ملی نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox10.Focus() : Exit Sub
        End If

        ' The mobile number is optional. When it is filled in, it needs at least 11 characters.
        If Len(TextboxX_chekadAll2.Text) < 11 And TextboxX_chekadAll2.Text <> "" Then
            Pmsgbox.ShowMessage(1, "شماره موبایل نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll2.Focus() : Exit Sub
        End If

        ' SelectedIndex is -1 when the typed text matches no list item. The text is then cleared
        ' so that only a listed gender can be saved.
        Dim cod As Integer
        cod = ComboBox1.SelectedIndex
        If cod.ToString = -1 Then
            Pmsgbox.ShowMessage(1, "لطفا جنسیت را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox1.Text = ""
            ComboBox1.Focus()
            Exit Sub
        End If

        ' Same rule for marital status: free text that is not in ComboBox2's list is rejected and
        ' cleared.
        cod = ComboBox2.SelectedIndex
        If cod.ToString = -1 Then
            Pmsgbox.ShowMessage(1, "لطفا وضعیت تاهل را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox2.Text = ""
            ComboBox2.Focus()
            Exit Sub
        End If


        ' Searches for another person (a different code_p) in the same scope who already has this
        ' national code. A person editing their own record does not clash with themselves.
        Dim read_mali As New DataTable
        read_mali = objDbfunctions.FunQry(" select code_mali from p_etlate_persnel where   code_p <>'" & Replace(Trim(TextBox1.Text), "'", "''") & "' and  code_mali ='" & Replace(Trim(TextBox10.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " _
                                      , ClsFunction.DataType.DataTable)

        If read_mali.Rows.Count > 0 And Trim(TextBox10.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "کد ملی فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox10.Focus()
            Exit Sub
        End If

        ' Checks that the issue city still exists in p_shahr. A missing city is only reported when
        ' code_keshvar_sodor is above 0, so a record with no issue country set passes.
        read_mali = objDbfunctions.FunQry("SELECT name_shahr FROM p_shahr where code_keshvar ='" & code_keshvar_sodor & "' and code_ostan =N'" & code_ostan_sodor & "' and  code_shahr = '" & code_shahr_sodor & "'    " _
                          , ClsFunction.DataType.DataTable)
        If read_mali.Rows.Count < 1 And code_keshvar_sodor > 0 Then
            Pmsgbox.ShowMessage(1, "شهر محل صدور توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox5.Focus()
            Exit Sub
        End If

        ' Does the same check for the birth city, gated on code_keshvar_tavalod being above 0.
        read_mali = objDbfunctions.FunQry("SELECT name_shahr FROM p_shahr where code_keshvar ='" & code_keshvar_tavalod & "' and code_ostan =N'" & code_ostan_tavalod & "' and  code_shahr = '" & code_shahr_tavalod & "'  " _
                           , ClsFunction.DataType.DataTable)
        If read_mali.Rows.Count < 1 And code_keshvar_tavalod > 0 Then
            Pmsgbox.ShowMessage(1, "شهر محل تولد توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox6.Focus()
            Exit Sub

        End If
        ' When the record is marked inactive (CheckBox8), the inactivation date in
        ' TextboxX_chekadAll1 must convert to a valid date.
        If CheckBox8.Checked = True And IsDate(shamsi_to_miliadi.tabdil(TextboxX_chekadAll1.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ غیر فعال را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus() : Exit Sub
        End If

        ' Blocks inactivation if payroll already exists for this person in or after the
        ' inactivation month. The year is taken from characters 1–4 and the month from characters
        ' 6–7. For example, "1402/05/10" gives year 1402 and month 5, so any row with sal_jari >
        ' 1402, or sal_jari = 1402 and mah_jari >= 5, stops the save.
        If CheckBox8.Checked = True Then
            Dim read_hogog As New DataTable
            read_hogog = objDbfunctions.FunQry(" select  code_p from p_M_Mohasebe_Hogog where code_p='" & Replace(TextBox1.Text.Trim, "'", "''") & "' and (  sal_jari>" & Val(Mid(TextboxX_chekadAll1.Text, 1, 4)).ToString _
                & " or ( sal_jari=" & Val(Mid(TextboxX_chekadAll1.Text, 1, 4)).ToString _
                & " and  mah_jari>=" & Val(Mid(TextboxX_chekadAll1.Text, 6, 2)).ToString _
                & " ) )       " _
                & " and    code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " _
                                    , ClsFunction.DataType.DataTable)

            If read_hogog.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بعد از تاریخ فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll1.Focus()
                Exit Sub
            End If
        End If


        ' Asks for confirmation. Answering No leaves without writing anything.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        ' Repeats the national-code duplicate search after the confirmation dialog, so a matching
        ' record saved while the dialog was open is still caught before writing.
        read_mali = objDbfunctions.FunQry(" select code_mali from p_etlate_persnel where  code_p <>'" & Replace(Trim(TextBox1.Text), "'", "''") & "' and  code_mali ='" & Replace(Trim(TextBox10.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " _
                                     , ClsFunction.DataType.DataTable)
        If read_mali.Rows.Count > 0 And Trim(TextBox10.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "کد ملی فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
         MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox10.Focus()
            Exit Sub
        End If


        ' A duplicate birth-certificate number only produces an information message. There is no
        ' Exit Sub, so the save continues. The check is skipped when Val of the number is 0 or
        ' less.
        read_mali = objDbfunctions.FunQry(" select sh_shanasname from p_etlate_persnel where  code_p <>'" & Replace(Trim(TextBox1.Text), "'", "''") & "' and  sh_shanasname ='" & Val(TextBox7.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " _
                                    , ClsFunction.DataType.DataTable)
        If read_mali.Rows.Count > 0 And Val(TextBox7.Text) > 0 Then
            Pmsgbox.ShowMessage(1, "شماره شناسنامه فوق قبلا ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information,
              MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox7.Focus()
        End If
        ' Whether a row already exists for this code_p in the scope decides between the insert
        ' branch and the update branch. read_mali is reused to hold that answer.
        read_mali = objDbfunctions.FunQry("SELECT code_p FROM p_etlate_persnel where code_p=N'" & Replace(Trim(TextBox1.Text), "'", "''") & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " _
                                  , ClsFunction.DataType.DataTable)


        ' The key parameters are added in each branch. All other parameters are added after the If
        ' and are shared by both statements.
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon

        ' No existing row means an insert. The scope keys come from set_data here, whereas the
        ' lookups above use the unqualified code_a and the other scope fields.
        If read_mali.Rows.Count < 1 Then
            cmd.CommandText = "insert into p_etlate_persnel(code_p, name_p, family_p, name_padar, code_keshvar_sodor, code_ostan_sodor, code_shahr_sodor, code_keshvar_tavalod, code_ostan_tavalod, code_shahr_tavalod, jansiat, sh_shanasname, sh_seryal_a, sh_seryal_b, code_mali, tarikh_tavalod, tarikh_sodor, pic, bakhsh_sodor, tahol, g_fal,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy,DateG_fal,monbaile)values(@code_p, @name_p, @family_p, @name_padar, @code_keshvar_sodor, @code_ostan_sodor, @code_shahr_sodor, @code_keshvar_tavalod, @code_ostan_tavalod, @code_shahr_tavalod, @jansiat, @sh_shanasname, @sh_seryal_a, @sh_seryal_b, @code_mali, @tarikh_tavalod, @tarikh_sodor, @pic, @bakhsh_sodor, @tahol, @g_fal,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@DateG_fal,@monbaile)"
            cmd.Parameters.AddWithValue("@code_p", Trim(TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else

            ' The update matches on code_p and all five scope keys, so only this person's row in
            ' this scope is changed.
            cmd.CommandText = " update p_etlate_persnel set  name_p=@name_p, family_p=@family_p, name_padar=@name_padar, code_keshvar_sodor=@code_keshvar_sodor, code_ostan_sodor=@code_ostan_sodor, code_shahr_sodor=@code_shahr_sodor, code_keshvar_tavalod=@code_keshvar_tavalod, code_ostan_tavalod=@code_ostan_tavalod, code_shahr_tavalod=@code_shahr_tavalod, jansiat=@jansiat, sh_shanasname=@sh_shanasname, sh_seryal_a=@sh_seryal_a, sh_seryal_b=@sh_seryal_b, code_mali=@code_mali, tarikh_tavalod=@tarikh_tavalod, tarikh_sodor=@tarikh_sodor, pic=@pic, bakhsh_sodor=@bakhsh_sodor, tahol=@tahol, g_fal=@g_fal,sabt=@sabt,flag=@flag,DateG_fal=@DateG_fal,monbaile=@monbaile  where code_p=@code_p  " _
                               & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            cmd.Parameters.AddWithValue("@code_p", Trim(TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            ' If the row exists while TextBox1 is still enabled, it is reported as saved by
            ' another user and nothing is written.
            If TextBox1.Enabled = True Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        End If


        cmd.Parameters.AddWithValue("@name_p", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@family_p", Trim(TextBox3.Text))
        cmd.Parameters.AddWithValue("@name_padar", Trim(TextBox4.Text))
        cmd.Parameters.AddWithValue("@code_keshvar_sodor", code_keshvar_sodor)
        cmd.Parameters.AddWithValue("@code_ostan_sodor", code_ostan_sodor)
        cmd.Parameters.AddWithValue("@code_shahr_sodor", code_shahr_sodor)

        cmd.Parameters.AddWithValue("@code_keshvar_tavalod", code_keshvar_tavalod)
        cmd.Parameters.AddWithValue("@code_ostan_tavalod", code_ostan_tavalod)
        cmd.Parameters.AddWithValue("@code_shahr_tavalod", code_shahr_tavalod)

        cmd.Parameters.AddWithValue("@jansiat", Trim(ComboBox1.Text))
        cmd.Parameters.AddWithValue("@sh_shanasname", Trim(TextBox7.Text))
        ' sh_seryal_a is passed as the numeric Val of the text. The other text fields are passed
        ' as trimmed strings.
        cmd.Parameters.AddWithValue("@sh_seryal_a", Val(TextBox8.Text))
        cmd.Parameters.AddWithValue("@sh_seryal_b", Trim(TextBox9.Text))
        cmd.Parameters.AddWithValue("@code_mali", Trim(TextBox10.Text))
        cmd.Parameters.AddWithValue("@tarikh_tavalod", Trim(TextBox11.Text))
        cmd.Parameters.AddWithValue("@tarikh_sodor", Trim(TextBoxX2.Text))
        cmd.Parameters.AddWithValue("@bakhsh_sodor", Trim(TextBoxX1.Text))


        cmd.Parameters.AddWithValue("@DateG_fal", Trim(TextboxX_chekadAll1.Text))


        ' Serializes the picture in its original format. If PictureBox1 has no image, or saving
        ' fails, the exception is swallowed and an empty byte array is stored in pic.
        Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream()
        Try
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
        Catch ex As Exception

        End Try
        Dim r2() As Byte = ms.ToArray
        ms.Close()
        cmd.Parameters.AddWithValue("@pic", r2)

        cmd.Parameters.AddWithValue("@tahol", Trim(ComboBox2.Text))
        ' g_fal stores the inactive checkbox as a Boolean. sabt is always 1 and flag is always 0
        ' on every save through this routine.
        cmd.Parameters.AddWithValue("@g_fal", CheckBox8.Checked)

        cmd.Parameters.AddWithValue("@sabt", 1)

        cmd.Parameters.AddWithValue("@flag", 0)

        cmd.Parameters.AddWithValue("@monbaile", Trim(TextboxX_chekadAll2.Text))
        Try

            ' After a successful write, the FrmFlag row for this form, user and person code is
            ' removed (code = Val(TextBox1), salmali '0', same scope). If the write fails, this
            ' delete is skipped.
            cmd.ExecuteNonQuery()
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        Catch ex As SqlException
            ' Recognises a foreign-key error only by matching the server message text. The quoted
            ' name 'FK_p_etlate_persnel_p_shahr1' is the birth-city constraint, so the user is
            ' sent to the city list to pick the birth city again.
            If InStr(ex.Message, "statement conflicted with TABLE FOREIGN KEY constraint 'FK_p_etlate_persnel_p_shahr1'. The conflict occurred in database 'Fensaro'") Then
                Pmsgbox.ShowMessage(1, "محل تولد فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox6.Focus()
                Frm_liste_shahrha.frm_name = "Form_etelate_persnel_tavalod"
                Frm_liste_shahrha.ShowDialog()
                Frm_liste_shahrha.Dispose()


                Exit Sub
            End If

            ' Because the closing quote is part of the match, this test for
            ' 'FK_p_etlate_persnel_p_shahr' does not also match the ...shahr1 message above. It
            ' handles the issue-city constraint.
            If InStr(ex.Message, "statement conflicted with TABLE FOREIGN KEY constraint 'FK_p_etlate_persnel_p_shahr'. The conflict occurred in database 'Fensaro'") Then
                Pmsgbox.ShowMessage(1, "محل صدور فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox5.Focus()
                Frm_liste_shahrha.frm_name = "Form_etelate_persnel_sodor"
                Frm_liste_shahrha.ShowDialog()
                Frm_liste_shahrha.Dispose()

                Exit Sub
            End If
            ' Any other SqlException is shown as the raw server message, and the form is left as
            ' it is.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        ' Clears the form only after the write and the FrmFlag cleanup have both succeeded.
        reset_p()


    End Sub

End Class
