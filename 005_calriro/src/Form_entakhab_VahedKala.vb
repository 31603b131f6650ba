' A picker dialog that lists the rows of TaxMeasurementUnit, sorted by name, in a Janus grid once
' the form is shown. The user commits the current row with Enter or F12 in the grid, F12 in the
' navigator, a double-click or ToolStripButton1. The unit name and code are then copied into t6 on
' Form_tarif_hasab_Kala and the dialog closes. Escape or ToolStripButton2 closes it without
' copying.
Option Compare Text
Public Class Form_entakhab_VahedKala

   
    ''' <summary>
    ''' This handler is bound to the grid's KeyDown, so it runs next to DataGridView1_KeyDown on the
    ''' same key press. It is also bound to the navigator's KeyUp.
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

 

    Private Sub db_show()
        Dim d1 As New DataTable
        d1 = objDbfunctions.FunQry("select * from TaxMeasurementUnit   order by UnitName ", ClsFunction.DataType.DataTable)
        ' Clearing DataSource first makes the grid rebind to the new table.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = d1
        ' entakab reads the cells by position, so the code must stay in column 0 and the name in
        ' column 1.
        DataGridView1.RootTable.Columns(0).DataMember = "UnitCode"
        DataGridView1.RootTable.Columns(1).DataMember = "UnitName"
        Try


        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_entakhab_shahr_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
        Catch ex As Exception

        End Try
    End Sub
    Private Sub entakab()
        Try
        Catch ex As Exception

        End Try

        Try
           
            ' Nothing is copied unless the tariff form is visible, but the dialog closes either
            ' way.
            If Form_tarif_hasab_Kala.Visible = True Then

                ' The name goes to Text for display and the code to Tag. If there is no current
                ' row or a cell is null, the exception is swallowed and nothing is copied.
                Form_tarif_hasab_Kala.t6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                Form_tarif_hasab_Kala.t6.Tag = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
        Catch ex As Exception

        End Try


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

    
    ''' <summary>
    ''' The grid is loaded on Shown, so it fills after the form first appears.
    ''' </summary>
    Private Sub Form_entakhab_shahr_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        db_show()
    End Sub
End Class
