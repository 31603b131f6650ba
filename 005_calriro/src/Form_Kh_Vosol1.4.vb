' Handles one header record of vosol_bargashti1, identified by code together with salmali and the
' five code_* fields: it inserts the record, loads it whenever t1 changes, sets which buttons and
' fields are usable, and moves to the first or previous code. TextBox22 keeps the code that is
' currently open; flag is set to 1 on that row while it is shown and back to 0 when t1 moves away.
' A FrmFlag row holds this user's mark on the code, and FrmFlagShow is checked so that a code
' marked by another user is not loaded. set_sabt must run after t3 and t5 are filled, because it
' reads both. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Bravara.Class_payeh
Imports Bravara
Imports System.Math

Partial Public Class Form_Kh_Vosol1
    Inherits System.Windows.Forms.Form

    Private Sub insert()

        ' Inserts only when no row already exists for this code and scope; an empty t1 gives Val
        ' 0, so the check then looks for code 0.
        Dim dt1 As New DataTable
        dt1 = objDbfunctions.FunQry("SELECT * FROM  vosol_bargashti1  where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count < 1 Then

            Dim command As SqlCommand

            command = New SqlCommand
            command.Connection = ClsFunction.setcon()
            command.CommandText = "insert into vosol_bargashti1(salmali,code,date,sharh,vosol,Bargashtsandog" & _
              " ,  code_a, code_sh, code_b, code_da, code_dy" & _
            ")values(@salmali,@code,@date,@sharh,@vosol,@Bargashtsandog" & _
              " ,  @code_a, @code_sh, @code_b, @code_da, @code_dy" & _
            ")"
            command.Parameters.AddWithValue("@salmali", id_salmali)
            ' An empty t1 stores max_code as the new code; otherwise the typed code is used.
            If Trim(t1.Text) = "" Then
                command.Parameters.AddWithValue("@code", max_code)
            Else
                command.Parameters.AddWithValue("@code", t1.Text)
            End If
            command.Parameters.AddWithValue("@date", t2.Text)
            command.Parameters.AddWithValue("@sharh", t4.Text)
            ' The two radio states are stored as the vosol and Bargashtsandog flags; r2 has no
            ' column and is implied when both are false.
            command.Parameters.AddWithValue("@vosol", r1.Checked)
            command.Parameters.AddWithValue("@Bargashtsandog", r3.Checked)


            command.Parameters.AddWithValue("@code_a", code_a)
            command.Parameters.AddWithValue("@code_sh", code_sh)
            command.Parameters.AddWithValue("@code_b", code_b)
            command.Parameters.AddWithValue("@code_da", code_da)
            command.Parameters.AddWithValue("@code_dy", code_dy)

            Try
                command.ExecuteNonQuery()
                If Trim(t1.Text) = "" Then
                    ' max_code is read again after the insert and reduced by one to show the new
                    ' code. Setting t1 raises t1_TextChanged before TextBox22 is updated on the
                    ' next line.
                    t1.Text = max_code() - 1
                    TextBox22.Text = max_code() - 1
                Else
                    ' When the code was typed, t1 does not change, so TextBox22 and the flag are
                    ' set here directly rather than through t1_TextChanged.
                    TextBox22.Text = t1.Text

                    objDbfunctions.FunQry(" update vosol_bargashti1 set flag='1' where code='" & Replace(TextBox22.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                End If

                c1.SelectedIndex = 0


            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, _
                           MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Sets one of three UI states. A nonzero t3 means a registered record, which is read-only with
    ''' navigation open. A positive total in t5 without t3 blocks t1 and navigation so unsaved
    ''' amounts are not left. Otherwise both editing and navigation are open.
    ''' </summary>
    Private Sub set_sabt()
        If Val(t3.Text) <> 0 Then
            DataGridView1.ReadOnly = True
            t2.Enabled = False
            t4.Enabled = False
            r3.Enabled = False
            t1.Enabled = True
            ToolStripButton5.Enabled = True
            ToolStripButton6.Enabled = True
            ToolStripButton8.Enabled = True
            ToolStripButton7.Enabled = True

            SaveToolStripButton.Enabled = False
            ToolStripButton3.Enabled = True
            ToolStripButton1.Enabled = False
            NewToolStripButton.Enabled = True
            PrintToolStripButton.Enabled = True

        Else
            ' Thousands separators are stripped first, because Val stops at the first comma;
            ' "1,250,000" becomes 1250000, where Val alone would give 1.
            If Val(Replace(t5.Text, ",", "")) > 0 Then
                t1.Enabled = False
                ToolStripButton5.Enabled = False
                ToolStripButton6.Enabled = False
                ToolStripButton8.Enabled = False
                ToolStripButton7.Enabled = False

                SaveToolStripButton.Enabled = True
                ToolStripButton3.Enabled = False
                ToolStripButton1.Enabled = True
                NewToolStripButton.Enabled = False
                PrintToolStripButton.Enabled = False

            Else
                t1.Enabled = True
                ToolStripButton5.Enabled = True
                ToolStripButton6.Enabled = True
                ToolStripButton8.Enabled = True
                ToolStripButton7.Enabled = True

                SaveToolStripButton.Enabled = True
                ToolStripButton3.Enabled = False
                ToolStripButton1.Enabled = True
                NewToolStripButton.Enabled = True
                PrintToolStripButton.Enabled = False
            End If

            DataGridView1.ReadOnly = False
            ' Column 0 stays locked even when the grid is editable.
            DataGridView1.Columns(0).ReadOnly = True


            t2.Enabled = True
            t4.Enabled = True
        End If
    End Sub
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t1.TextChanged
        ' Leaving a code releases it: its flag is cleared, the header is deleted if it has no
        ' detail rows, and this user's FrmFlag mark is removed.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then

            objDbfunctions.FunQry(" update vosol_bargashti1 set flag='0' where code='" & Replace(TextBox22.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


            ' The NOT IN subquery keeps any header that vosol_bargashti2 still references. For
            ' example, leaving code 15 with no detail row for 15 deletes the header, so an empty
            ' header created by insert is discarded.
            objDbfunctions.FunQry(" delete from   vosol_bargashti1 where code=" & Val(TextBox22.Text) & " and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code not in (select code from   vosol_bargashti2 where code=" & Val(TextBox22.Text) & " and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & code & "  and code =" & Val(TextBox22.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            TextBox22.Clear()
        End If

        Dim found As Boolean = False

        ' If another user (CodeKarbar other than code) has this code marked, loading is skipped
        ' and found stays False, so the fields are cleared below.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & code & " and code =" & Val(t1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

        Else
            ' Only positive codes get a mark; an empty or zero t1 inserts nothing.
            If Val(t1.Text) > 0 Then
                objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy" & _
                                             ")values('" & code & "','" & Me.Name.Trim & "','" & Replace(t1.Text.Trim, "'", "''") & "','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

            End If


            dt = objDbfunctions.FunQry(" SELECT     code, date, code_s, vosol, sharh, sabt, flag ,Bargashtsandog  FROM        vosol_bargashti1 where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t2.Text = Trim(dt.Rows(0).Item("date").ToString())
                t3.Text = Trim(dt.Rows(0).Item("code_s").ToString())
                t4.Text = Trim(dt.Rows(0).Item("sharh").ToString())
                r1.Checked = dt.Rows(0).Item("vosol")
                ' vosol follows the stored flag, but a true Bargashtsandog overrides it below,
                ' selecting r3 and forcing vosol to False.
                If dt.Rows(0).Item("vosol") = False Then
                    vosol = False
                    r2.Checked = True
                Else
                    vosol = True
                End If
                Bargashtsandog = False
                If dt.Rows(0).Item("Bargashtsandog") = True Then
                    r3.Checked = True
                    vosol = False
                    Bargashtsandog = True

                End If
                ' Detail rows are shown only for a record with a nonzero code_s; otherwise the
                ' grid is emptied.
                If Val(t3.Text) <> 0 Then
                    db_show()
                Else
                    DataGridView1.DataSource = Nothing
                End If

                ' TextBox22 now names the open code, which the comparison at the top of this
                ' handler uses the next time t1 changes.
                TextBox22.Text = t1.Text
                objDbfunctions.FunQry(" update vosol_bargashti1 set flag='1' where code='" & Replace(TextBox22.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                found = True
            End If
        End If

        ' A missing or blocked code resets the form to an empty entry dated date_roze, with r1
        ' selected.
        If Not found Then
            t2.Text = date_roze
            t3.Clear()
            t4.Clear()
            t5.Clear()
            t6.Clear()
            DataGridView1.DataSource = Nothing
            ListBox1.Clear()
            ListBox2.Clear()
            ListBox6.Clear()
            ListBox5.Clear()
            r1.Checked = True

        End If


        ' Totals are always cleared and are recomputed only for a record with a nonzero t3, so
        ' set_sabt sees an empty t5 otherwise.
        t5.Clear()
        t6.Clear()

        If Val(t3.Text) <> 0 Then
            dt = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        vosol_bargashti_show where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t5.Clear()
                ' A SUM over no rows returns NULL, whose ToString is empty, so Val gives 0.
                t5.Text = Val(dt.Rows(0).Item(0).ToString())


            Else
                t5.Clear()
            End If
            ' t6 receives the number of matching rows, not an amount.
            dt = objDbfunctions.FunQry(" SELECT  (mablag_chek)  FROM        vosol_bargashti_show where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t6.Clear()
                t6.Text = dt.Rows.Count
            Else
                t6.Clear()
            End If
        End If

        ' Runs after t3 and t5 are final, since the UI state depends on both.
        set_sabt()

        ' Clearing a "0" raises this handler again with an empty t1.
        If Trim(t1.Text) = "0" Then
            t1.Clear()
        End If

        Me.ActiveControl = t1
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try


        Catch ex As Exception

        End Try
        ' Navigation is allowed when the record is registered (t3 set), when no code is open, or
        ' when no total exists; otherwise the current code has amounts that are not registered, so
        ' a message is shown and nothing moves.
        If Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t5.Text) = "" Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, _
                       MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            ' Assigning the smallest code to t1 loads that record through t1_TextChanged. If the
            ' query or the conversion fails, t1 is cleared instead.
            t1.Text = Val(objDbfunctions.FunQry("SELECT min(code) FROM  vosol_bargashti1  where  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            t1.Clear()
        End Try


    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try


        Catch ex As Exception

        End Try
        ' Uses the same guard as ToolStripButton7, with the message in the Else branch.
        If Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t5.Text) = "" Then
            Dim dataAdapter As New SqlDataAdapter
            Dim ds As New DataSet
            dataAdapter.SelectCommand = New SqlCommand
            dataAdapter.SelectCommand.Connection = ClsFunction.setcon()



            If Trim(t1.Text) = "" Then
                ' With no code open, max_code() is the upper bound, so the highest stored code
                ' below it is chosen.
                dataAdapter.SelectCommand.CommandText = "SELECT max(code) FROM  vosol_bargashti1  where  code < '" & max_code() & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            Else
                ' Picks the largest code below the current one; with codes 5, 9 and 12 and t1
                ' "12", the result is 9.
                dataAdapter.SelectCommand.CommandText = "SELECT max(code) FROM  vosol_bargashti1  where  code < @code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                dataAdapter.SelectCommand.Parameters.AddWithValue("@code", t1.Text)

            End If


            dataAdapter.SelectCommand.CommandType = CommandType.Text
            ' The table name factor_forosh1 only labels the result inside the DataSet.
            dataAdapter.Fill(ds, "factor_forosh1")
            ' MAX over no rows is NULL, so at the lowest code t1 stays unchanged; otherwise
            ' setting t1 loads the record through t1_TextChanged.
            If Not IsDBNull(ds.Tables("factor_forosh1").Rows(0)(0)) Then
                t1.Text = ds.Tables("factor_forosh1").Rows(0)(0)
            End If
            ds = Nothing

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, _
                        MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If


    End Sub

End Class
