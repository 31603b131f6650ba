Option Compare Text

Partial Public Class Form_TaviezDeh
    Inherits System.Windows.Forms.Form

    Private Sub Form_TaviezDeh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        db_show()
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>Escape in the grid ticks or clears every village, as in CheckBox1.</summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Keys.Escape Then Hame()
    End Sub

    ''' <summary>Searching by code or by name: entering one box empties the other, as in the pickers.</summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub

    ''' <summary>The list keeps the villages whose code (TextBox1) or name (TextBox2) holds the typed text.</summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        Dim tb As DataTable = TryCast(DataGridView1.DataSource, DataTable)
        If tb Is Nothing Then Exit Sub
        Dim shart_filter As String = ""
        If Trim(TextBox1.Text) <> "" Then shart_filter = "convert(code_dy, 'System.String') like '%" & Trim(TextBox1.Text).Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        If Trim(TextBox2.Text) <> "" Then shart_filter = If(shart_filter = "", "", shart_filter & " and ") & "name_dy like '%" & Trim(TextBox2.Text).Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        tb.DefaultView.RowFilter = shart_filter
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then Me.ActiveControl = TextBox2
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And DataGridView1.Rows.Count > 0 Then Me.ActiveControl = DataGridView1
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then Me.ActiveControl = TextBox1
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And DataGridView1.Rows.Count > 0 Then Me.ActiveControl = DataGridView1
    End Sub

End Class
