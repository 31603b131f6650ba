' Builds and edits a tree of d_chart records in TreeView2 and routes keyboard shortcuts to
' tab-specific actions. Load checks a per-user permission flag, selects TabItem7 and calls
' reset_1, which rebuilds the tree through TreeView_show and returns the toolbar to its new-entry
' state. TreeView_show places each row under its parent: parent_select fills the shared path array
' and i_path counter with the row's ancestor ids, and the tree is then walked down by node name.
' While edit_mode is True on TabItem7, closing is cancelled.
Option Compare Text
Partial Public Class Frm_jadavele_paye_sazman
    Inherits System.Windows.Forms.Form

    Private WithEvents te4 As TextboxX_fensaroAll

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only TabItem7 checks edit_mode; other tabs close freely.
    ''' </summary>
    Private Sub Frm_jadavele_paye_sazman_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If TabControl1.SelectedTab.Name = "TabItem7" Then
            If edit_mode = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape returns before any other key is checked. F4, F5 and F2 act on every tab, F8 and F7
    ''' only on TabItem7.
    ''' </summary>
    Private Sub Form_jadavele_paye_sazman_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_k()
        End If
        If e.KeyCode = Keys.F5 Then
            del_k()
        End If
        If e.KeyCode = Keys.F2 Then
            ' F2 is ignored only when TabItem7 is selected and NewToolStripButton is disabled;
            ' otherwise reset_k picks the reset for the current tab.
            If NewToolStripButton.Enabled = False And TabControl1.SelectedTab.Name = "TabItem7" Then
                Exit Sub
            Else
                reset_k()
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem7" Then
            If e.KeyCode = Keys.F8 Then
                edit()
            End If
            If e.KeyCode = Keys.F7 Then
                If new_childToolStripButton.Enabled = False Then Exit Sub
                reset_joz()
                t1.Text = max_shomare()
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Climbs recursively from id, storing each parent id at path(i_path). The query skips rows
    ''' with ParentId -1, so the climb ends after storing the top-level ancestor. Example: rows 1
    ''' (parent -1), 5 (parent 1), 9 (parent 5); parent_select(9) stores path(0)="5" and
    ''' path(1)="1", ending with i_path = 2.
    ''' </summary>
    Private Sub parent_select(ByVal id As Integer)

        Dim dt As New DataTable

        dt = objDbfunctions.FunQry("SELECT ParentId FROM d_chart WHERE sath<>'-2' and ParentId<>-1 and id = " & Val(id) & "  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            path(i_path) = Trim(dt.Rows(0)(0).ToString)
            i_path += 1
            parent_select(Val(dt.Rows(0)(0).ToString))
        Else
            Exit Sub
        End If
    End Sub
    Private Sub TreeView_show()
        TreeView2.Nodes.Clear()
        ''''''''treeview
        Dim dt As New DataTable
        Dim i As Integer

        dt = objDbfunctions.FunQry(" SELECT * FROM d_chart   WHERE sath<>'-2'    ORDER BY  ParentId,Id ", ClsFunction.DataType.DataTable)


        ' placed marks rows already in the tree. Passes repeat until one adds nothing, so a child
        ' listed before its parent is placed on a later pass.
        Dim placed(dt.Rows.Count) As Boolean
        Dim added As Boolean = True
        Do While added
        added = False
        For i = 0 To dt.Rows.Count - 1
            If placed(i) Then Continue For

            TreeView2.SelectedNode = Nothing

            Dim tn As New TreeNode
            tn.Tag = dt.Rows(i)(3)
            tn.Name = dt.Rows(i)(0)

            tn.Text = Trim(dt.Rows(i)(1))

            If Val(dt.Rows(i)(3)) <> -1 Then

                ' path and i_path are shared with parent_select, so they are cleared before each
                ' climb.
                i_path = 0
                Dim k As Integer
                For k = 0 To 50
                    path(k) = ""
                Next

                parent_select(dt.Rows(i)(0))
                ' Starts at the top-level node named by the last stored id, then descends through
                ' path in reverse; in the example it selects node 1, then child 5, and adds 9
                ' there.
                TreeView2.SelectedNode = TreeView2.Nodes(path(i_path - 1))

                If i_path > 1 Then
                    Dim j As Integer

                    For j = i_path - 2 To 0 Step -1
                        Try
                            TreeView2.SelectedNode = TreeView2.SelectedNode.Nodes(Trim(path(j)))
                        Catch ex As Exception

                        End Try
                    Next
                End If

                ' If no parent node was found, this Add fails silently and the row waits for a
                ' later pass; it is left out of the tree only if no pass finds its parent.
                Try
                    TreeView2.SelectedNode.Nodes.Add(tn)
                    placed(i) = True
                    added = True
                Catch ex As Exception

                End Try

            Else
                ' A ParentId of -1 marks a top-level row, added at the root.
                TreeView2.Nodes.Add(tn)
                placed(i) = True
                added = True

            End If


        Next
        Loop

        t1.Text = max_shomare()
    End Sub
    ''' <summary>
    ''' edit_mode False lets the form close again; Save and New are enabled while Edit and the child
    ''' buttons stay disabled until a node is chosen.
    ''' </summary>
    Private Sub reset_1()

        TreeView2.Nodes.Clear()
        TreeView_show()
        Try
            TreeView2.SelectedNode = Nothing
        Catch ex As Exception

        End Try
        t2.Enabled = True
        t3.Enabled = True
        t1.Enabled = True
        t2.Clear()
        t3.Clear()

        t2.Focus()

        edit_mode = False
        SaveToolStripButton.Enabled = True
        NewToolStripButton.Enabled = True
        EditToolStripButton.Enabled = False

        new_childToolStripButton.Enabled = False
        ToolStripButton2.Enabled = False

        TreeView2.Enabled = True
        TreeView2.CollapseAll()


        t2.Focus()
        t1.Text = max_shomare()
    End Sub
    ''' <summary>
    ''' Each tab name picks its own reset; any other tab gets none.
    ''' </summary>
    Private Sub reset_k()

        If TabControl1.SelectedTab.Name = "TabItem7" Then
            reset_1()
        End If

        If TabControl1.SelectedTab.Name = "TabItem4" Then
            reset_2()
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            reset_3()
        End If

    End Sub
    Private Sub Form_jadavele_paye_sazman_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Reads the j_payesazman permission flag for the user code typed in Frm_vorod.t1. A
            ' False value closes the form; a user with no row (the seeded user has none) keeps it.
            dt = objDbfunctions.FunQry_Sys("SELECT  j_payesazman FROM vorod_dabirkhane where code='" & Val(My.Forms.Frm_vorod.t1.Text) & "'  ", ClsFunction.DataType.DataTable)
            ' AndAlso keeps an empty result from being indexed.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)(0) = False Then
                Me.Close()
            End If
            Me.TabControl1.SelectedTab = Me.TabItem7
            reset_1()
            ' One style object gives both grids WhiteSmoke alternating rows.
            Dim dgvcs As New DataGridViewCellStyle()
            dgvcs.BackColor = System.Drawing.Color.WhiteSmoke

            DataGridView_a.AlternatingRowsDefaultCellStyle = dgvcs
            DataGridView_b.AlternatingRowsDefaultCellStyle = dgvcs
        Catch ex As Exception

        End Try

    End Sub

End Class
