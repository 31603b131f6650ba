' Declares the controls of a Windows form and handles its buttons, toolbar and text boxes; Option
' Compare Text makes string comparisons in this file case-insensitive. ButtonX1 and ButtonX3 both
' gate on the content of TextBoxX2: blank text allows the Form_entakhab_salmali1 dialog, while
' numeric text allows the Form_sanad_ha1a dialog. The five text boxes never keep keyboard focus,
' because entering any of them moves focus to DataGridView1, so they act as display fields.
Option Compare Text

Imports System
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Form_sanad_aftatahe
    Inherits System.Windows.Forms.Form

    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX5 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX6 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' Takes focus whenever any of the five text boxes is entered, through the handler at the end
    ''' of the class.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub LabelX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelX1.Click
    End Sub

    ''' <summary>
    ''' Text made only of spaces counts as blank here, because Trim removes it before the
    ''' comparison.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If Trim(TextBoxX2.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' The flag is set on the dialog object before ShowDialog, so the dialog can read it
            ' while it is open.
            Form_entakhab_salmali1.noe_narafzar = 1
            Form_entakhab_salmali1.ShowDialog()
            ' This runs only after the modal dialog closes, and the Enter handler below at once
            ' passes focus on to DataGridView1, so focus ends on the grid rather than in
            ' TextBoxX2.
            TextBoxX2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This is a looser test than the one in ButtonX1, because Val reads only a leading number:
    ''' "12abc" gives 12 and opens the dialog, while "abc", "0" or blank text gives 0 and does
    ''' nothing.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If Val(TextBoxX2.Text) <> 0 Then
            Form_sanad_ha1a.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The toolbar button and Button1 below do the same thing and close the form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' One handler serves all five text boxes despite its name, so a click or a Tab into any of
    ''' them is redirected.
    ''' </summary>
    Private Sub TextBoxX6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.Enter, TextBoxX3.Enter, TextBoxX4.Enter, TextBoxX5.Enter, TextBoxX6.Enter
        ' Setting ActiveControl moves focus at once, so typing into these boxes from the keyboard
        ' is blocked.
        Me.ActiveControl = DataGridView1
    End Sub

End Class
