''' <summary>
''' Keeps the rows of p_poste_sazemani as a tree and a grid, with every query limited to the five
''' scope codes in set_data. TreeView_show rebuilds the tree, and dg_show fills the grid from a view
''' narrowed by the shared s1 clause. Selecting a tree node or grid row writes a code_post into
''' TextBox1, whose TextChanged handler loads that row and shows it read-only. edit() unlocks a
''' loaded row and records a FrmFlag entry for this user. sabt then inserts a new row under the
''' selected node, or updates the row being edited, and removes the flag. reset_kol rebuilds the
''' tree, the grid and the inputs, while reset_joz clears only the input fields; edit_mode, gofl and
''' the shared dt tie these steps together.
''' </summary>
Public Class B_Frm_Poste_sazemani
    ''' <summary>
    ''' Shared result table that most methods overwrite, including max_code_post. Read each result
    ''' before the next query call, because a later query replaces it.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' s1 is an extra WHERE fragment that begins with " and ". It is built by the two search boxes,
    ''' appended by dg_show, and emptied by reset_kol. text_code is only ever assigned, in sabt and
    ''' reset_kol.
    ''' </summary>
    Dim text_code, s1 As String
    ''' <summary>
    ''' True from a successful edit() until sabt, delete or a "deleted elsewhere" check resets it.
    ''' sabt uses it to choose between update and insert, and TextBox1_TextChanged uses it to leave
    ''' the toolbar alone while editing.
    ''' </summary>
    Dim edit_mode As Boolean = False
    ''' <summary>
    ''' Ancestor ids filled by parent_select, nearest parent first and root last. It has 51 slots
    ''' (indexes 0 to 50), and TreeView_show blanks all of them before each use.
    ''' </summary>
    Dim path(50) As String
    ''' <summary>
    ''' Number of entries parent_select has written into path, so path(i_path - 1) is the root
    ''' ancestor.
    ''' </summary>
    Dim i_path As Integer
    ''' <summary>
    ''' Id of the chosen row in p_vahed_sazemani. TextBox1_TextChanged sets it when a post loads,
    ''' and reset_joz sets it back to 0. sabt checks that the id still exists and stores it as
    ''' id_vahed.
    ''' </summary>
    Public id_vahed_sazmani As Integer
    ''' <summary>
    ''' Next free id in the current scope. For example, a max(id) of 41 returns 42. On an empty
    ''' scope, max returns a single NULL row: ToString gives "" and Val gives 0, so the result is 1.
    ''' </summary>
    Private Function max_id() As Integer
        Dim t As New DataTable
        t = objDbfunctions.FunQry("select max(id) from p_poste_sazemani  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If t.Rows.Count > 0 Then
            Return (Val(t.Rows(0)(0).ToString) + 1)
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Rebinds the grid to p_poste_sazemani_datagrid_show, adding the code column from the base
    ''' table by matching id. The five designer columns are bound by index, so the grid must keep
    ''' that column order.
    ''' </summary>
    Private Sub dg_show()
        Try
            ' If the old source cannot be cleared, the refresh is skipped entirely.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Return
        End Try
        ' s1 goes after the scope conditions and before ORDER BY, so a search box only narrows the
        ' scoped rows.
        dt = objDbfunctions.FunQry("SELECT code_post,name_post,vahed_sazemani,id,(select code from p_poste_sazemani where a.id=id and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  as code from p_poste_sazemani_datagrid_show  as a where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & " order by code_post", ClsFunction.DataType.DataTable)
        ' With auto columns off, only the designer columns appear and the bindings below map
        ' fields onto them.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_post"
        DataGridView1.Columns(1).DataPropertyName = "name_post"
        DataGridView1.Columns(2).DataPropertyName = "vahed_sazemani"
        DataGridView1.Columns(3).DataPropertyName = "id"
        DataGridView1.Columns(4).DataPropertyName = "code"

        Try
            ' Unselects the row the grid highlights on binding, because dg_select acts only on a
            ' row the user has explicitly selected. CurrentRow is Nothing on an empty grid, which
            ' is why the call sits in a Try.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Next code_post is max + 1, with 0 used as a "none left" value. For example, a max of 998
    ''' gives 999, but a max of 999 gives 1000, which becomes 0. An empty scope gives Val("") + 1 =
    ''' 1. This also overwrites the shared dt.
    ''' </summary>
    Private Function max_code_post() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_post) as [max] FROM p_poste_sazemani  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_post = Val(dt.Rows(0)(0).ToString) + 1
        Else : max_code_post = 1
        End If
        ' Codes are kept to three digits, and sabt rejects the 0 this returns.
        If max_code_post > 999 Then
            max_code_post = 0
        End If
    End Function
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' Disposing the default instance after the modal dialog closes means the next ShowDialog
        ' starts with a fresh form.
        B_Frm_Vahede_sazemani.ShowDialog()
        B_Frm_Vahede_sazemani.Dispose()
    End Sub
    ''' <summary>
    ''' Saves the form. In edit mode it updates the selected row; otherwise it inserts a new row as
    ''' a child of the selected node, or as a root when nothing is selected. It validates first,
    ''' asks for confirmation, then checks again.
    ''' </summary>
    Private Sub sabt()
        ' Save is disabled while a stored row is shown read-only, so F4 does nothing in that
        ' state.
        If Not SaveToolStripButton.Enabled Then
            Exit Sub
        End If
        ' In edit mode, a cleared name falls back to the node's current text. edit() has already
        ' made sure a node is selected.
        If Trim(TextBox2.Text) = "" And edit_mode = True Then
            TextBox2.Text = TreeView1.SelectedNode.Text
        ElseIf Trim(TextBox2.Text) = "" And edit_mode = False Then
            Pmsgbox.ShowMessage(1, "لطفا نام پست را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If
        ' Only the displayed unit name is checked here. Whether id_vahed_sazmani still exists is
        ' checked after the confirmation.
        If Trim(TextBox6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا واحد سازمانی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox6.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry(" SELECT name_post FROM p_poste_sazemani where name_post = N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
        ' The selected node is either the parent of the new row or the row being edited. If
        ' another user has removed it, the form is unlocked and rebuilt.
        If Not (TreeView1.SelectedNode Is Nothing) Then
            dt = objDbfunctions.FunQry(" SELECT id FROM p_poste_sazemani where id = '" & Val(TreeView1.SelectedNode.Name) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "پست فوق توسط کاربر دیگری حذف شده است.لطفا مجددا اقدام نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                NewRootToolStripButton.Enabled = True
                TreeView1.Enabled = True
                edit_mode = False
                reset_kol()
                Exit Sub
            End If
        End If
        ' Answering No leaves the form exactly as it was, including edit mode.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim code_post_ As Integer
        ' A typed code is used as-is. TextBox1_TextChanged disables Save for codes that already
        ' exist, so a typed code reaching this point is not in the scope.
        code_post_ = Val(TextBox1.Text)
        dt = objDbfunctions.FunQry(" SELECT name_post FROM p_poste_sazemani where name_post = N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
        ' Repeats the existence check after the modal confirmation, so a deletion made while the
        ' dialog was open is still caught.
        If Not (TreeView1.SelectedNode Is Nothing) Then
            dt = objDbfunctions.FunQry(" SELECT id FROM p_poste_sazemani where id = '" & Val(TreeView1.SelectedNode.Name) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "واحد فوق توسط کاربر دیگری حذف شده است.لطفا مجددا اقدام نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                NewRootToolStripButton.Enabled = True
                TreeView1.Enabled = True
                edit_mode = False
                reset_kol()
                Exit Sub
            End If
        End If
        ' The unit must still exist in the same scope. An id of 0, left by reset_joz, passes only
        ' if a unit row with id 0 exists.
        dt = objDbfunctions.FunQry(" SELECT id FROM p_vahed_sazemani where id = '" & id_vahed_sazmani & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "واحد فوق توسط کاربر دیگری حذف شده است.لطفا مجددا اقدام نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If edit_mode = False Then
            Dim accessCmd1 As New SqlClient.SqlCommand
            accessCmd1.Connection = ClsFunction.setcon()
            ' A code is generated only when TextBox1 is blank.
            If Trim(TextBox1.Text) = "" Then
                code_post_ = max_code_post()
                ' max_code_post returns 0 once 999 has been used.
                If code_post_ = 0 Then
                    Pmsgbox.ShowMessage(1, "کد جدید قابل تخصیص نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If
            ' Unlike the other statements in this form, the insert sends its values as parameters.
            accessCmd1.CommandText = "insert into p_poste_sazemani(  code_post, name_post, id_vahed, sharh, id, parentId, sath ,  code_a, code_sh, code_b, code_da, code_dy,code)values(@code_post,@name_post, @id_vahed,@sharh, @id, @parentId, @sath,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@code)"
            accessCmd1.Parameters.AddWithValue("@code_post", code_post_)
            Dim id_post As Integer
            ' id is a separate key from code_post. Nodes use it as their Name, and children store
            ' it as parentId.
            id_post = max_id()
            accessCmd1.Parameters.AddWithValue("@id", id_post)
            accessCmd1.Parameters.AddWithValue("@name_post", Trim(TextBox2.Text))
            accessCmd1.Parameters.AddWithValue("@id_vahed", id_vahed_sazmani)
            accessCmd1.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
            ' A child takes its parent's id and sits one level deeper. For example, a parent at
            ' TreeView Level 1 gives sath 2. A root is stored with ParentId -1 and sath 0, which
            ' is what TreeView_show and parent_select look for.
            If Not (TreeView1.SelectedNode Is Nothing) Then
                accessCmd1.Parameters.AddWithValue("@ParentId", Val(TreeView1.SelectedNode.Name))
                accessCmd1.Parameters.AddWithValue("@sath", Val(TreeView1.SelectedNode.Level) + 1)
            Else
                accessCmd1.Parameters.AddWithValue("@ParentId", -1)
                accessCmd1.Parameters.AddWithValue("@sath", 0)
            End If
            accessCmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
            accessCmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            accessCmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
            accessCmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
            accessCmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            accessCmd1.Parameters.AddWithValue("@code", Tcode.Text.Trim)
            Try
                accessCmd1.ExecuteNonQuery()
            Catch SQLexc As SqlClient.SqlException
                ' Recognised only by the exact message text, including the constraint name and the
                ' database name; any other SQL error is shown and nothing is added.
                If InStr(SQLexc.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_poste_sazemani_p_vahed_sazemani'. The conflict occurred in database 'Fensaro'") <> 0 Then

                    ' The unit was removed between the check and the insert. The unit picker is
                    ' reopened so another one can be chosen, and nothing is inserted.
                    Pmsgbox.ShowMessage(1, "واحد فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox6.Focus()
                    F1_Frm_vahed_sazemani.frm_name = "form_poste_sazemani"
                    F1_Frm_vahed_sazemani.ShowDialog()
                    F1_Frm_vahed_sazemani.Dispose()
                    Exit Sub
                End If
                ' Any other SQL error is shown as-is, and the form keeps its input.
                Pmsgbox.ShowMessage(1, SQLexc.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End Try

            Dim nod_old As New TreeNode
            Dim nod_new As New TreeNode
            ' Name holds id and Tag holds code_post, the same convention TreeView_show uses, so
            ' Find by id and AfterSelect's Tag lookup both work on the new node.
            nod_new.Name = id_post
            nod_new.Tag = code_post_
            nod_new.Text = Trim(TextBox2.Text)
            Try
                ' With no selection, nod_old is Nothing and Add throws. The catch then adds the
                ' new node as a root.
                nod_old = TreeView1.SelectedNode
                nod_old.Nodes.Add(nod_new)
            Catch ex As Exception
                TreeView1.Nodes.Add(nod_new)
                text_code = TreeView1.Nodes.Count - 1
            End Try
            Try
                ' Expands the parent so the new child is visible. With no selection the call
                ' throws and is ignored.
                TreeView1.SelectedNode.Expand()
            Catch ex As Exception

            End Try

            ' Clears only the inputs and keeps the tree selection, so further children can be
            ' entered under the same parent.
            reset_joz()
        ElseIf edit_mode = True Then
            'save text,detail
            objDbfunctions.FunQry("update p_poste_sazemani set flag='0',code=N'" & Replace(Trim(Tcode.Text), "'", "''") & "',name_post=N'" & Replace(Trim(TextBox2.Text), "'", "''") & "', id_vahed='" & id_vahed_sazmani & "'    , sharh=N'" & Replace(Trim(TextBox3.Text), "'", "''") & "'  where id = '" & Val(TreeView1.SelectedNode.Name) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
            ' The node is updated in place. TextBox1 is disabled during edit, so the Tag value
            ' matches the stored code_post.
            TreeView1.SelectedNode.Text = Trim(TextBox2.Text)
            TreeView1.SelectedNode.Tag = Val(TextBox1.Text)
            NewRootToolStripButton.Enabled = True
            ' Removes the FrmFlag entry edit() created. It matches on the form name, user,
            ' code_post and scope.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' NewRootToolStripButton was enabled just above, which lets reset_kol pass its early
            ' exit and rebuild.
            reset_kol()


        End If
        ' Runs for both branches. By this point reset_joz or reset_kol has cleared TextBox1, so
        ' Val gives 0 for the code here.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        edit_mode = False
        SaveToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        new_childToolStripButton.Enabled = False
        deleteToolStripButton.Enabled = False
        NewRootToolStripButton.Enabled = True
        ' Refreshes the grid so an inserted or renamed row appears.
        dg_show()
        TreeView1.Enabled = True
    End Sub
    ''' <summary>
    ''' Returns False, after telling the user, when the selected node's id appears in
    ''' p_ep_sabege.id_post or p_Ev_Ahkam_Moshakhasat.code_post. The second table's code_post is
    ''' compared with the node id, not with TextBox1. cmd is never empty, so the query always runs.
    ''' </summary>
    Private Function delete_chek() As Boolean
        delete_chek = False

        Dim tav As New DataTable
        Dim cmd As String = ""
        cmd = (" SELECT id_post FROM p_ep_sabege where id_post='" & Val(TreeView1.SelectedNode.Name) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & _
        "union SELECT code_post FROM p_Ev_Ahkam_Moshakhasat where code_post='" & Val(TreeView1.SelectedNode.Name) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ")
        If cmd <> "" Then
            tav = objDbfunctions.FunQry(cmd, ClsFunction.DataType.DataTable)
            If tav.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        delete_chek = True
    End Function
    Private Sub delete()
        'delete text,detail
        If Not deleteToolStripButton.Enabled Then
            Exit Sub
        End If
        ' A blank code means nothing is loaded to delete.
        If Trim(TextBox1.Text) = "" Then
            Exit Sub
        End If
        ' The row is looked up by the code in TextBox1, while the delete itself works on the
        ' selected node's id.
        dt = objDbfunctions.FunQry("SELECT code_post FROM p_poste_sazemani where code_post ='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پست فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Any failure in this block is swallowed silently, including the case where a code was
        ' typed with no tree node selected.
        Try
            ' GetNodeCount(False) counts only the direct children already in the tree.
            If TreeView1.SelectedNode.GetNodeCount(False) = 0 Then
                If (delete_chek()) = False Then
                    Exit Sub
                End If
                ' Checks the table for children as well, which catches children added by other
                ' users after the tree was loaded.
                dt = objDbfunctions.FunQry(" SELECT parentId FROM p_poste_sazemani  where parentId = '" & Val(TreeView1.SelectedNode.Name) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "ابتدا زیر شاخه ها را حذف كنيد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_kol()
                    Exit Sub
                End If
                If Pmsgbox.ShowMessage(1, " آیا می خواهید اطلاعات فوق حذف شود؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                ' Usage is checked again after the confirmation dialog, in case the row came into
                ' use meanwhile.
                If (delete_chek()) = False Then
                    Exit Sub
                End If
                Try
                    ' If this delete throws, the form treats the row as still in use, and the tree
                    ' and grid stay unchanged.
                    objDbfunctions.FunQry("delete from p_poste_sazemani where id = '" & Val(TreeView1.SelectedNode.Name) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
                    objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    ' The node is removed immediately. NewRootToolStripButton is enabled before
                    ' reset_kol, because reset_kol returns early while that button is disabled.
                    TreeView1.SelectedNode.Remove()
                    TreeView1.Enabled = True
                    NewRootToolStripButton.Enabled = True
                    dg_show()
                    reset_kol()
                    TextBox2.Focus()
                    edit_mode = False
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
            Else
                Pmsgbox.ShowMessage(1, "ابتدا زیر شاخه ها را حذف كنيد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Switches a loaded row into edit mode. It selects the row's node by id, refuses if another
    ''' user holds a FrmFlag entry for the same code, and then takes that entry for this user.
    ''' </summary>
    Private Sub edit()
        'edit text,detail
        If Not editToolStripButton.Enabled Then
            Exit Sub
        End If
        If Trim(TextBox1.Text) = "" Then
            Exit Sub
        End If
        ' Reads the id for the code_post in TextBox1 so the matching tree node can be found.
        dt = objDbfunctions.FunQry("SELECT code_post,id FROM p_poste_sazemani where code_post ='" & Val(TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_kol()
            Exit Sub
        End If
        Dim sr As String = String.Empty
        sr = Val(dt.Rows(0)(1).ToString)
        Dim y() As TreeNode
        Dim rec As Boolean = True
        Try
            ' Searches the whole tree for nodes whose Name equals the id, and the loop leaves the
            ' last match selected. Selecting fires AfterSelect, which rewrites TextBox1 from the
            ' node's Tag.
            y = TreeView1.Nodes.Find(sr, rec)
            For i As Integer = 0 To y.Length - 1
                TreeView1.SelectedNode = y(i)
            Next i
        Catch ex As Exception

        End Try
        ' If no node matches, the tree is out of date with the table, so it is rebuilt.
        If TreeView1.SelectedNode Is Nothing OrElse Val(TreeView1.SelectedNode.Name) <> Val(sr) Then
            Pmsgbox.ShowMessage(1, "لطفا مجددا اقدام نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_kol()
            Exit Sub
        End If
        ' FrmFlagShow rows for this form and code that belong to other users (CodeKarbar <>) mean
        ' the row is open elsewhere. The first holder's name is shown.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, " آیا می خواهید اطلاعات فوق اصلاح شود؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Checked again after the confirmation dialog, so another user who claimed the row in the
        ' meantime still blocks the edit.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Records this user as holding the row. sabt and delete remove the entry.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "','" & Val(TextBox1.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        edit_mode = True
        editToolStripButton.Enabled = False
        new_childToolStripButton.Enabled = False
        deleteToolStripButton.Enabled = True
        NewRootToolStripButton.Enabled = False
        SaveToolStripButton.Enabled = True
        ' With TextBox1 disabled, the search boxes, dg_select and the grid's Sorted handler all do
        ' nothing, which fixes the loaded code for the duration of the edit.
        TextBox1.Enabled = False
        TextBox2.Enabled = True
        Tcode.Enabled = True
        TextBox3.ForeColor = Color.Black
        TextBox3.Cursor = Cursors.IBeam
        TextBox3.ShortcutsEnabled = True
        TextBox6.Enabled = True
        TextBox2.Focus()
        ' A disabled tree is how FormClosing detects an edit that has not been saved.
        TreeView1.Enabled = False
        ' Sets flag to 1 on the row. sabt's update and FormClosing set it back to 0.
        objDbfunctions.FunQry(" update p_poste_sazemani set flag='1'  where code_post = '" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
    End Sub
    ''' <summary>
    ''' Full reset: rebuilds the tree and grid and clears every input. It returns early while
    ''' NewRootToolStripButton is disabled (edit mode). gofl is set to False before that check, so
    ''' after an early exit AfterSelect stays inactive until a later reset completes.
    ''' </summary>
    Private Sub reset_kol()
        gofl = False
        If Not NewRootToolStripButton.Enabled Then
            Exit Sub
        End If
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        ' Clearing the search boxes fires their TextChanged, which reruns dg_show and clears
        ' TextBox1 whenever TextBox1 is enabled.
        TextBox4.Clear()
        TextBox5.Clear()
        text_code = ""
        SaveToolStripButton.Enabled = True
        NewRootToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        deleteToolStripButton.Enabled = False
        ' Rebuilt while gofl is False, so the selections made during the rebuild do not trigger
        ' AfterSelect lookups.
        TreeView_show()
        s1 = ""
        dg_show()
        ' Without a selection, the next save creates a root row.
        TreeView1.SelectedNode = Nothing
        reset_joz()
        gofl = True
        TextBox2.Focus()
        ' Disabled last, because clearing TextBox1 inside reset_joz runs TextChanged, which
        ' enables this button outside edit mode.
        new_childToolStripButton.Enabled = False
    End Sub
    ''' <summary>
    ''' Clears the inputs without touching the tree, grid or edit_mode.
    ''' </summary>
    Private Sub reset_joz()
        TextBox1.Tag = ""
        ' Setting a space before clearing guarantees TextChanged runs even when the box was
        ' already empty. Val(" ") is 0, so the handler's not-found branch unlocks the fields.
        TextBox1.Text = " "
        TextBox1.Clear()

        TextBox2.Clear()
        TextBox3.Clear()
        TextBox6.Clear()
        ' A later save is then blocked unless a unit is chosen again or a unit row with id 0
        ' exists.
        id_vahed_sazmani = 0
        TextBox1.Enabled = True
        TextBox2.Enabled = True
        Tcode.Enabled = True
        TextBox3.ForeColor = Color.Black
        TextBox3.Cursor = Cursors.IBeam
        TextBox3.ShortcutsEnabled = True
        TextBox6.Enabled = True
        TextBox2.Focus()
        SaveToolStripButton.Enabled = True
    End Sub
    ''' <summary>
    ''' A disabled tree means edit mode, so closing is refused until the edit is saved.
    ''' </summary>
    Private Sub Form_Poste_sazemani_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not TreeView1.Enabled Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
        Try
            ' Sets the selected row's flag back to 0. With no selection the call throws and is
            ' ignored.
            objDbfunctions.FunQry(" update p_poste_sazemani set flag='0'  where id = '" & Val(TreeView1.SelectedNode.Name) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Walks up from id, appending each parentId to path and recursing on it. The WHERE clause
    ''' excludes ParentId -1, so the walk stops at a root. For example, with 7 under 5 and 5 under
    ''' root 2, a call with 7 leaves path(0) = "5", path(1) = "2" and i_path = 2.
    ''' </summary>
    Private Sub parent_select(ByVal id As Integer)
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT ParentId FROM p_poste_sazemani WHERE ParentId<>-1 and id = " & Val(id) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            path(i_path) = Trim(dt.Rows(0)(0).ToString)
            i_path = i_path + 1
            parent_select(Val(dt.Rows(0)(0).ToString))
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from the table. It makes repeated passes over the rows, adding each row
    ''' once its parent node is present, and places the new node by walking the path from the root
    ''' down.
    ''' </summary>
    Private Sub TreeView_show()
        TreeView1.Nodes.Clear()
        Dim dt As New DataTable
        ' Ordering by ParentId puts the roots (-1) first, so most rows find their parent in the
        ' first pass.
        dt = objDbfunctions.FunQry(" SELECT code_post,id,name_post,parentId,sath FROM p_poste_sazemani  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ORDER BY  ParentId,Id ", ClsFunction.DataType.DataTable)
        ' A row whose parent is not in the tree yet waits for a later pass.
        Dim added(dt.Rows.Count - 1) As Boolean
        ' Stops when a pass adds nothing. Rows whose parent never appears are left out of the
        ' tree.
        Dim progress As Boolean = True
        Do While progress
        progress = False
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Skips rows already added, and child rows whose parent id is not yet a node Name
            ' anywhere in the tree.
            If added(i) OrElse (Val(dt.Rows(i)(3).ToString) <> -1 AndAlso TreeView1.Nodes.Find(Trim(dt.Rows(i)(3).ToString), True).Length = 0) Then Continue For
            added(i) = True
            progress = True
            ' SelectedNode is reused below as a cursor for the walk down the tree. Callers that
            ' need AfterSelect ignored keep gofl False.
            TreeView1.SelectedNode = Nothing
            Dim v As New TreeNode
            v.Tag = Val(dt.Rows(i)(0).ToString)
            ' Name is the row id, which both Find and Nodes.Item(key) rely on.
            v.Name = Val(dt.Rows(i)(1).ToString)
            v.Text = Trim(dt.Rows(i)(2).ToString)
            If Val(dt.Rows(i)(3).ToString) <> -1 Then
                ' path and i_path are shared fields, so they are reset for each row before
                ' parent_select fills them.
                i_path = 0
                For j As Integer = 0 To 50
                    path(j) = ""
                Next
                parent_select(Val(dt.Rows(i)(1).ToString))
                ' path(i_path - 1) is the root ancestor. Nodes.Item with a key finds only
                ' top-level nodes, which is why the walk starts there.
                TreeView1.SelectedNode = TreeView1.Nodes.Item(path(i_path - 1))
                If i_path > 1 Then
                    ' Descends from the root to the nearest parent. In the 7, 5, 2 example, it
                    ' selects root "2", then child "5", and adds 7 under 5.
                    For j As Integer = i_path - 2 To 0 Step -1
                        Try
                            TreeView1.SelectedNode = TreeView1.SelectedNode.Nodes.Item(Trim(path(j)))
                        Catch ex As Exception

                        End Try
                    Next
                End If
                TreeView1.SelectedNode.Nodes.Add(v)
            Else
                TreeView1.Nodes.Add(v)
            End If
        Next
        Loop
        ' Everything is collapsed after the rebuild, so only the roots are visible at first.
        TreeView1.CollapseAll()
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts: F2 new root, F4 save, F5 delete, F7 new child, F8 edit. Each target
    ''' method checks its own toolbar button before acting.
    ''' </summary>
    Private Sub Form_Poste_sazemani_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            ' Marks F10 as handled so the form does no further processing for that key.
            e.Handled = True
        End If
        If e.KeyCode = Keys.F2 Then
            If Not NewRootToolStripButton.Enabled Then
                Exit Sub
            End If
            ' Starting a new root is allowed only while NewRootToolStripButton is enabled, which
            ' means not in edit mode.
            reset_kol()
            TreeView1.CollapseAll()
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
            If Not new_childToolStripButton.Enabled Then
                Exit Sub
            End If
            ' Keeps the selected node as the parent and clears the inputs for a new child.
            reset_joz()
        End If
    End Sub
    Private Sub Form_Poste_sazemani_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Builds the tree and grid when the form loads.
        reset_kol()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles saveToolStripButton.Click
        sabt()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub
    ''' <summary>
    ''' Collapses the tree, then reset_kol clears the selection, so the next save inserts a root.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewRootToolStripButton.Click
        TreeView1.CollapseAll()
        reset_kol()
    End Sub
    ''' <summary>
    ''' Although named Shown, this handles MyBase.Load, so loading runs reset_kol here as well as in
    ''' Form_Poste_sazemani_Load.
    ''' </summary>
    Private Sub Form_Poste_sazemani_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtc As New DataGridViewCellStyle
        dtc.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dtc
        TreeView1.CollapseAll()
        reset_kol()
    End Sub
    Private Sub new_childToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles new_childToolStripButton.Click
        ' Same as F7: the current node stays selected as the parent of the next insert.
        reset_joz()
    End Sub
    ''' <summary>
    ''' Loads the row whose code_post equals TextBox1. A found row is shown read-only with Save off;
    ''' an unknown code leaves the fields empty and editable for a new entry.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        dt = objDbfunctions.FunQry("SELECT id_vahed,sharh,name_vahed,name_post,id,code from p_poste_sazemani_show where code_post='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' The view's columns are read by position: 0 id_vahed, 1 sharh, 2 name_vahed, 3
            ' name_post, 5 code.
            id_vahed_sazmani = Val(dt.Rows(0)(0).ToString)
            TextBox3.Text = Trim(dt.Rows(0)(1).ToString)
            TextBox6.Text = Trim(dt.Rows(0)(2).ToString)
            TextBox2.Text = Trim(dt.Rows(0)(3).ToString)
            Tcode.Text = Trim(dt.Rows(0)(5).ToString)
            TextBox1.Enabled = True
            ' Disabling TextBox2 fires its EnabledChanged handler, which turns the edit button on.
            TextBox2.Enabled = False
            Tcode.Enabled = False
            ' A ButtonShadow colour on TextBox3 marks read-only display, and TextBox3_Enter checks
            ' for that colour.
            TextBox3.ForeColor = SystemColors.ButtonShadow
            TextBox3.Cursor = Cursors.Default
            TextBox3.ShortcutsEnabled = False
            TextBox6.Enabled = False
            ' With Save off, sabt does nothing until edit() turns it back on.
            SaveToolStripButton.Enabled = False
        Else
            id_vahed_sazmani = 0
            TextBox2.Clear()
            TextBox3.Clear()
            Tcode.Text = ""
            TextBox6.Clear()
            TextBox1.Enabled = True
            TextBox2.Enabled = True
            Tcode.Enabled = True
            TextBox3.ForeColor = Color.Black
            TextBox3.Cursor = Cursors.IBeam
            TextBox3.ShortcutsEnabled = True
            TextBox6.Enabled = True
            SaveToolStripButton.Enabled = True
        End If
        ' During edit, the toolbar state set by edit() is left unchanged.
        If Not edit_mode Then
            new_childToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
        End If
        ' Blank, zero, negative or non-numeric text is cleared. The TextChanged raised by that
        ' Clear takes the not-found branch once, then stops because the text is already empty.
        If Val(TextBox1.Text) < 1 Then
            TextBox1.Clear()
            Exit Sub
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter or Down moves focus on to the name field.
        If e.KeyCode = Keys.Enter Or
        e.KeyCode = Keys.Down Then
            TextBox2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Up returns to the code field. Enter or Down requires a name, then moves to the unit field
    ''' and opens the picker if no unit is set.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or
        e.KeyCode = Keys.Down Then
            If Not Trim(TextBox2.Text) = "" Then
                TextBox6.Focus()
                If Trim(TextBox6.Text) = "" Then
                    F1_Frm_vahed_sazemani.frm_name = "form_poste_sazemani"
                    F1_Frm_vahed_sazemani.ShowDialog()
                    F1_Frm_vahed_sazemani.Dispose()
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام پست را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down with a unit set moves to Tcode. Without a unit it shows a message and then
    ''' opens the picker. F1 opens the picker at any time.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or
        e.KeyCode = Keys.Down Then
            If Not Trim(TextBox6.Text) = "" Then
                Tcode.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا واحد سازمانی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
        ' This check is separate from the block above, so an empty unit gets both the message and
        ' the picker.
        If e.KeyCode = Keys.F1 Or (Trim(TextBox6.Text) = "" And (e.KeyCode = Keys.Enter Or
        e.KeyCode = Keys.Down)) Then
            F1_Frm_vahed_sazemani.frm_name = "form_poste_sazemani"
            F1_Frm_vahed_sazemani.ShowDialog()
            F1_Frm_vahed_sazemani.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Up and Down move between the unit field and the description box.
    ''' </summary>
    Private Sub Tcode_KeyDown(sender As Object, e As KeyEventArgs) Handles Tcode.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Enter Or
        e.KeyCode = Keys.Down Then
            TextBox3.Focus()
        End If
    End Sub
    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        ' A read-only description box gets no focus. It is passed on to GroupPanel1 instead.
        If TextBox3.ForeColor = SystemColors.ButtonShadow Then
            Me.ActiveControl = GroupPanel1
        End If
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        ' Up leaves the box only when its whole text is selected, so Up inside multi-line text
        ' still moves the caret.
        If e.KeyCode = Keys.Up And TextBox3.SelectedText = TextBox3.Text Then
            e.Handled = True
            Tcode.Focus()
        End If
        ' Down or Enter passes focus to the Save button on BindingNavigator3.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox3.DeselectAll()
            Me.ActiveControl = BindingNavigator3
            SaveToolStripButton.Select()
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Marking character 13 as handled stops Enter from adding a line break to the description.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Me.ActiveControl = BindingNavigator3
            SaveToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Gate for AfterSelect. It starts False and is True only after a reset_kol that passed its
    ''' early exit.
    ''' </summary>
    Private gofl As Boolean
    ''' <summary>
    ''' Loads the selected node: it checks the row still exists, then writes the node's Tag
    ''' (code_post) into TextBox1, whose TextChanged fills the fields.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If Not gofl Then
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("select id FROM p_poste_sazemani where id = '" & Val(TreeView1.SelectedNode.Name) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " پست فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_kol()
            Exit Sub
        End If
        Try
            ' Tag is assigned as a number everywhere in this form, so Val gets the code_post.
            TextBox1.Text = Val(TreeView1.SelectedNode.Tag)
        Catch ex As Exception

        End Try
        ' A selected node can now serve as the parent for F7.
        new_childToolStripButton.Enabled = True
    End Sub
    Private Sub TextBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Enter
        ' Only one search filter applies at a time, so entering this box clears the other one.
        TextBox5.Clear()
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox4.KeyDown
        ' Enter moves to the grid and selects its first row, so dg_select can act on it. On an
        ' empty grid the exception is ignored.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Left Then
            TextBox5.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Filters the grid by name_post through s1. It is skipped while TextBox1 is disabled (edit
    ''' mode), and it clears the loaded row and the tree selection.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Not TextBox1.Enabled Then
            Exit Sub
        End If
        If Not Trim(TextBox4.Text) = "" Then
            ' Quotes are doubled before the pattern is passed to ClsFunction.toPersianSQL.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_post like N'%" & Replace(Trim(TextBox4.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
        TextBox1.Clear()
        Try
            TreeView1.SelectedNode = Nothing
            new_childToolStripButton.Enabled = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Enter
        ' Clears the name search so only the unit filter applies.
        TextBox4.Clear()
    End Sub
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox5.KeyDown
        ' Same as TextBox4: Enter moves to the grid's first row and Right returns to the name
        ' search.
        If e.KeyCode = Keys.Enter Then
            Try

                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Right Then
            TextBox4.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Filters the grid on vahed_sazemani through s1, under the same rules as the name search.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If Not TextBox1.Enabled Then
            Exit Sub
        End If
        If Not Trim(TextBox5.Text) = "" Then
            s1 = " and  " & ClsFunction.toPersianSQL(" vahed_sazemani like N'%" & Replace(Trim(TextBox5.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
        TextBox1.Clear()
        Try
            TreeView1.SelectedNode = Nothing
            new_childToolStripButton.Enabled = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the current grid row, but only when it is explicitly selected and not in edit mode. It
    ''' checks the row still exists, puts its code_post into TextBox1 and selects the tree node
    ''' whose Name matches the id in column 3.
    ''' </summary>
    Private Sub dg_select()
        If Not TextBox1.Enabled Then
            Exit Sub
        End If
        Try

            If Not DataGridView1.CurrentRow.Selected Then
                Exit Sub
            End If
            ' Column 0 holds code_post. Another user may have deleted that row, in which case
            ' everything is rebuilt.
            dt = objDbfunctions.FunQry("select code_post FROM p_poste_sazemani where code_post = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_kol()
                Exit Sub
            End If
            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            Dim sr As String = String.Empty
            sr = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            Dim y() As TreeNode
            Try
                ' Selecting the node runs AfterSelect, which writes the same code into TextBox1
                ' again from the node's Tag.
                y = TreeView1.Nodes.Find(sr, True)
                For i As Integer = 0 To y.Length - 1
                    TreeView1.SelectedNode = y(i)
                Next i
            Catch ex As Exception

            End Try
            ' Marks the row selected again after the tree and TextBox1 updates.
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Arrow keys move the current row and dg_select then loads it, which makes keyboard
        ' browsing work. Right jumps to the name search.
        If e.KeyCode = Keys.Right Then
            TextBox4.Focus()
        End If
        dg_select()
    End Sub
    ''' <summary>
    ''' Sorting moves rows, so the highlight, the loaded code and the tree selection are all
    ''' cleared. The loaded code and tree selection are kept in edit mode.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If Not TextBox1.Enabled Then
                Exit Sub
            End If
            TextBox1.Text = ""
            TreeView1.SelectedNode = Nothing
            new_childToolStripButton.Enabled = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox2_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.EnabledChanged
        ' Edit is enabled exactly when the name field is locked, which happens when a stored row
        ' is being shown.
        editToolStripButton.Enabled = Not TextBox2.Enabled
    End Sub
    ''' <summary>
    ''' Although named MouseDown, this handles MouseUp. A right click clears the selection and the
    ''' inputs, so the next save inserts a root.
    ''' </summary>
    Private Sub TreeView1_MouseDown(sender As Object, e As MouseEventArgs) Handles TreeView1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TreeView1.SelectedNode = Nothing
            reset_joz()
            new_childToolStripButton.Enabled = False
        End If
    End Sub
    Private Sub B_Frm_Poste_sazemani_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Puts the caret in the name field once the form is visible.
        TextBox2.Focus()
    End Sub
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        ' A vertical scrollbar appears only once the description is longer than 200 characters.
        If Len(TextBox3.Text) > 200 Then
            TextBox3.ScrollBars = ScrollBars.Vertical
        Else
            TextBox3.ScrollBars = ScrollBars.None
        End If
    End Sub
End Class
