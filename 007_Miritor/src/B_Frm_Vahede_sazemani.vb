' Keeps the p_vahed_sazemani rows that share the current code_a, code_sh, code_b, code_da and
' code_dy values as a tree in TreeView1, and lets the user add root or child units, rename, delete
' and search them. TreeView_show rebuilds the whole tree from the table, using parent_select to
' walk each row's ancestor chain; each node's Name holds the row id, which the update, delete and
' lock queries use to find the row. sabt inserts a row under the selected node or as a root; an
' update needs edit() first, which takes a FrmFlag lock row and sets flag='1', and sabt or delete
' later removes that lock row. Saving, deleting and editing each run their checks before and again
' after the confirmation dialog. Toolbar buttons and the F2, F4, F5, F7 and F8 keys drive the same
' methods, and the enabled state of those buttons doubles as the form's mode.
Imports System.Data.SqlClient

Public Class B_Frm_Vahede_sazemani
    ''' <summary>
    ''' Scratch table shared by sabt, delete and edit; each successive query replaces its contents.
    ''' </summary>
    Dim dt As New DataTable
    Dim text_code As String
    ''' <summary>
    ''' True from a successful edit() until the following save or delete; sabt then updates the
    ''' selected row instead of inserting, and the duplicate-name check leaves out that row's own
    ''' id.
    ''' </summary>
    Dim edit_mode As Boolean = False
    ''' <summary>
    ''' Ancestor ids filled by parent_select, with the nearest parent at index 0 and the root last;
    ''' indices 0 to 50 leave room for 51 ancestors.
    ''' </summary>
    Dim path(50) As String
    ''' <summary>
    ''' Number of ids in path, which is also the next free slot; TreeView_show sets it to 0 before
    ''' each parent_select call.
    ''' </summary>
    Dim i_path As Integer
    ''' <summary>
    ''' Next id for an insert: one above the highest id among rows with the current code_a…code_dy
    ''' values, so ids are numbered per scope. An aggregate without GROUP BY returns one row even
    ''' when nothing matches; its NULL becomes "", Val("") is 0, and the first unit gets 1. For
    ''' example, a highest id of 7 gives 8.
    ''' </summary>
    Private Function max_id() As Integer
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select max(id) from p_vahed_sazemani " & _
                                   " where code_a='" & code_a & "' " & _
                                   " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & _
                                   " ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Return Val(dt.Rows(0)(0).ToString) + 1
        Else
            Return 1
        End If
    End Function
    Private Sub sabt()

        ' Save is disabled while a selected node is only being viewed (see AfterSelect), so F4
        ' does nothing until new child, new root or edit turns it back on.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        ' In edit mode the tree is disabled, so SelectedNode is still the node being edited; a
        ' blank name falls back to its current text, and saving unchanged text still completes the
        ' edit.
        If Trim(TextBox2.Text) = "" And edit_mode = True Then
            TextBox2.Text = Me.TreeView1.SelectedNode.Text
        ElseIf Trim(TextBox2.Text) = "" And edit_mode = False Then
            Pmsgbox.ShowMessage(1, "لطفا نام واحد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBox2.Focus()
            Exit Sub
        End If
        ' Names must be unique within the scope. In edit mode the row's own id is left out, so
        ' keeping the same name passes. Quotes are doubled so that a name containing ' stays
        ' inside the N'…' literal.
        dt = objDbfunctions.FunQry(" SELECT nod_name FROM p_vahed_sazemani " & _
                                   "where nod_name = N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & If(edit_mode, " and id <> '" & Val(Me.TreeView1.SelectedNode.Name) & "' ", ""), ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "واحد فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBox2.Focus()
            Exit Sub
        End If

        ' A selected node is the parent for an insert or the target for an update. If its row is
        ' gone, reset_kol reloads the tree from the table.
        If Not TreeView1.SelectedNode Is Nothing Then
            dt = objDbfunctions.FunQry(" SELECT id FROM p_vahed_sazemani where id = '" & Val(Me.TreeView1.SelectedNode.Name) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "واحد فوق توسط کاربر دیگری حذف شده است.لطفا مجددا اقدام نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Call reset_kol()
                Exit Sub
            End If

        End If
        ' The checks above are repeated after this prompt because the table can change while the
        ' dialog is open.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub

        dt = objDbfunctions.FunQry(" SELECT nod_name FROM p_vahed_sazemani where nod_name = N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & If(edit_mode, " and id <> '" & Val(Me.TreeView1.SelectedNode.Name) & "' ", ""), ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "واحد فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBox2.Focus()
            Exit Sub
        End If

        ' Removes this user's FrmFlag lock row for the selected id; when no lock exists the delete
        ' matches nothing. With no selected node, reading Name throws and the catch skips the
        ' step.
        Try
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Me.TreeView1.SelectedNode.Name.Trim & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Catch ex As Exception
        End Try
        If Not TreeView1.SelectedNode Is Nothing Then
            dt = objDbfunctions.FunQry(" SELECT id FROM p_vahed_sazemani where id = '" & Val(Me.TreeView1.SelectedNode.Name) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "واحد فوق توسط کاربر دیگری حذف شده است.لطفا مجددا اقدام نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Call reset_kol()
                Exit Sub
            End If

        End If
        If Not edit_mode Then

            ' The insert passes values as parameters, so the name goes in as typed without
            ' doubling quotes.
            Dim Sql_cmd As New SqlCommand
            Sql_cmd.Connection = ClsFunction.setcon
            Sql_cmd.CommandText = "insert into p_vahed_sazemani(id,nod_name,ParentId,sath ,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@nod_name,@ParentId,@sath ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

            ' The id is computed just before the insert and reused as the new tree node's Name, so
            ' the node and the row share it.
            Dim max_id1 As Integer = max_id()
            Sql_cmd.Parameters.AddWithValue("@id", max_id1)
            Sql_cmd.Parameters.AddWithValue("@nod_name", Trim(TextBox2.Text))
            ' For a child of the selected node, ParentId is that node's id and sath is one more
            ' than its tree depth; a child of a root (Level 0) gets sath 1. Roots get ParentId -1
            ' and sath 0, the values TreeView_show and parent_select treat as the top.
            If Not TreeView1.SelectedNode Is Nothing Then
                Sql_cmd.Parameters.AddWithValue("@ParentId", Val(Me.TreeView1.SelectedNode.Name))
                Sql_cmd.Parameters.AddWithValue("@sath", Val(Me.TreeView1.SelectedNode.Level) + 1)

            Else
                Sql_cmd.Parameters.AddWithValue("@ParentId", -1)
                Sql_cmd.Parameters.AddWithValue("@sath", 0)

            End If

            Sql_cmd.Parameters.AddWithValue("@code_a", code_a)
            Sql_cmd.Parameters.AddWithValue("@code_sh", code_sh)
            Sql_cmd.Parameters.AddWithValue("@code_b", code_b)
            Sql_cmd.Parameters.AddWithValue("@code_da", code_da)
            Sql_cmd.Parameters.AddWithValue("@code_dy", code_dy)

            Sql_cmd.ExecuteNonQuery()

            Dim node As New TreeNode, node1 As New TreeNode
            node1.Name = max_id1
            node1.Text = Trim(Me.TextBox2.Text)
            ' With no selected node, node is Nothing and Nodes.Add throws, so the catch adds the
            ' new node as a root and stores its index in text_code.
            Try
                node = Me.TreeView1.SelectedNode
                node.Nodes.Add(node1)

            Catch ex As Exception
                Me.TreeView1.Nodes.Add(node1)
                text_code = Me.TreeView1.Nodes.Count - 1

            End Try
            ' Expand throws when nothing is selected; a new root needs no expansion.
            Try
                Me.TreeView1.SelectedNode.Expand()
            Catch ex As Exception

            End Try

            ' reset_joz keeps the selection, so several children can be saved under the same
            ' parent one after another.
            Call reset_joz()
        Else
            If edit_mode = True Then
                ' Setting flag back to '0' ends the mark set by edit(). The row is matched by id
                ' within the scope.
                objDbfunctions.FunQry("update p_vahed_sazemani set flag='0',nod_name=N'" & Replace(Trim(TextBox2.Text), "'", "''") & "' where id = '" & Val(Me.TreeView1.SelectedNode.Name) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)

                Me.TreeView1.SelectedNode.Text = Trim(Me.TextBox2.Text)
                NewRootToolStripButton.Enabled = True
                ' NewRoot is enabled first because reset_kol returns at once while it is disabled,
                ' which it is throughout edit mode.
                Call reset_kol()

            End If

        End If
        ' Both branches end here in view mode with the tree enabled again; editToolStripButton
        ' stays off until a node is selected.
        edit_mode = False
        SaveToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        new_childToolStripButton.Enabled = False
        deleteToolStripButton.Enabled = False
        NewRootToolStripButton.Enabled = True
        TextBox2.Focus()

        Me.TreeView1.Enabled = True
    End Sub
    ''' <summary>
    ''' Returns False, after showing an error, when any p_poste_sazemani row refers to the selected
    ''' unit through id_vahed; otherwise returns True.
    ''' </summary>
    Private Function delete_chek() As Boolean
        Dim dt As New DataTable
        Dim str_sql As String = ""
        str_sql = "SELECT id_vahed FROM p_poste_sazemani where id_vahed='" & Val(Me.TreeView1.SelectedNode.Name) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
        If str_sql <> "" Then
            dt = objDbfunctions.FunQry(str_sql, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Deletes the selected unit only if it has no children, either in the tree or in the table,
    ''' and no p_poste_sazemani row uses it. All checks run once before the prompt and again after
    ''' it.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        If TreeView1.SelectedNode Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا واحد مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' Any exception not caught further in is swallowed here without a message.
        Try
            ' GetNodeCount(False) counts only direct children; a node with children goes to the
            ' error in the Else branch.
            If TreeView1.SelectedNode.GetNodeCount(False) = 0 Then
                If Not delete_chek() Then Exit Sub
                ' The tree may be stale, so the table is also asked for rows whose parentId is
                ' this id.
                dt = objDbfunctions.FunQry(" SELECT parentId FROM p_vahed_sazemani  where parentId = '" & Val(Me.TreeView1.SelectedNode.Name) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "ابتدا زیر شاخه ها را حذف كنيد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Call reset_kol()
                    Exit Sub
                End If
                ' The usage and child checks run again after the prompt, since other users may
                ' change the table meanwhile.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                If Not delete_chek() Then Exit Sub
                dt = objDbfunctions.FunQry(" SELECT parentId FROM p_vahed_sazemani  where parentId = '" & Val(Me.TreeView1.SelectedNode.Name) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "ابتدا زیر شاخه ها را حذف كنيد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Call reset_kol()
                    Exit Sub
                End If
                ' If the row delete fails, an error message is shown and the tree is left
                ' unchanged.
                Try
                    objDbfunctions.FunQry("delete from p_vahed_sazemani where id = '" & Val(Me.TreeView1.SelectedNode.Name) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
                    Try
                        ' Drops any FrmFlag lock this user holds on the id; one exists when delete
                        ' is reached from edit mode.
                        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Me.TreeView1.SelectedNode.Name.Trim & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    Catch ex As Exception
                    End Try
                    ' NewRoot is enabled before reset_kol because that method returns at once
                    ' while NewRoot is disabled, the state edit() leaves it in.
                    Me.TreeView1.SelectedNode.Remove()
                    Me.TreeView1.Enabled = True
                    NewRootToolStripButton.Enabled = True
                    Call reset_kol()
                    TextBox2.Focus()
                    edit_mode = False
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Exit Sub
                End Try
            Else
                Pmsgbox.ShowMessage(1, "ابتدا زیر شاخه ها را حذف كنيد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Puts the selected unit into edit mode after checking that its row still exists and that no
    ''' other user holds it. A FrmFlagShow row for this form and id with a different CodeKarbar
    ''' blocks the edit, and its NameKarbar is shown in the message. Both checks are repeated after
    ''' the confirmation prompt.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub
        If TreeView1.SelectedNode Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا واحد مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        dt = objDbfunctions.FunQry(" SELECT flag FROM p_vahed_sazemani where id = '" & Me.TreeView1.SelectedNode.Name & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Call reset_kol()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Me.TreeView1.SelectedNode.Name.Trim & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, " آیا می خواهید اطلاعات فوق اصلاح شود؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The checks are run again so that a deletion or lock made while the prompt was open is
        ' still honoured.
        dt = objDbfunctions.FunQry(" SELECT flag FROM p_vahed_sazemani where id = '" & Me.TreeView1.SelectedNode.Name & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Then
            End If
        Else
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Call reset_kol()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Me.TreeView1.SelectedNode.Name.Trim & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            ' With no other user's lock, this user's lock row is inserted; sabt and delete remove
            ' it again.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "','" & Me.TreeView1.SelectedNode.Name.Trim & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
            TextBox2.Text = Me.TreeView1.SelectedNode.Text
            ' In edit mode the tree is disabled so the selection can't move off the locked node,
            ' and NewRoot is disabled, which also makes reset_kol a no-op. Delete stays available.
            edit_mode = True
            editToolStripButton.Enabled = False
            new_childToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = True
            NewRootToolStripButton.Enabled = False
            SaveToolStripButton.Enabled = True
            TextBox2.Enabled = True
            TextBox2.Focus()
            Me.TreeView1.Enabled = False
            ' flag='1' marks the row as being edited; sabt sets it back to '0' when the rename is
            ' saved.
            objDbfunctions.FunQry(" update p_vahed_sazemani set flag='1'  where id = '" & Val(Me.TreeView1.SelectedNode.Name) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        End If
    End Sub
    ''' <summary>
    ''' Result of the last search, ordered by depth; ButtonX3 and ButtonX4 step through it using j.
    ''' </summary>
    Dim dt_search As New DataTable

    ''' <summary>
    ''' Selects the j-th unit whose name contains TextBox3's text, counting from the shallowest,
    ''' since rows are ordered by sath with sort appended. When no row matches, the selection is
    ''' cleared, j is reset to 0 through ByRef, and notFind is raised for the caller.
    ''' </summary>
    Private Sub search(ByVal sort As String, Optional ByRef j As Integer = 0)
        ' notFind is cleared first, so only this call's outcome reaches ButtonX3 and ButtonX4.
        notFind = False
        If Trim(TextBox3.Text) = "" Then

        Else
            dt_search = objDbfunctions.FunQry(" SELECT id FROM p_vahed_sazemani where  " & ClsFunction.toPersianSQL(" nod_name like N'%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' ") & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by sath " & sort & "  ", ClsFunction.DataType.DataTable)
            If dt_search.Rows.Count > 0 Then

                Dim kco As String = String.Empty
                ' Rows(j) throws when j is -1 or equal to the row count, for example j=3 with 3
                ' matches; the catch then shows an error message and kco stays empty.
                Try
                    kco = Val(dt_search.Rows(j).Item(0).ToString)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "مورد دیگری یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                End Try

                Dim b As Boolean = True
                Try
                    ' Find with True searches every level, because node Names are row ids. If
                    ' several nodes match, the last one ends up selected. Any exception from Find
                    ' is swallowed and the selection stays as it was.
                    Dim g() As TreeNode = TreeView1.Nodes.Find(kco, b)
                    For i As Integer = 0 To g.Length - 1
                        TreeView1.SelectedNode = g(i)
                    Next
                Catch

                End Try
            Else
                TreeView1.SelectedNode = Nothing
                new_childToolStripButton.Enabled = False
                j = 0
                notFind = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Button1 and ToolStripButton2 both close the form; FormClosing may cancel the close.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Full reset to the new-root state: reloads the tree from the table, clears the selection and
    ''' the name box, and sets j to -1, meaning before the first match. Returns at once while
    ''' NewRoot is disabled, so nothing can discard a pending edit.
    ''' </summary>
    Private Sub reset_kol()
        If NewRootToolStripButton.Enabled = False Then Exit Sub
        text_code = ""
        SaveToolStripButton.Enabled = True
        NewRootToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        deleteToolStripButton.Enabled = False
        ' TreeView_show moves SelectedNode while it builds, so the selection is cleared afterwards
        ' and reset_joz then restores the name box and Save.
        Call TreeView_show()
        TreeView1.SelectedNode = Nothing
        Call reset_joz()
        j = -1
        new_childToolStripButton.Enabled = False

    End Sub
    ''' <summary>
    ''' Readies the name box for a new entry while keeping the current selection, so the next save
    ''' adds a child of it, or a root when nothing is selected.
    ''' </summary>
    Private Sub reset_joz()

        Me.TextBox2.Clear()
        Me.TextBox2.Enabled = True
        ' When called while the search box has focus, focus and the search text are left alone so
        ' the user can keep stepping through matches.
        If Not TextBox3.Focused Then
            Me.TextBox2.Focus()
            TextBox3.Clear()
        End If
        SaveToolStripButton.Enabled = True
    End Sub
    ''' <summary>
    ''' Edit is enabled exactly when the name box is disabled, that is, while a selected node is
    ''' only being viewed.
    ''' </summary>
    Private Sub TextBox2_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.EnabledChanged
        editToolStripButton.Enabled = Not TextBox2.Enabled
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        ' Enter or Down with a non-blank name only moves focus to the Save button; saving still
        ' needs a click or F4.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نام واحد را وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If

            Me.ActiveControl = Me.BindingNavigator1
            SaveToolStripButton.Select()
        End If

    End Sub
    ''' <summary>
    ''' A disabled tree means an edit is still pending, so the close is refused. Otherwise the
    ''' selected row's flag is cleared where sabt='1'; with no selection, reading Name throws and
    ''' the catch ignores it.
    ''' </summary>
    Private Sub Form_Vahede_sazemani_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If TreeView1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            e.Cancel = True
        Else

            Try
                objDbfunctions.FunQry(" update p_vahed_sazemani set flag='0'  where id = '" & Val(Me.TreeView1.SelectedNode.Name) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sabt='1' ", ClsFunction.DataType.DataTable)
            Catch ex As Exception
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Recursively appends the parent id of id to path, then that parent's parent, until a root
    ''' ends the chain because the WHERE leaves out ParentId -1. For example, id 9 under 4 under
    ''' root 2 leaves path = {"4","2"} and i_path = 2; for a root id, i_path does not change.
    ''' </summary>
    Private Sub parent_select(ByVal id As Integer)
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT ParentId FROM p_vahed_sazemani WHERE ParentId<>-1 and id = " & Val(id) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            path(i_path) = Trim(dt.Rows(0)(0).ToString)
            i_path = i_path + 1

            Call parent_select(Val(dt.Rows(0)(0).ToString))

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from every row in the scope, with Name holding the id and Text the trimmed
    ''' name. Rows are sorted by ParentId then Id, so roots (-1) come first.
    ''' </summary>
    Private Sub TreeView_show()
        TreeView1.Nodes.Clear()
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(" SELECT id,nod_name,parentId,sath FROM p_vahed_sazemani " & _
                                   " where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & _
                                   "  ORDER BY  ParentId,Id ", ClsFunction.DataType.DataTable)
        ' A row whose parent is not in the tree yet waits for a later pass.
        Dim added(dt.Rows.Count - 1) As Boolean
        ' Passes repeat as long as the previous one placed at least one row. Rows whose parent
        ' never appears in the tree are never shown, and the loop then stops.
        Dim progress As Boolean = True
        Do While progress
        progress = False
        For i As Integer = 0 To dt.Rows.Count - 1
            ' A row is placed once it is not yet added and is either a root or has a parent id
            ' already found at any level of the tree.
            If added(i) OrElse (Val(dt.Rows(i)(2).ToString) <> -1 AndAlso Me.TreeView1.Nodes.Find(Trim(dt.Rows(i)(2).ToString), True).Length = 0) Then Continue For
            added(i) = True
            progress = True

            ' SelectedNode serves as the cursor for the descent below, so it is cleared for each
            ' row.
            Me.TreeView1.SelectedNode = Nothing

            Dim node As New TreeNode
            node.Name = Val(dt.Rows(i)(0).ToString)

            node.Text = Trim(dt.Rows(i)(1).ToString)
            ' For non-root rows, parent_select fills path with the ancestor ids, root last.
            If Val(dt.Rows(i)(2).ToString) <> -1 Then
                i_path = 0
                ' This j is a local loop variable; it leaves the search index field j untouched.
                For j As Integer = 0 To 50
                    path(j) = ""
                Next

                Call parent_select(Val(dt.Rows(i)(0).ToString))

                ' The descent starts at the root, found by key among the top-level nodes, and then
                ' follows path from the root's child down to the direct parent. With path
                ' {"4","2"} it selects root "2", then its child "4", and the new node is added
                ' under "4".
                Me.TreeView1.SelectedNode = Me.TreeView1.Nodes(path(i_path - 1))

                If i_path > 1 Then
                    For j As Integer = i_path - 2 To 0 Step -1

                        Try
                            ' Each step selects the child whose key is the next ancestor id; a
                            ' step that throws is skipped by the catch.
                            Me.TreeView1.SelectedNode = Me.TreeView1.SelectedNode.Nodes(Trim(path(j)))
                        Catch ex As Exception

                        End Try
                    Next
                End If

                Me.TreeView1.SelectedNode.Nodes.Add(node)

            Else

                Me.TreeView1.Nodes.Add(node)
            End If

        Next
        Loop

        Me.TreeView1.CollapseAll()

    End Sub

    ''' <summary>
    ''' Function keys mirror the toolbar: F2 new root, F4 save, F8 edit, F5 delete and F7 new child,
    ''' while F10 is only marked handled. Each target checks its own button's enabled state, so the
    ''' keys follow the current mode.
    ''' </summary>
    Private Sub Form_Vahede_sazemani_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F10 Then
            e.Handled = True

        End If
        If e.KeyCode = Keys.F2 Then
            ' Same as the NewRoot click, and like it ignored during edit mode.
            If NewRootToolStripButton.Enabled = False Then Exit Sub
            Me.TreeView1.CollapseAll()
            Me.BindingNavigator1.Focus()
            reset_kol()

        End If

        If e.KeyCode = Keys.F4 Then
            sabt()

        End If

        If e.KeyCode = Keys.F8 Then
            edit()

        End If
        If e.KeyCode = Keys.F5 Then

            delete()

        End If

        If e.KeyCode = Keys.F7 Then
            If new_childToolStripButton.Enabled = False Then Exit Sub
            reset_joz()
        End If


    End Sub

    ''' <summary>
    ''' The tree is built here and built again inside reset_kol, which also clears the selection
    ''' left by the build and sets up the initial new-root state.
    ''' </summary>
    Private Sub Form_Vahede_sazemani_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call TreeView_show()
        Me.ActiveControl = TextBox2
        Me.TextBox2.Focus()
        Me.TreeView1.CollapseAll()
        Me.reset_kol()

    End Sub

    ''' <summary>
    ''' Selections made while the search box or a search button has focus only enable new child,
    ''' leaving the search text and the name box alone. Other selections show the node's name
    ''' read-only and disable Save; the catch covers a selection cleared to Nothing.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If TextBox3.Focused Or ButtonX3.Focused Or ButtonX4.Focused Then
            new_childToolStripButton.Enabled = True
            Exit Sub
        End If
        Me.TextBox3.Clear()
        Try
            Me.TextBox2.Text = Trim(Me.TreeView1.SelectedNode.Text)
            Me.TextBox2.Enabled = False
            Me.SaveToolStripButton.Enabled = False
        Catch ex As Exception

        End Try
        new_childToolStripButton.Enabled = True
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub

    ''' <summary>
    ''' Clearing the selection through reset_kol makes the next save insert a root with ParentId -1.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewRootToolStripButton.Click
        Me.TreeView1.CollapseAll()
        Me.BindingNavigator1.Focus()
        reset_kol()
    End Sub

    ''' <summary>
    ''' Keeps the selected node and clears the name box, so the next save inserts a child under it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_childToolStripButton.Click
        reset_joz()

    End Sub

    ''' <summary>
    ''' Ignored in edit mode, where the tree is disabled. Enter with blank text clears the
    ''' selection; otherwise the first match (index 0) is selected and focus moves to ButtonX3 for
    ''' stepping on.
    ''' </summary>
    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        If edit_mode = True Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            If Trim(TextBox3.Text) = "" Then
                Try
                    TreeView1.SelectedNode = Nothing
                    new_childToolStripButton.Enabled = False
                Catch ex As Exception

                End Try

                Exit Sub
            Else
                ' The optional j argument is not passed here, so search uses 0; setting the field
                ' to 0 makes ButtonX3's next step land on the second match.
                j = 0
                search(" ")
                ' reset_joz runs while the search box still has focus, so it clears the name box
                ' but keeps the search text.
                reset_joz()
                ButtonX3.Focus()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Index into dt_search of the current match; reset_kol sets it to -1.
    ''' </summary>
    Dim j As Integer = 1
    ''' <summary>
    ''' Set by search when no row matches the search text.
    ''' </summary>
    Dim notFind As Boolean
    ''' <summary>
    ''' Moves to the next match. j goes up by one but never past Rows.Count, an index that search
    ''' rejects with a message. With 3 matches and j=2, j becomes 3 and the message appears; further
    ''' presses keep j at 3.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click

        ' -1 is raised to 0 before the step, so the first press after reset_kol lands on index 1.
        If j = -1 Then j = 0
        Try
            If j <= dt_search.Rows.Count - 1 Then
                j += 1
            End If
        Catch ex As Exception

        End Try

        ' search runs its query again on every call, so the matches reflect the current table; j
        ' is passed ByRef, so finding no match resets it to 0.
        search(" asc", j)

        If notFind = True Then
            Pmsgbox.ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        End If
    End Sub

    ''' <summary>
    ''' Moves to the previous match. j is raised from -1 to 0 and then lowered by one, so j=2
    ''' becomes 1, the second match. From the first match the next press gives -1, search shows its
    ''' message, and later presses stay at -1.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        If j = -1 Then j = 0
        Try
            If j > -1 Then
                j -= 1
            End If
        Catch ex As Exception
        End Try
        search(" asc", j)

        If notFind = True Then
            Pmsgbox.ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        End If
    End Sub

    ''' <summary>
    ''' Runs on MouseUp. A right-click clears the selection and the name box, so the next save adds
    ''' a root.
    ''' </summary>
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TreeView1.SelectedNode = Nothing
            Call reset_joz()
            new_childToolStripButton.Enabled = False
        End If
    End Sub
End Class
