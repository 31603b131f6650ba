' Opens budget and cheque-book dialogs from the main form's menu items and buttons. Each handler
' runs the same checks in the same order: set_data.TestShow must return True for a section and
' item caption, then ToolStripTextBox5 must hold non-blank text after its first ten characters,
' and only then is a dialog shown modally. Two handlers also choose between two dialogs based on
' set_narmafzar settings. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    Private Sub Form_Main_mali_a1_QueryAccessibilityHelp(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryAccessibilityHelpEventArgs) Handles MyBase.QueryAccessibilityHelp

    End Sub

    Private Sub Form_Main_mali_a1_GiveFeedback(ByVal sender As Object, ByVal e As GiveFeedbackEventArgs) Handles MyBase.GiveFeedback

    End Sub

    Private Sub ButtonItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem36.Click
        ' When TestShow returns False, the handler leaves without showing any message of its own.
        If set_data.TestShow("گزارش دسته چکها", "مرور دسته چک") = False Then
            Return
        End If
        ' Mid starts at character 11 and runs to the end, so the check fails when the box holds
        ' ten characters or fewer, or only spaces after them. For example, a 10-character text
        ' gives "" and the prompt appears.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(PubMsgbox.Ictatlat.Info, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' ShowDialog blocks until the dialog is closed.
        Form_Morore_Daste_Cheka.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles both the menu item and BubbleButton6, so either one runs the same checks.
    ''' </summary>
    Private Sub ثبتبودجهمصوبToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ثبتبودجهمصوبToolStripMenuItem.Click, BubbleButton6.Click
        If set_data.TestShow("ثبت بودجه", "ثبت بودجه مصوب") = False Then
            Return
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(PubMsgbox.Ictatlat.Info, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Sabte_Budge.ShowDialog()
    End Sub

    Private Sub ثبتمتممبودجهToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ثبتمتممبودجهToolStripMenuItem.Click, BubbleButton5.Click
        If set_data.TestShow("ثبت بودجه", "بودجه") = False Then
            Return
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(PubMsgbox.Ictatlat.Info, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_Motamem_Budge.ShowDialog()
    End Sub

    Private Sub ButtonItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem37.Click
        If set_data.TestShow("ثبت بودجه", "ثبت متتم بودجه") = False Then
            Return
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(PubMsgbox.Ictatlat.Info, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' And binds tighter than Or, so this reads (NoeMali = 1 Or (NoeMali = 0 And SystemB)) And
        ' salmali >= 1399. For example, NoeMali 0 with SystemB False and salmali 1400 opens
        ' Form_Budget_Rep, while NoeMali 1 with salmali 1399 opens Form_Budget_Rep99.
        If (set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB) And set_data.salmali >= 1399 Then
            Form_Budget_Rep99.ShowDialog()
        Else
            Form_Budget_Rep.ShowDialog()
        End If

    End Sub

    Private Sub ارسالبهایکسلToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ارسالبهایکسلToolStripMenuItem.Click
        If set_data.TestShow("بودجه نویسی", "ارسال به ایکسل") = False Then
            Return
        End If
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Pmsgbox.ShowMessage(PubMsgbox.Ictatlat.Info, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Only NoeMali 5 selects Frm_ExportToexcelBodjeShora; any other value, including 0, uses
        ' Frm_ExportToexcelBodje1.
        If set_narmafzar.NoeMali = 5 Then
            Frm_ExportToexcelBodjeShora.ShowDialog()
        Else
            Frm_ExportToexcelBodje1.ShowDialog()
        End If
    End Sub

End Class
