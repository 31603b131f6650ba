' Drives a small entry form through the keyboard. Enter moves focus from TA1 to TA3 to ButtonX3,
' and Up moves from TA3 back to TA1. F1 in either box stores a code in Noe, then opens
' Form_Search_Hesab modally. ButtonX1 runs taviz, and the toolbar buttons call reset or close the
' form. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Partial Public Class Form_Ep_Taviz_Cod_V2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public, so other code can read it: 1 when F1 came from TA1, 2 when it came from TA3.
    ''' </summary>
    Public Noe As Integer
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TA3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TA1 As DevComponents.DotNetBar.Controls.TextBoxX


    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click

        If n1.Text.Trim <> "" And _
            n2.Text.Trim <> "" And _
            n3.Text.Trim <> "" And _
            n4.Text.Trim <> "" Then

        End If

        taviz()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    Private Sub NewToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()

    End Sub

    Private Sub TA1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TA1.KeyDown

        If e.KeyCode = Keys.Enter Then
            TA3.Focus()
        End If

        '/////////////
        If e.KeyCode = Keys.F1 Then
            Noe = 1
            ' ShowDialog blocks until the search form closes, and Noe is set before it opens.
            Form_Search_Hesab.ShowDialog()
        End If


    End Sub

    Private Sub TA3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TA3.KeyDown

        If e.KeyCode = Keys.Up Then
            TA1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ButtonX3.Focus()
        End If
        '//////////////////

        If e.KeyCode = Keys.F1 Then
            ' Same pattern as TA1, with 2 marking TA3.
            Noe = 2
            Form_Search_Hesab.ShowDialog()
        End If
    End Sub

End Class
