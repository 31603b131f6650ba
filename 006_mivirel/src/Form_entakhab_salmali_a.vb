' Lets the user pick a row from the sal_mali table and hands its code and name back to the form
' that needs it. On Shown, rows are loaded into a grid sorted by code; when Form_sanad_aftatahe_a
' is visible, the list is narrowed relative to the year in modPublic.codesalmali. Double-click,
' Enter, F12 and ToolStripButton1 all go through clik, which writes the selection into
' Form_sanad_aftatahe_a or Form_main based on that same visibility check, then closes.
Imports System.Data
Imports System.Data.SqlClient
Public Class Form_entakhab_salmali_a
    Dim con As New SqlClient.SqlConnection(Trim(Form_main.TextBox1.Text))
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Form9_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim da As New SqlDataAdapter, ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The subquery fetches payan for the current code, so only rows ending no later than it
        ' are kept and the current row itself is excluded. If that code has no row, the subquery
        ' yields NULL and no rows come back.
        If Form_sanad_aftatahe_a.Visible = True Then
            da.SelectCommand.CommandText = "SELECT *FROM sal_mali  where payan <=(select payan from sal_mali where   code=@code) and  code <> @code"
            da.SelectCommand.Parameters.AddWithValue("@code", modPublic.codesalmali)
        Else
            da.SelectCommand.CommandText = "SELECT *FROM sal_mali  "
        End If
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sal_mali")
        ' Only the four designer columns mapped below are shown, so the grid must already have at
        ' least four columns.
        Me.DataGridView1.AutoGenerateColumns = False
        Dim dv As New DataView(ds.Tables("sal_mali"))
        dv.Sort = "code"
        Me.DataGridView1.DataSource = dv
        Me.DataGridView1.Columns(0).DataPropertyName = "code"
        Me.DataGridView1.Columns(1).DataPropertyName = "name"
        Me.DataGridView1.Columns(2).DataPropertyName = "shoro"
        Me.DataGridView1.Columns(3).DataPropertyName = "payan"
        ' CurrentRow is Nothing on an empty grid, so selection is only forced when a row is
        ' displayed.
        If Me.DataGridView1.DisplayedRowCount(True) > 0 Then Me.DataGridView1.CurrentRow.Selected = True
        Dim TextAlign As New DataGridViewCellStyle
        TextAlign.Alignment = DataGridViewContentAlignment.BottomRight
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        Dim moneyCellStyle As New DataGridViewCellStyle()
        moneyCellStyle.Format = "c"
        moneyCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ds = Nothing
        Me.Focus()
        Me.ActiveControl = Me.DataGridView1
        Try
            ' Rows(0) fails when the query returned nothing; the empty Catch lets the form still
            ' open.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the whole row highlighted as the current cell moves.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Me.DataGridView1.CurrentRow.Selected = True
    End Sub
    ''' <summary>
    ''' Column 0 carries code and column 1 carries name. In the first branch the form closes even if
    ''' copying failed. In the second, Close runs only after both assignments succeed, so a failed
    ''' read leaves the picker open.
    ''' </summary>
    Private Sub clik()
        If Form_sanad_aftatahe_a.Visible = True Then
            Try
                Form_sanad_aftatahe_a.TextBox1.Text = RTrim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_sanad_aftatahe_a.TextBox2.Text = RTrim(Me.DataGridView1.CurrentRow.Cells(1).Value)
            Catch ex As Exception
            End Try
            Me.Close()
        Else
            Try
                Form_main.ToolStripTextBox5.Text = "سال مالی :" & RTrim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_main.TextBox5.Text = RTrim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Me.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Me.DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        clik()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter in the grid confirms the current row, the same as a double-click.
        If e.KeyCode = Keys.Enter Then clik()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        clik()
    End Sub

    ''' <summary>
    ''' F12 confirms from either the navigator or the grid, using KeyUp rather than KeyDown.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, DataGridView1.KeyUp
        If e.KeyCode = Keys.F12 Then clik()
    End Sub
End Class
