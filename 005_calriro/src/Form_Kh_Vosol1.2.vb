' Handles events on a form with two grids, toolbar buttons and text boxes; Option Compare Text
' makes this file's string comparisons case-insensitive. The filter button opens its dialog only
' when test_shabake passes, and another button closes the form. DataGridView2 follows
' DataGridView1's horizontal scrolling. A positive value in t3 locks grid column 6 and c1 before
' set_sabt runs.
Option Compare Text

Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports System.Data.OleDb

Partial Public Class Form_Kh_Vosol1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        ' A False result shows a message naming t1's code and namekarbar, returns focus to t1 and
        ' skips the dialog.
        If test_shabake() = False Then Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t1.Focus() : Exit Sub
        Form_Kh_Vosol_Filter.ShowDialog()
        Form_Kh_Vosol_Filter.Dispose()
    End Sub

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit

    End Sub

    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        ' Keeps DataGridView2's columns lined up under DataGridView1's.
        DataGridView2.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
        End If
    End Sub

    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t3.TextChanged
        ' A lone "0" is cleared, so Val gives zero and the unlocking branch runs.
        If Trim(t3.Text) = "0" Then t3.Clear()

        If Val(t3.Text) > 0 Then
            Try
                ' The empty Catch ignores the error when the grid has fewer than seven columns.
                DataGridView1.Columns(6).ReadOnly = True
            Catch ex As Exception

            End Try


            ' Setting 0 then 1 makes the final assignment always a change, so c1's
            ' selection-change handling runs even if 1 was already selected.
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
        set_sabt()
    End Sub

    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t2.TextChanged
        ' Slashes are stripped before reformatting, so typing 14020101 shows 1402/01/01.
        t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")
        ' Moves the caret back to the end after the text is replaced.
        t2.SelectionStart = Len(t2.Text)
    End Sub


    Private Sub t1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
        ' When the whole text is selected, a typed digit replaces it instead of being added.
        If Trim(t1.SelectedText) = Trim(t1.Text) And IsNumeric(e.KeyChar) = True Then
            t1.Clear()
        End If
        ' Any key other than a digit or Backspace (Chr(8)) has its character overwritten.
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> Chr(8) Then
            e.KeyChar = ""
        End If
    End Sub

End Class
