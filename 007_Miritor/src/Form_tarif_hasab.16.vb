' Saves or deletes accounting records from a tabbed form. The Save button calls sabt_kol, which
' first tries to open the shared connection in Fensaro.set_data. It then picks a save routine from
' the selected tab's name and, on three tabs, from NoeMali. del_k deletes an entry from kol_hasab
' after a run of checks. Every query is built as text, and SqlText escapes the quoted string
' values.
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    Private Sub sabt_kol()
        Try


            ' If opening fails, the exception is swallowed and the dispatch below still runs, even
            ' with a closed connection.
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
                Fensaro.set_data.con.Open()
            End If
        Catch ex As Exception

        End Try

        ' Each tab is tested separately, but only one tab can be selected, so at most one routine
        ' runs. A tab name not listed here saves nothing.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            sabt_g()
        End If


        If TabControl1.SelectedTab.Name = "TabItem2" Then
            sabt_k()
        End If

        If TabControl1.SelectedTab.Name = "TabItem3" Then
            ' NoeMali = 3 selects the Deh routine and any other value the Sh routine. TabItem5 and
            ' TabItem22 follow the same rule.
            If NoeMali = 3 Then
                sabt_mDeh()
            Else
                sabt_mSh()
            End If


        End If


        If TabControl1.SelectedTab.Name = "TabItem5" Then
            If NoeMali = 3 Then
                sabt_tDeh()
            Else
                sabt_tSh()
            End If


        End If

        If TabControl1.SelectedTab.Name = "TabItem22" Then
            If NoeMali = 3 Then
                sabt_t2Deh()
            Else
                sabt_t2Sh()
            End If


        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_kol()

    End Sub

    ''' <summary>
    ''' Doubles single quotes so the text stays inside a quoted SQL literal, so O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub del_k()

        ' The checks run in order. Any failure shows an error and exits before anything is
        ' deleted.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' A code_g below 1 means no parent account has been chosen.
        If code_g < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' The code must exist under this parent, fiscal year and all five set_data codes.
        dtab = objDbfunctions.FunQry("SELECT code_k from kol_hasab  where code_g ='" & code_g & "' and code_k ='" & SqlText(Trim(TextBoxX1.Text)) & "' and salmali=" & Trim(id_salmali) & "and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' Deletion is refused while any moein_hasab row with the same scope uses this code.
        dtab = objDbfunctions.FunQry("SELECT code_k from moein_hasab  where code_g ='" & code_g & "' and code_k ='" & SqlText(Trim(TextBoxX1.Text)) & "'  and salmali=" & Trim(id_salmali) & "and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If


        ' The delete runs only if the user answers Yes. It uses the same filter as the existence
        ' check.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBoxX1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            objDbfunctions.FunQry(" delete from kol_hasab where   code_k='" & SqlText(Trim(TextBoxX1.Text)) & "' and code_g='" & code_g & "' and  salmali=" & Trim(id_salmali) & "and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'", ClsFunction.DataType.DataTable)

            ' Refreshes the list and resets the inputs after the delete.
            db_kol_show()
            reset_kol()

        End If
    End Sub
End Class
