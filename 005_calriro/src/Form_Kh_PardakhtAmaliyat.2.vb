' Event handlers for the payment form. One toolbar button opens the filter dialog only after
' test_shabake passes, and another closes the form. DataGridView2 follows DataGridView1's
' horizontal scroll. The text boxes reformat dates and amounts as they are typed, and t3 switches
' grid column 6 and c1 between locked and editable. max_code returns the next code for the current
' set of scope keys.
Option Compare Text

Partial Public Class Form_Kh_PardakhtAmaliyat
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' If the check fails, a message naming t1's code and namekarbar is shown and the handler
        ' returns before the dialog opens.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " + t1.Text + " توسط کاربر " + namekarbar + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()

            Return
        End If

        Form_Kh_Vosol_Filter.ShowDialog()
        ' Disposing the default form instance means the next reference to it builds a fresh
        ' dialog.
        Form_Kh_Vosol_Filter.Dispose()
    End Sub

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit


    End Sub

    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        ' Only DataGridView2 follows DataGridView1, so the two grids stay aligned horizontally.
        DataGridView2.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
        End If
    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        ' A typed "0" is cleared, so the box is empty rather than showing zero.
        If Trim(t3.Text) = "0" Then t3.Clear()
        If Val(t3.Text) > 0 Then
            ' The Try swallows the error if the grid has fewer than seven columns.
            Try
                DataGridView1.Columns(6).ReadOnly = True
            Catch ex As Exception

            End Try
            ' Setting the index to 0 and then to 1 makes the selection change even when it was
            ' already 1, so c1's change handling runs.
            c1.SelectedIndex = 0
            c1.SelectedIndex = 1
            c1.Enabled = False
        Else
            Try
                DataGridView1.Columns(6).ReadOnly = False
            Catch ex As Exception

            End Try
            c1.SelectedIndex = 1
            c1.SelectedIndex = 0
            c1.Enabled = True
        End If
        ' set_sabt runs after every change to t3, in both branches.
        set_sabt()
    End Sub

    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        ' Slashes are stripped and the digits reformatted, for example "14020115" becomes
        ' "1402/01/15". The caret is then moved to the end, because replacing Text resets it.
        t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")
        t2.SelectionStart = Len(t2.Text)
    End Sub

    Private Sub t1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
        ' If the whole text is selected, a typed digit replaces it. Any other key except backspace
        ' is swallowed by setting it to Chr(0).
        If Trim(t1.SelectedText) = Trim(t1.Text) And IsNumeric(e.KeyChar) = True Then t1.Clear()
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = Chr(0)
    End Sub

    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        ' Commas are removed and added back every three digits, for example 1234567 becomes
        ' "1,234,567".
        t5.Text = Format(Val(Replace(t5.Text, ",", "")), "###,###,###,###,###,###")
        t5.SelectionStart = Len(t5.Text)
        If Val(Replace(t5.Text, ",", "")) > 0 Or Val(t3.Text) > 0 Then
            r1.Enabled = False
            r2.Enabled = False
            r3.Enabled = False
        Else
            If Val(Replace(t5.Text, ",", "")) = 0 Then
                r1.Enabled = False
                r2.Enabled = False
                r3.Enabled = False


            End If
        End If

    End Sub

    Private Function max_code() As Integer
        Dim dt_max As New DataTable
        ' The maximum is scoped to the fiscal year and all five code keys, so numbering restarts
        ' in each scope.
        dt_max = objDbfunctions.FunQry("SELECT max(code) as [max] FROM  PardakhtAmaliyat1  where salmali='" & id_salmali & "' " & _
                   " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & _
                   code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt_max.Rows.Count > 0 Then
            ' A NULL maximum becomes Val("") = 0, so the first code is 1. A maximum of 41 gives
            ' 42.
            Return Val((dt_max.Rows(0).Item(0)).ToString) + 1
        Else
            Return 1
        End If
    End Function


End Class
