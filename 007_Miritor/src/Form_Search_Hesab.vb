''' <summary>
''' Lets the user filter a list of records from serch_hasab_vabaste by code or by name, at the level
''' chosen in ComboBox1. db_show re-runs the whole query each time. It combines fixed set_data
''' conditions with the fragments s1 (code) and s2 (name), which the two TextChanged handlers
''' rebuild on every edit. Choosing a level clears both boxes, and entering one box clears the
''' other, so the code and name filters are not normally combined. Key handlers move focus between
''' the combo, the two boxes and the grid, and F6 routes to print.
''' </summary>
Public Class Form_Search_Hesab
    ''' <summary>
    ''' Holds the latest query result. db_show replaces it on each refresh and binds it as the
    ''' grid's DataSource.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' s1 and s2 are spliced straight into db_show's WHERE clause. Each either is empty or begins
    ''' with " and ", so any combination still gives valid SQL. s3 and s4 are rebuilt from the same
    ''' text at the same moments, and cleared with them.
    ''' </summary>
    Dim s1, s2, s3, s4 As String
    ''' <summary>
    ''' Rebuilds the grid from the database. The fixed conditions come from set_data, and s1 then s2
    ''' sit between the salmali and code_a conditions. Rows are ordered down the full code
    ''' hierarchy.
    ''' </summary>
    Private Sub db_show()

        ' Example: with ComboBox1 on item 3 and "12" typed in TextBox1, s1 is " and code_ht like
        ' '%12%' ". The clause then reads "salmali=<id> and code_ht like '%12%'  and
        ' code_a='...'", with s2 adding nothing.
        dt = objDbfunctions.FunQry(" select code_g,name_g,code_hk,name_k,code_hm,name_m,code_ht,name_t,code_h_t2,name_t2,code_groh,name_groh,code_zirgroh,name_zirgroh from serch_hasab_vabaste where salmali=" & Trim(set_data.id_salmali.ToString()) & s1 & s2 & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh", ClsFunction.DataType.DataTable)

        ' The old binding is dropped and auto-generation turned off before the new table is bound.
        ' This makes the grid keep its designer columns instead of adding one per result column.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt

        ' Columns are bound by position, so the grid needs at least 14 columns in this order. If
        ' the select list or the grid's column order changes, these lines must change to match.
        DataGridView1.Columns.Item(0).DataPropertyName = "code_g"
        DataGridView1.Columns.Item(1).DataPropertyName = "name_g"
        DataGridView1.Columns.Item(2).DataPropertyName = "code_hk"
        DataGridView1.Columns.Item(3).DataPropertyName = "name_k"
        DataGridView1.Columns.Item(4).DataPropertyName = "code_hm"
        DataGridView1.Columns.Item(5).DataPropertyName = "name_m"
        DataGridView1.Columns.Item(6).DataPropertyName = "code_ht"
        DataGridView1.Columns.Item(7).DataPropertyName = "name_t"
        DataGridView1.Columns.Item(8).DataPropertyName = "code_h_t2"
        DataGridView1.Columns.Item(9).DataPropertyName = "name_t2"
        DataGridView1.Columns.Item(10).DataPropertyName = "code_groh"
        DataGridView1.Columns.Item(11).DataPropertyName = "name_groh"
        DataGridView1.Columns.Item(12).DataPropertyName = "code_zirgroh"
        DataGridView1.Columns.Item(13).DataPropertyName = "name_zirgroh"
        ' Alternate rows get a light background. The style is rebuilt and reapplied on every
        ' refresh.
        Dim dgv1cellstyle As New DataGridViewCellStyle
        dgv1cellstyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgv1cellstyle

    End Sub
    ''' <summary>
    ''' Every fragment and both boxes are reset before the first query, so a filter left from an
    ''' earlier showing of the form is not applied. Item 3 is the default level, and the same
    ''' default is restored by the Delete key.
    ''' </summary>
    Private Sub Form_Search_Hesab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        s1 = "" : s2 = ""
        s3 = "" : s4 = ""
        TextBox2.Clear()
        TextBox1.Clear()
        ComboBox1.Text = Trim(ComboBox1.Items.Item(3))
        db_show()
        ComboBox1.Focus()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    Private Sub print()
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ''' <summary>
    ''' One KeyUp handler is shared by several controls, so F6 triggers print from any of them.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyUp, DataGridView1.KeyUp, BindingNavigator1.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        ' Delete resets the level to item 3. Through ComboBox1_TextChanged, this also empties both
        ' search boxes.
        If e.KeyCode = Keys.Delete Then ComboBox1.Text = Trim(ComboBox1.Items.Item(3))
        If e.KeyCode = Keys.F6 Then print()

    End Sub

    ''' <summary>
    ''' Every typed character is discarded, so the level can only be chosen from the list.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Only digit keys and Backspace reach the code box. This check applies to keystrokes only, not
    ''' to pasted text.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on from the level list to the code box.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then Me.TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Up goes back to the level list and Left goes to the name box. Enter moves focus to the first
    ''' grid cell; when the grid has no rows, Rows(0) throws and the Catch ignores it.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox1.Focus()
        If e.KeyCode = Keys.Left Then TextBox2.Focus()
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Mirrors TextBox1_KeyDown: Up or Right returns to the code box, and Enter jumps to the first
    ''' grid row.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then Me.TextBox1.Focus()
        If e.KeyCode = Keys.Right Then TextBox1.Focus()
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clearing the other box fires its TextChanged when it held text. That empties its fragments
    ''' and re-queries, so only one box filters at a time.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub
    ''' <summary>
    ''' Only the branch whose item text equals ComboBox1.Text assigns s1. If the text matches no
    ''' item, s1 keeps its previous value. Single quotes are doubled so the typed text stays inside
    ''' the SQL literal.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "" Then
            s1 = ""
            s3 = ""
        Else
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(0)) Then s1 = " and code_g like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(1)) Then s1 = " and code_hk like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(2)) Then s1 = " and code_hm like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(3)) Then s1 = " and code_ht like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(4)) Then s1 = " and code_h_t2 like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(5)) Then s1 = " and code_groh like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(6)) Then s1 = " and code_zirgroh like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "

            ' s3 uses "=" for items 0, 4, 5 and 6 and a '*'-wrapped like for items 1 to 3. The
            ' text goes in as typed, without quote doubling.
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(0)) Then s3 = " and {serch_hasab.code_g} = " & Trim(TextBox1.Text) & " "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(1)) Then s3 = " and {serch_hasab.code_hk} like '*" & Trim(TextBox1.Text) & "*' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(2)) Then s3 = " and {serch_hasab.code_hm} like '*" & Trim(TextBox1.Text) & "*' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(3)) Then s3 = " and {serch_hasab.code_ht} like '*" & Trim(TextBox1.Text) & "*' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(4)) Then s3 = " and {serch_hasab.code_h_t2} = " & Trim(TextBox1.Text) & " "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(5)) Then s3 = " and {serch_hasab.code_groh} = " & Trim(TextBox1.Text) & " "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(6)) Then s3 = " and {serch_hasab.code_zirgroh} = " & Trim(TextBox1.Text) & " "
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' Works like TextBox1_TextChanged for names, except that every level uses a '%...%' LIKE on
    ''' the matching name column.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "" Then
            s2 = ""
            s4 = ""
        Else

            If ComboBox1.Text = Trim(ComboBox1.Items.Item(0)) Then s2 = " and name_g like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(1)) Then s2 = " and name_k like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(2)) Then s2 = " and name_m like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(3)) Then s2 = " and name_t like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(4)) Then s2 = " and name_t2 like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(5)) Then s2 = " and name_groh like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(6)) Then s2 = " and name_zirgroh like '%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "

            ' s4 always uses a '*'-wrapped like on the name column, with the text inserted as
            ' typed.
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(0)) Then s4 = " and {serch_hasab.name_g} like '*" & Trim(TextBox2.Text) & "*' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(1)) Then s4 = " and {serch_hasab.name_k} like '*" & Trim(TextBox2.Text) & "*' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(2)) Then s4 = " and {serch_hasab.name_m} like '*" & Trim(TextBox2.Text) & "*' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(3)) Then s4 = " and {serch_hasab.name_t} like '*" & Trim(TextBox2.Text) & "*' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(4)) Then s4 = " and {serch_hasab.name_t2} like '*" & Trim(TextBox2.Text) & "*' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(5)) Then s4 = " and {serch_hasab.name_groh} like '*" & Trim(TextBox2.Text) & "*' "
            If ComboBox1.Text = Trim(ComboBox1.Items.Item(6)) Then s4 = " and {serch_hasab.name_zirgroh} like '*" & Trim(TextBox2.Text) & "*' "
        End If
        db_show()
    End Sub


    ''' <summary>
    ''' A new level clears both boxes, so a pattern typed for the previous column is not carried
    ''' over to the new one. Each box that held text fires TextChanged, which empties its fragments
    ''' and re-queries.
    ''' </summary>
    Private Sub ComboBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged
        TextBox1.Clear()
        TextBox2.Clear()
    End Sub

    ''' <summary>
    ''' Selects the whole row of the entered cell. The Try covers the case where CurrentRow is not
    ''' available.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Opens a help page located under the folder in set_data.buffer with the shell's default
    ''' handler. Any failure to start it is silently ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Process.Start(set_data.buffer & "\help\help_Dehyari_files\Page3768.htm")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub
End Class
