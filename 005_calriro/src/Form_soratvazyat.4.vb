' Loads a soratVazyat1 record by the number typed in TextBox1 while keeping a per-user lock on it.
' First, the number the form last held in id is released: its id column is reset to '0' and this
' user's FrmFlag row is deleted. Next, FrmFlagShow is checked for another user holding the new
' number, and only then is a FrmFlag row inserted and the record's id column set to '1'. Every
' query is narrowed by the same salmali, code_a, code_sh, code_b, code_da and code_dy values from
' set_data. TextBox1_TextChanged checks the number and then drives this whole sequence on each
' edit.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    Sub db_show_k()
        Try
            ' id holds the number the form last locked, so releasing only when it differs keeps
            ' the lock when the same number is reloaded. Because id is set to 0 after a release, a
            ' zero id still runs the update and delete, which then match code_s and code 0.
            If id <> Val(TextBox1.Text) Then
                Dim cmd_flag_u As New SqlCommand
                cmd_flag_u.Connection = set_data.con
                cmd_flag_u.CommandText = " update soratVazyat1 set id='0' where code_s='" & id & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                cmd_flag_u.CommandType = CommandType.Text
                cmd_flag_u.ExecuteNonQuery()
                objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code =" & id & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                id = 0

            End If
            Dim dt_flag As DataTable = New DataTable
            ' Only rows whose CodeKarbar differs from the current user count as a conflict, so
            ' this user's own flag never blocks them.
            dt_flag = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Name.Trim & "'  and CodeKarbar <>" & set_data.code & " and code =" & Val(TextBox1.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt_flag.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " برگه شماره " & TextBox1.Text & " توسط کاربر " & dt_flag.Rows(0)("NameKarbar").ToString.Trim & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                ' On a conflict nothing is inserted and id keeps whatever value it had above. The
                ' caret is moved to the end of TextBox1 so the user can retype.
                Call reset()
                Me.ActiveControl = TextBox1
                TextBox1.SelectionStart = Len(TextBox1.Text)
                Exit Sub
            End If
            ' An empty or zero TextBox1 gives Val 0, so the insert is skipped and no flag row is
            ' written.
            If Val(TextBox1.Text) > 0 Then
                objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Name.Trim & "','" & TextBox1.Text.Trim.Replace("'", "''") & "','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
            End If


            Dim dt As DataTable
            ' name_h comes from a correlated subquery: the first code_hasab row whose salmali and
            ' code_g through code_dy match the record, or NULL when none match.
            dt = objDbfunctions.FunQry(" select RSanad,sharh,IdSanad,code_s,date_s,code_h,code_g,code_k,code_m,code_t,code_t2,(select top(1) name_m from code_hasab  where a.salmali=salmali and  a.code_g=code_g and  a.code_k=code_k and  a.code_m=code_m and  a.code_t=code_t and  a.code_t2=code_t2 and  a.code_a=code_a and  a.code_sh=code_sh and  a.code_b=code_b and  a.code_da=code_da and  a.code_dy=code_dy  ) as name_h ,noe_kala,noe_moamele,mab_peyman from soratVazyat1 as a where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


            ' id is set before the row count is checked, so a number with no record is still
            ' remembered and released on the next change.
            id = Val(TextBox1.Text)


            Dim cmd_flag As New SqlCommand
            cmd_flag.Connection = set_data.con
            cmd_flag.CommandText = " update soratVazyat1 set id='1' where code_s=@code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
            cmd_flag.Parameters.AddWithValue("@code_s", TextBox1.Text)
            cmd_flag.CommandType = CommandType.Text
            cmd_flag.ExecuteNonQuery()
            ' Exit Try leaves only this first block; the enabling block below still runs.
            If dt.Rows.Count = 0 Then
                Call reset()
                Exit Try
            End If
            TextBox1.Text = Trim(dt.Rows(0)("code_s").ToString)
            TextBox2.Text = Trim(dt.Rows(0)("date_s").ToString)
            TextBox3.Text = Trim(dt.Rows(0)("sharh").ToString)
            TIdBank.Text = Trim(dt.Rows(0)("code_h").ToString)
            TNameBank.Text = Trim(dt.Rows(0)("name_h").ToString)
            t4.Text = Val(dt.Rows(0)("IdSanad").ToString)
            g1 = Val(dt.Rows(0)("code_g").ToString)
            k1 = Val(dt.Rows(0)("code_k").ToString)
            m1 = Val(dt.Rows(0)("code_m").ToString)
            t1 = Val(dt.Rows(0)("code_t").ToString)
            t2 = Val(dt.Rows(0)("code_t2").ToString)
            TextBoxX4.Text = Trim(dt.Rows(0)("mab_peyman").ToString)
            ComboBox19.SelectedItem = Trim(dt.Rows(0)("noe_kala").ToString)
            ComboBox1.SelectedItem = Trim(dt.Rows(0)("noe_moamele").ToString)
            RSanad = 0
            db_show()
        Catch ex As Exception

        End Try
        Try
            ' t4 holds IdSanad filled through Val, so any loaded record gives at least "0". For
            ' example, IdSanad 0 sets t4 to "0", which is non-blank, so that record's fields are
            ' disabled. Editing stays enabled only while t4 is blank.
            If t4.Text.Trim <> "" Then
                TextBox2.Enabled = False
                TextBoxX4.Enabled = False
                TIdBank.Enabled = False
                ComboBox19.Enabled = False
                ComboBox1.Enabled = False
                TextBox3.Enabled = False
            Else
                TextBox2.Enabled = True
                TextBoxX4.Enabled = True
                TIdBank.Enabled = True
                ComboBox19.Enabled = True
                ComboBox1.Enabled = True
                TextBox3.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The literal "1" skips the max_cod comparison, so sheet 1 is accepted even when max_cod
        ' returns less than 1.
        If (Trim(TextBox1.Text) <> "") And (Trim(TextBox1.Text) <> "1") Then
            If Val(TextBox1.Text) > (max_cod()) Then
                Pmsgbox.ShowMessage(1, "شماره برگه مورد نظر بزرگتر از آخرین برگه می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                ' Assigning a different Text raises TextChanged again, so this handler re-enters
                ' with an empty box, skips both checks and calls db_show_k with number 0.
                TextBox1.Text = ""
            Else

            End If
        End If

        ' Val reads only leading digits, so text such as "abc" gives 0 and is rejected here
        ' together with zero and negative numbers.
        If (Val(TextBox1.Text) <= 0) And (Trim(TextBox1.Text) <> "") Then
            TextBox1.Text = ""
            Pmsgbox.ShowMessage(1, "شماره برگه کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        End If
        ' db_show_k runs on every change, including an emptied box, so the previously held lock is
        ' released even when the user clears the number.
        db_show_k()
        ListBox1.Items.Clear()
    End Sub

End Class
