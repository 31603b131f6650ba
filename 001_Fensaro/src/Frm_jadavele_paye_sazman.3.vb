' Keeps a tree of units in the d_chart table in step with TreeView2. Each tree node's Name holds
' the row id and its Tag holds the parent id, with -1 marking a top-level row. Keyboard handlers
' move focus from number (t1) to name (t2) to description (t3) to the Save button. sabt1 then
' validates the entry and either inserts a child of the selected node or, when the shared
' edit_mode flag is set, updates the selected node, refreshing both the database and the tree.
' sabt2_eror separately validates a person entry and leaves a zero-padded code in the code_p
' field.
Option Compare Text
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Partial Public Class Frm_jadavele_paye_sazman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up goes back to the number box. Down or Enter moves on to the description box only when a
    ''' name has been typed; otherwise it shows an error and focus stays on t2.
    ''' </summary>
    Private Sub TextBoxX16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            t1.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            If Trim(t2.Text) <> "" Then
                t3.Focus()
                t3.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام واحد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub


    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            t2.Focus()
            t2.SelectAll()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            ' The navigator must become the active control before Select highlights its Save
            ' button, so the next Enter triggers saving.
            ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' An aggregate query returns one row even on an empty table, and the DBNull converts to "" and
    ''' then to 0 through Val, so an empty table yields 1. A table whose largest id is 41 yields 42.
    ''' </summary>
    Private Function max_id() As Integer
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select max(id) from d_chart ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Return Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            Return 1
        End If

    End Function
    ''' <summary>
    ''' Returns True only when every check passes; each Exit Function leaves the default False.
    ''' Every failure shows a message and moves focus to the field at fault.
    ''' </summary>
    Private Function test_sabt() As Boolean
        If Trim(t1.Text) <> "" Then

            Dim dt As DataTable = New DataTable
            ' Numbers must be unique among siblings. With no selection the siblings are the
            ' top-level rows. In edit mode they are the selected node's siblings (parent from its
            ' Tag), excluding the node itself. Otherwise they are the selected node's existing
            ' children.
            If TreeView2.SelectedNode Is Nothing Then
                dt = objDbfunctions.FunQry("select shomare from d_chart where parentid ='-1' and shomare=" & Val(Trim(t1.Text)) & "", ClsFunction.DataType.DataTable)
            Else
                If edit_mode Then
                    dt = objDbfunctions.FunQry("select (shomare) from d_chart where  id <>" & Val(TreeView2.SelectedNode.Name) & " and parentid =" & Val(TreeView2.SelectedNode.Tag) & " and shomare=" & Val(Trim(t1.Text)) & "", ClsFunction.DataType.DataTable)
                Else
                    dt = objDbfunctions.FunQry("select (shomare) from d_chart where parentid =" & Val(TreeView2.SelectedNode.Name) & " and shomare=" & Val(Trim(t1.Text)) & "", ClsFunction.DataType.DataTable)
                End If
            End If

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "شماره واحد مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Function
            End If
        End If
        If Trim(t2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام واحد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Exit Function
        End If

        If TreeView2.SelectedNode IsNot Nothing Then
            ' Level is zero-based, so a level-4 node sits on the fifth level and cannot take
            ' children.
            If TreeView2.SelectedNode.Level = 4 Then
                Pmsgbox.ShowMessage(1, "بعد از سطح پنچ قابل ثبت نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
                Exit Function
            End If
        End If
        ' Names are checked across the whole table, not just among siblings.
        dt = objDbfunctions.FunQry("select onvan from d_chart where  onvan=N'" & Replace(Trim(t2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " نام واحد فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Exit Function
        End If
        ' Confirms that the selected parent row still exists in the database, because the tree can
        ' be stale.
        If TreeView2.SelectedNode IsNot Nothing Then
            dt = objDbfunctions.FunQry("select onvan from d_chart where  id='" & Val(TreeView2.SelectedNode.Name) & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " نام واحد فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
                Exit Function
            End If
        End If
        Return True
    End Function
    Private Sub sabt1()

        ' Returns early while saving is disabled, so a key or button that routes here has no
        ' effect.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If edit_mode = False Then
            If Not test_sabt() Then Exit Sub

            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Runs the checks a second time because the data can change while the confirmation
            ' dialog is open.
            If Not test_sabt() Then
                Exit Sub
            End If
            ' The new id comes from max_id just before the insert, and the same value becomes the
            ' new tree node's Name.
            Dim code As Integer = max_id()
            Dim cmd As New SqlCommand
            cmd.Connection = set_data.con
            cmd.CommandText = "insert into d_chart(id,onvan,sharh,parentid,sath,shomare)values(@id,@onvan,@sharh,@parentid,@sath,@shomare)"
            cmd.Parameters.AddWithValue("@id", code)
            cmd.Parameters.AddWithValue("@onvan", Trim(t2.Text))
            cmd.Parameters.AddWithValue("@sharh", Trim(t3.Text))
            Dim id_parent As Integer
            If TreeView2.SelectedNode IsNot Nothing Then
                id_parent = Val(TreeView2.SelectedNode.Name)
                cmd.Parameters.AddWithValue("@parentid", Val(TreeView2.SelectedNode.Name))
                ' sath is a one-based depth: a child of a root node (Level 0) gets 2, and a
                ' top-level row gets 1.
                cmd.Parameters.AddWithValue("@sath", Val(TreeView2.SelectedNode.Level + 2))
            Else
                id_parent = -1
                cmd.Parameters.AddWithValue("@parentid", -1)
                cmd.Parameters.AddWithValue("@sath", 1)
            End If
            cmd.Parameters.AddWithValue("@shomare", Val(t1.Text))
            Try
                cmd.ExecuteNonQuery()
                ' The number box is refilled with max_shomare only after the insert succeeds. On
                ' failure the method exits before the tree is touched.
                t1.Text = max_shomare()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "اطلاعات صحیح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
                Exit Sub
            End Try
            Dim parNode, ParNode2 As New TreeNode
            ParNode2.Name = code
            ParNode2.Text = Trim(t2.Text)
            ParNode2.Tag = id_parent
            ' With no selection, parNode is Nothing and the Add call throws, so the catch adds the
            ' node at the top level instead.
            Try
                parNode = TreeView2.SelectedNode
                parNode.Nodes.Add(ParNode2)
            Catch ex As Exception
                TreeView2.Nodes.Add(ParNode2)
            End Try
            ' Expand throws when nothing is selected, and that exception is ignored.
            Try
                TreeView2.SelectedNode.Expand()
            Catch ex As Exception

            End Try

            t2.Clear()
            t3.Clear()
            t2.Focus()

        Else
            ' Repeats the sibling-number check from test_sabt, because the edit branch does not
            ' call test_sabt.
            If Trim(t1.Text) <> "" Then

                Dim dt As DataTable = New DataTable
                If TreeView2.SelectedNode Is Nothing Then
                    dt = objDbfunctions.FunQry("select shomare from d_chart where parentid ='-1' and shomare=" & Val(Trim(t1.Text)) & "", ClsFunction.DataType.DataTable)
                Else
                    If edit_mode Then
                        dt = objDbfunctions.FunQry("select (shomare) from d_chart where  id <>" & Val(TreeView2.SelectedNode.Name) & " and parentid =" & Val(TreeView2.SelectedNode.Tag) & " and shomare=" & Val(Trim(t1.Text)) & "", ClsFunction.DataType.DataTable)
                    Else
                        dt = objDbfunctions.FunQry("select (shomare) from d_chart where id =" & Val(TreeView2.SelectedNode.Name) & " and shomare=" & Val(Trim(t1.Text)) & "", ClsFunction.DataType.DataTable)
                    End If
                End If

                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "شماره واحد مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Sub
                End If
            End If
            If TreeView2.SelectedNode Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا نام واحد مورد نظر را انتخاب نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Trim(t2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نام واحد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
                Exit Sub
            End If
            ' The name must be unique among all rows other than the one being edited. The check
            ' runs again after the confirmation for the same reason as in the insert branch.
            dt = objDbfunctions.FunQry(" select onvan from d_chart where  onvan=N'" & Replace(Trim(t2.Text), "'", "''") & "' and id <>'" & Val(TreeView2.SelectedNode.Name) & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " نام واحد فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
                Exit Sub
            End If

            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            dt = objDbfunctions.FunQry(" select onvan from d_chart where  onvan=N'" & Replace(Trim(t2.Text), "'", "''") & "' and id <>'" & Val(TreeView2.SelectedNode.Name) & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " نام واحد فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
                Exit Sub
            End If
            Try
                ' Builds the update text directly, doubling single quotes in the name and
                ' description. It also writes flag as '0'.
                objDbfunctions.FunQry("update d_chart set onvan='" & Replace(Trim(t2.Text), "'", "''") & "',sharh='" & Replace(Trim(t3.Text), "'", "''") & "', flag='0' , shomare='" & Val(t1.Text) & "' where  id ='" & Val(TreeView2.SelectedNode.Name) & "'   ", ClsFunction.DataType.DataTable)

                t1.Text = max_shomare()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "اطلاعات صحیح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
                Exit Sub
            End Try
            ' Only the node's Text is refreshed. Its Name and Tag keep the id and parent id, which
            ' are not changed here.
            TreeView2.SelectedNode.Text = Trim(t2.Text)
            t2.Clear()
            t3.Clear()
            t2.Focus()
            ' Returns the toolbar to its idle state: Save and New are enabled, and Edit, new_child
            ' and ToolStripButton2 are disabled until another node is chosen.
            SaveToolStripButton.Enabled = True
            EditToolStripButton.Enabled = False
            new_childToolStripButton.Enabled = False
            ToolStripButton2.Enabled = False
            NewToolStripButton.Enabled = True
        End If
        ' Reached only after a successful insert or update or after the Save-disabled exit check
        ' passes. Every validation failure exits earlier, so edit_mode stays set and the user can
        ' correct the entry.
        edit_mode = False
        TreeView2.Enabled = True
    End Sub
    ''' <summary>
    ''' Returns True only when all person fields pass. code_p is reset first so a failed run never
    ''' leaves an earlier padded code behind.
    ''' </summary>
    Private Function sabt2_eror() As Boolean
        code_p = ""

        ' Val turns non-numeric text such as "abc" into 0, so that input is rejected like an empty
        ' code.
        If Trim(TextBoxX15.Text) = "" Or Val(TextBoxX15.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX15.Focus()

            Exit Function
        End If
        Dim sefrha = ""
        ' Left-pads the code with zeros to ten characters. For "1234" the loop runs from 0 to 5,
        ' adding six zeros to give "0000001234". Codes of ten or more characters are used
        ' unpadded.
        If Len(Trim(TextBoxX15.Text)) < 10 Then
            For i As Integer = 0 To 9 - Len(Trim(TextBoxX15.Text))
                sefrha = Trim(sefrha + "0")
            Next
        End If
        code_p = Trim(sefrha + Trim(TextBoxX15.Text))

        If Trim(TextBoxX14.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX14.Focus()

            Exit Function
        End If
        If Trim(TextBoxX13.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام خانوادگی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX13.Focus()
            Exit Function
        End If
        If Trim(TextBoxX11.Text) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا پست سازمانی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX11.Focus()

            Exit Function
        End If

        ' Rejects an entry whose name and family name match another person already in the same
        ' unit (code_vahed). The code filter uses the typed text, not the padded code_p. The
        ' result goes into the form-level dt field.
        dt = objDbfunctions.FunQry(" select * from d_shakhs_daronsazmani_show  where code_sh<>'" & Replace(Trim(TextBoxX15.Text), "'", "''") & "' and name=N'" & Replace(Trim(TextBoxX14.Text), "'", "''") & "' and famili=N'" & Replace(Trim(TextBoxX13.Text), "'", "''") & "' and code_vahed='" & Replace(code_vahed, "'", "''") & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX14.Focus()
            Exit Function
        End If
        Return True
    End Function

End Class
