' Shows a pick list of banks from the bank table, restricted by the global codes code_a, code_sh,
' code_b, code_da and code_dy, and narrowed by a code box and a name box. Each box's TextChanged
' stores a SQL fragment in s1 or s2, and db_show splices both into the query and rebinds the grid.
' A choice made by button, double-click, Enter or F12 goes through entakhab, which writes the
' row's code and name to code_bank and name_bank, and to Form_Tarif_Bank if it is open. Text
' comparisons in the file ignore case.
Option Compare Text
Imports System.Data
Public Class Form_entakhab_bank1
    Public noe As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    Dim dtab As New DataTable
    ''' <summary>
    ''' Filter fragments added to the query: s1 for the code box, s2 for the name box. An empty
    ''' string means no filter.
    ''' </summary>
    Dim s1, s2 As String
    Public test_entakhab As Boolean
    ''' <summary>
    ''' db_show runs first with the current fragments. Clearing a box that holds text raises its
    ''' TextChanged handler, which clears that fragment and queries again. If the grid is empty,
    ''' Rows(0) throws and the first-row selection is skipped.
    ''' </summary>
    Private Sub reset()
        db_show()
        TextBox1.Clear()
        TextBox2.Clear()
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
        s1 = ""
        s2 = ""
    End Sub
    Private Sub db_show()
        ' The fragments follow code_b>'0' and begin with " and ", so the WHERE clause stays valid
        ' when they are empty.
        dtab = objDbfunctions.FunQry("select code_b as code ,name_b as name from  bank where code_b>'0'  " & s1 & s2 & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_ba='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     order by code_b", ClsFunction.DataType.DataTable)

        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab

        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"

        Dim mystyle As DataGridViewCellStyle = New DataGridViewCellStyle
        mystyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = mystyle
        Try
            ' Clears the current cell so no row is highlighted until reset or the user selects
            ' one.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_Entekhabe_Deh_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub


    Private Sub Form_Entekhabe_Deh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing resets the filters, so the form opens unfiltered the next time.
        reset()
    End Sub
    Private Sub Form_Tarif_Sharh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        test_entakhab = False
    End Sub

    ''' <summary>
    ''' If there is no current row, CurrentRow is Nothing and the exception is swallowed before
    ''' Close, so the form stays open. Val reads the leading number, so "012" becomes 12.
    ''' </summary>
    Private Sub entakhab()
        Try
            If Form_Tarif_Bank.Visible = True Then
                Form_Tarif_Bank.te2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Form_Tarif_Bank.code_b = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            End If
            code_bank = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            name_bank = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakhab()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub


    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            entakhab()
        End If
        ' Right arrow in the grid drops the row highlight and moves focus to the name box.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = TextBox2
            Catch ex As Exception

            End Try
        End If
    End Sub


    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the grid only when the filter left rows, because CurrentRow is
            ' Nothing on an empty grid.
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If
        End If
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBox1
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "" Then
            s1 = ""
        Else
            ' Doubling single quotes keeps the typed text inside the literal. For example, "12"
            ' gives " and code_b like '%12%' ", which matches any code containing 12.
            s1 = " and code_b like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
        End If
        db_show()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only digits and backspace (character 8) get through. Setting the character to Chr(0)
        ' cancels the key.
        If IsNumeric(e.KeyChar) = False And Asc(e.KeyChar) <> 8 And Trim(e.KeyChar) <> "0" Then
            e.KeyChar = Chr(0) ' مانع از نوشته شدن حروف در تکست باکس
        End If
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "" Then
            s2 = ""
        Else
            ' The N prefix makes the pattern a Unicode literal. The whole condition is passed
            ' through ClsFunction.toPersianSQL before it is stored.
            s2 = " and " & ClsFunction.toPersianSQL(" name_b like N'%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' ")

        End If
        db_show()


    End Sub
    Private Sub TextBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        ' Entering one box clears the other, so only one filter is active at a time, and clearing
        ' it also requeries through its TextChanged.
        TextBox2.Clear()


    End Sub
    Private Sub TextBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub


    ''' <summary>
    ''' Shared by the grid, both boxes and the navigator. F12 selects from anywhere on the form, and
    ''' F11 jumps to the name box.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F12 Then
            entakhab()
        End If
        If e.KeyCode = Keys.F11 Then
            TextBox2.Focus()
        End If

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help page path is built on buffer. If the page fails to open, the error is
            ' ignored.
            System.Diagnostics.Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page3935.htm")
        Catch ex As Exception
        End Try
    End Sub
End Class
