' Shows a pick list of hasab_moein rows (code2 and name2) for one code1 value and the current
' salmali, then writes the chosen row back into whichever calling form is open. The caller is
' found at run time. Form_search_sanad_a, Form_search_sanad_kol_a or Form_taraza must be visible,
' and its selector decides which of its text boxes supplies code1 and which ones receive the
' result. That selector is the TextBox14 text or the code field, "3" or "4". The Shown handler
' loads the full list, the two filter boxes re-query with a LIKE test as the user types, and
' entakhab copies the current row out and closes the form. Key handlers move focus between the
' filter boxes and the grid so the list works without a mouse.
Imports System.Data.SqlClient

Public Class Form_list_hasab_moeina
    ''' <summary>
    ''' The connection string comes from the trimmed text of Form_main.TextBox1 when the form
    ''' instance is created; the queries below run on Form_voroda.con instead.
    ''' </summary>
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))

    ''' <summary>
    ''' Closes the picker without writing anything back to the caller.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Loads the unfiltered list for the caller's code1 value. The If blocks run in sequence, so
    ''' when more than one caller is visible the last matching block sets the command text, and
    ''' Form_taraza takes precedence.
    ''' </summary>
    Private Sub Form18_CH_MOEIN_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim Dataadapter1 As New SqlClient.SqlDataAdapter
        Dim DataSet1 As New DataSet
        Dataadapter1.SelectCommand = New SqlClient.SqlCommand
        Dataadapter1.SelectCommand.Connection = Form_voroda.con
        If Form_search_sanad_a.Visible = True Then
            If Form_search_sanad_a.TextBox14.Text = "3" Then
                ' Val turns the caller's text into a number before it is joined into the SQL:
                ' "105" gives code1='105', "12a" gives 12 and empty text gives 0. Selector "3"
                ' reads TextBox6 and "4" reads TextBox13.
                Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1='" & Val(Form_search_sanad_a.TextBox6.Text) & "' and  salmali=@salmali"
            End If
            If Form_search_sanad_a.TextBox14.Text = "4" Then
                Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1='" & Val(Form_search_sanad_a.TextBox13.Text) & "' and  salmali=@salmali"
            End If
        End If


        If Form_search_sanad_kol_a.Visible = True Then
            If Form_search_sanad_kol_a.TextBox14.Text = "3" Then
                Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1='" & Val(Form_search_sanad_kol_a.TextBox6.Text) & "' and  salmali=@salmali"
            End If
            If Form_search_sanad_kol_a.TextBox14.Text = "4" Then
                Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1='" & Val(Form_search_sanad_kol_a.TextBox13.Text) & "' and  salmali=@salmali"
            End If
        End If

        If Form_taraza.Visible = True Then
            If Form_taraza.code = "3" Then
                ' Here code1 is compared without quotes, and the selector is Form_taraza's code
                ' field rather than a text box; "3" uses TextBox58 and "4" uses TextBox56.
                Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_taraza.TextBox58.Text) & " and  salmali=@salmali"
            End If
            If Form_taraza.code = "4" Then
                Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_taraza.TextBox56.Text) & " and  salmali=@salmali"
            End If
        End If


        Dataadapter1.SelectCommand.CommandType = CommandType.Text
        ' salmali is always passed as a parameter; when codesalmali is Nothing the empty string is
        ' sent, so only rows whose salmali equals an empty string match.
        Dataadapter1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        ' Fill opens and closes Form_voroda.con itself when it is closed, and names the result
        ' table hasab_moein so the DataView below can find it.
        Dataadapter1.Fill(DataSet1, "hasab_moein")
        ' Automatic columns are off so the designer's columns are kept; column 0 is bound to code2
        ' and column 1 to name2 below, and entakhab reads Cells(0) and Cells(1) in that order.
        DataGridView1.AutoGenerateColumns = False
        Dim dv1 As New DataView(DataSet1.Tables("hasab_moein"))
        ' Sorting the DataView orders the grid by code2 whatever order the server returned.
        dv1.Sort = "code2"
        Me.DataGridView1.DataSource = dv1

        Me.DataGridView1.Columns(0).DataPropertyName = "code2"
        Me.DataGridView1.Columns(1).DataPropertyName = "name2"
        ' On first load the current row is highlighted so Enter in the grid can pick it at once;
        ' the filter handlers do the opposite.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = True
        End If
        Dim style As New DataGridViewCellStyle()
        style.Alignment = DataGridViewContentAlignment.BottomRight

        Dim altRowStyle As New DataGridViewCellStyle()
        altRowStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle

        Dim cellstyle2 As New DataGridViewCellStyle()
        cellstyle2.Format = "c"
        cellstyle2.Alignment = DataGridViewContentAlignment.MiddleRight
        DataSet1 = Nothing
        ' Focus goes to the grid so arrow keys and Enter work immediately.
        Me.ActiveControl = Me.DataGridView1

        ' Clearing the filter boxes raises their TextChanged handlers when they still hold text
        ' from an earlier use, which reloads the same unfiltered list.
        Me.TextBox1.Clear()
        Me.TextBox2.Clear()
    End Sub
    ''' <summary>
    ''' Copies the current row into the caller and closes the picker; on an empty grid it does
    ''' nothing and the form stays open. Form_search_sanad_a receives both code and name and has its
    ''' selector reset, while Form_search_sanad_kol_a and Form_taraza receive only the code.
    ''' </summary>
    Private Sub entakhab()
        If Me.DataGridView1.Rows.Count > 0 Then
            If Form_search_sanad_a.Visible = True And Form_search_sanad_a.TextBox14.Text = "3" Then

                Form_search_sanad_a.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_search_sanad_a.TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                ' Resetting TextBox14 makes the "4" test that follows false, so a single pick
                ' never fills both the "3" and "4" boxes.
                Form_search_sanad_a.TextBox14.Text = ""
                ' Puts the caret after the copied code in the caller's box.
                Form_search_sanad_a.TextBox7.SelectionStart = Len(Form_search_sanad_a.TextBox7.Text)
            End If

            If Form_search_sanad_a.Visible = True And Form_search_sanad_a.TextBox14.Text = "4" Then
                Form_search_sanad_a.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_search_sanad_a.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_search_sanad_a.TextBox14.Text = ""
                Form_search_sanad_a.TextBox12.SelectionStart = Len(Form_search_sanad_a.TextBox12.Text)
            End If

            ' This caller's TextBox14 is left unchanged, but "3" and "4" exclude each other, so
            ' only one of the two assignments runs.
            If Form_search_sanad_kol_a.Visible = True And Form_search_sanad_kol_a.TextBox14.Text = "3" Then
                Form_search_sanad_kol_a.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If Form_search_sanad_kol_a.Visible = True And Form_search_sanad_kol_a.TextBox14.Text = "4" Then
                Form_search_sanad_kol_a.TextBox12.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If Form_taraza.Visible = True And Form_taraza.code = "3" Then
                Form_taraza.TextBox65.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If Form_taraza.Visible = True And Form_taraza.code = "4" Then
                Form_taraza.TextBox63.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a cell picks the current row.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Call entakhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter in the grid picks the current row.
        If e.KeyCode = Keys.Enter Then
            Call entakhab()
        End If
        ' Right arrow drops the row highlight and sends focus to the name filter, TextBox2; the
        ' Try absorbs the error raised when CurrentRow is Nothing on an empty grid.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try

            Me.ActiveControl = Me.TextBox2
        End If
    End Sub

    ''' <summary>
    ''' Re-queries as the code filter changes. With text, code2 must contain it anywhere, so typing
    ''' "12" matches "1205" and "3012"; with empty text the plain list for code1 is loaded again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Dim Dataadapter1 As New SqlClient.SqlDataAdapter
        Dim DataSet1 As New DataSet
        Dataadapter1.SelectCommand = New SqlClient.SqlCommand
        Dataadapter1.SelectCommand.Connection = Form_voroda.con
        If Form_search_sanad_a.Visible = True Then
            If Form_search_sanad_a.TextBox14.Text = "3" Then
                If TextBox1.Text <> "" Then
                    ' Unlike the Shown handler, this Form_search_sanad_a branch sends any selector
                    ' value other than "3" to the Else part, which reads TextBox13.
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (code2 like '%' + @search + '%') and code1=" & Val(Form_search_sanad_a.TextBox6.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_search_sanad_a.TextBox6.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If

            Else
                If TextBox1.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (code2 like '%' + @search + '%') and code1=" & Val(Form_search_sanad_a.TextBox13.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_search_sanad_a.TextBox13.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If
            End If
        End If


        If Form_search_sanad_kol_a.Visible = True Then
            If Form_search_sanad_kol_a.TextBox14.Text = "3" Then
                If TextBox1.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (code2 like '%' + @search + '%') and code1=" & Val(Form_search_sanad_kol_a.TextBox6.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_search_sanad_kol_a.TextBox6.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If

            ElseIf Form_search_sanad_kol_a.TextBox14.Text = "4" Then
                If TextBox1.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (code2 like '%' + @search + '%') and code1=" & Val(Form_search_sanad_kol_a.TextBox13.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_search_sanad_kol_a.TextBox13.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If
            End If
        End If

        ' Form_taraza is checked last, so its command text wins when it is visible together with a
        ' search form.
        If Form_taraza.Visible = True Then
            If Form_taraza.code = "3" Then
                If TextBox1.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (code2 like '%' + @search + '%') and code1=" & Val(Form_taraza.TextBox58.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_taraza.TextBox58.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If
            End If
            If Form_taraza.code = "4" Then
                If TextBox1.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (code2 like '%' + @search + '%') and code1=" & Val(Form_taraza.TextBox56.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_taraza.TextBox56.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If
            End If
        End If


        Dataadapter1.SelectCommand.CommandType = CommandType.Text
        ' Both parameters are added whichever branch ran; the unfiltered queries simply do not
        ' reference @search.
        Dataadapter1.SelectCommand.Parameters.AddWithValue("@search", TextBox1.Text)
        Dataadapter1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

        Dataadapter1.Fill(DataSet1, "hasab_moein")
        DataGridView1.AutoGenerateColumns = False
        Dim dv1 As New DataView(DataSet1.Tables("hasab_moein"))
        dv1.Sort = "code2"
        Me.DataGridView1.DataSource = dv1

        Me.DataGridView1.Columns(0).DataPropertyName = "code2"
        Me.DataGridView1.Columns(1).DataPropertyName = "name2"
        ' After filtering, the highlight is removed so no row looks picked while the user keeps
        ' typing; Enter or Left arrow in a filter box restores it.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If

        Dataadapter1 = Nothing
        Dim style As New DataGridViewCellStyle()
        style.Alignment = DataGridViewContentAlignment.BottomRight

        Dim altRowStyle As New DataGridViewCellStyle()
        altRowStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle

        Dim cellstyle2 As New DataGridViewCellStyle()
        cellstyle2.Format = "c"
        cellstyle2.Alignment = DataGridViewContentAlignment.MiddleRight
        DataSet1 = Nothing

    End Sub

    ''' <summary>
    ''' Same flow as the code filter, but the LIKE test is on name2, so typing part of a name
    ''' narrows the list to names containing it.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim Dataadapter1 As New SqlClient.SqlDataAdapter
        Dim DataSet1 As New DataSet
        Dataadapter1.SelectCommand = New SqlClient.SqlCommand
        Dataadapter1.SelectCommand.Connection = Form_voroda.con
        If Form_search_sanad_a.Visible = True Then
            If Form_search_sanad_a.TextBox14.Text = "3" Then
                If TextBox2.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (name2 like '%' + @search + '%') and code1=" & Val(Form_search_sanad_a.TextBox6.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_search_sanad_a.TextBox6.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If

            Else
                If TextBox2.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (name2 like '%' + @search + '%') and code1=" & Val(Form_search_sanad_a.TextBox13.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_search_sanad_a.TextBox13.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If
            End If
        End If


        If Form_search_sanad_kol_a.Visible = True Then
            If Form_search_sanad_kol_a.TextBox14.Text = "3" Then
                If TextBox2.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (name2 like '%' + @search + '%') and code1=" & Val(Form_search_sanad_kol_a.TextBox6.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_search_sanad_kol_a.TextBox6.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If
            ElseIf Form_search_sanad_kol_a.TextBox14.Text = "4" Then
                If TextBox2.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (name2 like '%' + @search + '%') and code1=" & Val(Form_search_sanad_kol_a.TextBox13.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_search_sanad_kol_a.TextBox13.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If
            End If
        End If

        If Form_taraza.Visible = True Then
            If Form_taraza.code = "3" Then
                If TextBox2.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (name2 like '%' + @search + '%') and code1=" & Val(Form_taraza.TextBox58.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_taraza.TextBox58.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If
            End If
            If Form_taraza.code = "4" Then
                If TextBox2.Text <> "" Then
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where (name2 like '%' + @search + '%') and code1=" & Val(Form_taraza.TextBox56.Text) & " and  salmali=@salmali"
                Else
                    Dataadapter1.SelectCommand.CommandText = "SELECT code2,name2 FROM hasab_moein where code1=" & Val(Form_taraza.TextBox56.Text) & " and  salmali=@salmali"
                    Dataadapter1.SelectCommand.CommandType = CommandType.Text
                End If
            End If
        End If

        Dataadapter1.SelectCommand.CommandType = CommandType.Text
        Dataadapter1.SelectCommand.Parameters.AddWithValue("@search", TextBox2.Text)
        Dataadapter1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

        Dataadapter1.Fill(DataSet1, "hasab_moein")
        DataGridView1.AutoGenerateColumns = False
        Dim dv1 As New DataView(DataSet1.Tables("hasab_moein"))
        dv1.Sort = "code2"
        Me.DataGridView1.DataSource = dv1

        Me.DataGridView1.Columns(0).DataPropertyName = "code2"
        Me.DataGridView1.Columns(1).DataPropertyName = "name2"
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If

        Dataadapter1 = Nothing
        Dim style As New DataGridViewCellStyle()
        style.Alignment = DataGridViewContentAlignment.BottomRight

        Dim altRowStyle As New DataGridViewCellStyle()
        altRowStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle

        Dim cellstyle2 As New DataGridViewCellStyle()
        cellstyle2.Format = "c"
        cellstyle2.Alignment = DataGridViewContentAlignment.MiddleRight
        DataSet1 = Nothing

    End Sub


    ''' <summary>
    ''' Arrow keys chain the controls: Right goes back to TextBox1, and Left enters the grid with
    ''' its current row highlighted, but only when the grid has rows.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = Me.TextBox1
        End If
        If DataGridView1.RowCount > 0 Then
            If e.KeyCode = Keys.Left Then
                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = Me.DataGridView1
            End If
        End If

        ' Enter also moves to the grid with the current row highlighted; the Try absorbs the error
        ' when there is no current row.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = Me.DataGridView1
            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Left arrow moves to the name filter; Enter goes to the grid as in TextBox2_KeyDown.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = Me.TextBox2
        End If

        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = Me.DataGridView1
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keeps the whole current row highlighted as the current cell moves, since the filter handlers
    ''' and Right arrow clear the highlight.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        DataGridView1.CurrentRow.Selected = True

    End Sub

    ''' <summary>
    ''' Only digit keys and Backspace reach the code filter; any other key character is replaced so
    ''' nothing is typed.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> ControlChars.Back Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Entering one filter box clears the other, so only one LIKE condition is in effect at a time;
    ''' if TextBox2 held text, its TextChanged handler first reloads the unfiltered list.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        Me.TextBox2.Clear()
    End Sub

    ''' <summary>
    ''' Mirror of TextBox1_Enter: clearing the code filter reloads the full list before the name
    ''' filter is used.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        Me.TextBox1.Clear()
    End Sub
End Class
