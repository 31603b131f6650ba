' Lets the user pick a code2 row from table hasab_moein for the current row of
' Form_pish_farzea.DataGridView2, then writes the picked code back into that row. On Shown, the
' grid loads the rows whose code1 matches cell 2 of that caller row and whose salmali equals
' codesalmali, sorted by code2. TextBox1 filters by code2 and TextBox2 by name2. Each change
' re-queries through Form_voroda.con, and entering one box clears the other. Enter or a
' double-click in the grid stores the chosen code2 in cell 3 of the caller row and closes the
' form.
Imports System.Data.SqlClient
Public Class Form_entakhab_moein

    ''' <summary>
    ''' Shadows hides any base member named con; the connection string is the trimmed text of
    ''' Form_main.TextBox1, read when this form instance is created.
    ''' </summary>
    Shadows con As New SqlConnection(Trim(Form_main.TextBox1.Text))

    Private Sub e_p_moein_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein  where code1=@code1 and  ( salmali=@salmali ) "
        ' Cell 2 of the caller's current row supplies code1; Val turns its text into a number, so
        ' "12a" becomes 12 and empty text becomes 0.
        da.SelectCommand.Parameters.AddWithValue("@code1", Val(Form_pish_farzea.DataGridView2.CurrentRow.Cells(2).Value.ToString))
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        ' Fill opens the shared connection if it is closed and returns it to that state
        ' afterwards, so no explicit Open or Close is needed here.
        da.Fill(ds, "hasab_moein")

        ' Clearing the source first drops the old binding; with AutoGenerateColumns off, designer
        ' columns 0 and 1 are tied to code2 and name2 through DataPropertyName instead of new
        ' columns being generated.
        DataGridView2.DataSource = Nothing
        DataGridView2.AutoGenerateColumns = False
        Dim DV As DataView
        DV = New DataView(ds.Tables("hasab_moein"))
        DV.Sort = "code2"
        DataGridView2.DataSource = DV
        DataGridView2.Columns(0).DataPropertyName = "code2"
        DataGridView2.Columns(1).DataPropertyName = "name2"

        ds = Nothing

        Dim dataGridViewCellStyle7 As New DataGridViewCellStyle()
        dataGridViewCellStyle7.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dataGridViewCellStyle6 As New DataGridViewCellStyle()
        dataGridViewCellStyle6.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle6
        Dim dataGridViewCellStyle11 As New DataGridViewCellStyle()
        dataGridViewCellStyle11.Format = "c"
        dataGridViewCellStyle11.Alignment = DataGridViewContentAlignment.MiddleRight
        TextBox1.Text = ""
        Me.ActiveControl = DataGridView2
        ' Sorting by the first column and then selecting row 0 leaves the lowest code2
        ' highlighted, so pressing Enter at once picks it.
        DataGridView2.Sort(Me.DataGridViewTextBoxColumn1, System.ComponentModel.ListSortDirection.Ascending)
        If DataGridView2.Rows.Count > 0 Then
            DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
            DataGridView2.Rows(0).Selected = True
        End If
        TextBox1.Clear()
        TextBox2.Clear()

    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter

        ' Selecting the whole row on every cell entry keeps the highlight on the row that Enter or
        ' a double-click will write back.
        DataGridView2.CurrentRow.Selected = True

    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If DataGridView2.RowCount > 0 Then
            ' Column 0 holds code2; after Trim and Val it lands in cell 3 of the same caller row
            ' whose cell 2 filtered this list.
            Form_pish_farzea.DataGridView2.CurrentRow.Cells(3).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            Me.Close()
        End If

    End Sub


    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown

        ' Right arrow hands focus to the name filter; the row is deselected first so the grid
        ' shows no pick while the user types there.
        If e.KeyCode = Keys.Right Then
            If DataGridView2.CurrentRow IsNot Nothing Then DataGridView2.CurrentRow.Selected = False
            Me.ActiveControl = TextBox2
        End If

        ' Enter does the same write-back and close as a double-click.
        If e.KeyCode = Keys.Enter And DataGridView2.RowCount > 0 Then
            Form_pish_farzea.DataGridView2.CurrentRow.Cells(3).Value = Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            Me.Close()
        End If

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        Dim DV As DataView

        ' An empty box falls to the Else branch, which reloads the unfiltered list for the same
        ' code1 and salmali.
        If TextBox1.Text <> "" Then
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT code2 , name2 FROM hasab_moein  where code1=@code1 and ( code2 like @code2 and  salmali=@salmali ) "
            da.SelectCommand.Parameters.AddWithValue("@code1", Val(Form_pish_farzea.DataGridView2.CurrentRow.Cells(2).Value.ToString))
            ' Val keeps only the leading number, so typing "12,5" searches for "%12%". Typing "7"
            ' matches codes such as 7, 17 and 70.
            da.SelectCommand.Parameters.AddWithValue("@code2", "%" & Val(TextBox1.Text) & "%")
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "hasab_moein")
        Else
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT code2 , name2 FROM hasab_moein  where code1=@code1 and ( salmali=@salmali ) "
            da.SelectCommand.Parameters.AddWithValue("@code1", Val(Form_pish_farzea.DataGridView2.CurrentRow.Cells(2).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "hasab_moein")
        End If

        DataGridView2.DataSource = Nothing
        DataGridView2.AutoGenerateColumns = False
        DV = New DataView(ds.Tables("hasab_moein"))
        ' When nothing matches, DataSource stays Nothing, so the grid shows no rows rather than
        ' the previous result.
        If ds.Tables("hasab_moein").Rows.Count > 0 Then
            DV.Sort = "code2"
            DataGridView2.DataSource = DV
            DataGridView2.Columns(0).DataPropertyName = "code2"
            DataGridView2.Columns(1).DataPropertyName = "name2"
        End If
        ds = Nothing

    End Sub


    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        Dim DV As DataView

        If TextBox2.Text <> "" Then
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT code2 , name2 FROM hasab_moein  where code1=@code1 and ( name2 like @name2 and  salmali=@salmali ) "
            ' Unlike the code filter, code1 is passed here as trimmed text rather than through
            ' Val.
            da.SelectCommand.Parameters.AddWithValue("@code1", Trim(Form_pish_farzea.DataGridView2.CurrentRow.Cells(2).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            ' The trimmed text is wrapped in %, so any name2 that contains it matches; "ab" finds
            ' "xaby".
            da.SelectCommand.Parameters.AddWithValue("@name2", "%" & Trim(TextBox2.Text) & "%")
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "hasab_moein")
        Else
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT code2 , name2 FROM hasab_moein  where code1=@code1 and ( salmali=@salmali ) "
            da.SelectCommand.Parameters.AddWithValue("@code1", Trim(Form_pish_farzea.DataGridView2.CurrentRow.Cells(2).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "hasab_moein")
        End If

        DataGridView2.DataSource = Nothing
        DataGridView2.AutoGenerateColumns = False
        If ds.Tables("hasab_moein").Rows.Count > 0 Then
            DV = New DataView(ds.Tables("hasab_moein"))
            DV.Sort = "code2"
            DataGridView2.DataSource = DV
            DataGridView2.Columns(0).DataPropertyName = "code2"
            DataGridView2.Columns(1).DataPropertyName = "name2"
        End If
        ds = Nothing

    End Sub


    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        ' Left jumps to the name filter. Enter moves focus into the grid only when it has rows,
        ' with the current row highlighted for a quick pick.
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.CurrentRow.Selected = True
                Me.ActiveControl = DataGridView2
            End If
        End If

    End Sub


    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        ' Right returns to the code filter; Enter behaves as in TextBox1_KeyDown.
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBox1
        End If

        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                DataGridView2.CurrentRow.Selected = True
                Me.ActiveControl = DataGridView2
            End If
        End If

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits, '.', ',' and backspace pass. Any other key has its character replaced, so
        ' it does not reach the box.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> vbBack And e.KeyChar <> "," Then e.KeyChar = ""

    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        ' Clearing the other box keeps just one filter active; if that box held text, its
        ' TextChanged fires and reloads the unfiltered list before typing here begins.
        TextBox2.Clear()
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        ' Same reasoning as TextBox1_Enter in reverse: the code filter is emptied so only the name
        ' filter applies.
        TextBox1.Clear()
    End Sub

End Class
