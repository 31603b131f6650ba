' Saves a city record and deletes country and province records for A_Frm_Shahr, reading codes and
' names from the form's text boxes. sabt_shahr validates the input, rejects duplicate city names,
' checks that the parent country and province still exist, asks for confirmation, then inserts
' into or updates p_shahr. Each delete routine checks that the record exists, asks Delete_Enable,
' asks the user, asks Delete_Enable again, then deletes. After a successful write, a FrmFlag row
' for the matching form section (_1 country, _2 province, _3 city) is removed through FunQry_sys
' and that section is reset. All routines reuse the form-level dt table for query results.
Imports System.Data.SqlClient

Imports fensaro
Imports Calriro


Partial Public Class A_Frm_Shahr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields feed sabt_shahr: 6 holds the city code, 7 the value saved as
    ''' pish_shomare_shahr, 11 the province code and 13 the value saved as Masafat; the country code
    ''' comes from TextboxX_chekadAll10.
    ''' </summary>
    Friend WithEvents TextboxX_chekadAll7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll11 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll13 As fensaro.TextboxX_fensaroAll


    ''' <summary>
    ''' Validation steps run in order and each failure shows a message, focuses the offending field
    ''' and exits, so nothing is written until every check passes.
    ''' </summary>
    Private Sub sabt_shahr()

        If Trim(TextboxX_chekadAll11.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد استان را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll11.Focus()
            Exit Sub
        End If


        ' An empty TextBoxX7 is treated as the sign that the typed province code matched no
        ' province, so the message reports the code as missing.
        If Trim(TextBoxX7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد استان " & Val(TextboxX_chekadAll11.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll11.Focus()
            Exit Sub
        End If

        If Trim(TextboxX_chekadAll8.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام شهر را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll8.Focus()
            Exit Sub
        End If

        ' The duplicate check excludes the current code_shahr, so re-saving a city under its own
        ' name passes while another city with the same name in the same country and province is
        ' rejected; apostrophes in the name are doubled to keep the literal intact.
        dt = objDbfunctions.FunQry("SELECT name_shahr FROM p_shahr where code_keshvar ='" & Val(TextboxX_chekadAll10.Text) & "' and code_ostan =N'" & Val(TextboxX_chekadAll11.Text) & "' and name_shahr = N'" & Replace(Trim(TextboxX_chekadAll8.Text), "'", "''") & "' and code_shahr <> '" & Val(TextboxX_chekadAll6.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "شهر مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll8.Focus()
            Exit Sub
        End If

        ' Both parents are re-read from the database, so a country or province removed elsewhere
        ' after the form loaded stops the save here rather than at the insert.
        dt = objDbfunctions.FunQry("SELECT code_keshvar FROM p_keshvar where code_keshvar ='" & Val(TextboxX_chekadAll10.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کشور مورد نظر توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll8.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT code_ostan FROM p_ostan where code_ostan ='" & Val(TextboxX_chekadAll11.Text) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "استان مورد نظر توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll8.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The duplicate-name check is repeated after the confirmation dialog, so a matching city
        ' saved while the dialog was open is still caught.
        dt = objDbfunctions.FunQry("SELECT name_shahr FROM p_shahr where code_keshvar ='" & Val(TextboxX_chekadAll10.Text) & "' and code_ostan =N'" & Val(TextboxX_chekadAll11.Text) & "' and name_shahr = N'" & Replace(Trim(TextboxX_chekadAll8.Text), "'", "''") & "' and code_shahr <> '" & Val(TextboxX_chekadAll6.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "شهر مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll8.Focus()
            Exit Sub
        End If

        Dim code_shahr As Integer
        ' Val turns a blank or non-numeric code into 0, so CInt never fails here; a blank field
        ' gives code_shahr = 0 until it is replaced below.
        code_shahr = CInt(Val(TextboxX_chekadAll6.Text))
        ' Whether a row with this country, province and city code exists decides insert versus
        ' update: for example, code 12 with no row is inserted as 12, while an existing 12 is
        ' updated in place.
        dt = objDbfunctions.FunQry("SELECT code_shahr FROM p_shahr where code_shahr ='" & Val(TextboxX_chekadAll6.Text) & "' and code_ostan = '" & Val(TextboxX_chekadAll11.Text) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' ", ClsFunction.DataType.DataTable)

        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            ' A code is generated only when the field is blank; a typed code with no matching row
            ' is inserted as typed.
            If Trim(TextboxX_chekadAll6.Text) = "" Then
                code_shahr = max_code_shahr()
            End If
            ' Only the insert sets the three key columns; the update keeps them in its WHERE
            ' clause, so the parameters added below are the ones both branches share.
            cmd.CommandText = "insert into p_shahr (code_keshvar,code_ostan,code_shahr,name_shahr,pish_shomare_shahr,sabt,flag,Masafat)values(@code_keshvar,@code_ostan,@code_shahr,@name_shahr,@pish_shomare_shahr,@sabt,@flag,@Masafat)"
            cmd.Parameters.AddWithValue("@code_keshvar", Val(TextboxX_chekadAll10.Text))
            cmd.Parameters.AddWithValue("@code_ostan", Val(TextboxX_chekadAll11.Text))
            cmd.Parameters.AddWithValue("@code_shahr", code_shahr)


        Else
            cmd.CommandText = " update p_shahr set flag=@flag,name_shahr=@name_shahr,pish_shomare_shahr=@pish_shomare_shahr,sabt=@sabt,Masafat=@Masafat where code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' and code_ostan='" & Val(TextboxX_chekadAll11.Text) & "' and code_shahr = '" & Val(TextboxX_chekadAll6.Text) & "' "
        End If

        ' These parameters are added after the branch because both the insert and the update use
        ' them; sabt is always written as 1 and flag as 0, and a blank Masafat becomes 0 through
        ' Val.
        cmd.Parameters.AddWithValue("@name_shahr", Trim(TextboxX_chekadAll8.Text))
        cmd.Parameters.AddWithValue("@pish_shomare_shahr", Trim(TextboxX_chekadAll7.Text))
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@flag", 0)
        cmd.Parameters.AddWithValue("@Masafat", Val(TextboxX_chekadAll13.Text))


        Try
            cmd.ExecuteNonQuery()
            ' The FrmFlag row is removed only after ExecuteNonQuery succeeds, keyed on the form
            ' name with suffix _3, the current user, the typed code and the set_data context
            ' values.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll6.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        Catch ex As SqlException
            ' A foreign-key failure against p_ostan is recognised by matching the exact server
            ' message text, and is reported as the province having been removed; any other SQL
            ' error is shown as the raw message.
            If InStr(ex.Message, "statement conflicted with TABLE FOREIGN KEY constraint 'FK_p_shahr_p_ostan'. The conflict occurred in database 'Chekad', table 'p_ostan'") Then
                Pmsgbox.ShowMessage(1, "استان فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll11.Focus()
                Exit Sub
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll8.Focus()
                Exit Sub
            End If
        End Try

        ' The assigned code is announced only when the user left the code blank, since only then
        ' was it generated.
        If Trim(TextboxX_chekadAll6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & code_shahr & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

        reset_shahr()
        Try
            ' After the reset, the last grid row's first cell becomes current and is then
            ' deselected; an empty grid makes the row index -1 and the exception is swallowed.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' The country code comes from TextboxX_chekadAll1; Delete_Enable receives the trimmed code
    ''' itself, while delete_ostan passes a WHERE clause instead.
    ''' </summary>
    Private Sub delete_keshvar()

        If Trim(TextboxX_chekadAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT code_keshvar FROM p_keshvar where code_keshvar ='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextboxX_chekadAll1.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Delete_Enable("A_Frm_Shahr_kashvar", Trim(TextboxX_chekadAll1.Text)) = False Then
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Delete_Enable is asked again after the confirmation dialog, so a change made while the
        ' dialog was open still blocks the delete.
        If Delete_Enable("A_Frm_Shahr_kashvar", Trim(TextboxX_chekadAll1.Text)) = False Then
            Exit Sub
        End If
        Try
            ' Any exception from either statement is reported as the record being in use, and
            ' reset_keshvar runs only when both statements succeed.
            objDbfunctions.FunQry("delete from p_keshvar where code_keshvar='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            reset_keshvar()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' A province is identified by its own code in TextboxX_chekadAll4 together with the country
    ''' code in TextboxX_chekadAll10, so the same province code under another country is untouched.
    ''' </summary>
    Private Sub delete_ostan()

        If Trim(TextboxX_chekadAll4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll4.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT code_ostan FROM p_ostan where code_ostan ='" & Val(TextboxX_chekadAll4.Text) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextboxX_chekadAll4.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The same WHERE clause is passed to Delete_Enable before and after the confirmation, so
        ' the province is checked for use against the current data both times.
        If Delete_Enable("A_Frm_Shahr_ostan", " where code_ostan ='" & Val(TextboxX_chekadAll4.Text) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "'") = False Then
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If Delete_Enable("A_Frm_Shahr_ostan", " where code_ostan ='" & Val(TextboxX_chekadAll4.Text) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "'") = False Then
            Exit Sub
        End If
        Try
            objDbfunctions.FunQry("delete from p_ostan where code_ostan ='" & Val(TextboxX_chekadAll4.Text) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' ", ClsFunction.DataType.DataTable)
            ' The FrmFlag row removed here uses suffix _2 and the province code, mirroring the
            ' country and city sections.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll4.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            reset_ostan()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

End Class
