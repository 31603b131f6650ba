' Saves and deletes chart-of-accounts entries for the current fiscal year and the scope held in
' set_data (code_a, code_sh, code_b, code_da, code_dy), which every query here filters on. The
' Save button calls sabt_kol, which picks a save routine from the selected tab. For the
' Deh-versus-Sh levels it uses set_narmafzar.NoeMali to choose between two variants. sabt_Kala
' stores goods details for one detail account by updating or inserting a row keyed on the full
' account path. del_k removes a kol account only after checking that it exists and has no moein
' children.
Option Compare Text
Imports Fensaro
Imports Fensaro.modPublic
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    Private Sub sabt_Kala()
        Try
            ' Goods details apply only under one group: code_g 6 when NoeMali is 3, and code_g 7
            ' otherwise. For example, NoeMali=3 with code_g=7 makes the second clause true, so the
            ' method returns; NoeMali=1 with code_g=7 makes both clauses false, so it continues.
            If (set_narmafzar.NoeMali <> 3 And code_g <> 7) Or (set_narmafzar.NoeMali = 3 And code_g <> 6) Then
                Return
            End If

            Dim dtab_kala As New DataTable
            ' The lookup matches on the whole key: code_g through code_t2, the fiscal year and the
            ' five set_data scope codes. Finding a row chooses an update, and no row chooses an
            ' insert, so each account path holds at most one goods row from this method.
            dtab_kala = objDbfunctions.FunQry(" select * from tafsili_hasabKala where code_t2=" & code_t2 & "and code_t=" & code_t & "and code_m=" & code_m & "and code_k=" & code_k & " and code_g=" & code_g & " and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            If dtab_kala.Rows.Count > 0 Then

                ' Each text value is trimmed, and single quotes are doubled so they stay literal
                ' inside the N'...' strings. The WHERE clause repeats the lookup's key exactly.
                objDbfunctions.FunQry(" update  tafsili_hasabKala  set NameKala=N'" & CType(Form_tarif_hasab_Kala.t3, TextBox).Text.Trim().Replace("'", "''") & "',ShE=N'" & CType(Form_tarif_hasab_Kala.t4, TextBox).Text.Trim().Replace("'", "''") & "',ShO=N'" & CType(Form_tarif_hasab_Kala.t5, TextBox).Text.Trim().Replace("'", "''") & "',UnitCode=N'" & CStr(CType(Form_tarif_hasab_Kala.t6, TextBox).Tag.Trim).Replace("'", "''") & "',UnitName=N'" & CType(Form_tarif_hasab_Kala.t6, TextBox).Text.Trim().Replace("'", "''") & "',ArzeshAfzode=N'" & CType(Form_tarif_hasab_Kala.t7, TextBox).Text.Trim().Replace("'", "''") & "'  where code_t2=" & code_t2 & "and code_t=" & code_t & "and code_m=" & code_m & "and code_k=" & code_k & " and code_g=" & code_g & " and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Else
                Dim cmd_insert As New SqlClient.SqlCommand
                cmd_insert.Connection = ClsFunction.setcon

                ' The insert passes the same key columns and goods fields as parameters, so
                ' quoting is left to SqlCommand. It runs on the connection returned by
                ' ClsFunction.setcon.
                cmd_insert.CommandText = "insert into tafsili_hasabKala(salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, NameKala, ShE, ShO, UnitCode, UnitName, ArzeshAfzode)values(@salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @NameKala, @ShE, @ShO, @UnitCode, @UnitName, @ArzeshAfzode)"

                cmd_insert.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                cmd_insert.Parameters.AddWithValue("@code_g", code_g)
                cmd_insert.Parameters.AddWithValue("@code_k", code_k)
                cmd_insert.Parameters.AddWithValue("@code_m", code_m)
                cmd_insert.Parameters.AddWithValue("@code_t", code_t)
                cmd_insert.Parameters.AddWithValue("@code_t2", code_t2)

                cmd_insert.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd_insert.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd_insert.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd_insert.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd_insert.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                cmd_insert.Parameters.AddWithValue("@NameKala", CType(Form_tarif_hasab_Kala.t3, TextBox).Text.Trim())
                cmd_insert.Parameters.AddWithValue("@ShE", CType(Form_tarif_hasab_Kala.t4, TextBox).Text.Trim())
                cmd_insert.Parameters.AddWithValue("@ShO", CType(Form_tarif_hasab_Kala.t5, TextBox).Text.Trim())
                ' The unit code is read from the TextBox Tag and the unit name from its Text.
                cmd_insert.Parameters.AddWithValue("@UnitCode", CType(Form_tarif_hasab_Kala.t6, TextBox).Tag.Trim)
                cmd_insert.Parameters.AddWithValue("@UnitName", CType(Form_tarif_hasab_Kala.t6, TextBox).Text.Trim())
                cmd_insert.Parameters.AddWithValue("@ArzeshAfzode", CType(Form_tarif_hasab_Kala.t7, TextBox).Text.Trim())
                ' Only an insert failure is reported to the user. Errors from the lookup or update
                ' land in the outer handler, which shows nothing.
                Try
                    cmd_insert.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub sabt_kol()
        Try
            ' The connection is opened only when it is Closed, and a failure to open is ignored
            ' here. Any failure then surfaces inside the save routines.
            If set_data.con.State = ConnectionState.Closed Then
                set_data.con.Open()
            End If
        Catch ex As Exception

        End Try
        ' The permission check runs before any save. A False result ends the method with nothing
        ' written.
        If Not set_data.TestSabt("اطلاعات پایه", "تعریف سرفصل") Then
            Return
        End If

        ' The checks are independent, but only one tab is selected at a time, so at most one save
        ' routine runs per click.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            sabt_g()
        End If

        If TabControl1.SelectedTab.Name = "TabItem2" Then
            sabt_k()
        End If

        If TabControl1.SelectedTab.Name = "TabItem3" Then
            ' For the moein, tafsili and second tafsili tabs, NoeMali 3 selects the Deh routine
            ' and any other value selects the Sh routine.
            If set_narmafzar.NoeMali = 3 Then
                sabt_mDeh()
            Else
                sabt_mSh()
            End If
        End If

        If TabControl1.SelectedTab.Name = "TabItem5" Then
            If set_narmafzar.NoeMali = 3 Then
                sabt_tDeh()
            Else
                sabt_tSh()
            End If
        End If

        If TabControl1.SelectedTab.Name = "TabItem22" Then
            If set_narmafzar.NoeMali = 3 Then
                sabt_t2Deh()
            Else
                sabt_t2Sh()
            End If
        End If

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_kol()
    End Sub

    Private Sub del_k()
        ' A blank or whitespace-only code is rejected before any query runs.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Return
        End If

        ' A parent group code below 1 means no group is selected.
        If code_g < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If

        ' This finds the kol account under the chosen group, fiscal year and scope. The typed code
        ' is trimmed and its quotes are doubled.
        dtab = objDbfunctions.FunQry("SELECT code_k from kol_hasab  where code_g ='" & code_g & "' and code_k ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Return
        End If

        ' A matching row in moein_hasab under the same group and code means the account has
        ' children, so the delete is refused.
        dtab = objDbfunctions.FunQry("SELECT code_k from moein_hasab  where code_g ='" & code_g & "' and code_k ='" & Trim(TextBoxX1.Text).Replace("'", "''") & "'  and salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Return
        End If

        ' The method deletes only when the user answers Yes; any other answer returns with no
        ' change.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBoxX1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Return

        objDbfunctions.FunQry(" delete from kol_hasab where   code_k='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_g='" & code_g & "' and  salmali=" & Trim(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' The kol grid is reloaded and the inputs reset after the delete, so the removed code no
        ' longer shows.
        db_kol_show()
        reset_kol()
    End Sub

End Class
