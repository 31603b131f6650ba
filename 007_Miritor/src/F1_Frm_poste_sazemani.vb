' Shows the organizational posts for the current code_a, code_sh, code_b, code_da and code_dy
' values as a tree, lets the user find a post by text, and passes the chosen post back to the form
' named by frm_name. TreeView_show builds the tree with parent_select, which walks ParentId links
' and leaves the ancestor ids in the shared path array and their count in i_path. TextBoxX4 drives
' two searches: TextChanged selects the first match on the full label, while search steps through
' name_post matches at the shared index j, which ButtonX3 and ButtonX4 move forward and back.
' selection writes the result to the caller form and closes this one.
Imports System.Windows.Forms
Public Class F1_Frm_poste_sazemani
    Dim dt As DataTable = New DataTable
    Dim text_code As String
    ''' <summary>
    ''' Set by the opener; selection compares it to form_ep_sabege_kar and Frm_Ev_Ahkam_Moshakhasat,
    ''' and any other value just closes the form.
    ''' </summary>
    Public frm_name As String
    ''' <summary>
    ''' Ancestor ids filled by parent_select, with the nearest parent at index 0 and the root-most
    ''' ancestor at i_path - 1; indices 0 to 50 give room for 51 ancestors.
    ''' </summary>
    Dim path(50) As String
    Dim i_path As Integer
    ''' <summary>
    ''' Position in the current search results; -1 after reset means no position yet, and both step
    ''' buttons turn it into 0 before moving.
    ''' </summary>
    Dim j As Integer = 1
    Private dt_search As DataTable = New DataTable
    ''' <summary>
    ''' Set only when search's query returns no rows, so the step buttons can report it.
    ''' </summary>
    Private notFind As Boolean
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores id's parent in path and recurses up the chain; the ParentId&lt;&gt;-1 filter stops
    ''' the walk at a root, so roots add nothing. Example: root 1, child 5, grandchild 9 gives path
    ''' = 5, 1 and i_path = 2 for id 9. Callers must zero i_path first, because it only increments.
    ''' </summary>
    Private Sub parent_select(ByVal id As Integer)
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT ParentId FROM p_poste_sazemani WHERE ParentId<>-1 and id = " & Val(id) & _
                                   "       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            path(i_path) = Trim(dt.Rows(0)(0).ToString)
            i_path += 1
            parent_select(Val(dt.Rows(0)(0).ToString))
        End If


    End Sub
    Private Sub reset() 
        text_code = ""
        TreeView1.SelectedNode = Nothing
        j = -1
    End Sub
    Private Sub TreeView_show()
        TreeView1.Nodes.Clear()
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(" SELECT id,name_post + ' واحد ' + name_vahed +'(' + code + ')' as name_post ,parentId,sath,name_vahed FROM p_poste_sazemani_show       where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ORDER BY  ParentId,Id ", ClsFunction.DataType.DataTable)

        ' Rows are then re-sorted by depth, so every parent node exists before its children.
        dt.Columns.Add("depth", GetType(Integer))
        ' Depth is the ancestor count, 0 for a root.
        For Each r As DataRow In dt.Rows
            i_path = 0
            parent_select(Val(r(0).ToString))
            r("depth") = i_path
        Next
        dt = New DataView(dt, "", "depth,parentId,id", DataViewRowState.CurrentRows).ToTable()

        For i As Integer = 0 To dt.Rows.Count - 1
            TreeView1.SelectedNode = Nothing
            Dim Node_vahed As New TreeNode()
            ' The key is the id as text; the parent walk below and Nodes.Find in both searches
            ' look nodes up by this key.
            Node_vahed.Name = Val(dt.Rows(i)(0).ToString)
            Node_vahed.Text = Trim(dt.Rows(i)(1).ToString)

            ' A child is placed by walking keys from the top: path(i_path - 1) is looked up among
            ' the top-level nodes, then each lower ancestor among the selected node's children,
            ' down to path(0), the direct parent.
            If Val(dt.Rows(i)(2).ToString) <> -1 Then
                i_path = 0
                For j As Integer = 0 To 50
                    path(j) = ""
                Next
                parent_select(Val(dt.Rows(i)(0).ToString))
                TreeView1.SelectedNode = TreeView1.Nodes.Item(path(i_path - 1))
                If i_path > 1 Then
                    For j As Integer = i_path - 2 To 0 Step -1
                        Try
                            TreeView1.SelectedNode = TreeView1.SelectedNode.Nodes.Item(Trim(path(j)))
                        Catch ex As Exception

                        End Try

                    Next
                End If
                TreeView1.SelectedNode.Nodes.Add(Node_vahed)
            Else
                TreeView1.Nodes.Add(Node_vahed)
            End If

        Next
        TreeView1.CollapseAll()
    End Sub



    Private Sub Form_F1__KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' 121 and 123 are the F10 and F12 key codes; F10 is marked handled and F12 confirms like
        ' Enter on the tree.
        If e.KeyCode = 121 Then e.Handled = True
        If e.KeyCode = 123 Then selection() 'F12


    End Sub

    Private Sub Form_F1_vahed_sazemani_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The build leaves its last parent selected, so reset runs afterwards to clear that
        ' selection and set j to -1.
        TreeView_show()
        reset()
        Me.ActiveControl = TreeView1

    End Sub

  
    Private Sub TextBoxX4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyUp
        ' Enter moves focus to the next-match button; any other key with text present runs search
        ' again from the first match.
        If e.KeyCode = Keys.Enter Then
            ButtonX3.Focus()
        ElseIf Trim(TextBoxX4.Text) = "" Then
            Try
                TreeView1.SelectedNode = Nothing
            Catch ex As Exception

            End Try
        Else
            j = 0
            ' No j is passed, so search uses its own optional j of 0; the field j is set
            ' separately here.
            search(" ")   'j=0 mishe
        End If
    End Sub
    'searchable
    Private Sub TextBoxx4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Trim(TextBoxX4.Text) = "" Then
            Try
                TreeView1.SelectedNode = Nothing
            Catch ex As Exception

            End Try
        Else
            ' Matches the same composed label the tree shows, passed through
            ' ClsFunction.toPersianSQL, whereas search matches name_post only.
            dt = objDbfunctions.FunQry(" SELECT id FROM p_poste_sazemani where  " & ClsFunction.toPersianSQL(" name_post + ' واحد ' + name_vahed +'(' + code + ')' like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%'  ") & "       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                Dim s As String = String.Empty
                s = Val(dt.Rows(0)(0).ToString)

                Dim tarah As Boolean = True
                Try
                    ' Passing True makes Find search every level by node key; if more than one
                    ' node is found, the last one stays selected.
                    Dim n() As TreeNode = TreeView1.Nodes.Find(s, tarah)
                    For i As Integer = 0 To n.Length - 1
                        TreeView1.SelectedNode = n(i)
                        TextBoxX4.Focus()
                    Next
                Catch ex As Exception

                End Try
            Else
                ' With no match, reset clears the selection and sets j to -1.
                reset()
                TextBoxX4.Focus()
            End If
           
        End If
    End Sub
    ''' <summary>
    ''' Copies the selected node's label and numeric id into the caller form, then closes. With no
    ''' node selected, reading SelectedNode.Text throws, the empty Catch swallows it, and the form
    ''' stays open.
    ''' </summary>
    Private Sub selection()
        Try


            If frm_name = "form_ep_sabege_kar" Then

                C_Frm_Ep_sabege_kar.TextBox5.Text = Trim(TreeView1.SelectedNode.Text)
                C_Frm_Ep_sabege_kar.id_poste_sazmani = Val(TreeView1.SelectedNode.Name)
            End If

            If frm_name = "Frm_Ev_Ahkam_Moshakhasat" Then

                F_Frm_Ev_Ahkam_Moshakhasat.t10.Text = Trim(TreeView1.SelectedNode.Text)
                F_Frm_Ev_Ahkam_Moshakhasat.id_sazman = Val(TreeView1.SelectedNode.Name)
            End If

            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TreeView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView1.KeyDown

        If e.KeyCode = Keys.Enter Then selection()

    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        selection()

    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        selection()
    End Sub

    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseUp
        ' Runs on mouse-up; a right click clears the selection, so a following selection leaves
        ' the form open.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            TreeView1.SelectedNode = Nothing
        End If
    End Sub

    'TextBox For Search New
    Private Sub search(ByVal sort As String, Optional ByRef j As Integer = 0)

        ' Takes row j of the name_post matches ordered by sath, with sort adding the direction,
        ' and selects the node with that id. When the step buttons pass the field j ByRef, setting
        ' j to 0 on no match also resets their position.
        notFind = False

        If Trim(TextBoxX4.Text) = "" Then
            Exit Sub
        Else
            dt_search = objDbfunctions.FunQry(" SELECT id FROM p_poste_sazemani where name_post like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by sath " & sort & "  ", ClsFunction.DataType.DataTable)
            If dt_search.Rows.Count > 0 Then

                Dim s As String = String.Empty
                Try
                    ' An index outside the rows, such as -1 or the row count, throws here and
                    ' shows the message; s stays empty, so Find then fails on the empty key and
                    ' the selection does not change.
                    s = Val(dt_search.Rows(j)(0).ToString)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "مورد دیگری یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try

                Dim tarah As Boolean = True
                Try
                    Dim n() As TreeNode = TreeView1.Nodes.Find(s, tarah)
                    For i As Integer = 0 To n.Length - 1
                        TreeView1.SelectedNode = n(i)
                    Next
                Catch ex As Exception

                End Try
            Else
                TreeView1.SelectedNode = Nothing
                j = 0
                notFind = True
            End If
        End If
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' Example with three matches after typing (j = 0): presses give j = 1 and 2, selecting the
        ' second and third; the next gives 3, past the last row, so the message shows, and from
        ' then on j stays 3 because 3 <= 2 fails.
        If j = -1 Then j = 0
        Try
            ' The bound comes from the previous search's rows; search then queries again with the
            ' current text.
            If j <= dt_search.Rows.Count - 1 Then
                j += 1
            End If
        Catch ex As Exception

        End Try
        search(" asc", j)

        ' True only when the text matched nothing; running past either end is reported inside
        ' search.
        If notFind Then
            Pmsgbox.ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ' From j = 0 a press gives -1, Rows(-1) fails in search and the message shows; each
        ' further press turns -1 into 0 and back into -1, so j stays at the start.
        If j = -1 Then j = 0
        Try
            If j > -1 Then
                j -= 1
            End If
        Catch ex As Exception

        End Try
        search(" asc", j)

        If notFind Then
            Pmsgbox.ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
    End Sub

End Class
