Option Compare Text

Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On opening: the organisation's fiscal years (dt1), in each of which sabt1 and sabt2 write a
    ''' group or sub-group, and the groups of the open year.
    ''' </summary>
    Private Sub Form_tarif_hasab_Vabaste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As New System.Data.SqlClient.SqlCommand("select code from sal_mali where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        dt1 = Fill(cmd)
        db_m_show()
    End Sub

    ''' <summary>The group row entered in DataGridView1 goes into the edit fields, as the sub-level grids do.</summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value & "")
            CheckBoxX1.Checked = (Trim(DataGridView1.CurrentRow.Cells(2).Value & "") <> "") AndAlso Trim(DataGridView1.CurrentRow.Cells(2).Value & "")
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>Code, name, description, inactive flag: Enter/Down forward, Up back, then the save button.</summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox2.Focus()
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox3.Focus()
        If e.KeyCode = Keys.Up Then TextBox1.Focus()
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then CheckBoxX1.Focus()
        If e.KeyCode = Keys.Up Then TextBox2.Focus()
    End Sub
    Private Sub CheckBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Up Then TextBox3.Focus()
    End Sub

End Class
