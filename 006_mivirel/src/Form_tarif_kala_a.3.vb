' Lets the user delete an item record from the kala table, and moves focus from the combo box when
' Enter is pressed. Before deleting, del2 checks fourteen other tables for rows that still refer
' to the item's code and refuses the delete if any are found. Only then does it confirm with the
' user, run the delete, reset load_row and call db_show and ne2. All queries use the shared
' connection Form_voroda.con, which must already be open.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports mivirel.modpublic

Partial Public Class Form_tarif_kala_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row position shared with other members of the form; del2 sets it to 0 after a delete.
    ''' </summary>
    Dim load_row As Integer
    ''' <summary>
    ''' Needs both the group code (TextBox5) and the item code (TextBox7). It deletes only after the
    ''' usage check, the existence lookup and the user's confirmation all pass.
    ''' </summary>
    Private Sub del2()
        If TextBox5.Text <> "" And TextBox7.Text <> "" Then
            Dim da As SqlDataAdapter = New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' Several tables store the two codes joined into one, e.g. group "12 " and item "005"
            ' give "12005" once trimmed.
            da.SelectCommand.Parameters.AddWithValue("@code_k", Trim(TextBox5.Text) & Trim(TextBox7.Text))
            da.SelectCommand.Parameters.AddWithValue("@code_g", Trim(TextBox5.Text))
            da.SelectCommand.Parameters.AddWithValue("@code_m", Trim(TextBox7.Text))
            ' If codesalmali is Nothing, an empty string is sent instead, so the parameter always
            ' has a value.
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandText = "SELECT name_k FROm factor_kharid2  where code_k=@code_k and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            ' The same command and its parameters are reused for every usage query. Only
            ' CommandText changes, and each Fill loads into its own named table in ds so no result
            ' overwrites another.
            da.Fill(ds, "factor_kh2")

            da.SelectCommand.CommandText = "SELECT name_k FROm factor_b_kharid2  where code_k=@code_k and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh3")

            da.SelectCommand.CommandText = "SELECT name_k FROm factor_forosh2  where code_k=@code_k and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh4")

            da.SelectCommand.CommandText = "SELECT name_k FROm factor_b_forosh2  where code_k=@code_k and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh5")

            da.SelectCommand.CommandText = "SELECT name_k FROm entegal_anbar  where code_k=@code_k and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh6")

            da.SelectCommand.CommandText = "SELECT name_k FROm havala_masraf_dakhali2  where code_k=@code_k and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh7")

            da.SelectCommand.CommandText = "SELECT name_k FROm mojode_aval_dore  where code_k=@code_k and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh8")

            ' Rows with noe='b' count as usage whatever their salmali, so they block the delete
            ' for every salmali.
            da.SelectCommand.CommandText = "SELECT code_h_k FROm havale_a2  where code_h_k=@code_k and (salmali=@salmali or noe='b')"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh9")

            da.SelectCommand.CommandText = "SELECT code_k FROm g_anbar2  where code_k=@code_k and (salmali=@salmali or noe='b')"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh10")

            ' These later tables keep the group and item codes in separate columns, so they match
            ' on @code_g and @code_m instead of the joined code.
            da.SelectCommand.CommandText = "SELECT * FROm g_anbar_m2  where code_g_k=@code_g and code_m_k=@code_m and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh11")

            da.SelectCommand.CommandText = "SELECT * FROm havale_a_m2  where code_k_k=@code_g and code_m_k=@code_m and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh12")


            da.SelectCommand.CommandText = "SELECT * FROm Darkhastkharid2  where code_g_k=@code_g and code_m_k=@code_m and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_Dkarid12")

            da.SelectCommand.CommandText = "SELECT * FROm DarkastKar2  where code_g_k=@code_g and code_m_k=@code_m and salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "DarkastKar212")

            ' One matching row in any of the fourteen result tables blocks the delete.
            If ds.Tables("DarkastKar212").Rows.Count > 0 Or ds.Tables("factor_Dkarid12").Rows.Count > 0 Or ds.Tables("factor_kh2").Rows.Count > 0 Or ds.Tables("factor_kh3").Rows.Count > 0 Or ds.Tables("factor_kh4").Rows.Count > 0 Or ds.Tables("factor_kh5").Rows.Count > 0 Or ds.Tables("factor_kh6").Rows.Count > 0 Or ds.Tables("factor_kh7").Rows.Count > 0 Or ds.Tables("factor_kh8").Rows.Count > 0 Or ds.Tables("factor_kh9").Rows.Count > 0 Or ds.Tables("factor_kh10").Rows.Count > 0 Or ds.Tables("factor_kh11").Rows.Count > 0 Or ds.Tables("factor_kh12").Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "کالای فوق قبلا استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            Else

                ' A fresh command is created so the lookup gets its own parameter set, separate
                ' from the usage queries. These values are the untrimmed textbox text.
                da.SelectCommand = New SqlCommand
                da.SelectCommand.Connection = Form_voroda.con
                da.SelectCommand.CommandText = "SELECT * FROM kala where code1=@code1 and code2=@code2  and salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code1", TextBox5.Text)
                da.SelectCommand.Parameters.AddWithValue("@code2", TextBox7.Text)
                da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "kala")


                Dim dv As New DataView(ds.Tables("kala"))

                ' DataView.Find needs Sort set to the column it searches. Find returns -1 when no
                ' row matches, which here means the item does not exist for these codes and this
                ' salmali.
                dv.Sort = "code2"
                Dim rowindex As Integer
                rowindex = dv.Find(TextBox7.Text)
                If rowindex < 0 Then
                    Pmsgbox.ShowMessage(1, " کالای مورد نظر  موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                Else

                    ' The delete runs only when the user answers Yes. Any other answer leaves the
                    ' data unchanged.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBox7.Text & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim cmd As SqlCommand
                        cmd = New SqlCommand

                        cmd.Connection = Form_voroda.con
                        ' Uses the same three keys as the lookup, so it deletes the rows that
                        ' lookup found.
                        cmd.CommandText = " delete from kala where code2=@code2 and code1=@code1 and salmali=@salmali"
                        cmd.Parameters.AddWithValue("@code2", TextBox7.Text)
                        cmd.Parameters.AddWithValue("@code1", TextBox5.Text)
                        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd.CommandType = CommandType.Text
                        cmd.ExecuteNonQuery()
                        ' load_row is reset before db_show and ne2 run after a successful delete.
                        load_row = 0
                        Call db_show()
                        Call ne2()
                    End If
                End If
            End If
            ' Drops this method's reference to the DataSet on every path that reaches here.
            ds = Nothing

        Else
            ' Reached when either code box is empty; focus goes back to the group code box.
            Pmsgbox.ShowMessage(1, "لطفا کد گروه و کد کالا را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ActiveControl = TextBox5
        End If
    End Sub
    ''' <summary>
    ''' Enter moves on to TextBox8 only if the combo box has non-blank text. Otherwise an error is
    ''' shown and focus stays. The Down arrow opens the drop-down list.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            If Trim(ComboBox1.Text) <> "" Then
                Me.ActiveControl = TextBox8
                ' Selecting the existing text lets the user overwrite it by typing.
                TextBox8.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If (e.KeyCode = Keys.Down) Then

            ' Runs for the Down key whether or not the text is blank.
            ComboBox1.DroppedDown = True
        End If
    End Sub
End Class
