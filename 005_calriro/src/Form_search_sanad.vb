' Search form that moves focus between its input boxes with the arrow and Return keys, copies text
' from some boxes into companion boxes, and opens a help page chosen by the program's mode. Focus
' steps down the chain TextBox12, TextBox20, TextBox21, TextBox22, ComboBox1 and back up the same
' chain.
Imports calriro.fensaroTexbox
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class Form_search_sanad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copied into code_mh2 whenever the TextBox9 text handler runs.
    ''' </summary>
    Public code_mh1 As Integer
    Public code_mh2 As Integer

    Friend WithEvents TextBox22 As TextboxX_fensaro
    Friend WithEvents TextBox11 As TextboxX_fensaro
    Friend WithEvents TextBox12 As TextboxX_fensaro
    Friend WithEvents TextBox9 As TextboxX_fensaro
    Friend WithEvents TextBox10 As TextboxX_fensaro

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Mirrors TextBox9 into TextBox11 unchanged, and keeps code_mh2 equal to code_mh1.
        TextBox11.Text = TextBox9.Text
        code_mh2 = Me.code_mh1
    End Sub
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBox12.Text = TextBox10.Text
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub TextBox20_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox20.KeyDown
        ' Up returns focus to the box above in the chain, here TextBox12.
        If e.KeyCode = Keys.Up Then
            TextBox12.Focus()
        End If
        ' Down and Return both advance focus, so pressing Enter moves forward just as the arrow
        ' does.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox21.Focus()
        End If
    End Sub

    Private Sub TextBox21_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox20.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            TextBox22.Focus()
        End If
    End Sub
    Private Sub TextBox22_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            TextBox21.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then
            ComboBox1.Focus()
        End If
    End Sub
    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        ' The copy is trimmed, so typing "  12 " leaves "12" in TextBox21, while TextBox20 keeps
        ' its spaces.
        TextBox21.Text = Trim(TextBox20.Text)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        reset()
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Mode 3 builds the help path from buffer plus Helpe_Name; any other mode opens a
            ' fixed page under the helpSh folder.
            If set_narmafzar.NoeMali = 3 Then
                System.Diagnostics.Process.Start(set_data.buffer + "" + Form_Main_mali_a1.Helpe_Name + "help_Dehyari_files\Page434.htm")
            Else : System.Diagnostics.Process.Start(set_data.buffer + "\helpSh\Help_Shahrdari_files\Page629.htm")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LabelX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelX1.Click

    End Sub

End Class
