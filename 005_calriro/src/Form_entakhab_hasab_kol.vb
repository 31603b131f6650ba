' Lets the user pick an account from hasab_kol rows for the current fiscal year and the current
' code_da/code_dy, and hands the chosen row back to Form_Daftare_Kol11. On each showing, the Shown
' handler resets the extra filters, sets ch1 and the column layout, then calls db_goroh_show to
' query the database and bind the grid. Toggling ch1 reruns the same load. Enter, F12, a
' double-click and the toolbar button all go through entakab, which copies the current row into
' the ledger form and closes this one. The WHERE clause is built by concatenation from s1, s2,
' Form_sanad_ha1a.s3 and the public shart field, so callers set shart before showing the form.
Option Compare Text

Public Class Form_entakhab_hasab_kol
    ''' <summary>
    ''' Holds the most recent query result and is bound as the grid's data source; each reload
    ''' replaces it.
    ''' </summary>
    Dim dtab As New DataTable
    ''' <summary>
    ''' Both are reset to empty in the Shown handler and spliced into the query text as extra
    ''' conditions.
    ''' </summary>
    Dim s1, s2 As String
    ''' <summary>
    ''' A raw SQL fragment inserted after the other conditions and before "and code_da", so it must
    ''' be empty or begin with a connective such as "and".
    ''' </summary>
    Public shart As String
    Public noe_entakhab As String
    ''' <summary>
    ''' Drops any keystroke that is neither a digit nor backspace by replacing it with character
    ''' zero.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Discards every typed character, so the combo box cannot be typed into.
    ''' </summary>
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Escape closes the form. F12 selects the current row through entakab, which closes the form
    ''' itself.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            entakab()
            Me.Close()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub db_goroh_show()
        Dim shart_sanad As String = ""

        ' When the ledger form is open and ch1 is unchecked, only accounts that have sanad2 rows
        ' in the same year, code_da and code_dy are listed. The subquery is correlated through
        ' alias a. Checking ch1 lists all accounts.
        If Form_Daftare_Kol11.Visible Then
            If ch1.Checked = False Then
                shart_sanad = "and code_g in(select code_g from sanad2 where salmali=" & Trim(set_data.id_salmali) & " and a.code_g=code_g and a.code_k=code_k   and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ) "
            End If

        End If

        ' Old filter text is cleared before rebinding so it does not apply to the new rows. If a
        ' filter cell is missing, an exception skips the remaining resets and is ignored.
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(7).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""
            DataGridView1.FilterRow.Cells(9).Value = ""
        Catch ex As Exception
        End Try
        Try
            ' If unbinding fails, the load stops and the grid keeps its previous data.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' Single quotes in code_da and code_dy are doubled. The string comparison code_k > '0'
        ' drops rows whose code_k is '0' or empty. En is a constant false bit that backs the check
        ' column.
        dtab = objDbfunctions.FunQry("select  DISTINCT  code_hk,name_k,code_g,code_k,name_g,cast('0'  as bit) as En from hasab_kol as a where salmali=" & Trim(set_data.id_salmali) & "  " & s1 & s2 & shart_sanad & Form_sanad_ha1a.s3 & shart & "  and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' and code_k >'0' order by code_g,code_k", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = dtab
        ' entakab reads columns 4 and 5 as the numeric group and account codes, columns 0 and 1 as
        ' text, and writes the check mark into column 6.
        DataGridView1.RootTable.Columns(0).DataMember = "code_hk"
        DataGridView1.RootTable.Columns(1).DataMember = "name_k"
        DataGridView1.RootTable.Columns(2).DataMember = "code_g"
        DataGridView1.RootTable.Columns(3).DataMember = "name_g"
        DataGridView1.RootTable.Columns(4).DataMember = "code_g"
        DataGridView1.RootTable.Columns(5).DataMember = "code_k"
        DataGridView1.RootTable.Columns(6).DataMember = "En"
        Try
            DataGridView1.Focus()
            ' Errors while placing the cursor are ignored so that a focus failure does not
            ' interrupt the load.
            DataGridView1.Row = -2
            DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(1)
        Catch ex As Exception
        End Try
        ' Clearing the sort keys makes the grid show rows in the order the SQL returns them.
        DataGridView1.RootTable.SortKeys.Clear()
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(7).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""
            DataGridView1.FilterRow.Cells(9).Value = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Leaves the grid cursor in the same position db_goroh_show sets after loading.
    ''' </summary>
    Private Sub Form_entakhab_hasab_kol_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            DataGridView1.Focus()
            DataGridView1.Row = -2
            DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ch1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged
        db_goroh_show()
    End Sub

    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        s1 = ""
        s2 = ""
        ' ch1 defaults to checked only for one configured company name. Changing ch1 here can fire
        ' ch1_CheckedChanged, so the data may load before the explicit call below.
        If Fensaro.set_data.name_shercat = "شهرداری اهر" Then
            ch1.Checked = True
        Else
            ch1.Checked = False
        End If
        CheckBoxX1.Checked = False
        ' When Form_MororHesab2 is open, the check column is hidden and column 3 is widened from
        ' 130 to 170.
        If Form_MororHesab2.Visible Then
            DataGridView1.RootTable.Columns(6).Visible = False
            DataGridView1.RootTable.Columns(3).Width = 170
        Else
            DataGridView1.RootTable.Columns(6).Visible = True
            DataGridView1.RootTable.Columns(3).Width = 130
        End If

        db_goroh_show()
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub entakab()
        Try

        Catch ex As Exception
        End Try
        Try
            If Form_Daftare_Kol11.Visible Then
                ' Header or filter rows are not records, so nothing is copied and the form stays
                ' open.
                If DataGridView1.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.Record Then
                    Exit Sub
                End If
                ' Val turns the code text into a number, so "12" gives 12 and text with no leading
                ' digits gives 0.
                Form_Daftare_Kol11.g = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                Form_Daftare_Kol11.k = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
                Form_Daftare_Kol11.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Form_Daftare_Kol11.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                DataGridView1.CurrentRow.Cells(6).Value = True
            End If
        Catch ex As Exception

        End Try
        ' Any caught error, such as having no current row, still ends here and closes the form.
        Me.Close()
    End Sub

    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBoxX1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX1.CheckedChanged
        Try
            ' Moves the grid cursor through every row index and sets column 6 to the checkbox
            ' state. An empty grid is left unchanged.
            If DataGridView1.RowCount > 0 Then
                For ii As Integer = 0 To DataGridView1.RowCount - 1
                    DataGridView1.Row = ii
                    DataGridView1.SetValue(6, CheckBoxX1.Checked)
                Next
                DataGridView1.RootTable.SortKeys.Clear()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter selects the current row just like F12 or a double-click.
        If e.KeyCode = Keys.Enter Then
            Try
                entakab()
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub DataGridView1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles DataGridView1.RowDoubleClick
        Try
            entakab()
        Catch ex As Exception

        End Try

    End Sub
End Class
