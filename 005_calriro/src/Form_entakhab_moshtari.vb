' A picker form that lists address records matching the current set_data codes and passes the
' chosen one back to Form_sorataglam2 or Form_DaramadTax, whichever is visible. Two loaders fill
' the shared dt table and bind it to the grid, and ch1 decides which of them runs. Enter, row
' double-click, F12 and ToolStripButton1 all lead to entekab, which fills the caller's text boxes,
' calls its sabt1 and closes this form. The two definition dialogs reload the list when they
' return, using the same ch1 choice. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Public Class Form_entakhab_moshtari

    Private dt As New DataTable
    Public noe As Integer
    Public name_form As String
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub ComboBoxEx1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checked selects the wider list from db_goroh_show, and unchecked selects the stricter list
    ''' from db_show.
    ''' </summary>
    Private Sub ch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged
        If ch1.Checked = True Then
            db_goroh_show()

        Else
            db_show()
        End If
    End Sub
    ''' <summary>
    ''' This is the wider list. It needs only a nonzero, non-null g or v1, a non-null Noe_f and
    ''' matching codes, so it also includes rows with empty ShMeli or ShEgtesadi.
    ''' </summary>
    Private Sub db_goroh_show()


        ' Replace doubles each single quote so the value stays inside its quoted literal. For
        ' example, O'Neil is sent as O''Neil.
        dt = objDbfunctions.FunQry("select Id,Name,Nam,ShMeli,ShEgtesadi from AddressAll where ((g <>0 and   g is not null) or ( v1 <>0 and v1 is not null)) and Noe_f is not  null  and   code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        ' The grid is unbound before the new table is bound. Columns are then mapped by position,
        ' so the grid must already have at least five columns, in the order Id, Name, Nam, ShMeli,
        ' ShEgtesadi.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dt
        DataGridView1.RootTable.Columns(0).DataMember = "Id"
        DataGridView1.RootTable.Columns(1).DataMember = "Name"
        DataGridView1.RootTable.Columns(2).DataMember = "Nam"
        DataGridView1.RootTable.Columns(3).DataMember = "ShMeli"
        DataGridView1.RootTable.Columns(4).DataMember = "ShEgtesadi"
    End Sub
    Private Sub db_show()

        ' This query adds to the wider filter. ShMeli and ShEgtesadi must be non-empty, and Noe_f
        ' must differ from one fixed literal.
        dt = objDbfunctions.FunQry("select Id,Name,Nam,ShMeli,ShEgtesadi from AddressAll where ShMeli<>'' and ShEgtesadi<>'' and   Noe_f <> N'هیچکدام' and ((g <>0 and   g is not null) or ( v1 <>0 and v1 is not null)) and Noe_f is not null   and   code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dt
        DataGridView1.RootTable.Columns(0).DataMember = "Id"
        DataGridView1.RootTable.Columns(1).DataMember = "Name"
        DataGridView1.RootTable.Columns(2).DataMember = "Nam"
        DataGridView1.RootTable.Columns(3).DataMember = "ShMeli"
        DataGridView1.RootTable.Columns(4).DataMember = "ShEgtesadi"


    End Sub
    Private Sub Form_entakhab_moshtari_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' The strict list loads on show only when a caller form is visible. Otherwise the grid
        ' stays empty until ch1 is toggled or a dialog reloads it.
        If Form_sorataglam2.Visible = True Or Form_DaramadTax.Visible = True Then
            db_show()
        End If

    End Sub
    ''' <summary>
    ''' With no current row, nothing is copied and the form stays open.
    ''' </summary>
    Private Sub entekab()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        If Form_sorataglam2.Visible = True Then
            ' The text is Nam, then a space, then Name, each trimmed. For example, Nam " Ali" and
            ' Name "Rezaei " give "Ali Rezaei". TextBoxX3 receives the Id.
            Form_sorataglam2.TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & " " & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            Form_sorataglam2.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            ' sabt1 runs after both text boxes are set, so it sees the new values.
            Form_sorataglam2.sabt1()
        End If

        ' This is a separate If, not an ElseIf. When both forms are visible, both are filled and
        ' both run sabt1.
        If Form_DaramadTax.Visible = True Then
            Form_DaramadTax.TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & " " & Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            Form_DaramadTax.TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            Form_DaramadTax.sabt1()
        End If

        ' The form closes even when neither caller form is visible.
        Me.Close()

    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        entekab()
    End Sub

    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown
        If e.KeyCode = Keys.F12 Then
            entekab()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entekab()

    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Form_tarif_hasab.ShowDialog()
        ' Reloads so a newly defined account shows, if it passes the current list's filter.
        If ch1.Checked = True Then
            db_goroh_show()
        Else
            db_show()
        End If

    End Sub

    ''' <summary>
    ''' The loop moves the grid's current row to each row and writes the checkbox state into column
    ''' 11. An exception stops the loop silently, and later rows keep their old values.
    ''' </summary>
    Private Sub CheckBoxX1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX1.CheckedChanged
        Try
            If DataGridView1.RowCount > 0 Then
                Dim i As Int32
                For i = 0 To DataGridView1.RowCount - 1
                    DataGridView1.Row = i
                    DataGridView1.SetValue(11, CheckBoxX1.Checked)
                Next
                ' Sort keys are cleared only after all rows have been written.
                DataGridView1.RootTable.SortKeys.Clear()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and row double-click show errors in a message box. The F12 and
            ' ToolStripButton1 paths call entekab without a Try.
            Try
                entekab()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    Private Sub DataGridView1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles DataGridView1.RowDoubleClick
        Try
            entekab()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Form_tarif_hasab_Vabaste.ShowDialog()
        ' This reloads with the same ch1 choice, so a new record appears only if it passes that
        ' filter.
        If ch1.Checked = True Then
            db_goroh_show()
        Else
            db_show()
        End If
    End Sub
End Class
