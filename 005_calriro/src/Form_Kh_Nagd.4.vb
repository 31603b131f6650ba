' Edits header rows of nagde_vagozari_daryafty1 for one form, always filtered by the scope keys
' held in set_data (salmali, code_a, code_sh, code_b, code_da, code_dy). Typing a code into t1
' drives the work: t1_TextChanged releases the previously loaded code, checks FrmFlag for a lock
' held by another user, takes its own lock, loads the header and its totals, then calls set_sabt
' to enable or disable controls. insert writes a new header only when none exists for the code.
' ToolStripButton7 jumps to the lowest code. The table's flag column and the FrmFlag rows are
' shared with other sessions: flag '1' marks a loaded code and '0' a released one. Option Compare
' Text makes string comparisons, such as t1 against TextBox22, ignore case.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Code for which this form last inserted a FrmFlag lock row, or empty when it holds no lock;
    ''' t1_TextChanged deletes that row as soon as t1 moves to another code.
    ''' </summary>
    Private flagCodeLocked As String = ""

    ''' <summary>
    ''' Adds a header row only when none exists for the code in the same scope; an existing code is
    ''' left untouched and no message is shown. On success TextBox22 records the code as loaded, and
    ''' t1_TextChanged later uses it to release the record.
    ''' </summary>
    Private Sub insert()
        Dim dt As New DataTable
        ' The existence check uses Val(t1.Text), so a blank t1 is looked up as code 0, and "0012"
        ' and "12" both check code 12.
        dt = objDbfunctions.FunQry("SELECT * FROM  nagde_vagozari_daryafty1  where code='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then

            Dim cm As New SqlCommand
            cm.Connection = ClsFunction.setcon()
            cm.CommandText = "insert into nagde_vagozari_daryafty1(salmali,code,date,sharh,nagde,code_gb,code_kb,code_mb,code_tb,code_t2b,flag,sal,mah ,  code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code,@date,@sharh,@nagde,@code_gb,@code_kb,@code_mb,@code_tb,@code_t2b,@flag,@sal,@mah ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            cm.Parameters.AddWithValue("@salmali", set_data.id_salmali)

            ' A blank t1 takes its code from max_code(); otherwise the typed text is stored as it
            ' is.
            If Trim(t1.Text) = "" Then
                cm.Parameters.AddWithValue("@code", max_code())
            Else
                cm.Parameters.AddWithValue("@code", t1.Text)
            End If
            cm.Parameters.AddWithValue("@date", t2.Text)
            cm.Parameters.AddWithValue("@sharh", t6.Text)
            ' nagde stores r1's checked state as a boolean; t1_TextChanged reads it back into r1
            ' and r2.
            cm.Parameters.AddWithValue("@nagde", r1.Checked)
            cm.Parameters.AddWithValue("@code_gb", code_gb)
            cm.Parameters.AddWithValue("@code_kb", code_kb)
            cm.Parameters.AddWithValue("@code_mb", code_mb)
            cm.Parameters.AddWithValue("@code_tb", code_tb)
            cm.Parameters.AddWithValue("@code_t2b", code_t2b)
            ' New rows start with flag '0'; below, it becomes '1' only on the branch where the
            ' code was typed.
            cm.Parameters.AddWithValue("@flag", "0")
            cm.Parameters.AddWithValue("@sal", TSal.Text)
            cm.Parameters.AddWithValue("@mah", Trim(TMah.Text))

            cm.Parameters.AddWithValue("@code_a", set_data.code_a)
            cm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cm.Parameters.AddWithValue("@code_b", set_data.code_b)
            cm.Parameters.AddWithValue("@code_da", set_data.code_da)
            cm.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Try
                cm.ExecuteNonQuery()
                ' For a generated code, max_code() is called again after the insert and one is
                ' subtracted to show the stored code. Assigning t1 raises t1_TextChanged, which
                ' loads that code before TextBox22 is set on the next line.
                If Trim(t1.Text) = "" Then
                    t1.Text = max_code() - 1
                    TextBox22.Text = max_code() - 1
                Else
                    TextBox22.Text = t1.Text
                    ' Marks the inserted code as loaded with flag '1'; doubling quotes keeps the
                    ' typed code inside the SQL string literal.
                    objDbfunctions.FunQry(" update nagde_vagozari_daryafty1 set flag='1' where code='" & Replace(TextBox22.Text, "'", "''") & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                End If
                c1.SelectedIndex = 0
            Catch ex As Exception
                ' When the insert fails, the exception text is shown as an error and TextBox22
                ' keeps its earlier value.
                Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Up moves to t4; Enter passes through t6 and ends on ButtonX1; Down leaves focus on t6
    ''' itself.
    ''' </summary>
    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ButtonX1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Sets which fields and toolbar buttons are usable from the record state. A nonzero t3 makes
    ''' the header read-only: fields locked, save off, navigation on and CheckBox2 forced checked. A
    ''' zero t3 unlocks the fields. Called at the end of t1_TextChanged after t3 and t7 are filled.
    ''' </summary>
    Private Sub set_sabt()

        If Val(t3.Text) <> 0 Then
            t2.Enabled = False
            t4.Enabled = False
            t6.Enabled = False
            t1.Enabled = True
            TSal.Enabled = False
            TMah.Enabled = False
            ToolStripButton5.Enabled = True
            ToolStripButton6.Enabled = True
            ToolStripButton8.Enabled = True
            ToolStripButton7.Enabled = True
            SaveToolStripButton.Enabled = False
            ToolStripButton3.Enabled = True
            ToolStripButton1.Enabled = False
            NewToolStripButton.Enabled = True
            ' With r2 checked, every print button is enabled. Otherwise ToolStripSplitButton1 is
            ' set twice and ends disabled, as does ToolStripButton11, so only PrintToolStripButton
            ' and ToolStripButton10 stay usable.
            If r2.Checked = True Then
                PrintToolStripButton.Enabled = True
                ToolStripButton10.Enabled = True
                ToolStripButton11.Enabled = True
                ToolStripSplitButton1.Enabled = True
            Else
                ToolStripSplitButton1.Enabled = True
                PrintToolStripButton.Enabled = True
                ToolStripButton10.Enabled = True
                ToolStripButton11.Enabled = False
                ToolStripSplitButton1.Enabled = False
            End If


            CheckBox2.Enabled = False
            CheckBox2.Checked = True

        Else
            ' For a header with zero t3, the amount total in t7 decides whether the user may move
            ' to another code.
            CheckBox2.Enabled = True

            ' Commas are stripped first because Val stops at the first comma: Val("1,250") gives
            ' 1, while "1250" gives 1250. A positive total disables t1, navigation, New and print.
            ' A zero or blank total leaves navigation free.
            If Val(Replace(t7.Text, ",", "")) > 0 Then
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
                ToolStripButton10.Enabled = False
                ToolStripButton11.Enabled = False
                ToolStripSplitButton1.Enabled = False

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
                ToolStripSplitButton1.Enabled = False
                ToolStripButton10.Enabled = False
                ToolStripButton11.Enabled = False
                ToolStripSplitButton1.Enabled = False

            End If


            ' Editing fields are re-enabled in both sub-cases.
            TSal.Enabled = True
            TMah.Enabled = True
            t2.Enabled = True
            t6.Enabled = True
            t4.Enabled = True


        End If
    End Sub
    ''' <summary>
    ''' Runs on every change to t1, including each keystroke and each assignment in code, so typing
    ''' "12" processes code 1 first and then code 12. It releases the old lock and record, checks
    ''' other users' locks, takes a lock, loads or resets the fields, fills the totals, then calls
    ''' set_sabt.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        ' Drops this form's FrmFlag lock once t1 no longer names the locked code; FlagKeys
        ' supplies the rest of the WHERE clause.
        If flagCodeLocked <> "" AndAlso Trim(t1.Text) <> flagCodeLocked Then
            ClsFunction.FlagQuery("delete from FrmFlag where" & FlagKeys, Me.Name.Trim, flagCodeLocked)
            flagCodeLocked = ""
        End If
        ' TextBox22 holds the currently loaded code; when t1 moves away from it, the old record is
        ' released. An empty TextBox22 gives Val 0, so the statements below then target code 0.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            objDbfunctions.FunQry(" update nagde_vagozari_daryafty1 set flag='0' where code='" & Replace(TextBox22.Text, "'", "''") & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' The old header is deleted only when nagde_vagozari_daryafty2 has no row with that
            ' code in the same scope. Headers with detail rows stay, with flag '0'.
            objDbfunctions.FunQry(" delete from   nagde_vagozari_daryafty1 where code=" & Val(TextBox22.Text) & " and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code not in (select code from   nagde_vagozari_daryafty2 where code=" & Val(TextBox22.Text) & " and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ", ClsFunction.DataType.DataTable)
            ' Removes this user's own FrmFlag row for the old code; TextBox22 is then cleared so
            ' the release does not run again.
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & set_data.code & "  and code =" & Val(TextBox22.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            TextBox22.Clear()
        End If
        ' Looks for a lock on the new code held by any other user (CodeKarbar differs from
        ' set_data.code); if one exists, nothing is loaded and the fields fall through to the
        ' reset below.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & set_data.code & " and code =" & Val(t1.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim loaded As Boolean = False
        If dt.Rows.Count > 0 Then

        Else
            ' Code 0 or blank takes no lock; a positive code gets a FrmFlag row for this user and
            ' is remembered in flagCodeLocked so the next change can drop it.
            If Val(t1.Text) > 0 Then
                objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code & "','" & Me.Name.Trim & "','" & Replace(t1.Text.Trim, "'", "''") & "','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
                flagCodeLocked = Trim(t1.Text)
            End If
            ' Header fields come from the view nagde_vagozari_daryafty1_show, which also supplies
            ' code_s, code_hb and name_hb.
            dt = objDbfunctions.FunQry(" SELECT     code, date, code_s, nagde, code_gb, code_kb, code_mb, code_tb, code_t2b, sharh, sabt, flag, code_hb, name_hb, sal,mah  FROM        nagde_vagozari_daryafty1_show where code='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t2.Text = Trim(dt.Rows(0).Item("date").ToString)
                t3.Text = Trim(dt.Rows(0).Item("code_s").ToString)
                t4.Text = Trim(dt.Rows(0).Item("code_hb").ToString)
                t5.Text = Trim(dt.Rows(0).Item("name_hb").ToString)
                t6.Text = Trim(dt.Rows(0).Item("sharh").ToString)
                TSal.Text = Trim(dt.Rows(0).Item("sal").ToString)
                TMah.Text = Trim(dt.Rows(0).Item("mah").ToString)
                ' r1 takes the stored boolean; when it is False, r2 is checked explicitly and the
                ' nagde field mirrors the value.
                r1.Checked = dt.Rows(0).Item("nagde")
                If dt.Rows(0).Item("nagde") = False Then
                    nagde = False
                    r2.Checked = True
                Else
                    nagde = True
                End If
                code_gb = Val(dt.Rows(0).Item("code_gb").ToString)
                code_kb = Val(dt.Rows(0).Item("code_kb").ToString)
                code_mb = Val(dt.Rows(0).Item("code_mb").ToString)
                code_tb = Val(dt.Rows(0).Item("code_tb").ToString)
                code_t2b = Val(dt.Rows(0).Item("code_t2b").ToString)

                ' The grid is filled by db_show only when code_s (t3) is nonzero; otherwise it is
                ' emptied.
                If Val(t3.Text) <> 0 Then
                    db_show()
                Else
                    DataGridView1.DataSource = Nothing
                End If

                ' Records the code as loaded and marks it with flag '1' in the table.
                TextBox22.Text = t1.Text
                objDbfunctions.FunQry(" update nagde_vagozari_daryafty1 set flag='1' where code='" & Replace(TextBox22.Text, "'", "''") & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                loaded = True
            End If

        End If

        ' When the code is locked elsewhere, is 0 or has no header, the fields return to defaults:
        ' the date from set_data.date_roze, r2 checked and the five code fields zero.
        If Not loaded Then
            t2.Text = set_data.date_roze
            t3.Clear()
            t4.Clear()
            t5.Clear()
            t6.Clear()
            t7.Clear()
            t8.Clear()
            ListBox1.Clear()
            ListBox2.Clear()
            ListBox6.Clear()
            ListBox5.Clear()
            r2.Checked = True

            code_gb = 0
            code_kb = 0
            code_mb = 0
            code_tb = 0
            code_t2b = 0
            TSal.Text = ""
            TMah.Text = ""

            DataGridView1.DataSource = Nothing
        End If

        ' t7 and t8 are always cleared and are refilled only for a header with a nonzero t3.
        t7.Clear()
        t8.Clear()

        If Val(t3.Text) <> 0 Then
            dt = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        nagde_vagozari_daryafty_show where code='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            ' A SUM without GROUP BY always returns one row, holding NULL when nothing matches,
            ' and Val turns that into 0. The second test parses as (TextBox22.Text = t1.Text) =
            ' True, so totals appear only when TextBox22 matches t1.
            If dt.Rows.Count > 0 And TextBox22.Text = t1.Text = True Then
                t7.Clear()
                t7.Text = Val(dt.Rows(0).Item(0).ToString)

            Else
                t7.Clear()
            End If
            dt = objDbfunctions.FunQry(" SELECT  (mablag_chek)  FROM        nagde_vagozari_daryafty_show where code='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            ' t8 is the count of matching mablag_chek rows; three rows give "3".
            If dt.Rows.Count > 0 And TextBox22.Text = t1.Text = True Then
                t8.Clear()
                t8.Text = dt.Rows.Count
            Else
                t8.Clear()
            End If
        End If
        set_sabt()
        ' A code of "0" is cleared from t1, and the Clear raises this handler again with an empty
        ' code.
        If Trim(t1.Text) = "0" Then
            t1.Clear()
        End If
        ActiveControl = t1
    End Sub

    ''' <summary>
    ''' Jumps to the lowest code in the current scope unless the guard below stops it.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        Try
        Catch ex As Exception

        End Try

        ' The move is refused only when t3 is blank while t1 and t7 both hold text; a message
        ' naming the code is then shown.
        If Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t7.Text) = "" Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Setting t1 to the minimum code raises t1_TextChanged: among codes 4, 7 and 9 it
            ' releases the current record and loads code 4.
            t1.Text = Val(objDbfunctions.FunQry("SELECT min(code) FROM  nagde_vagozari_daryafty1  where  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            ' If the query or its conversion throws, t1 is cleared, which raises t1_TextChanged
            ' with an empty code.
            t1.Clear()

        End Try
    End Sub

End Class
