Imports System.Data.SqlClient

' Handlers of the secretariat's base tables that no file joined: the toolbar (new F2, save F4, delete
' F5), the lists at opening, a person shown by code or by a click in the list, the search boxes under
' the lists, the moves between the boxes of the people inside the organisation, the choice of their
' unit (F1 on TextBoxX11, "انتخاب با F1") and the picture buttons beside PictureBox1.
Partial Public Class Frm_jadavele_paye_sazman

    Private Sub Frm_jadavele_paye_sazman_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        dg_show1()
        dg_show2()
        t2.Focus()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click
        reset_k()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        sabt_k()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        del_k()
    End Sub

    ''' <summary>The row of table whose code is code (padded to 10 as sabt_k saves it), or Nothing.</summary>
    Private Function Person(ByVal table As String, ByVal code As String) As DataRow
        If Val(code) = 0 Then Return Nothing
        Dim cmd As New SqlCommand("select * from " & table & " where code_sh=@code_sh", set_data.con)
        cmd.Parameters.AddWithValue("@code_sh", Trim(code).PadLeft(10, "0"c))
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>A code of a saved person inside the organisation shows that person, who may then be deleted.</summary>
    Private Sub TextBoxX15_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX15.TextChanged
        Dim r As DataRow = Person("d_shakhs_daronsazmani", TextBoxX15.Text)
        If r Is Nothing Then Exit Sub
        TextBoxX14.Text = Trim(r("name").ToString)
        TextBoxX13.Text = Trim(r("famili").ToString)
        TextBoxX1.Text = Trim(r("email").ToString)
        TextBoxX2.Text = Trim(r("tel").ToString)
        TextBoxX11.Text = Trim(r("onvan").ToString)
        code_vahed = Trim(r("code_vahed").ToString)
        CheckBox1.Checked = CBool(r("g_fal"))
        ToolStripButton2.Enabled = True
    End Sub

    ''' <summary>A code of a saved person outside the organisation shows that person.</summary>
    Private Sub te1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles te1.TextChanged
        Dim r As DataRow = Person("d_shakhs_boronsazmani", te1.Text)
        If r Is Nothing Then Exit Sub
        ce1.Text = Trim(r("noe").ToString)
        Dim boxes() As Control = {te2, te3, te4, te5, te17, te6, te7, te8, te9, te10, te11}
        Dim cols() As String = {"moasese", "name", "onvan", "ertebat", "groh", "tel1", "tel2", "fax1", "fax2", "email", "address"}
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = Trim(r(cols(i)).ToString)
        Next
        CheckBox3.Checked = CBool(r("g_fal"))
        ToolStripButton2.Enabled = True
    End Sub

    ''' <summary>The codes take digits only, as TextBoxX2 does.</summary>
    Private Sub Code_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxX15.KeyPress, te1.KeyPress, TextBoxX4.KeyPress
        TextBoxX2_KeyPress(sender, e)
    End Sub

    ''' <summary>A click (or a move with the keys) in a list shows that row's person in the boxes below.</summary>
    Private Sub DataGridView_a_CellClick(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView_a.CellClick, DataGridView_a.KeyUp
        ShowRow(DataGridView_a, TextBoxX15)
    End Sub

    Private Sub DataGridView_b_CellClick(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView_b.CellClick, DataGridView_b.KeyUp
        ShowRow(DataGridView_b, te1)
    End Sub

    Private Sub ShowRow(ByVal grid As DataGridView, ByVal code As Control)
        If grid.CurrentRow Is Nothing OrElse grid.CurrentRow.Cells(0).Value Is Nothing Then Exit Sub
        code.Text = ""
        code.Text = Val(grid.CurrentRow.Cells(0).Value.ToString).ToString
    End Sub

    ' The search boxes under each list, right to left as they stand, the filter combo last.
    Private Function SearchRow(ByVal box As Object) As Control()
        If box Is TextBoxX4 OrElse box Is TextBoxX7 OrElse box Is ComboBox3 Then Return New Control() {TextBoxX4, TextBoxX7, TextBoxX12, TextBoxX18}
        Return New Control() {te12, te13, te14, te15, te16, ce2}
    End Function

    ''' <summary>Entering one search box empties the others, as TextBoxX12 and TextBoxX18 do.</summary>
    Private Sub Search_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX4.Enter, TextBoxX7.Enter, te12.Enter, te13.Enter, te14.Enter, te15.Enter, te16.Enter
        For Each t As Control In SearchRow(sender)
            If t IsNot sender AndAlso Not TypeOf t Is ComboBox Then t.Text = ""
        Next
    End Sub

    ''' <summary>Right and Left go to the neighbouring search box, Enter into the list.</summary>
    Private Sub Search_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX4.KeyDown, TextBoxX7.KeyDown, ComboBox3.KeyDown, te12.KeyDown, te13.KeyDown, te14.KeyDown, te15.KeyDown, te16.KeyDown, ce2.KeyDown
        Dim row() As Control = SearchRow(sender)
        Dim i As Integer = Array.IndexOf(row, sender)
        If e.KeyCode = Keys.Right AndAlso i > 0 Then
            e.Handled = True
            row(i - 1).Focus()
        ElseIf e.KeyCode = Keys.Left AndAlso i >= 0 AndAlso i < row.Length - 1 Then
            e.Handled = True
            row(i + 1).Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            Dim grid As DataGridView = If(row(0) Is TextBoxX4, DataGridView_a, DataGridView_b)
            If grid.Rows.Count = 0 Then Exit Sub
            ActiveControl = grid
            grid.CurrentCell = grid.Rows(0).Cells(0)
        End If
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX4.TextChanged
        find_a("code_sh") = Trim(TextBoxX4.Text)
        dg_show1()
    End Sub

    Private Sub TextBoxX7_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX7.TextChanged
        find_a("name") = Trim(TextBoxX7.Text)
        dg_show1()
    End Sub

    Private Sub te12_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles te12.TextChanged
        find_b("groh") = Trim(te12.Text)
        dg_show2()
    End Sub

    Private Sub te14_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles te14.TextChanged
        find_b("name") = Trim(te14.Text)
        dg_show2()
    End Sub

    ' The boxes of a person inside the organisation, in the order the form's other handlers use:
    ' code, inactive, name, family name, email, telephone, unit.
    Private Sub TextBoxX15_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            CheckBox1.Focus()
        End If
    End Sub

    Private Sub TextBoxX14_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX14.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            CheckBox1.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            TextBoxX13.Focus()
            TextBoxX13.SelectAll()
        End If
    End Sub

    Private Sub TextBoxX13_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX13.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            TextBoxX14.Focus()
            TextBoxX14.SelectAll()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            TextBoxX1.Focus()
            TextBoxX1.SelectAll()
        End If
    End Sub

    ''' <summary>F1 chooses the unit; Enter or Down goes on to the save button.</summary>
    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.F1 Then
            e.Handled = True
            ChooseVahed()
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            TextBoxX2.Focus()
            TextBoxX2.SelectAll()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Lists the units of the organisation chart (TreeView2, indented by level); the one picked goes
    ''' into TextBoxX11 and its id into code_vahed, which sabt_k saves with the person.
    ''' </summary>
    Private Sub ChooseVahed()
        Dim m As New ContextMenuStrip With {.RightToLeft = RightToLeft.Yes}
        Dim add As Action(Of TreeNodeCollection) = Nothing
        add = Sub(nodes As TreeNodeCollection)
                  For Each n As TreeNode In nodes
                      Dim node As TreeNode = n
                      m.Items.Add(New String(" "c, 4 * n.Level) & n.Text, Nothing, Sub()
                                                                                     TextBoxX11.Text = node.Text
                                                                                     code_vahed = node.Name
                                                                                 End Sub)
                      add(n.Nodes)
                  Next
              End Sub
        add(TreeView2.Nodes)
        If m.Items.Count > 0 Then m.Show(TextBoxX11, New Point(0, TextBoxX11.Height))
    End Sub

    ''' <summary>"انتخاب" and "حذف" beside the picture: choose a picture file, or take the picture away.</summary>
    Private Sub ButtonX5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX5.Click
        Using d As New OpenFileDialog With {.Filter = "Picture Files(*.bmp,*.jpg,*.gif,*.jpeg)|*.bmp;*.jpg;*.gif;*.jpeg"}
            If d.ShowDialog() = DialogResult.OK Then PictureBox1.Image = Image.FromFile(d.FileName)
        End Using
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX3.Click
        PictureBox1.Image = Nothing
    End Sub
End Class
