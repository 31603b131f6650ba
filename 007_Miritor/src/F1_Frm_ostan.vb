' Shows a pick list of code_ostan and name_ostan rows from p_ostan for the code_keshvar typed on
' A_Frm_Shahr, and writes the chosen code back to that form. Typing in TextBoxX4 rebuilds the name
' filter in s1 and reloads the grid through dg_show. Double-click, Enter in the grid, F12 and the
' select button all go through selection. The caller must set frm_name to "form_shahr" first, or
' picking a row does nothing.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.BalloonTip
Imports DevComponents.DotNetBar

Public Class F1_Frm_ostan
    Dim dt As New DataTable
    ''' <summary>
    ''' Extra WHERE fragment that starts with " and"; it is empty when there is no name filter.
    ''' </summary>
    Dim s1 As String = ""
    Public frm_name As String
    Public Sub dg_show()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Val turns the text box into a number, so "12abc" becomes 12 and empty text becomes 0. s1
        ' is placed between the code_keshvar test and ORDER BY.
        dt = objDbfunctions.FunQry("SELECT code_ostan,name_ostan from p_ostan where code_keshvar = '" & Val(A_Frm_Shahr.TextboxX_chekadAll10.Text) & "' " & s1 & " order by code_ostan", ClsFunction.DataType.DataTable)
        ' The designer columns are kept and bound by name; selection reads the code from column 0.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_ostan"
        DataGridView1.Columns(1).DataPropertyName = "name_ostan"
        Try
            ' Clears the current cell after a reload so no row looks picked until the user moves
            ' into the grid.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.F12 Then
            selection()
        End If
    End Sub
    ''' <summary>
    ''' Runs on Load despite its name; it fills the grid, then focuses the first cell.
    ''' </summary>
    Private Sub Form_F1_keshvar_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dg_show()
        Me.ActiveControl = DataGridView1
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try
        s1 = ""
        Dim style2 As New DataGridViewCellStyle()
        style2.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style2
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        selection()
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            ' Enter in the search box selects the first row, so a second Enter in the grid picks
            ' the top match.
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Trim(TextBoxX4.Text) <> "" Then
            ' Single quotes are doubled so the text stays inside the N'...' literal; typing ab'c
            ' gives like N'%ab''c%'.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_ostan like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub
    Private Sub selection()
        ' With no selected row nothing is written and the form stays open.
        If DataGridView1.SelectedRows.Count = 0 Then
        Else
            Try
                If frm_name = "form_shahr" Then
                    A_Frm_Shahr.TextboxX_chekadAll11.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Me.Close()
                End If

            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            selection()
        End If
    End Sub
    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        selection()
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Right arrow clears the grid selection and sends focus back to the search box.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            TextBoxX4.Focus()
        End If
    End Sub
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' After a sort no row is selected, so selection does nothing until the user picks a
            ' row again.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
End Class
