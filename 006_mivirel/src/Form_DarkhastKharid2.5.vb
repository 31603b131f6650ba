' Lets the user edit the rows of one Darkhastkharid2 request, identified by code_g (taken from t1)
' and salmali, whose rows are ordered by a numeric r column shown in grid column 0. Inserting and
' deleting rows renumber r directly in the database, then call db_show() to reload the grid. Most
' edit actions first require t1 and TextBox22 to hold the same trimmed text and Val(TextBox10) to
' be zero. A timer and the first/last buttons share one condition that decides when t1 may change.
' Changing t3 or t5 looks up hasab_moein and fills t4 or t6 plus the matching code pairs.
Imports System.Data.SqlClient
Partial Public Class Form_DarkhastKharid2
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        ' If the trimmed texts differ, the action is refused with an error naming namekarbar; the
        ' same guard opens the other edit menus.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Call Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Commits any cell still being edited so the grid values read below are current; a failure
        ' here is ignored.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If Trim(t1.Text) <> "" Then
            ' Val of an empty TextBox10 is also 0, so an empty box allows editing; any non-zero
            ' value shows the message in the Else branch instead.
            If Val(TextBox10.Text) = 0 Then
                Try
                    ' When there is no current row, CurrentRow is Nothing and reading Selected
                    ' throws, so the Catch shows the same message and stops.
                    If DataGridView1.CurrentRow.Selected = False Then
                        Call Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Call Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                If DataGridView1.Rows.Count > 0 Then
                    Dim i As Integer = DataGridView1.Rows.Count
                    ' The current row's r is the slot the new blank row will take; every row from
                    ' there to the end moves up by one.
                    Dim ss_current As Integer = CInt(DataGridView1.CurrentRow.Cells(0).Value)

                    ' Shifts run from the highest r downward so no two rows share an r mid-way.
                    ' Example: 5 rows, current r = 3 gives i = 5, 4, 3, so r 5→6, then 4→5, then
                    ' 3→4, leaving 3 free. Going upward would first turn 3 into 4 and then move
                    ' both rows with r = 4 to 5.
                    Do While i >= ss_current
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update Darkhastkharid2 set r=@r " & _
                            " where   code_g='" & Val(t1.Text) & "' and salmali='" & codesalmali & "' and r='" & i & "'"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@r", i + 1)
                        cmd.ExecuteNonQuery()
                        i = i - 1
                    Loop



                    Dim adp As New SqlCommand
                    adp.Connection = Form_voroda.con
                    adp.CommandText = "insert into Darkhastkharid2(salmali,code_g,r,tadad,mab_v)" & _
                        "values(@salmali,@code_g,@r,@tadad,@mab_v)"
                    ' The new row's salmali comes from Form_main.TextBox5 while the shifts filter
                    ' on codesalmali, so both must hold the same value for the row to join the
                    ' renumbered set.
                    adp.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    adp.Parameters.AddWithValue("@code_g", Val(t1.Text))
                    ' Takes the r freed by the loop above, with tadad and mab_v starting at 0;
                    ' db_show() then reloads the grid with the new order.
                    adp.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    adp.Parameters.AddWithValue("@tadad", 0)
                    adp.Parameters.AddWithValue("@mab_v", 0)
                    adp.ExecuteNonQuery()
                    Call db_show()

                End If
            Else
                Call Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Call Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If Val(TextBox10.Text) = 0 Then
            Try
                If DataGridView1.CurrentRow.Selected = False Then
                    Call Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                Call Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Deletion needs more than one grid row, so this path never removes the last remaining
            ' row.
            If DataGridView1.Rows.Count > 1 Then
                Dim dtb As New DataTable
                ' Looks for g_anbar2 rows whose rKh, salmaliKh and code_gKh point at the current
                ' row; any match blocks the delete.
                dtb = objDbfunctions.FunQry("select * from g_anbar2 where rKh='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'and salmaliKh='" & codesalmali & "' and code_gKh='" & Val(t1.Text) & "' ", ClsFunction.DataType.DataTable)

                If dtb.Rows.Count > 0 Then
                    Call Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If

                ' The row is removed only after the user answers Yes.
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = Form_voroda.con
                    cmd1.CommandText = " delete from Darkhastkharid2 where r='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'and code_g='" & Val(t1.Text) & "' and  salmali='" & codesalmali & "'"
                    cmd1.CommandType = CommandType.Text
                    cmd1.ExecuteNonQuery()
                    Dim da As New SqlDataAdapter, ds As New DataSet
                    Dim i As Integer
                    ' The upper bound is the grid's row count read before db_show(), so it still
                    ' counts the deleted row. Example: 4 rows, r = 2 deleted gives i = 3, 4, so r
                    ' 3→2 and 4→3. Moving upward works because the slot below each row is already
                    ' free.
                    For i = (Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) + 1) To DataGridView1.Rows.Count
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update Darkhastkharid2 set r=@r  where  code_g='" & Val(t1.Text) & "' and salmali='" & codesalmali & "' and r='" & i & "'"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@r", i - 1)
                        cmd.ExecuteNonQuery()
                        ' The same command is reused, so @r keeps the value i - 1 added above;
                        ' g_anbar2 references are renumbered in step, keeping rKh pointing at the
                        ' same rows.
                        cmd.CommandText = " update g_anbar2 set rKh=@r  where  code_gKh=@code_gKh and salmaliKh=@salmaliKh and rKh=@oldr"
                        cmd.Parameters.AddWithValue("@code_gKh", CStr(Val(t1.Text)))
                        cmd.Parameters.AddWithValue("@salmaliKh", codesalmali)
                        cmd.Parameters.AddWithValue("@oldr", CStr(i))
                        cmd.ExecuteNonQuery()

                    Next
                    Call db_show()

                End If
            End If
        Else
            Call Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyUp
        ' Enter in a non-empty t1 opens the request, or writes it when it is new (insert1_aval).
        If e.KeyCode = Keys.Enter And Trim(t1.Text) <> "" Then insert1_aval()
    End Sub
    Private Sub me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' F4, F5, F2, F8 and F6 dispatch to sabt_a, del, ne, b_sabt and print; each check is
        ' separate, so one key triggers at most one of them.
        If e.KeyCode = Keys.F4 Then sabt_a()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F6 Then print()

    End Sub

    ''' <summary>
    ''' Opens Form_tarif_kala_a modally, but only after the same t1/TextBox22 match check as the
    ''' edit menus.
    ''' </summary>
    Private Sub تعریفکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکالاToolStripMenuItem.Click
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Call Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_kala_a.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same match check, then Form_tarif_anbar_a1 is shown modally.
    ''' </summary>
    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click

        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Call Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_tarif_anbar_a1.ShowDialog()
    End Sub



    ''' <summary>
    ''' Allows only digits and Backspace; any other key is replaced with character 0.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And (e.KeyChar <> ChrW(Keys.Back)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub


    ''' <summary>
    ''' Moving is allowed when TextBox10 has text, t1 is empty or the grid has no rows; otherwise
    ''' the current request has unsaved rows and the message stops the move.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If t1.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox10.Text) <> "" Or Trim(t1.Text) = "" Or (DataGridView1.Rows.Count) < 1 Then
        Else
            Call Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Loads the smallest code_g of Darkhastkharid1 for codesalmali into t1; if the query
            ' or conversion throws, t1 is cleared.
            t1.Text = Val(objDbfunctions.FunQry("SELECT min(code_g) FROM  Darkhastkharid1  where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            t1.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same guard as the first-record button above.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If t1.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox10.Text) <> "" Or Trim(t1.Text) = "" Or (DataGridView1.Rows.Count) < 1 Then
        Else
            Call Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Loads the largest code_g for codesalmali into t1; on an exception t1 is cleared.
            t1.Text = Val(objDbfunctions.FunQry("SELECT max(code_g) FROM  Darkhastkharid1  where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            t1.Clear()
        End Try


    End Sub


    ''' <summary>
    ''' Uses the same condition as the first/last buttons: t1 is disabled only while a request with
    ''' grid rows has an empty TextBox10, so its code cannot change.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Trim(TextBox10.Text) <> "" Or Trim(t1.Text) = "" Or (DataGridView1.Rows.Count) < 1 Then
            t1.Enabled = True
        Else
            t1.Enabled = False
        End If


    End Sub


    ''' <summary>
    ''' If any sabt_asnad row has NomayeshMabInDarkhast = 0, grid columns 7 and 8 are hidden; only
    ''' when none has it are they shown.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_riyali_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtb As New DataTable
        dtb = objDbfunctions.FunQry("SELECT *  FROM   sabt_asnad where NomayeshMabInDarkhast=0 ", ClsFunction.DataType.DataTable)
        If dtb.Rows.Count > 0 Then
            DataGridView1.Columns(7).Visible = False
            DataGridView1.Columns(8).Visible = False
        Else
            DataGridView1.Columns(7).Visible = True
            DataGridView1.Columns(8).Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Starts the help executable under Form_voroda.directory; if it cannot start, nothing is
    ''' shown.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Process.Start(Form_voroda.directory & "\help\Page2060.exe")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes t4's text and cells 3, 10 and 11 of the current row to Form_kardaks_kalaa1 after
    ''' new1() and before BazsaziKala(). A missing current row or a non-numeric cell 10 or 11 throws
    ''' and the form is silently not shown.
    ''' </summary>
    Private Sub کاردکسکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کاردکسکالاToolStripMenuItem.Click
        Try
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.NoeKalaAsli = 0
            Form_kardaks_kalaa1.TextBox6.Text = t4.Text
            Form_kardaks_kalaa1.TextBox7.Text = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim
            Form_kardaks_kalaa1.c_g_k = CInt(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim)
            Form_kardaks_kalaa1.c_m_k = CInt(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim)
            Form_kardaks_kalaa1.BazsaziKala()
            Form_kardaks_kalaa1.showprint = True
            Form_kardaks_kalaa1.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' ButtonX3 and ButtonX1 both open Form_tarif_hasab_a modally with no checks.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click

        Form_tarif_hasab_a.ShowDialog()


    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click

        Form_tarif_hasab_a.ShowDialog()

    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        ' Clearing a lone "0" raises TextChanged again with empty text, which finds no match and
        ' blanks t4.
        If Trim(t3.Text) = "0" Then t3.Clear()
        ' Code1D and Code2D stay 0 unless a hasab_moein row matches below.
        Code1D = 0
        Code2D = 0
        Dim da As New SqlDataAdapter, ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali='" & codesalmali & "')"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")

        Dim j As Integer
        Dim i, yaft As Integer
        yaft = 0
        For i = 0 To ds.Tables("hasab_moein").Rows.Count - 1
            ' A row matches when its first two columns, trimmed and joined, equal t3; for example
            ' "12" and "3" match "123". The loop does not stop early, so the last matching row
            ' wins.
            If Trim(Trim(ds.Tables("hasab_moein").Rows.Item(i)(0).ToString) & Trim(ds.Tables("hasab_moein").Rows.Item(i)(1).ToString)) = Trim(t3.Text) Then
                yaft = 1
                j = i
            End If
        Next
        ' With no match t4 is blanked and the codes keep their reset 0; otherwise t4 gets column 2
        ' and the codes get Val of columns 0 and 1.
        If yaft = 0 Then
            t4.Text = ""
        Else

            t4.Text = Trim(ds.Tables("hasab_moein").Rows.Item(j)(2).ToString)
            Code1D = CInt(Val(ds.Tables("hasab_moein").Rows.Item(j)(0).ToString))
            Code2D = CInt(Val(ds.Tables("hasab_moein").Rows.Item(j)(1).ToString))
        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors t3_TextChanged, filling t6 and Code1M/Code2M from the same hasab_moein lookup using
    ''' t5.
    ''' </summary>
    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        If Trim(t5.Text) = "0" Then t5.Clear()
        Code1M = 0
        Code2M = 0
        Dim da As New SqlDataAdapter, ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where  ( salmali='" & codesalmali & "')"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")

        Dim j As Integer
        Dim i, yaft As Integer
        yaft = 0
        For i = 0 To ds.Tables("hasab_moein").Rows.Count - 1
            ' The same join-and-compare rule as for t3; the last matching row wins.
            If Trim(Trim(ds.Tables("hasab_moein").Rows.Item(i)(0).ToString) & Trim(ds.Tables("hasab_moein").Rows.Item(i)(1).ToString)) = Trim(t5.Text) Then
                yaft = 1
                j = i
            End If
        Next
        If yaft = 0 Then
            t6.Text = ""
        Else

            t6.Text = Trim(ds.Tables("hasab_moein").Rows.Item(j)(2).ToString)
            Code1M = CInt(Val(ds.Tables("hasab_moein").Rows.Item(j)(0).ToString))
            Code2M = CInt(Val(ds.Tables("hasab_moein").Rows.Item(j)(1).ToString))
        End If
        ds = Nothing
    End Sub

End Class
