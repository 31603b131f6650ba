' Maintains the p_Ev_Anvae_Hokm rows for the current code_a, code_sh, code_b, code_da and code_dy
' scope, letting the user add, edit and delete one row at a time through a title input and three
' choice lists. A grid row picked by click or arrow key is copied into the inputs, and its olaviat
' is kept in t1.Tag, which set_sabt, test_sabt, sabt, edit and delete use in their lookups.
' set_sabt reads the row's sabt and flag columns and turns inputs and toolbar buttons on or off.
' Those Enabled states then serve as the form's mode, checked by reset, sabt, edit, delete, the
' filter and the closing handler. Editing stamps the row with flag 1 and a FrmFlag entry for
' code_karbar, and saving writes sabt 1, flag 0 and removes that entry.
Imports DevComponents.DotNetBar
Imports fensaro
Imports calriro
Imports System.Windows.Forms
Imports System.Data
Imports System
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports Janus.Windows.GridEX
Imports Pcrystal

Public Class F_Frm_Ev_Anvae_Hokm
    ''' <summary>
    ''' Extra WHERE fragment that dg_show appends: empty for the full list, or an " and ..." title
    ''' filter built in t2_TextChanged.
    ''' </summary>
    Private s1 As String
    ''' <summary>
    ''' Scratch table shared by many queries here, so each method reads it straight after filling
    ''' it; dg_show uses its own local table instead.
    ''' </summary>
    Dim dt As New DataTable

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Form-level shortcuts. Each called method first checks its own toolbar button (New for reset,
    ''' 5 for delete, 4 for save, 8 for edit), so a key does nothing in a mode where that button is
    ''' off.
    ''' </summary>
    Private Sub Frm_Ev_Anvae_Hokm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 Then
            reset()
        End If

        If e.KeyCode = Keys.F5 Then
            delete()
        End If

        If e.KeyCode = Keys.F4 Then
            sabt()
        End If

        If e.KeyCode = Keys.F8 Then
            edit()
        End If


    End Sub
    ''' <summary>
    ''' Reloads the grid for the current scope plus s1, ordered by olaviat. Columns are bound by
    ''' position, and column 4 must stay olaviat because CellClick and KeyUp read it from Cells(4)
    ''' as the row key.
    ''' </summary>
    Private Sub dg_show()
        Dim dt As New DataTable
        Try
            ' Detaching the old source comes first; if that throws, the reload is skipped.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        dt = objDbfunctions.FunQry("SELECT anvan,noe,zaman,vaziat,olaviat from p_Ev_Anvae_Hokm " & _
           "      where code_a='" & code_a & "' " & _
           " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
           " " & s1 & " order by olaviat ", ClsFunction.DataType.DataTable)

        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "anvan"
        DataGridView1.Columns(1).DataPropertyName = "noe"
        DataGridView1.Columns(2).DataPropertyName = "zaman"
        DataGridView1.Columns(3).DataPropertyName = "vaziat"
        DataGridView1.Columns(4).DataPropertyName = "olaviat"
        ' Clears the automatic selection of the first row so no record appears chosen; on an empty
        ' grid CurrentRow is Nothing, so the exception is swallowed.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Returns the form to a blank new-entry state. It refuses while NewToolStripButton is off, the
    ''' state edit leaves, so an edit in progress is not thrown away. sabt and delete turn that
    ''' button on just before calling here for this reason.
    ''' </summary>
    Private Sub reset()
        If NewToolStripButton.Enabled = False Then Exit Sub
        ' s1 is cleared before dg_show so the unfiltered list comes back, and the Tag is cleared
        ' before set_sabt so the mode is worked out with no row selected.
        s1 = ""
        dg_show()
        t1.Tag = ""
        t1.Clear()
        t2.Clear()
        ' Item 0 of each list is the default choice. Items(0) throws if a list has no items.
        c1.SelectedItem = c1.Items(0)
        c2.SelectedItem = c2.Items(0)
        c3.SelectedItem = c3.Items(0)
        set_sabt()

        t1.Focus()

    End Sub


    Private Sub Frm_Ev_Anvae_Hokm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset()
        ' Gives every other grid row a light background.
        Dim defaultCellStyle As New DataGridViewCellStyle
        defaultCellStyle.BackColor() = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = defaultCellStyle
    End Sub

    Private Sub Frm_Ev_Anvae_Hokm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        t1.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Down moves on to c1 only when a title has been typed; otherwise an error is shown
    ''' and focus stays here.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا عنوان حکم را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
            c1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Right goes back and Enter or Left goes forward, giving the right-to-left order t1, c1, c2,
    ''' c3. Handled is set so the key counts as consumed here.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            c2.Focus()
        End If
    End Sub
    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            c1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            c3.Focus()
        End If
    End Sub
    Private Sub c3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c3.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            c2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' From the last list, Enter or Left moves focus to the toolbar and selects the save
            ' button, ending the entry sequence there.
            e.Handled = True
            Me.ActiveControl = BindingNavigator1
            ToolStripButton4.Select()
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' Right from the grid jumps to the filter input t2.
            If e.KeyCode = Keys.Right Then
                t2.Focus()
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        Try
            ' Enter in the filter moves into the grid and selects its first row. With no rows,
            ' Rows(0) throws and the handler just exits.
            If e.KeyCode = Keys.Enter Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.CurrentRow.Selected = True

            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Next olaviat for an insert: the stored maximum plus one, so a maximum of 7 gives 8. The
    ''' maximum is taken over the whole table, without the code_a..code_dy filter the other queries
    ''' use.
    ''' </summary>
    Private Function max_olaviat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_Ev_Anvae_Hokm ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_olaviat = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_olaviat = 1
        End If
        If max_olaviat > 2147483647 Then max_olaviat = 0
    End Function
    ''' <summary>
    ''' Picks the form mode from the row in scope whose olaviat is in t1.Tag. If that row has sabt
    ''' or flag true, the inputs lock and only edit and new stay on. If it exists with both false,
    ''' inputs, save and delete are on while edit and new are off. If no row matches, inputs and
    ''' save are on, delete and edit are off, and new is on.
    ''' </summary>
    Private Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_Ev_Anvae_Hokm where olaviat =" & Val(t1.Tag) & _
       "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
       ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Item(0) is sabt and Item(1) is flag. A saved row (sabt 1, flag 0) lands here and is
            ' shown read-only until edit is pressed. A row opened by edit (sabt 0, flag 1) also
            ' lands here.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                'حالت ویرایش
                t1.Enabled = False
                c2.Enabled = False
                c3.Enabled = False
                c1.Enabled = False
                ToolStripButton4.Enabled = False
                ToolStripButton5.Enabled = False
                ToolStripButton8.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                'حالت ثبت
                t1.Enabled = True
                c2.Enabled = True
                c3.Enabled = True
                c1.Enabled = True
                ToolStripButton4.Enabled = True
                ToolStripButton5.Enabled = True
                ToolStripButton8.Enabled = False
                NewToolStripButton.Enabled = False
            End If
        Else
            'حالت ثبت
            t1.Enabled = True
            c2.Enabled = True
            c3.Enabled = True
            c1.Enabled = True
            ToolStripButton4.Enabled = True
            ToolStripButton5.Enabled = False
            ToolStripButton8.Enabled = False
            NewToolStripButton.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Checks the inputs before a save and returns True only when every check passes. Each failure
    ''' shows a message, moves focus to the input at fault and returns False. sabt calls this both
    ''' before and after its confirmation dialog.
    ''' </summary>
    Private Function test_sabt() As Boolean
        test_sabt = False

        ' An empty title is first refilled from the stored row for the current Tag. Any failure of
        ' that lookup is ignored, and the empty check below then catches it.
        If Trim(t1.Text) = "" Then
            Try
                t1.Text = Trim(objDbfunctions.FunQry("SELECT anvan FROM p_Ev_Anvae_Hokm where olaviat =" & Val(t1.Tag) & _
          "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
          ClsFunction.DataType.[String]).ToString)

            Catch ex As Exception
            End Try
        End If

        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا عنوان حکم را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' Rejects a title already used in the scope, leaving out the row with the current olaviat,
        ' so re-saving a row under its own title passes. Apostrophes are doubled before quoting.
        dt = objDbfunctions.FunQry("SELECT anvan FROM p_Ev_Anvae_Hokm where anvan =N'" & Replace(Trim(t1.Text), "'", "''") & "' and olaviat<>'" & Val(t1.Tag) & _
          "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "عنوان حکم فوق قبلا ثبت شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If

        ' The list rules go by index, not text. c3 index 0 needs c1 index 0 and forbids c2 index
        ' 1.
        If c3.SelectedIndex = 0 Then
            If c1.SelectedIndex <> 0 Then
                Pmsgbox.ShowMessage(1, "لطفا نوع حکم را حقوقی انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                c1.Focus()
                Exit Function
            End If
            If c2.SelectedIndex = 1 Then
                Pmsgbox.ShowMessage(1, " زمان صدور حکم نمی تواند در انتهای استخدام باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                c2.Focus()
                Exit Function
            End If

        End If

        ' c3 index 6 needs c1 index 1 and c2 index 2.
        If c3.SelectedIndex = 6 Then
            If c1.SelectedIndex <> 1 Then
                Pmsgbox.ShowMessage(1, "لطفا نوع حکم را غیر حقوقی انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                c1.Focus()
                Exit Function
            End If
            If c2.SelectedIndex <> 2 Then
                Pmsgbox.ShowMessage(1, "لطفا زمان صدور حکم را در حین استخدام انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                c2.Focus()
                Exit Function
            End If
        End If

        ' Any c3 index other than 0 needs c1 index 1.
        If c3.SelectedIndex <> 0 Then
            If c1.SelectedIndex <> 1 Then
                Pmsgbox.ShowMessage(1, "لطفا نوع حکم را غیر حقوقی انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                c1.Focus()
                Exit Function
            End If
        End If

        ' c3 index 2 or higher needs c2 index 2. For example, c3 = 3, c1 = 1, c2 = 0 passes the c1
        ' rule above but stops here.
        If c3.SelectedIndex > 1 Then
            If c2.SelectedIndex <> 2 Then
                Pmsgbox.ShowMessage(1, "لطفا زمان صدور حکم را در حین استخدام انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                c2.Focus()
                Exit Function
            End If
        End If

        ' c3 index 1 needs c2 index 1, so with c3 = 1 the only passing pair is c1 = 1, c2 = 1.
        If c3.SelectedIndex = 1 Then
            If c2.SelectedIndex <> 1 Then
                Pmsgbox.ShowMessage(1, "لطفا زمان صدور حکم را در انتهای استخدام انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                c2.Focus()
                Exit Function
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Saves the inputs. It inserts a new row when no row in scope has the Tag's olaviat, and
    ''' otherwise updates that row. Validation is repeated after the confirmation dialog because the
    ''' data can change while the dialog is open.
    ''' </summary>
    Private Sub sabt()
        'دکمه ثبت
        If ToolStripButton4.Enabled = False Then Exit Sub
        If test_sabt() = False Then Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, _
        System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, _
        System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        If test_sabt() = False Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT anvan FROM p_Ev_Anvae_Hokm where olaviat =" & Val(t1.Tag) & _
          "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Values are passed as SqlCommand parameters; only the update's WHERE clause is built as
        ' text.
        Dim cn As New SqlCommand
        cn.Connection = ClsFunction.setcon
        If dt.Rows.Count < 1 Then
            'درج
            cn.CommandText = "insert into p_Ev_Anvae_Hokm(olaviat,anvan,noe,zaman,vaziat,sabt,flag    , " & _
                           " code_a, code_sh, code_b, code_da, code_dy)values(@olaviat,@anvan,@noe,@zaman,@vaziat,@sabt,@flag, " & _
                           " @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            ' A new row takes the next olaviat instead of the Tag, because an unsaved entry has no
            ' stored number yet.
            cn.Parameters.AddWithValue("@olaviat", max_olaviat)
            cn.Parameters.AddWithValue("@code_a", code_a)
            cn.Parameters.AddWithValue("@code_sh", code_sh)
            cn.Parameters.AddWithValue("@code_b", code_b)
            cn.Parameters.AddWithValue("@code_da", code_da)
            cn.Parameters.AddWithValue("@code_dy", code_dy)

        Else
            'اصلاح
            cn.CommandText = " update p_Ev_Anvae_Hokm set " & _
                             "anvan=@anvan," & _
                             " noe=@noe," & _
                             " zaman=@zaman," & _
                      " vaziat=@vaziat," & _
                      " sabt=@sabt," & _
                             " flag=@flag" & _
                             " where olaviat=N'" & Val(t1.Tag) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "

        End If
        ' Shared by both branches. The list columns store each choice's displayed text, and sabt 1
        ' with flag 0 marks the row as saved, which makes set_sabt show it read-only.
        cn.Parameters.AddWithValue("@anvan", Trim(t1.Text))
        cn.Parameters.AddWithValue("@noe", Trim(c1.Text))
        cn.Parameters.AddWithValue("@zaman", Trim(c2.Text))
        cn.Parameters.AddWithValue("@vaziat", Trim(c3.Text))
        cn.Parameters.AddWithValue("@sabt", 1)
        cn.Parameters.AddWithValue("@flag", 0)

        cn.ExecuteNonQuery()
        ' Removes the FrmFlag entry that edit added for this user, form, olaviat and scope,
        ' releasing the hold that other users see through FrmFlagShow.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and " & _
                                "  CodeKarbar =" & code_karbar & " and code =" & Val(t1.Tag) & " and salmali='0' and " & _
           "code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
           ClsFunction.DataType.DataTable)

        ' reset refuses while this button is off, so it is turned on first to let the form clear
        ' after an edit.
        NewToolStripButton.Enabled = True
        reset()
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        sabt()
    End Sub
    ''' <summary>
    ''' Opens the displayed row for editing. The steps run in this order: confirm the row still
    ''' exists, stop if FrmFlagShow lists another code_karbar holding it, ask MyRecord.Edit_Enable,
    ''' and stop if p_Ev_Etelaate_Mahane already uses it. Then it asks for confirmation, repeats the
    ''' last three checks, takes the hold and unlocks the inputs.
    ''' </summary>
    Private Sub edit()
        If ToolStripButton8.Enabled = False Then Exit Sub

        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا عنوان حکم را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Anvae_Hokm where olaviat =" & Val(t1.Tag) & _
          "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and " & _
                            "  CodeKarbar <>" & code_karbar & " and code =" & Val(t1.Tag) & " and salmali='0' and " & _
    "code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
    ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        If MyRecord.Edit_Enable("p_Ev_Anvae_Hokm", Trim(t1.Text), True) = False Then Exit Sub

        ' A row referenced from p_Ev_Etelaate_Mahane by this title and olaviat cannot be changed.
        dt = objDbfunctions.FunQry("select code_p FROM p_Ev_Etelaate_Mahane where code_p= '" _
     & Replace(Trim(t1.Text), "'", "''") & "' and olaviat='" & Val(t1.Tag) & "'        and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل اصلاح نمی باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات  فوق اصلاح شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, _
        System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, _
        System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' The checks run again after the dialog, because another user may have opened or used the
        ' row while it was showing.
        If MyRecord.Edit_Enable("p_Ev_Anvae_Hokm", Trim(t1.Text), True) = False Then Exit Sub

        dt = objDbfunctions.FunQry("select code_p FROM p_Ev_Etelaate_Mahane where code_p= '" _
   & Replace(Trim(t1.Text), "'", "''") & "' and olaviat='" & Val(t1.Tag) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل اصلاح نمی باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and " & _
                            "  CodeKarbar <>" & code_karbar & " and code =" & Val(t1.Tag) & " and salmali='0' and " & _
    "code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
    ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Registers this user's hold on the row. sabt and delete remove it using the same FrmName,
        ' code_karbar, olaviat and scope values.
        objDbfunctions.FunQry_sys(" insert into FrmFlag " & _
                            "(  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)" & _
                            "values('" & code_karbar & "','" & Me.Name.Trim & "','" & Val(t1.Tag) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", _
                            ClsFunction.DataType.DataTable)

        ' sabt 0 with flag 1 marks the row as being edited. While the inputs are enabled,
        ' CellClick and KeyUp see sabt false and refuse to load another row.
        objDbfunctions.FunQry("update p_Ev_Anvae_Hokm set sabt='0',flag='1' where olaviat=N'" & Val(t1.Tag) & _
         "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
         ClsFunction.DataType.DataTable)

        ' Buttons are set here directly rather than through set_sabt, because with flag now 1
        ' set_sabt would lock the inputs again. Edit and new go off, which blocks reset and
        ' closing until the save.
        t1.Enabled = True
        c2.Enabled = True
        c3.Enabled = True
        c1.Enabled = True
        ToolStripButton4.Enabled = True
        ToolStripButton5.Enabled = True
        ToolStripButton8.Enabled = False
        NewToolStripButton.Enabled = False

    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        edit()

    End Sub
    ''' <summary>
    ''' Returns False with a message when p_Ev_Ahkam_Moshakhasat has a name_hokm equal to the
    ''' current title in the same scope, so a title used there is kept.
    ''' </summary>
    Private Function delete_chek() As Boolean
        delete_chek = False
        Dim qry As String = ""
        Dim dt_h As New DataTable

        qry = "SELECT name_hokm FROM p_Ev_Ahkam_Moshakhasat where name_hokm =N'" & Replace(Trim(t1.Text), "'", "''") & "'" & _
                     "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
        'كنترل قبل از حذف
        If Not qry = "" Then
            dt_h = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            If dt_h.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمي باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' Deletes the displayed row after checking that it exists, that it is unused in
    ''' p_Ev_Ahkam_Moshakhasat, and that the user confirms; the usage check runs again after the
    ''' dialog.
    ''' </summary>
    Private Sub delete()

        ' set_sabt turns delete on only for a stored row with sabt and flag both false, and edit
        ' turns it on as well.
        If ToolStripButton5.Enabled = False Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Anvae_Hokm where olaviat =" & Val(t1.Tag) & _
         "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "عنوان فوق موجود نمی باشد ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        'كاربر قبل از دليت را چک کند
        If delete_chek() = False Then Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, _
      System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, _
      System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        'كاربر قبل از دليت را چک کند
        If delete_chek() = False Then Exit Sub
        Try


            ' The row is removed by its title within the scope, not by olaviat; test_sabt refuses
            ' a second row with the same title in a scope.
            objDbfunctions.FunQry("delete from p_Ev_Anvae_Hokm where anvan =N'" & Replace(Trim(t1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' The user's FrmFlag hold is removed too. New is then turned on so reset is allowed to
            ' clear the form.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and " & _
                              "  CodeKarbar =" & code_karbar & " and code =" & Val(t1.Tag) & " and salmali='0' and " & _
            "code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
            ClsFunction.DataType.DataTable)
            NewToolStripButton.Enabled = True
            reset()
        Catch ex As Exception
            ' Any failure during the delete is reported to the user as the row being in use.
            Pmsgbox.ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        delete()
    End Sub


    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    ''' <summary>
    ''' Loads the clicked grid row into the inputs. While the inputs are enabled and the current
    ''' Tag's row has sabt false, the click is ignored so an edit in progress is not replaced.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        dt = objDbfunctions.FunQry("select sabt from p_Ev_Anvae_Hokm where olaviat =" & Val(t1.Tag) & _
      "       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 And t1.Enabled = True Then
            If dt.Rows(0).Item(0) = False Then Exit Sub
        End If

        ' Looks up the olaviat from column 4 without the scope filter. No result means the row was
        ' deleted meanwhile, and the form is reset.
        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Anvae_Hokm where olaviat =" & Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            reset()
            Exit Sub
        End If

        t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
        ' The Tag now holds this row's olaviat, the key the later save, edit and delete steps use.
        t1.Tag = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())
        c1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
        c2.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
        c3.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)
        ' set_sabt then chooses the mode from this row's stored sabt and flag.
        set_sabt()
    End Sub
    ''' <summary>
    ''' Does the same loading as a click, so moving through the grid with the keyboard updates the
    ''' inputs. Unlike CellClick, it skips the check that the row still exists.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        dt = objDbfunctions.FunQry("select sabt from p_Ev_Anvae_Hokm where olaviat =" & Val(t1.Tag) & _
      "       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 And t1.Enabled = True Then
            If dt.Rows(0).Item(0) = False Then Exit Sub
        End If

        t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
        t1.Tag = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString())
        c1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
        c2.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
        c3.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)
        set_sabt()
    End Sub

    ''' <summary>
    ''' Filters the grid by a title fragment typed in t2. Filtering is skipped while edit is off and
    ''' delete is on, the state edit leaves.
    ''' </summary>
    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        If ToolStripButton8.Enabled = False And ToolStripButton5.Enabled = True Then Exit Sub
        If Not Trim(t2.Text) = "" Then
            ' Builds the fragment that dg_show appends. Apostrophes are doubled, so typing ab
            ' gives anvan like N'%ab%', which is then passed through ClsFunction.toPersianSQL.
            s1 = " and " & ClsFunction.toPersianSQL(" anvan like N'%" & Replace(Trim(t2.Text), "'", "''") & "%' ")
        Else : s1 = ""
        End If

        dg_show()
        ' When a stored row was being shown (edit on), it may drop out of the filtered list, so
        ' the inputs are cleared and the mode is worked out again.
        If ToolStripButton8.Enabled = True Then
            t1.Tag = ""
            t1.Clear()
            c1.SelectedItem = c1.Items(0)
            c2.SelectedItem = c2.Items(0)
            c3.SelectedItem = c3.Items(0)
            set_sabt()
        End If

    End Sub

    Private Sub F_Frm_Ev_Anvae_Hokm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled while both edit and new are off, the state edit leaves until sabt
        ' finishes.
        If ToolStripButton8.Enabled = False And NewToolStripButton.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()

            e.Cancel = True

        End If

    End Sub


    ''' <summary>
    ''' Sorting moves the rows under the current selection, so the selection and the inputs are
    ''' cleared and the mode is worked out again.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        t1.Tag = ""
        t1.Clear()

        c1.SelectedItem = c1.Items(0)
        c2.SelectedItem = c2.Items(0)
        c3.SelectedItem = c3.Items(0)
        set_sabt()

    End Sub
End Class
