''' <summary>
''' Shows a picker that lists bank names from the BANK table for the current modPublic.codesalmali,
''' sorted by name, and writes the chosen name into the grid cell of the form that opened it. Every
''' query uses the shared connection Form_voroda.con and fills a DataView bound to DataGridView1.
''' Typing in TextBox4 re-runs the query as a substring filter, and Enter moves focus into the grid.
''' Double-click or Enter on a grid row calls entakhab, which copies the trimmed name into each
''' visible target form's current cell and then closes this form.
''' </summary>
Public Class Form_entakhab_bank_a
   
    Private Sub Form_entakhab_bank_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        DataGridView1.DataSource = Nothing
        Dim sda As New SqlClient.SqlDataAdapter
        Dim dst As New DataSet
        sda.SelectCommand = New SqlClient.SqlCommand

        sda.SelectCommand.Connection = Form_voroda.con
        sda.SelectCommand.CommandText = "SELECT *FROM BANK where salmali=@salmali"
        ' A Nothing code is sent as an empty string instead of a null parameter value.
        sda.SelectCommand.Parameters.AddWithValue("@salmali", If(modPublic.codesalmali, ""))
        sda.SelectCommand.CommandType = CommandType.Text
        
        sda.Fill(dst, "anbar")
        DataGridView1.AutoGenerateColumns = False

        Dim dv As New DataView(dst.Tables("anbar"))
        dv.Sort = "name"

        DataGridView1.DataSource = dv
        ' With AutoGenerateColumns off, only the designer's first column is shown, and it is bound
        ' here to the name field.
        DataGridView1.Columns(0).DataPropertyName = "name"

        dst = Nothing

        ' If the box held text, clearing it raises TextChanged, which runs the unfiltered query
        ' again.
        TextBox4.Clear()


    End Sub

   
    
    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then

            Try
                Me.ActiveControl = DataGridView1
                ' Rows(0) throws when the filter matched nothing, and the empty Catch ignores it,
                ' so focus still moves to the grid.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Dim sda As New SqlClient.SqlDataAdapter
        Dim dst As New DataSet
        sda.SelectCommand = New SqlClient.SqlCommand

        sda.SelectCommand.Connection = Form_voroda.con

        If Trim(TextBox4.Text) <> "" Then
            ' The wildcards are added around the parameter, so typing "mel" matches any name that
            ' contains "mel".
            sda.SelectCommand.CommandText = "SELECT name FROM bank" & _
            " where " & _
            "  name like '%' + @name + '%'" & " and " & _
            "  salmali=@salmali"
            sda.SelectCommand.Parameters.AddWithValue("@name", Trim(TextBox4.Text))
        Else
            sda.SelectCommand.CommandText = "SELECT *FROM BANK where salmali=@salmali"
        End If
        sda.SelectCommand.Parameters.AddWithValue("@salmali", If(modPublic.codesalmali, ""))

        sda.Fill(dst, "anbar")
        DataGridView1.AutoGenerateColumns = False

        Dim dv As New DataView(dst.Tables("anbar"))
        dv.Sort = "name"

        DataGridView1.DataSource = dv
        DataGridView1.Columns(0).DataPropertyName = "name"

        dst = Nothing
        Try
            ' Leaves no cell selected while the user is still typing.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub entakhab()
        If Form_daryaft_a.Visible = True Then
            Try
                Form_daryaft_a.DataGridView1.CurrentCell.Value = Trim(DataGridView1.CurrentCell.Value.ToString)
            Catch ex As Exception
            End Try
        End If
        ' The value of bank picks which of the three check grids receives the name: 1, 2 or 3. If
        ' both forms are visible, both receive it.
        If Form_chek_aval_dore_moshtary_a.Visible = True And Form_chek_aval_dore_moshtary_a.bank = 1 Then
            Try
                Form_chek_aval_dore_moshtary_a.DataGridView1.CurrentCell.Value = Trim(DataGridView1.CurrentCell.Value.ToString)
            Catch ex As Exception
            End Try
        End If
        If Form_chek_aval_dore_moshtary_a.Visible = True And Form_chek_aval_dore_moshtary_a.bank = 2 Then
            Try
                Form_chek_aval_dore_moshtary_a.DataGridView2.CurrentCell.Value = Trim(DataGridView1.CurrentCell.Value.ToString)
            Catch ex As Exception
            End Try
        End If
        If Form_chek_aval_dore_moshtary_a.Visible = True And Form_chek_aval_dore_moshtary_a.bank = 3 Then
            Try
                Form_chek_aval_dore_moshtary_a.DataGridView3.CurrentCell.Value = Trim(DataGridView1.CurrentCell.Value.ToString)
            Catch ex As Exception
            End Try
        End If
        ' The form closes even when no target was updated.
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub
    
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Key code 39 is the Right arrow key, which sends focus back to the search box.
        If e.KeyCode = 39 Then
            TextBox4.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            entakhab()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
