' Validates the form's entries and then saves one p_jadvale_maliati row. It inserts a new row, or
' it updates the row whose code_makhfi is typed in TextboxX_chekadAll3. The checks run in a fixed
' order, and any failure focuses the box at fault and exits before anything is written. Every
' query is limited to the current set_data scope (code_a, code_sh, code_b, code_da, code_dy). The
' two uniqueness checks run a second time after the user confirms. A successful write clears the
' form's FrmFlag entry, refreshes through reset_jadvale_maliati and moves the grid to its last
' row.
Imports calriro.CHECKAD
Imports Chekad.MyRecord
Imports Chekad.clsFunction
Imports Chekad.Pmessageboxs
Imports Chekad.modGeneral
Imports Chekad.Plus_Function
Imports Chekad.CalendarPage
Imports Bravara
Imports DevComponents.DotNetBar2
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    Private Sub sabt_jadvale_maliati()


        ' When an existing row is being edited and the tarikh_ejra box is blank, the stored
        ' tarikh_ejra is loaded into it, so the date checks below always have a value to test.
        If TextboxX_chekadAll3.Text <> "" And TextBoxX27.Text = "" Then

            TextBoxX27.Text = Trim(objDbfunctions.FunQry("select tarikh_ejra FROM p_jadvale_maliati where code_makhfi ='" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.String).ToString)
        End If
        Dim DataTable As New DataTable
        ' A False result from controle_tarikh_system rejects the date. Focus returns to the box
        ' and nothing is saved.
        If Not DateFunction.controle_tarikh_system(Trim(TextBoxX27.Text), "اجرا") Then
            TextBoxX27.Focus()
            Exit Sub
        End If
        ' The issue date must convert to a real Gregorian date through shamsi_to_miliadi.tabdil.
        ' Otherwise the user is asked to re-enter it.
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextboxX_chekadAll27.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ صدور را صحیح وارد نمائید", "خطا")
            TextboxX_chekadAll27.SelectAll()
            TextboxX_chekadAll27.Focus()
            Exit Sub
        End If
        ' The year and month are cut from fixed positions, so the text must be in yyyy/mm/dd form.
        ' For example, "1402/05/10" gives year 1402 and month 5. A True result from
        ' in_Etelate_mahane stops the save.
        If in_Etelate_mahane(0, Val(Mid(TextboxX_chekadAll27.Text, 1, 4)), Val(Mid(TextboxX_chekadAll27.Text, 6, 2)), True, "") Then
            TextboxX_chekadAll27.Focus()
            Exit Sub
        End If

        ' This is a plain string comparison. It orders dates correctly only because both sides use
        ' the same zero-padded format. For example, "1402/05/10" > "1402/04/30" is True, so a date
        ' after today's server date is rejected.
        If Trim(TextboxX_chekadAll27.Text) > MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
            Pmsgbox.ShowMessage(1, "تاریخ صدور از تاریخ روز بزرگتر می باشد", "خطا", , , , MessageBoxOptions.RightAlign)
            TextboxX_chekadAll27.SelectAll()
            TextboxX_chekadAll27.Focus()
            Exit Sub
        End If
        ' The save is rejected if any other row of the same group already has a tarikh_sodor on or
        ' after the entered one, so issue dates must rise strictly within a group. For a new
        ' entry, Val("") is 0, so only rows with code_makhfi '0' are excluded.
        DataTable = objDbfunctions.FunQry("SELECT tarikh_sodor FROM p_jadvale_maliati where tarikh_sodor >=N'" & Replace(Trim(TextboxX_chekadAll27.Text), "'", "''") & "'and code_gorohe_maliati='" & Val(TextBoxX21.Text) & "' and code_makhfi <> '" & Val(TextboxX_chekadAll3.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If DataTable.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند از تاریخ آخرین صدور کمتر یا مساوی  ثبت شود", "خطا")
            TextboxX_chekadAll27.SelectAll()
            TextboxX_chekadAll27.Focus()
            Exit Sub
        End If
        Dim tarikh_shoro_doreh As String = ""
        ' The start date of the current financial period is read from sal_mali. If no row is
        ' found, tarikh_shoro_doreh stays empty. No string compares less than "", so the period
        ' check below then never fires.
        DataTable = objDbfunctions.FunQry(" select shoro from sal_mali where code='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If DataTable.Rows.Count > 0 Then
            tarikh_shoro_doreh = Trim(DataTable.Rows(0).Item(0).ToString)
        End If

        If Trim(TextBoxX27.Text) < tarikh_shoro_doreh Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرا از تاریخ شروع دوره کوچکتر می باشد", "خطا")
            TextBoxX27.Focus()
            Exit Sub
        End If

        ' tarikh_ejra must be unique within the tax group. When editing, the row's own code_makhfi
        ' is excluded so it does not clash with itself.
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            DataTable = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_jadvale_maliati where tarikh_ejra ='" & Replace(Trim(TextBoxX27.Text), "'", "''") & "'  and code_gorohe_maliati='" & Val(TextBoxX21.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        Else
            DataTable = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_jadvale_maliati where tarikh_ejra ='" & Replace(Trim(TextBoxX27.Text), "'", "''") & "' and code_gorohe_maliati='" & Val(TextBoxX21.Text) & "' and code_makhfi <> '" & Val(TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        End If
        If DataTable.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرا مورد نظر قبلا ثبت شده است", "خطا")
            TextBoxX27.Focus()
            Exit Sub
        End If

        If Trim(TextBoxX22.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام جدول را وارد نمائید", "خطا")
            TextBoxX22.Focus()
            Exit Sub
        End If
        ' name_jadval uniqueness is checked across the whole scope, not per group.
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            DataTable = objDbfunctions.FunQry("SELECT name_jadval FROM p_jadvale_maliati where name_jadval =N'" & Replace(Trim(TextBoxX22.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        Else
            DataTable = objDbfunctions.FunQry("SELECT name_jadval FROM p_jadvale_maliati where name_jadval =N'" & Replace(Trim(TextBoxX22.Text), "'", "''") & "' and code_makhfi <> '" & Val(TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        End If
        If DataTable.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام جدول مورد نظر قبلا ثبت شده است", "خطا")
            TextBoxX22.Focus()
            Exit Sub
        End If

        ' Val returns 0 for blank or non-numeric text, so both cases are treated as "no group
        ' chosen".
        If Val(TextBoxX21.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا گروه مالیاتی را انتخاب نمائید", "خطا")
            TextBoxX21.Focus()
            Exit Sub
        End If

        ' The group must still exist. The message chosen depends only on whether TextBoxX26 holds
        ' text.
        DataTable = objDbfunctions.FunQry(" select code_gorohe_maliati from p_gorohe_maliati where code_gorohe_maliati='" & Val(TextBoxX21.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If DataTable.Rows.Count < 1 Then
            If Trim(TextBoxX26.Text) <> "" Then
                Pmsgbox.ShowMessage(1, "گروه مالیاتی " & Val(TextBoxX21.Text) & " توسط کاربر دیگری حذف شده است", "خطا")
                TextBoxX21.Focus()
                Exit Sub
            Else
                Pmsgbox.ShowMessage(1, "گروه مالیاتی " & Val(TextBoxX21.Text) & " موجود نمی باشد", "خطا")
                TextBoxX21.Focus()
                Exit Sub
            End If

        End If

        ' At least one p_jadval_peyvastmaliat row must exist for this code_makhfi. If none exists,
        ' the stored row gets flag '1' and sabt '0'. Focus then moves to ButtonX1 and Enter and
        ' End keystrokes are queued, and the method exits.
        DataTable = objDbfunctions.FunQry(" select code_peyvast from p_jadval_peyvastmaliat where code_makhfi='" & Val(TextboxX_chekadAll3.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If DataTable.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا جدول پیوست را تکمیل نمائید", "خطا")
            DataTable = objDbfunctions.FunQry(" update p_jadvale_maliati set flag ='1' , sabt ='0' where code_makhfi='" & Val(TextboxX_chekadAll3.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            ButtonX1.Focus()
            SendKeys.Send("{Enter}")
            SendKeys.Send("{End}")
            Exit Sub
        End If

        ' Answering No leaves the database untouched.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' These are the same uniqueness checks as above, repeated after the dialog. A matching row
        ' saved while the confirmation was open is still caught before the write.
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            DataTable = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_jadvale_maliati where tarikh_ejra ='" & Replace(Trim(TextBoxX27.Text), "'", "''") & "'  and code_gorohe_maliati='" & Val(TextBoxX21.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        Else
            DataTable = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_jadvale_maliati where tarikh_ejra ='" & Replace(Trim(TextBoxX27.Text), "'", "''") & "' and code_gorohe_maliati='" & Val(TextBoxX21.Text) & "' and code_makhfi <> '" & Val(TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        End If
        If DataTable.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرا مورد نظر قبلا ثبت شده است", "خطا")
            TextBoxX27.Focus()
            Exit Sub
        End If

        If Trim(TextboxX_chekadAll3.Text) = "" Then

            DataTable = objDbfunctions.FunQry("SELECT name_jadval FROM p_jadvale_maliati where name_jadval =N'" & Replace(Trim(TextBoxX22.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
        Else

            DataTable = objDbfunctions.FunQry("SELECT name_jadval FROM p_jadvale_maliati where name_jadval =N'" & Replace(Trim(TextBoxX22.Text), "'", "''") & "' and code_makhfi <> '" & Val(TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        End If
        If DataTable.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام جدول مورد نظر قبلا ثبت شده است", "خطا")
            TextBoxX22.Focus()
            Exit Sub
        End If



        ' An empty box gives 0. Whether a row with this code_makhfi exists decides between the
        ' INSERT and the UPDATE.
        Dim code_makhfi As Integer
        code_makhfi = CInt(Val(TextboxX_chekadAll3.Text))
        DataTable = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_jadvale_maliati where code_makhfi ='" & code_makhfi & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        ' Both branches share this command object and the connection returned by
        ' ClsFunction.setcon.
        Dim comand As New SqlClient.SqlCommand
        comand.Connection = ClsFunction.setcon()
        If DataTable.Rows.Count < 1 Then


            ' A fresh key comes from max_code_makhfi only when the box is blank. If the box holds
            ' a code that no longer has a row, that same code is reused for the insert.
            If Trim(TextboxX_chekadAll3.Text) = "" Then code_makhfi = max_code_makhfi(set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
            comand.CommandText = "insert into p_jadvale_maliati( tarikh_ejra, name_jadval, code_gorohe_maliati, sabt,code_makhfi,flag,tarikh_sodor" & _
            " ,  code_a, code_sh, code_b, code_da, code_dy)" & _
                                        "values(@tarikh_ejra,@name_jadval,@code_gorohe_maliati,@sabt,@code_makhfi,@flag,@tarikh_sodor " & _
                                           ",  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

            ' The key and scope parameters are added only for the insert. The update puts them in
            ' its WHERE text instead.
            comand.Parameters.AddWithValue("@code_makhfi", code_makhfi)


            comand.Parameters.AddWithValue("@code_a", set_data.code_a)
            comand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            comand.Parameters.AddWithValue("@code_b", set_data.code_b)
            comand.Parameters.AddWithValue("@code_da", set_data.code_da)
            comand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else
            comand.CommandText = " update p_jadvale_maliati set tarikh_ejra=@tarikh_ejra,name_jadval=@name_jadval,code_gorohe_maliati=@code_gorohe_maliati,sabt=@sabt,flag=@flag,tarikh_sodor=@tarikh_sodor where code_makhfi='" & Val(TextboxX_chekadAll3.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

        End If

        ' These parameters are common to both statements. sabt 1 and flag 0 are the reverse of the
        ' pair written when the attachment rows are missing.
        comand.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBoxX27.Text))
        comand.Parameters.AddWithValue("@name_jadval", Trim(TextBoxX22.Text))
        comand.Parameters.AddWithValue("@code_gorohe_maliati", Val(TextBoxX21.Text))
        comand.Parameters.AddWithValue("@sabt", 1)
        comand.Parameters.AddWithValue("@flag", 0)
        comand.Parameters.AddWithValue("@tarikh_sodor", Trim(TextboxX_chekadAll27.Text))
        Try
            comand.ExecuteNonQuery()

            ' After a successful write, the FrmFlag row is removed. That row matches this form's
            ' name with "_4", the current user, salmali '0' and the code typed in the box, which
            ' is 0 for a new entry.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_4'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll3.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        Catch ex As Exception
            ' This reset of flag and sabt runs on every failure, before the exception is
            ' classified.
            DataTable = objDbfunctions.FunQry(" update p_jadvale_maliati set flag ='0' , sabt ='1' where code_makhfi='" & Val(TextboxX_chekadAll3.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            ' This test matches the server's exact message text and constraint name. Any change to
            ' that text means the group dialog is not shown. Other exceptions show their message
            ' and end the save without refreshing the list below.
            If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_jadvale_maliati_p_gorohe_maliati'. The conflict occurred in database 'Chekad'") <> 0 Then
                Pmsgbox.ShowMessage(1, "گروه مالیاتی فوق توسط کاربر دیگری حذف شده است", "خطا")
                ' The group form opens modally with frm_name set and is disposed when it closes.
                ' Execution then falls through to the refresh below instead of exiting.
                My.Forms.F1_Frm_goroh_maliati.frm_name = "Form_Etelaate_maliat"
                My.Forms.F1_Frm_goroh_maliati.ShowDialog()
                My.Forms.F1_Frm_goroh_maliati.Dispose()
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا")
                Exit Sub
            End If
        End Try

        ' The refresh runs after a successful write and after the foreign-key case only.
        reset_jadvale_maliati()
        Try
            ' The last grid row becomes current and its highlight is cleared. With an empty grid
            ' the index is -1, which throws, and the empty Catch ignores it.
            DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(0)
            DataGridView2.CurrentCell.Selected = False

        Catch ex As Exception


        End Try


    End Sub
End Class
