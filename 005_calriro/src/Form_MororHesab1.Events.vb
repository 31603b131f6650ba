Option Compare Text

' Handlers of the account review form that nothing joined and that do not depend on its missing
' load routine: the form keys (Esc, F6), Enter/Down/Up through the filter boxes in TabIndex order,
' the Excel export and the copy item of the grid's menu, and the name of the linked account typed
' in t3.
Partial Public Class Form_MororHesab1

    Private Sub Form_MororHesab1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Form_MororHesab_KeyDown(sender, e)
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ClsFunction.ExportToExcelDgGridEXKoli(GridEX1, Me.Text)
    End Sub

    ''' <summary>"Remove filter": the filter boxes go back to their first choice and empty ranges.</summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ShartZirk = ""
        For Each c As ComboBox In New ComboBox() {c1, c2, c3, c4, c5, c6, c7, c8}
            If c.Items.Count > 0 Then c.SelectedIndex = 0
        Next
        t1.Text = "" : t2.Text = "" : t3.Text = "" : t4.Text = ""
        For Each c As CheckBox In New CheckBox() {ch1, ch2, ch3, ch4}
            c.Checked = False
        Next
    End Sub

    ''' <summary>The grid's menu has nothing to act on while the grid is empty.</summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        e.Cancel = GridEX1.RowCount = 0
    End Sub

    ''' <summary>Copies the selected cells (the current one when none is selected) to the clipboard.</summary>
    Private Sub کپیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کپیToolStripMenuItem.Click
        Try
            Dim grid As DataGridView = GridEX1
            If grid.SelectedCells.Count = 0 AndAlso grid.CurrentCell IsNot Nothing Then grid.CurrentCell.Selected = True
            Dim o As DataObject = grid.GetClipboardContent()
            If o IsNot Nothing Then Clipboard.SetDataObject(o)
        Catch ex As Exception
        End Try
    End Sub

    ' The filter boxes in TabIndex order.
    Private Function tartib() As Control()
        Return New Control() {c1, c2, c3, c4, c5, t1, t2, t3, c6, c7, c8, ch1, ch2, ch3, ch4}
    End Function

    Private Sub Box_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown, c2.KeyDown, c3.KeyDown, c4.KeyDown, c5.KeyDown, c6.KeyDown, c7.KeyDown, c8.KeyDown, t1.KeyDown, t2.KeyDown, ch1.KeyDown, ch2.KeyDown, ch3.KeyDown
        ' In a combo Up and Down pick the item; Enter goes on.
        Dim combo As Boolean = TypeOf sender Is ComboBox
        Dim l() As Control = tartib()
        Dim i As Integer = Array.IndexOf(l, sender)
        If e.KeyCode = Keys.Up And Not combo And i > 0 Then l(i - 1).Focus()
        If (e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.Down And Not combo)) And i < l.Length - 1 Then
            i += 1
            While i < l.Length - 1 AndAlso Not l(i).Enabled
                i += 1
            End While
            l(i).Focus()
        End If
    End Sub

    ''' <summary>As in the other range filters, the start value is copied into the end value.</summary>
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        t2.Text = t1.Text
    End Sub

    ''' <summary>The linked account typed in t3 shows its name in t4 (blank when there is none).</summary>
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        t4.Text = ""
        If Trim(t3.Text) = "" Then Exit Sub
        Try
            Using cmd As New SqlClient.SqlCommand("select top 1 name_h from code_hasabvabaste where code_h=@code_h and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@code_h", Trim(t3.Text))
                cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
                cmd.Parameters.AddWithValue("@code_a", code_a & "")
                cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
                cmd.Parameters.AddWithValue("@code_b", code_b & "")
                cmd.Parameters.AddWithValue("@code_da", code_da & "")
                cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
                t4.Text = Trim(cmd.ExecuteScalar() & "")
            End Using
        Catch ex As Exception
        End Try
    End Sub

End Class
