' Handles deleting a city record and switching the form's controls between view, edit and
' new-entry modes for the country, province and city panels. A city in p_shahr is keyed by the
' country code in TextboxX_fensaroAll10, the province code in TextboxX_fensaroAll11 and the city
' code in TextboxX_fensaroAll6. delete_shahr checks that a code was entered and that the row
' exists, then uses delet_shahr_chek to block deletion while personnel, address or education rows
' still point at the city. The set_sabt_* methods read the sabt and flag columns and pick a
' control layout from them. edit_keshvar checks FrmFlagShow for another user, writes its own
' FrmFlag row and marks the country with flag=1 before opening the fields for editing. Several
' methods share the class-level dt table, so each call overwrites the previous result.
Partial Public Class A_Frm_Shahr
    Inherits System.Windows.Forms.Form

    '------------------------  delet_shahr_chek
    Private Function delet_shahr_chek() As Boolean
        ' Flag becomes True only when no referencing row is found; the early Exit Function returns
        ' the Boolean default, False.
        Dim Flag As Boolean = False
        Dim dt As New DataTable
        Dim qry As String = ""
        ' Val turns each text box into a number, so "12a" becomes 12 and text that is not a number
        ' becomes 0. The union covers four kinds of reference: city of issue and city of birth in
        ' p_etlate_persnel, plus p_ep_adres and p_ep_tahsilat.
        qry = "SELECT code_p FROM p_etlate_persnel where code_shahr_sodor='" & Val(TextboxX_fensaroAll6.Text) & "' and code_ostan_sodor ='" & Val(TextboxX_fensaroAll11.Text) & "' and code_keshvar_sodor = '" & Val(TextboxX_fensaroAll10.Text) & "'"
        qry += " union SELECT code_p FROM p_etlate_persnel where code_shahr_tavalod='" & Val(TextboxX_fensaroAll6.Text) & "' and code_ostan_tavalod ='" & Val(TextboxX_fensaroAll11.Text) & "' and code_keshvar_tavalod = '" & Val(TextboxX_fensaroAll10.Text) & "' "
        qry += " union SELECT code_p FROM p_ep_adres where code_shahr='" & Val(TextboxX_fensaroAll6.Text) & "' and code_ostan='" & Val(TextboxX_fensaroAll11.Text) & "' and code_keshvar = '" & Val(TextboxX_fensaroAll10.Text) & "' "
        qry += " union SELECT code_p FROM p_ep_tahsilat where code_shahr='" & Val(TextboxX_fensaroAll6.Text) & "' and code_ostan='" & Val(TextboxX_fensaroAll11.Text) & "' and code_keshvar = '" & Val(TextboxX_fensaroAll10.Text) & "' "
        If qry <> "" Then
            dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            ' A single row is enough to show the city is in use, so the method shows the error and
            ' returns False.
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        Flag = True
        Return Flag
    End Function
    '------------------------delet_shahr
    Private Sub delete_shahr()

        ' A blank city code stops the delete, shows a prompt and puts the focus back in the code
        ' box.
        If Trim(TextboxX_fensaroAll6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll6.Focus()
            Exit Sub
        End If
        ' Checks that the row exists, using the same three-part key as the delete; if it is
        ' missing, the message shows the numeric value Val produced.
        dt = objDbfunctions.FunQry("SELECT code_shahr FROM p_shahr where code_shahr='" & Val(TextboxX_fensaroAll6.Text) & "' and code_ostan ='" & Val(TextboxX_fensaroAll11.Text) & "' and code_keshvar = '" & Val(TextboxX_fensaroAll10.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextboxX_fensaroAll6.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The reference check runs before the confirmation prompt and again after it, so
        ' references added while the dialog was open still block the delete.
        If delet_shahr_chek() = False Then Exit Sub
        Dim r As New DialogResult
        r = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly)
        If r = Windows.Forms.DialogResult.No Then Exit Sub
        If delet_shahr_chek() = False Then Exit Sub
        Try
            ' If the delete throws, the same "in use" message is shown. reset_shahr runs only
            ' after the delete succeeds.
            objDbfunctions.FunQry("delete from p_shahr where code_shahr='" & Val(TextboxX_fensaroAll6.Text) & "' and code_ostan ='" & Val(TextboxX_fensaroAll11.Text) & "' and code_keshvar = '" & Val(TextboxX_fensaroAll10.Text) & "' ", ClsFunction.DataType.DataTable)
            Call reset_shahr()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly)
        End Try

    End Sub
    '------------------------
    Private Sub set_sabt_edit_keshvar()
        ' Edit layout for a country: the code box is locked so the key cannot change, the name
        ' fields open, Save and Delete are enabled, and New and Edit are disabled.
        TextboxX_fensaroAll1.Enabled = False
        SaveToolStripButton.Enabled = True
        DeleteToolStripButton.Enabled = True
        NewToolStripButton.Enabled = False
        EditToolStripButton.Enabled = False
        TextboxX_fensaroAll2.Enabled = True
        TextboxX_fensaroAll3.Enabled = True
    End Sub
    Private Sub set_sabt_keshvar()
        ' If sabt or flag is true, the form shows view mode with only Edit and New available. If
        ' both are false, it switches to edit mode. If no row exists, it sets up entry of a new
        ' country with Delete and Edit off.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_keshvar where code_keshvar ='" & Val(TextboxX_fensaroAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_fensaroAll1.Enabled = True
                TextboxX_fensaroAll2.Enabled = False
                TextboxX_fensaroAll3.Enabled = False
                SaveToolStripButton.Enabled = False
                DeleteToolStripButton.Enabled = False
                EditToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit_keshvar()
            End If
        Else
            TextboxX_fensaroAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            DeleteToolStripButton.Enabled = False
            EditToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextboxX_fensaroAll2.Enabled = True
            TextboxX_fensaroAll3.Enabled = True

        End If
    End Sub
    Private Sub set_sabt_edit_ostan()
        ' Edit layout for a province: both key boxes are locked (country in 10, province in 4) and
        ' only the name box in 5 opens.
        TextboxX_fensaroAll10.Enabled = False : TextboxX_fensaroAll4.Enabled = False

        SaveToolStripButton.Enabled = True
        NewToolStripButton.Enabled = False
        DeleteToolStripButton.Enabled = True
        EditToolStripButton.Enabled = False
        TextboxX_fensaroAll5.Enabled = True
    End Sub
    Private Sub set_sabt_ostan()
        ' Same three-way choice as set_sabt_keshvar, but the province is looked up by its code
        ' together with its country code.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_ostan where code_ostan ='" & Val(TextboxX_fensaroAll4.Text) & "' and code_keshvar= '" & Val(TextboxX_fensaroAll10.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_fensaroAll10.Enabled = True : TextboxX_fensaroAll4.Enabled = True
                TextboxX_fensaroAll5.Enabled = False
                SaveToolStripButton.Enabled = False
                DeleteToolStripButton.Enabled = False
                EditToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit_ostan()
            End If
        Else
            TextboxX_fensaroAll10.Enabled = True : TextboxX_fensaroAll4.Enabled = True
            SaveToolStripButton.Enabled = True
            DeleteToolStripButton.Enabled = False
            EditToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextboxX_fensaroAll5.Enabled = True
        End If
    End Sub
    Private Sub set_sabt_edit_shahr()

        ' Edit layout for a city: the province and city key boxes are locked while the detail
        ' boxes 7, 13 and 8 open. Delete is decided separately below.
        TextboxX_fensaroAll11.Enabled = False
        TextboxX_fensaroAll6.Enabled = False
        TextboxX_fensaroAll7.Enabled = True : TextboxX_fensaroAll13.Enabled = True : TextboxX_fensaroAll8.Enabled = True
        SaveToolStripButton.Enabled = True : TextboxX_fensaroAll3.Enabled = True
        NewToolStripButton.Enabled = False
        EditToolStripButton.Enabled = False
        '-------------delete
        Dim kelid_shahr As String = Trim(TextboxX_fensaroAll10.Text) & "~" & Trim(TextboxX_fensaroAll11.Text) & "~" & Trim(TextboxX_fensaroAll6.Text)
        kelid_shahr = kelid_shahr.Replace("'", "''")
        Dim qry As String
        qry = "select code_keshvar as code_keshvar from p_ep_adres where cast(code_keshvar as nvarchar(200))+'~'+cast(code_ostan as nvarchar(200))+'~'+cast(code_shahr as nvarchar(200))=N'" & kelid_shahr & "' "
        qry = qry & "union select code_keshvar as code_keshvar from p_ep_tahsilat where cast(code_keshvar as nvarchar(200))+'~'+cast(code_ostan as nvarchar(200))+'~'+cast(code_shahr as nvarchar(200))=N'" & kelid_shahr & "' "
        qry = qry & "union select code_keshvar_sodor as code_keshvar from p_etlate_persnel where cast(code_keshvar_sodor as nvarchar(200))+'~'+cast(code_ostan_sodor as nvarchar(200))+'~'+cast(code_shahr_sodor as nvarchar(200))=N'" & kelid_shahr & "' "
        qry = qry & "union select code_keshvar_tavalod as code_keshvar from p_etlate_persnel where cast(code_keshvar_tavalod as nvarchar(200))+'~'+cast(code_ostan_tavalod as nvarchar(200))+'~'+cast(code_shahr_tavalod as nvarchar(200))=N'" & kelid_shahr & "' "
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
        ' Delete is enabled only when no table references the city; otherwise it keeps whatever
        ' state it had before this method ran.
        If dt.Rows.Count < 1 Then
            DeleteToolStripButton.Enabled = True
        End If
    End Sub
    Private Sub set_sabt_shahr()
        ' Same three-way choice for a city, keyed by city, province and country. In view mode, the
        ' two key boxes stay open so another code can be looked up.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_shahr where code_shahr = '" & Val(TextboxX_fensaroAll6.Text) & "' and code_ostan ='" & Val(TextboxX_fensaroAll11.Text) & "' and code_keshvar= '" & Val(TextboxX_fensaroAll10.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_fensaroAll11.Enabled = True
                TextboxX_fensaroAll6.Enabled = True
                TextboxX_fensaroAll7.Enabled = False : TextboxX_fensaroAll13.Enabled = False : TextboxX_fensaroAll8.Enabled = False
                SaveToolStripButton.Enabled = False
                NewToolStripButton.Enabled = True
                DeleteToolStripButton.Enabled = False
                EditToolStripButton.Enabled = True
            Else
                set_sabt_edit_shahr()
            End If
        Else
            ' No matching city row, so all boxes and Save open for a new entry, while Delete and
            ' Edit stay off.
            SaveToolStripButton.Enabled = True
            DeleteToolStripButton.Enabled = False
            EditToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextboxX_fensaroAll11.Enabled = True
            TextboxX_fensaroAll6.Enabled = True
            TextboxX_fensaroAll7.Enabled = True : TextboxX_fensaroAll13.Enabled = True : TextboxX_fensaroAll8.Enabled = True

        End If
    End Sub
    '-----------------------------------------------------------------
    Private Sub edit_keshvar()

        ' A blank country code stops the edit and returns the focus to the code box.
        If Trim(TextboxX_fensaroAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll1.Focus()
            Exit Sub
        End If
        ' If the row is gone by the time Edit is pressed, the user is told another user deleted it
        ' and the country panel is reset.
        dt = objDbfunctions.FunQry("SELECT code_keshvar FROM p_keshvar where code_keshvar ='" & Val(TextboxX_fensaroAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly)
            Call reset_keshvar()
            Exit Sub
        End If

        ' A FrmFlagShow row for this form's name plus "_1", a different CodeKarbar, the same code,
        ' salmali '0' and the same code_a through code_dy values means another user has this
        ' country open. That user's NameKarbar is shown in the message.
        dt = objDbfunctions.FunQry_SYS(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim() & "_1'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString()) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' If MyRecord.Edit_Enable returns False for p_keshvar and this code, the edit ends here.
        If MyRecord.Edit_Enable("p_keshvar", Trim(TextboxX_fensaroAll1.Text), True) = False Then
            Exit Sub
        End If

        ' Choosing No at the confirmation leaves the record untouched.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The Edit_Enable check and the open-by-another-user check both run again after the
        ' dialog, because either can change while the prompt waits.
        If MyRecord.Edit_Enable("p_keshvar", Trim(TextboxX_fensaroAll1.Text), True) = False Then Exit Sub

        dt = objDbfunctions.FunQry_SYS(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim() & "_1'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString()) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(MessageBoxOptions.RightAlign, MessageBoxOptions), MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Records this user's own row in FrmFlag with the same form name, code and context values
        ' that the check above filters on.
        objDbfunctions.FunQry_SYS(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim() & "_1','" & Val(TextboxX_fensaroAll1.Text) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

        ' Setting sabt=0 and flag=1 means a later set_sabt_keshvar call for this code finds flag
        ' true and shows the locked view layout.
        objDbfunctions.FunQry("update p_keshvar set sabt='0',flag='1' where code_keshvar='" & Val(TextboxX_fensaroAll1.Text) & "'" _
          , ClsFunction.DataType.DataTable)

        ' Only after the lock row and the update is the panel switched to edit mode, with the
        ' focus on the first name field.
        Call set_sabt_edit_keshvar()
        TextboxX_fensaroAll2.Focus()

    End Sub

End Class
