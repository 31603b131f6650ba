' Prints budget report forms for the stage and form chosen in two combo boxes. Each print handler
' stores a mode string in noe_print and calls print, which hands off to print_asli. That method
' forwards the mode, both selections, a title and the code_ fields to Form_Budget_Rep.ChapBodje.
' The print-all handler runs this path once per form index by changing c2's selection before each
' call.
Partial Public Class Form_Budget_Rep99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This must be set before print is called, since print_asli passes it unchanged to ChapBodje.
    ''' </summary>
    Dim noe_print As String
    Private Sub print()
        print_asli()
        Exit Sub
    End Sub
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        noe_print = "n"
        print()
    End Sub

    Private Sub PrintToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        noe_print = "m"
        print()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page3779.htm")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Pmsgbox.ShowMessage(1, "آيا مي خواهيد همه فرم ها چاپ شوند؟", "پيغام", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        c2.SelectedIndex = 0
        ' Indices 0 through 10 are selected in turn, so each call prints the newly selected form;
        ' index 5 is left out of this batch.
        For i As Integer = 0 To 10
            c2.SelectedIndex = i
            If c2.SelectedIndex <> 5 Then
                noe_print = "mAll"
                print()
            End If
        Next
    End Sub

    Private Sub Form_Budget_Rep99_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Prints the budget form chosen in c2 for the stage in c1 through Form_Budget_Rep.ChapBodje;
    ''' here c2 index 5 is the project form of the account picked in t1.
    ''' </summary>
    Private Sub print_asli()
        ' Nothing prints unless both combos have a selection, since ChapBodje receives both
        ' indices.
        If c1.SelectedIndex < 0 Or c2.SelectedIndex < 0 Then Exit Sub
        Form_Budget_Rep.ChapBodje(c1.SelectedIndex, c2.SelectedIndex, c1.Text & " - " & c2.Text, 5, 1, noe_print, code_g, code_k, code_m, code_t, code_t2)
    End Sub
End Class
