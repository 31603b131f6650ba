' Handles keyboard navigation and live formatting for text boxes on a budget form. Right and Left
' arrows move focus between TextBoxX11 and TextBoxX12, and Enter in either one moves focus into
' DataGridView1. The amount boxes strip their thousands separators and write the value back with
' grouping each time their text changes. TextBoxX20 is shaped into a ####/##/## pattern. TextBoxX5
' also switches LabelX7's caption according to the sign of its value.
Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBoxX12.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            ' Rows(0).Cells(2) throws when the grid has no rows or fewer than three columns. The
            ' empty Catch swallows that, so the key press ends with the grid active and recoloured
            ' but its current cell unchanged.
            Try
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(2)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBoxX11.Focus()
        End If

        ' Same Enter behaviour as TextBoxX11_KeyDown, so both boxes lead into the grid's first row
        ' at the third column.
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
                Me.ActiveControl = Me.DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(2)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Slashes are removed so Val reads the text as one number, and Format puts them back. For
        ' example, "14020115" becomes "1402/01/15". The caret is then moved to the end so typing
        ' keeps appending.
        TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)

    End Sub

    Private Sub TextBoxX3_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX3.TextChanged
        ' Commas are removed first so CDec can parse text this handler already formatted. For
        ' example, 1234567 becomes "1,234,567". The other amount handlers below repeat this exact
        ' step for their own boxes.
        TextBoxX3.Text = Format(CDec(Replace((TextBoxX3.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX3.SelectionStart = Len(TextBoxX3.Text)
    End Sub

    Private Sub TextBoxX1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX1.TextChanged
        TextBoxX1.Text = Format(CDec(Replace((TextBoxX1.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX1.SelectionStart = Len(TextBoxX1.Text)
    End Sub

    Private Sub TextBoxX2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX2.TextChanged
        TextBoxX2.Text = Format(CDec(Replace((TextBoxX2.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX2.SelectionStart = Len(TextBoxX2.Text)
    End Sub

    Private Sub TextBoxX4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX4.TextChanged
        TextBoxX4.Text = Format(CDec(Replace((TextBoxX4.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX4.SelectionStart = Len(TextBoxX4.Text)
    End Sub

    Private Sub TextBoxX6_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.Text = Format(CDec(Replace((TextBoxX6.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
    End Sub

    Private Sub TextBoxX7_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX7.TextChanged
        TextBoxX7.Text = Format(CDec(Replace((TextBoxX7.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX7.SelectionStart = Len(TextBoxX7.Text)
    End Sub

    Private Sub TextBoxX5_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX5.TextChanged
        TextBoxX5.Text = Format(CDec(Replace((TextBoxX5.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX5.SelectionStart = Len(TextBoxX5.Text)

        ' The sign is read from the text just reformatted. A positive amount selects the first
        ' caption, while zero or a negative amount selects the second.
        If CDec(Replace((TextBoxX5.Text), ",", "")) > 0 Then

            LabelX7.Text = "کمک اعتبار جاری به عمرانی"
        Else
            LabelX7.Text = "اختلاف جاری"
        End If
    End Sub

    Private Sub TextBoxX9_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.Text = Format(CDec(Replace((TextBoxX9.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
    End Sub

    Private Sub TextBoxX10_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.Text = Format(CDec(Replace((TextBoxX10.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
    End Sub

    Private Sub TextBoxX8_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.Text = Format(CDec(Replace((TextBoxX8.Text), ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
    End Sub
End Class
