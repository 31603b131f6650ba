''' <summary>Events of the fiscal-year window that had no handler (shared/unhandled-events.md).</summary>
Partial Public Class Form_salmali

    ''' <summary>Start and end of the year typed as digits show as yyyy/mm/dd, as the payroll's other date boxes (e.g. M_Frm_As_Pardakht_Hogog1.t2).</summary>
    Private Sub Dates_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged, TextBoxX4.TextChanged
        Dim box As TextBox = CType(sender, TextBox)
        If Trim(box.Text) <> "//" And Trim(box.Text) <> "" Then
            Dim masked As String = Format(Val(Replace(box.Text, "/", "")), "####/##/##")
            If box.Text <> masked Then
                box.Text = masked
                box.SelectionStart = Len(box.Text)
            End If
        ElseIf box.Text <> "" Then
            box.Clear()
        End If
    End Sub

    ''' <summary>Up back to the start; Enter/Down on to the previous-year list (when open) once the end is given.</summary>
    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX4.Text) = "" Then
                TextBoxX4.Focus()
            ElseIf ComboBox1.Enabled Then
                ComboBox1.Focus()
            Else
                SaveToolStripButton.Owner.Focus()
                SaveToolStripButton.Select()
            End If
        End If
    End Sub

    ''' <summary>Enter goes to the save button (F4).</summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            SaveToolStripButton.Owner.Focus()
            SaveToolStripButton.Select()
        End If
    End Sub
End Class
