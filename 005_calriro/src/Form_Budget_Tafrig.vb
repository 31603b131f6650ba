' A Windows Forms window built from DotNetBar, Janus and fensaroTexbox controls, with toolbar and
' keyboard handling in this part of the class. A toolbar button and the Escape key both close the
' form. F6 and F7 each assign a one-letter code to noe_print and then call print, so the field is
' always set before that call.
Partial Public Class Form_Budget_Tafrig
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents t11 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents c31 As System.Windows.Forms.ComboBox
    Friend WithEvents c21 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents c11 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t2 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t1 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextboxX_fensaro1 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' Stays Nothing until F6 or F7 is pressed; after that it holds "m" for F6 or "n" for F7 and
    ''' keeps the last value set.
    ''' </summary>
    Dim noe_print As String

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Key presses made while a child control has focus reach this form-level handler only when the
    ''' form's KeyPreview is enabled.
    ''' </summary>
    Private Sub Form_Budget_Tafrig_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If
        ' The key checks are separate If blocks rather than ElseIf, but each compares the same
        ' KeyCode, so at most one branch runs for a key press.
        If e.KeyCode = Keys.F6 Then
            ' Pressing F6 stores "m" and then prints; the assignment comes first so the new value
            ' is in place before print is called.
            noe_print = "m"
            print()
        End If
        If e.KeyCode = Keys.F7 Then
            noe_print = "n"

            print()
        End If
    End Sub

End Class
