' Option Compare Text makes = and <> string comparisons in this file ignore case. The code drives
' keyboard navigation on a form over p_sal_mali rows. Up, Enter and Down move focus from TextBoxX2
' through TextBoxX3 and TextBoxX4, then to ComboBox1 or the save button. Choosing a ComboBox1
' entry looks up its code, filtered by the set_data keys, and stores the name and code in
' name_sale_gabli and code_sale_gabl.
Option Compare Text

Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        If (e.KeyCode = Keys.Up) Then
            TextBoxX2.Focus()
        End If
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            ' Focus only moves on when the text, after shamsi_to_miliadi.tabdil, passes IsDate, so
            ' an entry IsDate rejects cannot be skipped with Enter or Down.
            If IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX3.Text))) Then
                TextBoxX4.Focus()

            Else
                TextBoxX3.Focus()
            End If
        End If
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If (e.KeyCode = Keys.Up) Then
            TextBoxX3.Focus()
        End If
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            If IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX4.Text))) Then
                ' Marking the key handled keeps the text box from also processing Enter after
                ' focus has moved.
                e.Handled = True
                If ComboBox1.Enabled = True Then
                    ComboBox1.Focus()
                Else
                    ' With ComboBox1 disabled, focus goes to the navigator strip and its save
                    ' button is highlighted.
                    Me.ActiveControl = (Me.BindingNavigator1)
                    Me.SaveToolStripButton.Select()
                End If
            Else
                TextBoxX4.Focus()
            End If

        Else

        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        name_sale_gabli = Trim(ComboBox1.Text)
        ' Doubling apostrophes keeps a name that contains quotes inside the N'...' literal, and
        ' Val turns the query result into a number.
        code_sale_gabl = Val(objDbfunctions.FunQry("select code from p_sal_mali where name=N'" & Replace(name_sale_gabli, "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.Integer))
    End Sub

    Private Sub closeToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub entakhab()
        If Trim(TextBoxX1.Text) <> "" Then
            ' Rows are matched on the numeric value of TextBoxX1, the set_data keys and sabt =
            ' '1'.
            dt = objDbfunctions.FunQry("SELECT name from p_sal_mali where code='" & Val(TextBoxX1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sabt ='1' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                If EditToolStripButton.Enabled = True Then

                Else

                End If
            Else

            End If
        Else
            Try
                ' When the grid has no current cell, this access throws and the Catch leaves the
                ' method.
                If Me.DataGridView1.CurrentCell.Selected = False Then
                    Exit Sub
                End If

            Catch ex As Exception
                Exit Sub

            End Try
        End If
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        entakhab()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub

End Class
