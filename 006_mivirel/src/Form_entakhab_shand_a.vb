' Lets the user pick one sanad1 row and hands its code or date back to whichever calling form is
' open. When the form is shown, it loads code_s and date for every sanad1 row whose salmali equals
' modPublic.codesalmali into DataGridView2, sorts the rows and selects the first one.
' Double-clicking a row or pressing Enter runs the same copy logic: the value is written into text
' boxes on each of five forms that is currently visible, and then this form closes. For three of
' those forms, RadioButton1 and TextBox11 decide which column is copied and into which box.
Imports System.Data.SqlClient

Imports Janus.Windows.Ribbon
Public Class Form_entakhab_shand_a
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))

    Private Sub e_p_moein_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        ' Uses the shared connection held by Form_voroda, not the con field. If that connection is
        ' closed, SqlDataAdapter.Fill opens it and closes it again on its own.
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT code_s,date FROM sanad1  where  ( salmali=@salmali ) "
        da.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        ' The table name "hasab_moein" is read back by name when the DataView is built below, so
        ' the two strings must stay the same.
        da.Fill(ds, "hasab_moein")
        With DataGridView2
            DataGridView2.DataSource = Nothing
            ' Automatic column generation is off, so only the designer's columns are shown. The
            ' mapping below puts code_s in column 0 and date in column 1, and both selection
            ' handlers read Cells(0) and Cells(1) on that order.
            .AutoGenerateColumns = False
            Dim dv As New DataView(ds.Tables("hasab_moein"))
            dv.Sort = "code_s"
            .DataSource = dv
            .Columns(0).DataPropertyName = "code_s"
            .Columns(1).DataPropertyName = "date"


        End With
        ' The grid still shows the rows because the DataView keeps a reference to the table, even
        ' after the DataSet variable is released.
        ds = Nothing

        Dim dgvAlignRight As New DataGridViewCellStyle()
        dgvAlignRight.Alignment = DataGridViewContentAlignment.BottomRight

        Dim dataGridViewCellStyle1 As DataGridViewCellStyle
        dataGridViewCellStyle1 = New DataGridViewCellStyle()
        dataGridViewCellStyle1.BackColor = Color.WhiteSmoke
        ' Gives alternate rows a WhiteSmoke background so long lists are easier to read.
        DataGridView2.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1


        Dim col2style As New DataGridViewCellStyle()
        col2style.Format = "c"
        col2style.Alignment = DataGridViewContentAlignment.MiddleRight

        Me.ActiveControl = DataGridView2
        ' The sort runs before the first row is selected, so the selection lands on the top row of
        ' the sorted order.
        DataGridView2.Sort(Me.DataGridViewTextBoxColumn1, System.ComponentModel.ListSortDirection.Ascending)
        ' An empty result has no row 0, and indexing it would throw. With no rows, nothing is
        ' selected.
        If DataGridView2.Rows.Count > 0 Then
            DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells.Item(0)
            DataGridView2.Rows(0).Selected = True
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        ' Highlights the whole row of the cell just entered, whether it was reached by mouse or
        ' keyboard.
        DataGridView2.CurrentRow.Selected = True
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick

        ' With zero rows there is no CurrentRow, so nothing is copied and the form stays open.
        If DataGridView2.RowCount > 0 Then
            ' Each target form is checked separately, so if several are visible, every one of them
            ' receives a value.
            If Form_control_asand_a.Visible = True Then
                ' RadioButton1 checked means the code (column 0) is copied; otherwise the date
                ' (column 1) is. TextBox11 holding "1" sends it to the first box of the pair, and
                ' any other text sends it to the second. Example: RadioButton1 checked and
                ' TextBox11 = "2" puts code_s into TextBox2.
                If Form_control_asand_a.RadioButton1.Checked = True Then
                    If Trim(Form_control_asand_a.TextBox11.Text) = "1" Then
                        Form_control_asand_a.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    Else
                        Form_control_asand_a.TextBox2.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    End If
                Else
                    If Trim(Form_control_asand_a.TextBox11.Text) = "1" Then
                        Form_control_asand_a.TextBox3.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    Else
                        Form_control_asand_a.TextBox4.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    End If

                End If
            End If
            If Form_bargash_sabt_asnad_a.Visible = True Then
                If Form_bargash_sabt_asnad_a.RadioButton1.Checked = True Then
                    If Trim(Form_bargash_sabt_asnad_a.TextBox11.Text) = "1" Then
                        Form_bargash_sabt_asnad_a.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    Else
                        Form_bargash_sabt_asnad_a.TextBox2.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    End If
                Else
                    If Trim(Form_bargash_sabt_asnad_a.TextBox11.Text) = "1" Then
                        Form_bargash_sabt_asnad_a.TextBox3.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    Else
                        Form_bargash_sabt_asnad_a.TextBox4.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    End If

                End If
            End If
            ' These two forms always take the code, in TextBox1, with no radio-button or TextBox11
            ' choice.
            If Form_darj_sanad_khali_a.Visible = True Then
                Form_darj_sanad_khali_a.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
            End If


            If Form_shomaregozari_asnada.Visible = True Then
                Form_shomaregozari_asnada.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
            End If

            If Form_sabt_asnad_kolia.Visible = True Then
                If Form_sabt_asnad_kolia.RadioButton1.Checked = True Then
                    If Trim(Form_sabt_asnad_kolia.TextBox11.Text) = "1" Then
                        Form_sabt_asnad_kolia.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    Else
                        Form_sabt_asnad_kolia.TextBox2.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    End If
                Else
                    If Trim(Form_sabt_asnad_kolia.TextBox11.Text) = "1" Then
                        Form_sabt_asnad_kolia.TextBox3.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    Else
                        Form_sabt_asnad_kolia.TextBox4.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    End If

                End If
            End If


            ' Closes only after a value has been offered to every visible form.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the double-click logic for the Enter key, so any change to the target forms or
    ''' columns must be made in both handlers.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown

        ' Plain And evaluates both conditions. Any key other than Enter, or an empty grid, does
        ' nothing.
        If e.KeyCode = Keys.Enter And DataGridView2.RowCount > 0 Then
            If Form_control_asand_a.Visible = True Then
                If Form_control_asand_a.RadioButton1.Checked = True Then
                    If Trim(Form_control_asand_a.TextBox11.Text) = "1" Then
                        Form_control_asand_a.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    Else
                        Form_control_asand_a.TextBox2.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    End If
                Else
                    If Trim(Form_control_asand_a.TextBox11.Text) = "1" Then
                        Form_control_asand_a.TextBox3.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    Else
                        Form_control_asand_a.TextBox4.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    End If

                End If
            End If
            If Form_bargash_sabt_asnad_a.Visible = True Then
                If Form_bargash_sabt_asnad_a.RadioButton1.Checked = True Then
                    If Trim(Form_bargash_sabt_asnad_a.TextBox11.Text) = "1" Then
                        Form_bargash_sabt_asnad_a.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    Else
                        Form_bargash_sabt_asnad_a.TextBox2.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    End If
                Else
                    If Trim(Form_bargash_sabt_asnad_a.TextBox11.Text) = "1" Then
                        Form_bargash_sabt_asnad_a.TextBox3.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    Else
                        Form_bargash_sabt_asnad_a.TextBox4.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    End If

                End If
            End If
            If Form_darj_sanad_khali_a.Visible = True Then
                Form_darj_sanad_khali_a.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
            End If


            If Form_shomaregozari_asnada.Visible = True Then
                Form_shomaregozari_asnada.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
            End If

            If Form_sabt_asnad_kolia.Visible = True Then
                If Form_sabt_asnad_kolia.RadioButton1.Checked = True Then
                    If Trim(Form_sabt_asnad_kolia.TextBox11.Text) = "1" Then
                        Form_sabt_asnad_kolia.TextBox1.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    Else
                        Form_sabt_asnad_kolia.TextBox2.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    End If
                Else
                    If Trim(Form_sabt_asnad_kolia.TextBox11.Text) = "1" Then
                        Form_sabt_asnad_kolia.TextBox3.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    Else
                        Form_sabt_asnad_kolia.TextBox4.Text = Trim(Me.DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    End If

                End If
            End If
            ' Like the double-click path, the form closes only when Enter was pressed on a
            ' non-empty grid.
            Me.Close()
        End If

    End Sub

End Class
