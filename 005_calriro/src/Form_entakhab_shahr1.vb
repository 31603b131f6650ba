' Lets the user pick a city from the shahr_maliat table and sends the choice back to
' Form_AddressAll. The Shown event fills the grid through db_show. Enter, F12, a row double-click
' or ToolStripButton1 all call entakab, which copies the current row into Form_AddressAll and
' set_data and then closes the form. Escape closes the form without copying anything.
Option Compare Text
Imports System.Data.OleDb
Public Class Form_entakhab_shahr1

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
    Private Sub db_show()
        Dim dt_ME As New DataTable

        ' Rows whose name_shahr is the literal text 'NULL' are left out, and the rest are sorted
        ' by province and then by city.
        dt_ME = objDbfunctions.FunQry("select * from shahr_maliat where name_shahr<>'NULL'  order by name_ostan,name_shahr ", ClsFunction.DataType.DataTable)

        ' The DataSource is cleared first so the grid binds afresh to the new table.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dt_ME


        ' Columns are bound by position. entakab reads cells 0 to 3 in this same order, so both
        ' places must change together.
        DataGridView1.RootTable.Columns(0).DataMember = "name_shahr"
        DataGridView1.RootTable.Columns(1).DataMember = "name_ostan"
        DataGridView1.RootTable.Columns(2).DataMember = "code_ostan"
        DataGridView1.RootTable.Columns(3).DataMember = "code_shahr"


        Try

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Form_entakhab_shahr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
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
            ' Values are copied only while the address form is visible. Otherwise nothing is
            ' copied, but the form still closes.
            If calriro.Form_AddressAll.Visible = True Then

                ' If there is no current row or a cell is Nothing, the Catch swallows the error
                ' and the form closes without a selection.
                calriro.Form_AddressAll.te3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                calriro.Form_AddressAll.te4.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                set_data.code_ostan = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
                set_data.code_shahr = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)

            End If
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub
    Private Sub BindingNavigator1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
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

    Private Sub Form_entakhab_shahr_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        db_show()

    End Sub
End Class
