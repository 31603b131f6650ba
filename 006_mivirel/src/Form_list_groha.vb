' Shows a pick list of item groups from groh_kala for the current salmali and writes the chosen
' group code back into whichever form asked for it. On Shown the grid is loaded through
' Form_voroda.con and bound through a DataView sorted by code. As the user types, the two text
' boxes reload the grid with a code or name filter, and entering one box clears the other so only
' one filter applies at a time. Which groups appear depends on whether the stock report or the
' asset report is visible, since each selects rows by their amval flag. Enter on the grid, or a
' double-click, sends the code to a report field chosen by noe, or to the goods form or invoice
' report when noe is outside 1 to 4, and then the dialog closes.
Imports System.Data.SqlClient
Public Class Form_list_groha
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    ''' <summary>
    ''' Set by the caller before showing. 1 and 2 pick t1 or t3 on Form_gozarsh_anbar, and 3 and 4
    ''' pick t1 or t3 on Form_gozarsh_amval. Any other value sends the choice to Form_tarif_kala_a
    ''' or Form_gozaresh_factora instead.
    ''' </summary>
    Public noe As Integer
    Private Sub Form10_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim sa As New SqlDataAdapter
        Dim ds As New DataSet

        sa.SelectCommand = New SqlCommand
        sa.SelectCommand.Connection = Form_voroda.con
        ' Default query returns every column for the salmali and applies when neither report is
        ' visible. Either report replaces it with a two-column query.
        sa.SelectCommand.CommandText = "SELECT *FROM groh_kala  where salmali=@salmali"
        sa.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        ' The stock report lists only groups whose amval is not '1' or is null, and that have at
        ' least one kala row whose code1 equals the group code. The asset-report check runs
        ' second, so if both reports are visible its amval='1' query wins.
        If Form_gozarsh_anbar.Visible = True Then
            sa.SelectCommand.CommandText = "SELECT code , name FROM groh_kala  where ( salmali=@salmali ) and (amval<>'1' or amval is null) and code  in (SELECT code1 from kala where ( salmali=@salmali) ) "
        End If
        If Form_gozarsh_amval.Visible = True Then
            sa.SelectCommand.CommandText = "SELECT code , name FROM groh_kala  where ( salmali=@salmali ) and (amval='1' ) and code  in (SELECT code1 from kala where ( salmali=@salmali) ) "
        End If
        sa.SelectCommand.CommandType = CommandType.Text
        ' Fill opens and closes the connection itself when it is closed, and puts the rows into a
        ' table named groh_kala.
        sa.Fill(ds, "groh_kala")
        ' AutoGenerateColumns is off so the designer's two columns stay. Column 0 shows code and
        ' column 1 shows name, and the Enter and double-click handlers read the cells by those
        ' indexes.
        Me.DataGridView1.AutoGenerateColumns = False
        Dim mReportView As DataView
        mReportView = New DataView(ds.Tables("groh_kala"))
        mReportView.Sort = "code"
        DataGridView1.DataSource = mReportView
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"

        ' Guards CurrentRow, which is Nothing when the query returned no rows.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = True        'Select the first cell as soon as form is loaded
        End If

        Dim style As DataGridViewCellStyle
        Dim hea_style As DataGridViewCellStyle
        Dim total_style As DataGridViewCellStyle

        hea_style = New DataGridViewCellStyle
        hea_style.Alignment = DataGridViewContentAlignment.BottomRight

        style = New DataGridViewCellStyle
        style.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style

        total_style = New DataGridViewCellStyle
        total_style.Format = "c"
        total_style.Alignment = DataGridViewContentAlignment.MiddleRight

        ' If a box still holds text, clearing it raises its TextChanged handler, which reloads the
        ' grid with that handler's query in place of the one above.
        Me.TextBox1.Clear()
        Me.TextBox2.Clear()

        ds = Nothing

        ' Focus goes to the grid so Enter can pick the highlighted first row at once.
        Me.ActiveControl = Me.DataGridView1
        Me.DataGridView1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The dialog is hidden, not disposed, when it closes, so noe is cleared here: only the stock
    ''' report sets it before opening, and the goods form and the invoice report open it with 0.
    ''' </summary>
    Private Sub Form_list_groha_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        noe = 0
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Dim sa As New SqlDataAdapter
        Dim ds As New DataSet
        sa.SelectCommand = New SqlCommand
        sa.SelectCommand.Connection = Form_voroda.con

        Dim shart As String
        shart = ""
        ' shart is placed at the front of the WHERE clause. These filtered queries check only
        ' amval, not the kala membership used on Shown.
        If Form_gozarsh_anbar.Visible = True Then
            shart = " (amval<>'1' or amval is null)  and  "
        End If
        If Form_gozarsh_amval.Visible = True Then
            shart = " (amval='1')  and  "
        End If
        If Me.TextBox1.Text <> "" Then
            ' Example: typing 12 gives the pattern '%12%', so codes such as 12, 120 and 312 match.
            ' The code text is trimmed first; the name text in TextBox2 is not.
            sa.SelectCommand.CommandText = "SELECT *  FROM groh_kala where " & shart & "  (code like '%' + @code + '%') and salmali=@salmali"
            sa.SelectCommand.Parameters.AddWithValue("@code", Trim(Me.TextBox1.Text))
        Else
            sa.SelectCommand.CommandText = "SELECT *  FROM groh_kala  where " & shart & "  salmali=@salmali"
            sa.SelectCommand.CommandType = CommandType.Text
        End If
        sa.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")

        sa.SelectCommand.CommandType = CommandType.Text
        sa.Fill(ds, "groh_kala")
        Me.DataGridView1.AutoGenerateColumns = False
        Dim mReportView As DataView
        mReportView = New DataView(ds.Tables("groh_kala"))
        mReportView.Sort = "code"
        DataGridView1.DataSource = mReportView
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"

        ' After a reload the row highlight is removed. It returns when Enter moves focus into the
        ' grid or a cell is entered.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If
        ds = Nothing

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim sa As New SqlDataAdapter
        Dim ds As New DataSet
        sa.SelectCommand = New SqlCommand
        sa.SelectCommand.Connection = Form_voroda.con

        Dim shart As String
        shart = ""
        If Form_gozarsh_anbar.Visible = True Then
            shart = " (amval<>'1' or amval is null)  and  "
        End If
        If Form_gozarsh_amval.Visible = True Then
            shart = " (amval='1')  and  "
        End If

        If Me.TextBox2.Text <> "" Then
            ' A name matches when the typed text appears anywhere in it.
            sa.SelectCommand.CommandText = "SELECT *  FROM groh_kala where " & shart & " (name like '%' + @name + '%') and salmali=@salmali"
            sa.SelectCommand.Parameters.AddWithValue("@name", Me.TextBox2.Text)
        Else
            sa.SelectCommand.CommandText = "SELECT *  FROM groh_kala  where " & shart & " salmali=@salmali"
            sa.SelectCommand.CommandType = CommandType.Text
        End If
        sa.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")


        sa.SelectCommand.CommandType = CommandType.Text
        sa.Fill(ds, "groh_kala")
        Me.DataGridView1.AutoGenerateColumns = False
        Dim mReportView As DataView
        mReportView = New DataView(ds.Tables("groh_kala"))
        mReportView.Sort = "code"
        DataGridView1.DataSource = mReportView
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"

        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If
        sa = Nothing
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' noe as the dialog was opened with: Me.Close() below may raise FormClosed, which clears noe,
        ' before the second block reads it.
        Dim noe1 As Integer = noe
        ' On Enter with rows present, noe 1 to 4 writes the trimmed code of the current row into
        ' one report field, then closes.
        If e.KeyCode = Keys.Enter And DataGridView1.RowCount > 0 Then
            If noe = 1 Then
                Form_gozarsh_anbar.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If noe = 2 Then
                Form_gozarsh_anbar.t3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If

            If noe = 3 Then
                Form_gozarsh_amval.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If noe = 4 Then
                Form_gozarsh_amval.t3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            Me.Close()
        End If
        ' Close does not leave this handler, so this block runs on the same Enter only when noe
        ' names no report field, and writes the code into the goods or invoice-report form.
        If e.KeyCode = Keys.Enter And DataGridView1.RowCount > 0 And (noe1 < 1 Or noe1 > 4) Then
            ' With the invoice report hidden, the goods form is the target. It receives code in
            ' TextBox5 and name in TextBox4, and focus moves to TextBox6 with the caret after its
            ' text.
            If Form_gozaresh_factora.Visible = False Then
                Form_tarif_kala_a.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                Form_tarif_kala_a.TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
                Form_tarif_kala_a.ActiveControl = Form_tarif_kala_a.TextBox6
                Form_tarif_kala_a.TextBox6.SelectionStart = Len(Form_tarif_kala_a.TextBox6.Text)
                Me.Close()
            Else
                ' groh, set by the invoice report, chooses which of its four fields gets the code.
                ' Any other groh writes nothing, but the dialog still closes.
                If Form_gozaresh_factora.groh = 1 Then
                    Form_gozaresh_factora.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                End If
                If Form_gozaresh_factora.groh = 2 Then
                    Form_gozaresh_factora.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                End If
                If Form_gozaresh_factora.groh = 3 Then
                    Form_gozaresh_factora.TextBox36.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                End If
                If Form_gozaresh_factora.groh = 4 Then
                    Form_gozaresh_factora.TextBox34.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                End If
                Me.Close()
            End If
        End If

        ' Right arrow returns to the name box. The Try absorbs the exception raised when there is
        ' no current row.
        If e.KeyCode = Keys.Right Then
            Try
                Me.ActiveControl = TextBox2
                DataGridView1.CurrentRow.Selected = False

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.DisplayedRowCount(True) > 0 Then

            ' Unlike Enter, a double-click also calls db_show on the goods form after filling it.
            If noe < 1 Or noe > 4 Then
                If Form_gozaresh_factora.Visible = False Then
                    Form_tarif_kala_a.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                    Form_tarif_kala_a.TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)


                    Form_tarif_kala_a.ActiveControl = Form_tarif_kala_a.TextBox6
                    Form_tarif_kala_a.TextBox6.SelectionStart = Len(Form_tarif_kala_a.TextBox6.Text)
                    Form_tarif_kala_a.db_show()
                    Me.Close()

                Else
                    If Form_gozaresh_factora.groh = 1 Then
                        Form_gozaresh_factora.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                    End If
                    If Form_gozaresh_factora.groh = 2 Then
                        Form_gozaresh_factora.TextBox7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                    End If
                    If Form_gozaresh_factora.groh = 3 Then
                        Form_gozaresh_factora.TextBox36.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                    End If
                    If Form_gozaresh_factora.groh = 4 Then
                        Form_gozaresh_factora.TextBox34.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
                    End If

                End If
            End If
            ' The goods or invoice fields above are filled only when noe names no report field, so
            ' a double-click fills one target.
            If noe = 1 Then
                Form_gozarsh_anbar.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If noe = 2 Then
                Form_gozarsh_anbar.t3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If

            If noe = 3 Then
                Form_gozarsh_amval.t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            If noe = 4 Then
                Form_gozarsh_amval.t3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            End If
            ' The dialog closes whether or not any field was written.
            Me.Close()
        End If
    End Sub
    
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Keeps the whole current row highlighted as the current cell moves.
        DataGridView1.CurrentRow.Selected = True
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Left and Right switch between the two filter boxes. Enter hands focus to the grid with
        ' the current row selected, but only when rows exist.
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2
        End If
        If DataGridView1.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Then

                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = DataGridView1
            End If
        End If

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBox1
        End If
        If DataGridView1.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Then

                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = DataGridView1
            End If
        End If
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Any typed character that is neither numeric nor backspace (Chr(8)) is replaced before it
        ' reaches the box, so the code filter accepts only digits and deletion.
        If Not IsNumeric(e.KeyChar) And (e.KeyChar <> Chr(8)) Then e.KeyChar = ""
    End Sub
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        ' Entering one box clears the other. That box's TextChanged handler then reloads the list
        ' without its filter, so only one filter is ever in effect.
        TextBox2.Clear()
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub
End Class
