' A lookup dialog that lists the code and name columns of the vorod table in a grid and narrows
' the list as the user types. Shown loads every row, and each text box's TextChanged handler
' reruns the query with a LIKE filter on its own column, always sorted by code. Pressing Enter or
' double-clicking copies the current row into Form_tarif_karbar_a's two text boxes and closes the
' dialog. All queries go through the shared Form_voroda.con, and the arrow keys move focus around
' TextBox1, TextBox2 and the grid.
Option Explicit On
Imports System
Imports System.Linq

Imports System.Data
Imports System.Data.SqlClient

Imports System.Drawing

Public Class Form_karbara

    ''' <summary>
    ''' Built when the form instance is created, so Form_main.TextBox1 must already hold a valid
    ''' connection string by then, or the constructor throws.
    ''' </summary>
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fill opens and closes the shared connection itself when it is closed. AutoGenerateColumns is
    ''' False, so the grid's first two designer columns must exist and are bound by name to code and
    ''' name.
    ''' </summary>
    Private Sub Form17_کاربر_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim da As New SqlDataAdapter
        Dim dt As New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT code,name FROM vorod "
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "vorod")
        DataGridView1.AutoGenerateColumns = False
        Dim v2 As DataView = New DataView(dt.Tables("vorod"))
        v2.Sort = "code"
        DataGridView1.DataSource = v2
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        ' The check guards against an empty table, where CurrentRow would be Nothing. On a
        ' non-empty result the first row starts highlighted.
        If DataGridView1.DisplayedRowCount(True) > 0 Then DataGridView1.CurrentRow.Selected = True
        Dim dgvbg As New DataGridViewCellStyle
        dgvbg.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dgvAlternatingDefaultStyle As New DataGridViewCellStyle()
        dgvAlternatingDefaultStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvAlternatingDefaultStyle
        'فرمت پول
        Dim formatStyle As New DataGridViewCellStyle()
        formatStyle.Format = "c"
        formatStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dt = Nothing
        Me.ActiveControl = Me.DataGridView1
        ' If either box still held text, clearing it raises its TextChanged handler, which reloads
        ' the full list.
        TextBox1.Clear()
        TextBox2.Clear()
    End Sub

    ''' <summary>
    ''' Enter writes the trimmed code and name of the current row into the caller form and puts the
    ''' caret after the code. Right arrow drops the highlight and hands focus to the name filter.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter AndAlso DataGridView1.CurrentRow IsNot Nothing Then
            Form_tarif_karbar_a.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            Form_tarif_karbar_a.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            Form_tarif_karbar_a.TextBox1.SelectionStart = Len(Form_tarif_karbar_a.TextBox1.Text)
            Me.Close()
        End If
        If e.KeyCode = Keys.Right Then
            If DataGridView1.CurrentRow IsNot Nothing Then DataGridView1.CurrentRow.Selected = False
            Me.ActiveControl = Me.TextBox2
        End If
    End Sub

    ''' <summary>
    ''' Does the same as Enter, and acts on CurrentRow rather than on the clicked row index.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Form_tarif_karbar_a.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
        Form_tarif_karbar_a.TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
        Form_tarif_karbar_a.TextBox1.SelectionStart = Len(Form_tarif_karbar_a.TextBox1.Text)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Filters on code as a substring. For example, typing 12 binds the parameter to %12%, which
    ''' matches 112 and 1203. Empty text reloads every row, and each keystroke rebuilds the query
    ''' and the binding.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim da As New SqlDataAdapter
        Dim dt As New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        If TextBox1.Text <> "" Then
            da.SelectCommand.CommandText = "SELECT *  FROM vorod where(code like @code)"
            da.SelectCommand.Parameters.AddWithValue("@code", "%" & TextBox1.Text & "%")
        Else
            da.SelectCommand.CommandText = "SELECT *  FROM vorod  "
            da.SelectCommand.CommandType = CommandType.Text
        End If
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "vorod")
        DataGridView1.AutoGenerateColumns = False
        Dim v2 As DataView = New DataView(dt.Tables("vorod"))
        v2.Sort = "code"
        DataGridView1.DataSource = v2
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        ' Unlike Shown, this clears the highlight, so the row is marked again only when focus
        ' returns to the grid through TextBox2's Left key or CellEnter.
        If DataGridView1.DisplayedRowCount(True) > 0 Then DataGridView1.CurrentRow.Selected = False
        da = Nothing
        Dim dgvbg As New DataGridViewCellStyle
        dgvbg.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dgvAlternatingDefaultStyle As New DataGridViewCellStyle()
        dgvAlternatingDefaultStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvAlternatingDefaultStyle
        'فرمت پول
        Dim formatStyle As New DataGridViewCellStyle()
        formatStyle.Format = "c"
        formatStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Same flow as the code filter but on name. The other box's text is ignored, so typing here
    ''' replaces any code filter rather than combining with it.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim da As New SqlDataAdapter
        Dim dt As New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con

        If TextBox2.Text <> "" Then
            da.SelectCommand.CommandText = "SELECT *  FROM vorod where(name like @name)"
            da.SelectCommand.Parameters.AddWithValue("@name", "%" & TextBox2.Text & "%")
        Else
            da.SelectCommand.CommandText = "SELECT *  FROM vorod  "
            da.SelectCommand.CommandType = CommandType.Text
        End If
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "vorod")
        DataGridView1.AutoGenerateColumns = False
        Dim v2 As DataView = New DataView(dt.Tables("vorod"))
        v2.Sort = "code"
        DataGridView1.DataSource = v2
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        If DataGridView1.DisplayedRowCount(True) > 0 Then DataGridView1.CurrentRow.Selected = False
        da = Nothing
        Dim dgvbg As New DataGridViewCellStyle
        dgvbg.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dgvAlternatingDefaultStyle As New DataGridViewCellStyle()
        dgvAlternatingDefaultStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvAlternatingDefaultStyle
        'فرمت پول
        Dim formatStyle As New DataGridViewCellStyle()
        formatStyle.Format = "c"
        formatStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dt = Nothing
    End Sub


    ''' <summary>
    ''' Keeps the whole current row highlighted as the cursor moves between cells.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        DataGridView1.CurrentRow.Selected = True
    End Sub

    ''' <summary>
    ''' Focus moves in a chain: TextBox1 goes Left to TextBox2, TextBox2 goes Left to the grid, and
    ''' Right reverses each step. Entering the grid reselects its current row.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then Me.ActiveControl = Me.TextBox1
        If e.KeyCode = Keys.Left Then
            If DataGridView1.CurrentRow IsNot Nothing Then DataGridView1.CurrentRow.Selected = True
            Me.ActiveControl = Me.DataGridView1
        End If
    End Sub

    ''' <summary>
    ''' Only Left is handled here, so TextBox1 is the end of the Right-arrow chain.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then Me.ActiveControl = Me.TextBox2
    End Sub
End Class
