' Shows the code and name columns of the hasab_kol table in a grid sorted by code, limited to rows
' whose id is '1' or whose salmali equals codesalmali, so the user can pick one. TextBox1 filters
' by code and TextBox2 by name. Each search runs a fresh query through Form_voroda.con, and
' entering one box clears the other, so only one filter is ever active. Enter or a double-click on
' the grid calls entakhab, which writes the current row's code (and for some targets its name)
' into whichever other forms are visible and flagged for it, then closes this form. Key handlers
' move focus between the two boxes and the grid.
Imports System.Data.SqlClient
Public Class Form_list_hasab_kola
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Built from the trimmed text of Form_main.TextBox1 when the form instance is created; the
    ''' select commands in this form set their Connection to Form_voroda.con instead.
    ''' </summary>
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
 
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    Private Sub Form11_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM hasab_kol where id='1' or salmali=@salmali"
        ' Concatenating with "" makes the parameter value a String whatever type codesalmali has.
        da.SelectCommand.Parameters.AddWithValue("@salmali", "" & codesalmali)
        da.SelectCommand.CommandType = CommandType.Text

        ' SqlDataAdapter.Fill opens the connection if it is closed and closes it again afterwards,
        ' so no explicit Open/Close is needed here.
        da.Fill(ds, "hasab_kol")

        ' With auto-generation off the grid keeps its designer columns, and columns 0 and 1 are
        ' bound by name below, so the grid must have at least two columns.
        Me.DataGridView1.AutoGenerateColumns = False
        Dim viw_check As New DataView(ds.Tables("hasab_kol"))
        viw_check.Sort = "code"
        Me.DataGridView1.DataSource = viw_check
        Me.DataGridView1.Columns(0).DataPropertyName = "code"
        Me.DataGridView1.Columns(1).DataPropertyName = "name"
        ' DisplayedRowCount(True) also counts partly visible rows; the check avoids touching
        ' CurrentRow, which is Nothing when the query returns no rows.
        If Me.DataGridView1.DisplayedRowCount(True) > 0 Then Me.DataGridView1.CurrentRow.Selected = True

        Dim style2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        style2.Alignment = DataGridViewContentAlignment.BottomRight
        ' Only this style is attached to the grid, giving every second row a WhiteSmoke
        ' background.
        Dim alternatingCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        Dim dataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        dataGridViewCellStyle8.Format = "c"
        dataGridViewCellStyle8.Alignment = DataGridViewContentAlignment.MiddleRight
        ds = Nothing
  
        ' Focus starts in the grid so Enter and the arrow keys act at once; clearing a non-empty
        ' box here fires its TextChanged handler and reloads the list unfiltered by text.
        Me.ActiveControl = Me.DataGridView1
        Me.TextBox1.Clear()
        Me.TextBox2.Clear()
        Me.Focus()

    End Sub

    ''' <summary>
    ''' A non-empty box searches code as a substring on the server, e.g. "12" matches 12, 312 and
    ''' 1205. An empty box loads the whole table. Both cases then pass through the same in-memory
    ''' RowFilter.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        If Me.TextBox1.Text <> "" Then
            da.SelectCommand.CommandText = "SELECT *  FROM hasab_kol where(code like '%' + @code + '%')"
            da.SelectCommand.Parameters.AddWithValue("@code", Me.TextBox1.Text)
        Else
            ' The CommandType set inside this branch is set again after the If, so both branches
            ' end up as Text.
            da.SelectCommand.CommandText = "SELECT *  FROM hasab_kol  "
            da.SelectCommand.CommandType = CommandType.Text
        End If
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "hasab_kol")

        DataGridView1.AutoGenerateColumns = False
        Dim viw_check As New DataView(ds.Tables("hasab_kol"))
        ' Repeats the Shown query's id/salmali condition as a DataView expression, with
        ' codesalmali placed inside single quotes as a literal.
        viw_check.RowFilter = " id='1' or salmali='" & codesalmali & "'"
        viw_check.Sort = "code"
        Me.DataGridView1.DataSource = viw_check
        Me.DataGridView1.Columns(0).DataPropertyName = "code"
        Me.DataGridView1.Columns(1).DataPropertyName = "name"

        ' Unlike the initial load, the current row is left unhighlighted while typing;
        ' TextBox1_KeyDown highlights it again when Return moves focus to the grid.
        If Me.DataGridView1.DisplayedRowCount(True) > 0 Then Me.DataGridView1.CurrentRow.Selected = False
        da = Nothing

        Dim style2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        style2.Alignment = DataGridViewContentAlignment.BottomRight
        Dim alternatingCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        Dim dataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        dataGridViewCellStyle8.Format = "c"
        dataGridViewCellStyle8.Alignment = DataGridViewContentAlignment.MiddleRight
        ds = Nothing
    End Sub


    ''' <summary>
    ''' Same flow as the code search, but matches name as a substring, e.g. typing "ban" keeps every
    ''' name containing "ban".
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
       
        If Me.TextBox2.Text <> "" Then
            da.SelectCommand.CommandText = "SELECT *  FROM hasab_kol where(name like '%' + @name + '%') "
            da.SelectCommand.Parameters.AddWithValue("@name", Me.TextBox2.Text)
        Else
            da.SelectCommand.CommandText = "SELECT *  FROM hasab_kol "
            da.SelectCommand.CommandType = CommandType.Text
        End If
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "hasab_kol")

        DataGridView1.AutoGenerateColumns = False
        Dim viw_check As New DataView(ds.Tables("hasab_kol"))
        viw_check.RowFilter = " id='1' or salmali='" & codesalmali & "'"
        viw_check.Sort = "code"
        Me.DataGridView1.DataSource = viw_check
        Me.DataGridView1.Columns(0).DataPropertyName = "code"
        Me.DataGridView1.Columns(1).DataPropertyName = "name"
        If Me.DataGridView1.DisplayedRowCount(True) > 0 Then Me.DataGridView1.CurrentRow.Selected = False

        da = Nothing
 
        Dim style2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        style2.Alignment = DataGridViewContentAlignment.BottomRight
        Dim alternatingCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        Dim dataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        dataGridViewCellStyle8.Format = "c"
        dataGridViewCellStyle8.Alignment = DataGridViewContentAlignment.MiddleRight
        ds = Nothing
    End Sub


    ''' <summary>
    ''' Every If below is tested on its own, so when several target forms are visible in matching
    ''' modes, each of them receives the picked code. Cells(0) holds the code and Cells(1) the name.
    ''' </summary>
    Private Sub entakhab()

        If Me.DataGridView1.Rows.Count > 0 Then

            ' Form_taraza.code chooses the target box: 5 fills TextBox58, 6 fills TextBox56, 1
            ' fills TextBox49 and 2 fills TextBox4.
            If Form_taraza.Visible = True And Form_taraza.code = 5 Then
                Form_taraza.TextBox58.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If Form_taraza.Visible = True And Form_taraza.code = 6 Then
                Form_taraza.TextBox56.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            ' TextBox3 on this form acts as a one-shot flag: when it reads 1 the code goes to
            ' Form_factor_kharid_a, whose Visible state is not checked, and the flag is then
            ' cleared.
            If Val(TextBox3.Text) = 1 Then

                Form_factor_kharid_a.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_kharid_a.TextBox7.Text = ""
                Form_factor_kharid_a.TextBox8.Text = ""
                TextBox3.Text = ""


            End If

            If Form_factor_b_kharid_A.Visible = True Then
                Form_factor_b_kharid_A.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_b_kharid_A.TextBox7.Text = ""
                Form_factor_b_kharid_A.TextBox8.Text = ""

            End If
            If Form_taraza.Visible = True And Form_taraza.code = 1 Then
                Form_taraza.TextBox49.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If Form_taraza.Visible = True And Form_taraza.code = 2 Then
                Form_taraza.TextBox4.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If

            If Form_factor_forosh_a.Visible = True Then
                Form_factor_forosh_a.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_forosh_a.TextBox7.Text = ""
                Form_factor_forosh_a.TextBox8.Text = ""
            End If

            If Form_factor_b_forosh_a.Visible = True Then
                Form_factor_b_forosh_a.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_factor_b_forosh_a.TextBox7.Text = ""
                Form_factor_b_forosh_a.TextBox8.Text = ""
            End If

            ' TextBox19 on Form_daryaft_a holds "1" or "2" to pick which code box is filled and
            ' which companion box is emptied.
            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "1" Then
                Form_daryaft_a.TextBox9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_daryaft_a.TextBox7.Text = ""

            End If
            If Form_daryaft_a.Visible = True And Trim(Form_daryaft_a.TextBox19.Text) = "2" Then
                Form_daryaft_a.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_daryaft_a.TextBox8.Text = ""
            End If
            ' Besides code and name, the caret is put at the end of TextBox4, that box gets focus,
            ' and db_show is called on the form.
            If Form_tarif_hasab_a.Visible = True Then
                Form_tarif_hasab_a.TextBox14.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_tarif_hasab_a.TextBox13.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_tarif_hasab_a.TextBox4.SelectionStart = Len(Form_tarif_hasab_a.TextBox4.Text)
                Form_tarif_hasab_a.ActiveControl = Form_tarif_hasab_a.TextBox4
                Form_tarif_hasab_a.db_show()
            End If
            ' TextBox14 chooses the target pair and is emptied after use, so with "1" the "2" test
            ' below fails and only one branch runs per call.
            If Form_search_sanad_a.Visible = True And Form_search_sanad_a.TextBox14.Text = "1" Then
                Form_search_sanad_a.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_search_sanad_a.TextBox8.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_search_sanad_a.TextBox14.Text = ""
                Form_search_sanad_a.TextBox6.SelectionStart = Len(Form_search_sanad_a.TextBox6.Text)
            End If
            If Form_search_sanad_a.Visible = True And Form_search_sanad_a.TextBox14.Text = "2" Then
                Form_search_sanad_a.TextBox13.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_search_sanad_a.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(1).Value)
                Form_search_sanad_a.TextBox14.Text = ""
                Form_search_sanad_a.TextBox13.SelectionStart = Len(Form_search_sanad_a.TextBox13.Text)
            End If
            ' Same "1"/"2" choice through TextBox19 as for Form_daryaft_a.
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox19.Text) = "1" Then
                Form_pardakhta.TextBox9.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_pardakhta.TextBox7.Text = ""
            End If
            If Form_pardakhta.Visible = True And Trim(Form_pardakhta.TextBox19.Text) = "2" Then
                Form_pardakhta.TextBox11.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_pardakhta.TextBox8.Text = ""
            End If
            If Form_search_sanad_kol_a.Visible = True And Form_search_sanad_kol_a.TextBox14.Text = "1" Then
                Form_search_sanad_kol_a.TextBox6.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_search_sanad_kol_a.TextBox7.Text = ""
            End If

            If Form_search_sanad_kol_a.Visible = True And Form_search_sanad_kol_a.TextBox14.Text = "2" Then
                Form_search_sanad_kol_a.TextBox13.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
                Form_search_sanad_kol_a.TextBox12.Text = ""
            End If
            'Daftare hesabdari_list fekere hesab kol
            If Form_dafaterhesbdari_a.Visible = True Then
                Form_dafaterhesbdari_a.TextBox28.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value)
            End If
        End If

        ' The form closes even when the grid is empty and nothing was copied.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter picks the current row. Right arrow deselects it and moves to the name box; the Try
    ''' absorbs the error when the grid has no current row.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            entakhab()
        End If

        Try
            If e.KeyCode = Keys.Right Then
                Me.DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = Me.TextBox2
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' entakhab reads the grid's CurrentRow, not the row index carried in e.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Highlights the whole row as the current cell changes; the Try covers moments when CurrentRow
    ''' is Nothing.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            Me.DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try


    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            Me.DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Left jumps to the name box. Return highlights the current row and moves focus to the grid;
    ''' the Try covers an empty result.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = Me.TextBox2
        End If
        If (e.KeyCode = Keys.Return) Then
            Try
                Me.DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = Me.DataGridView1
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Right jumps to the code box; Return reaches the grid only when it has rows, which replaces
    ''' the Try used in TextBox1_KeyDown.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = Me.TextBox1
        End If
        If DataGridView1.RowCount > 0 Then
            If (e.KeyCode = Keys.Return) Then
                Me.DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = Me.DataGridView1
            End If
        End If
    End Sub

    ''' <summary>
    ''' IsNumeric on the typed character lets digits through, and backspace is let through
    ''' explicitly; any other key has its KeyChar replaced.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Emptying the name box fires its TextChanged and reloads the list, so a code search never
    ''' combines with an earlier name search.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        Me.TextBox2.Clear()
    End Sub

    ''' <summary>
    ''' The mirror case: entering the name box empties the code box and reloads the list first.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        Me.TextBox1.Clear()
    End Sub
End Class
