' Shows and edits the related-group records of one account in tabbed grids, and saves the edited
' row when the window closes. dg1_show reads rows from the ertabat_groh_vabaste_show view,
' filtered by the account code fields shared with the rest of the class, and binds them to
' DataGridView1. On closing, the grid of the active tab commits its pending edit and the current
' row is passed to sabt_1 or sabt_2. Escape closes the window, and F2 calls reset.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class Form_tarif_hasab_Ertebat_Vabaste1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaro1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaro2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaro3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaro4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaro5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaro6 As fensaro.TextboxX_fensaroAll

    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter, TextBoxX2.Enter
        ' Either text box hands focus to the navigator as soon as it is entered, so the boxes
        ' never take typed input.
        Me.ActiveControl = BindingNavigator1
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the row being edited in the active tab before the window closes. If saving the row
    ''' of tabs 2 to 5 fails, the error is shown and the user may keep the window open.
    ''' </summary>
    Private Sub Form_tarif_hasab_Ertebat_Vabaste_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' The first tab is found by name and saved with sabt_1. Any error there is swallowed, so
        ' it never stops the window from closing.
        If ((TabControl1.SelectedTab.Name = "TabItem1")) Then
            Try
                DataGridView1.EndEdit()
                sabt_1(DataGridView1.CurrentCell.RowIndex)
            Catch ex As Exception
            End Try
        End If

        Try

            If TabControl1.SelectedTabIndex = 1 Then
                ' When the grid has no current cell, this read throws NullReferenceException,
                ' which the first Catch swallows, so the window closes without a message.
                Dim cc As Integer = DataGridView2.CurrentCell.RowIndex
                DataGridView2.EndEdit()
                sabt_2(DataGridView2.CurrentCell.RowIndex)
            End If
            If TabControl1.SelectedTabIndex = 2 Then
                Dim cc As Integer = DataGridView3.CurrentCell.RowIndex
                DataGridView3.EndEdit()
                sabt_2(DataGridView3.CurrentCell.RowIndex)
            End If
            If TabControl1.SelectedTabIndex = 3 Then
                Dim cc As Integer = DataGridView4.CurrentCell.RowIndex
                DataGridView4.EndEdit()
                sabt_2(DataGridView4.CurrentCell.RowIndex)
            End If
            If TabControl1.SelectedTabIndex = 4 Then
                Dim cc As Integer = DataGridView5.CurrentCell.RowIndex
                DataGridView5.EndEdit()
                sabt_2(DataGridView5.CurrentCell.RowIndex)
            End If
        Catch ex As NullReferenceException
        Catch ex As Exception
            ' Retry keeps the window open, and Cancel lets it close without saving.
            e.Cancel = (MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = DialogResult.Retry)
        End Try

    End Sub

    Private Sub Form_tarif_hasab_Ertebat_Vabaste_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If (e.KeyCode = Keys.Escape) Then Me.Close()
        If (e.KeyCode = Keys.F2) Then reset()
    End Sub
    Private Sub dg1_show()

        Dim tablee As New DataTable
        Dim s As String = ""
        ' Only when all three conditions hold are rows limited to group 8.
        If salsalmali() > 1398 And NoeMali = 1 And code_g = 8 Then
            s = "  and code_groh='8' "
        End If

        ' Single quotes are doubled so each code stays inside its SQL literal. salmali goes in as
        ' an unquoted number, rows whose gofl is '1' are left out, and s1 and s are added before
        ' ORDER BY.
        tablee = objDbfunctions.FunQry(" select code_groh,name_m,ertabat from ertabat_groh_vabaste_show where gofl<>'1' and code_k='" & Replace(code_k, "'", "''") & "'and code_g='" & Replace(code_g, "'", "''") & "'and code_m='" & Replace(code_m, "'", "''") & "' and code_t='" & Replace(code_t, "'", "''") & "' and code_t2='" & Replace(code_t2, "'", "''") & "'and salmali=" & Trim(id_salmali.ToString) & "and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' " & s1 & s & "  order by code_groh", ClsFunction.DataType.DataTable)

        DataGridView1.DataSource = Nothing
        ' Designer columns are kept and bound by position, so the grid needs at least three
        ' columns.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = tablee
        DataGridView1.Columns(0).DataPropertyName = "code_groh"
        DataGridView1.Columns(1).DataPropertyName = "name_m"
        DataGridView1.Columns(2).DataPropertyName = "ertabat"
        Try
            ' Leaves no cell selected after loading. A failure here is ignored.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub


End Class
