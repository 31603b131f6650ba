' Two text boxes, when left, check whether the code typed in t1 was resolved, judged by n1 being
' blank while t1 holds a positive number; on Yes the definition form opens and t1 is rewritten as
' an integer, otherwise t1 is cleared, and focus returns to t1 either way. Toolbar buttons reset
' or close the form.
Option Compare Text

Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    Private Sub t13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t13.Leave
        ' Val reads the leading number, so "12abc" counts as 12, while blank or zero input skips
        ' the prompt.
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly) = DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                ' CInt rounds, so t1 "7.9" becomes "8"; clearing first forces the text to be
                ' reassigned even when unchanged.
                Dim kk As Integer = CInt(Val(t1.Text))
                t1.Clear()
                t1.Text = kk
            Else
                t1.Clear()
            End If
            t1.Focus()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Same check and prompt as t13's Leave handler.
    ''' </summary>
    Private Sub t14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t14.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly) = DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim kk As Integer = CInt(Val(t1.Text))
                t1.Clear()
                t1.Text = kk
            Else
                t1.Clear()
            End If
            t1.Focus()
        Else

        End If
    End Sub
    Private Sub NewToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click

        reset()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub


End Class
