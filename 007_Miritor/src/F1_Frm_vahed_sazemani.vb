''' <summary>
''' Shows the rows of p_vahed_sazemani that match the current code_a, code_sh, code_b, code_da and
''' code_dy values as a tree, and lets the user pick one node for another form. Loading builds the
''' tree in passes. Each row is placed once its parent node exists, and the parent is found by
''' walking the ancestor ids back to a root through parent_select and the shared path array. Typing
''' in TextBox3 selects an exact name match or the first partial match, and ButtonX3 and ButtonX4
''' step the shared index j through the partial matches. F12, Enter, a double-click or the select
''' button hand the selected node's text and id to B_Frm_Poste_sazemani and close the form.
''' </summary>
Public Class F1_Frm_vahed_sazemani
    Dim dt As New DataTable
    Dim text_code As String
    Public frm_name As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Ancestor ids filled by parent_select, with the nearest parent at index 0 and the root at
    ''' index i_path - 1; there is room for 51 ids.
    ''' </summary>
    Dim path(50) As String
    Dim i_path As Integer
    ''' <summary>
    ''' Appends the ParentId of id to path, then recurses on that parent until the row is a root
    ''' (ParentId -1) or is not found, using one query per level. For X under P under root R, path
    ''' becomes P, R and i_path becomes 2.
    ''' </summary>
    Private Sub parent_select(ByVal id As Integer)
        Dim dt1 As New DataTable
        dt1 = objDbfunctions.FunQry("SELECT ParentId FROM p_vahed_sazemani WHERE ParentId<>-1 and id = " & Val(id) & _
                              "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            path(i_path) = Trim(dt1.Rows(0)(0).ToString)
            i_path = i_path + 1
            parent_select(Val(dt1.Rows(0)(0).ToString))
        End If
    End Sub
    ''' <summary>
    ''' Sets j to -1, which the step buttons turn into 0 before moving.
    ''' </summary>
    Private Sub reset()
        text_code = ""
        j = -1
        TreeView1.SelectedNode = Nothing
    End Sub
    Private Sub TreeView_show()
        TreeView1.Nodes.Clear()  'Clear treeview before loading
        Dim dt As New DataTable

        dt = objDbfunctions.FunQry(" SELECT id,nod_name,parentId,sath FROM p_vahed_sazemani  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ORDER BY  ParentId,Id ", ClsFunction.DataType.DataTable)
        ' A row whose parent is not in the tree yet waits for a later pass.
        Dim added(dt.Rows.Count - 1) As Boolean
        Dim progress As Boolean = True
        ' Repeats passes until one adds nothing, so rows whose parent never appears are left out
        ' and the loop still ends.
        Do While progress
        progress = False
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Node names are the row ids, so Find with searchAllChildren True locates the parent
            ' anywhere in the tree.
            If added(i) OrElse (Val(dt.Rows(i)(2).ToString) <> -1 AndAlso TreeView1.Nodes.Find(Trim(dt.Rows(i)(2).ToString), True).Length = 0) Then Continue For
            added(i) = True
            progress = True
            TreeView1.SelectedNode = Nothing
            Dim node As New TreeNode
            node.Name = Val(dt.Rows(i)(0).ToString)
            node.Text = Trim(dt.Rows(i)(1).ToString)
            If Val(dt.Rows(i)(2).ToString) <> -1 Then
                ' path is cleared because parent_select only writes the first i_path entries.
                i_path = 0
                For j As Integer = 0 To 50
                    path(j) = ""
                Next
                parent_select(Val(dt.Rows(i)(0).ToString))

                ' Walks from the root down: for path P, R it selects root R, then its child P, and
                ' adds the new node there.
                TreeView1.SelectedNode = TreeView1.Nodes.Item(path(i_path - 1))
                If i_path > 1 Then
                    For k As Integer = i_path - 2 To 0 Step -1
                        ' If a step is not found, the selection stays on the last node reached and
                        ' the new node is added under it.
                        Try
                            TreeView1.SelectedNode = TreeView1.SelectedNode.Nodes.Item(Trim(path(k)))
                        Catch ex As Exception
                        End Try
                    Next
                End If
                TreeView1.SelectedNode.Nodes.Add(node)
            Else
                TreeView1.Nodes.Add(node)
            End If
        Next i
        Loop
        ' Nodes are added one at a time with selection changes, so the finished tree is collapsed
        ' to show only roots.
        TreeView1.CollapseAll()


    End Sub

    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 is swallowed, and F12 does the same as the select button.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        ElseIf e.KeyCode = Keys.F12 Then
            selection()
        End If
    End Sub

    Private Sub Form_F1_vahed_sazemani_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TreeView_show()
        reset()
        Me.ActiveControl = TreeView1
    End Sub

    Private Sub TextBoxx4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim b As Boolean
        If Trim(TextBox3.Text) = "" Then
            Try
                TreeView1.SelectedNode = Nothing
            Catch ex As Exception
            End Try
        Else

            ' Exact name match with quotes doubled, passed through toPersianSQL; only the first id
            ' returned is used, and if several nodes carry it the last one found stays selected.
            dt = objDbfunctions.FunQry(" SELECT id FROM p_vahed_sazemani where  " & ClsFunction.toPersianSQL(" nod_name = N'" & Replace(Trim(TextBox3.Text), "'", "''") & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ") _
                        , ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Dim text As String = String.Empty
                text = Val(dt.Rows(0)(0).ToString)
                b = True
                Try
                    For Each node As TreeNode In TreeView1.Nodes.Find(text, b)
                        TreeView1.SelectedNode = node
                    Next
                Catch
                End Try
            Else
                ' No exact match clears the selection and j, and keeps typing focus in the box.
                reset()
                TextBox3.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts only when the form was opened for form_poste_sazemani; with no node selected the
    ''' property access throws, and the catch leaves the form open.
    ''' </summary>
    Private Sub selection()

        Try
            If frm_name = "form_poste_sazemani" Then
                My.Forms.B_Frm_Poste_sazemani.TextBox6.Text = Trim(TreeView1.SelectedNode.Text)
                My.Forms.B_Frm_Poste_sazemani.id_vahed_sazmani = Val(TreeView1.SelectedNode.Name)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TreeView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            selection()
        End If
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        selection()
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        selection()
    End Sub


    ''' <summary>
    ''' Runs on mouse up: a right click clears the selection.
    ''' </summary>
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TreeView1.SelectedNode = Nothing
        End If
    End Sub

    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        If e.KeyCode = Keys.Enter Then
            ButtonX3.Focus()
        Else
            If Trim(TextBox3.Text) = "" Then
                Try
                    TreeView1.SelectedNode = Nothing
                Catch ex As Exception
                End Try
            Else
                ' Sets the field j to 0, but search is called with its own default j of 0, so the
                ' first partial match (lowest sath) is selected.
                j = 0
                search(" ")
            End If
        End If

    End Sub

    Dim dt_search As New DataTable
    Dim notFind As Boolean
    ''' <summary>
    ''' The optional ByRef j shadows the field j. The step buttons pass the field, so resetting j to
    ''' 0 when nothing matches resets the field too. sort is appended after order by sath.
    ''' </summary>
    Private Sub search(ByVal sort As String, Optional ByRef j As Integer = 0)
        notFind = False
        If Trim(TextBox3.Text) = "" Then

        Else

            dt_search = objDbfunctions.FunQry(" SELECT id FROM p_vahed_sazemani where nod_name like N'%" & Replace(Trim(TextBox3.Text), "'", "''") & "%'" & _
                        " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by sath " & sort & "  " _
                            , ClsFunction.DataType.DataTable)
            If dt_search.Rows.Count > 0 Then
                Dim text As String = String.Empty
                Try
                    ' An index past either end of the matches throws, which shows the
                    ' no-other-item message and leaves text empty.
                    text = Val(dt_search.Rows(j)(0).ToString)
                Catch ex As Exception
                    ShowMessage(1, "مورد دیگری یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try

                Dim b As Boolean
                b = True
                Try
                    For Each node As TreeNode In TreeView1.Nodes.Find(text, b)
                        TreeView1.SelectedNode = node
                    Next
                Catch

                End Try

            Else
                TreeView1.SelectedNode = Nothing
                j = 0
                notFind = True
            End If
        End If


    End Sub
    ''' <summary>
    ''' Index of the current partial match, shared by the step buttons and search; it is -1 after
    ''' reset.
    ''' </summary>
    Dim j As Integer = 1
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click


        If j = -1 Then
            j = 0
        End If
        Try
            ' Stops growing once j passes the last row. With 3 matches, j goes 2 to 3, Rows(3)
            ' throws and the message shows, and later presses keep j at 3.
            If j <= dt_search.Rows.Count - 1 Then
                j = j + 1
            End If
        Catch ex As Exception

        End Try
        search(" asc", j)
        ' notFind is set by search only when no row matches at all.
        If notFind = True Then

            ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If


    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click


        If j = -1 Then
            j = 0
        End If
        Try
            ' j can reach -1, where Rows(-1) throws and the message is shown; the next press folds
            ' -1 to 0 and steps back to -1 again.
            If j > -1 Then
                j = j - 1
            End If
        Catch ex As Exception

        End Try
        search(" asc", j)
        If notFind = True Then

            ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

    End Sub
End Class
