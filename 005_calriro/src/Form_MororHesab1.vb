' Partial declarations for a Windows Forms window: the control fields plus two small handlers. The
' fields are declared WithEvents, so methods of this class can attach to their events through
' Handles clauses, as the toolbar close button does below. The key handler maps Escape to closing
' the form and F6 to the class's print routine. ToolStripButton2 offers a mouse path to the same
' close that Escape performs.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports Janus.Windows.CalendarCombo
Imports calriro.Form_asnadhesabrsi
Imports calriro.clas
Imports calriro.Form_hesabmain
Imports DevComponents.DotNetBar.Controls
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient


Partial Public Class Form_MororHesab1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control field is Friend and WithEvents, so other code in the assembly can reach it and
    ''' any method of this class can subscribe to its events with a Handles clause.
    ''' </summary>
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    ''' <summary>
    ''' Combo boxes, text boxes and LabelX captions are declared in interleaved order; the
    ''' declaration order has no run-time effect, since only the field names bind controls to
    ''' handlers.
    ''' </summary>
    Friend WithEvents c2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c5 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c4 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c3 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' t1 to t4 use the project's own TextboxX_fensaro control type rather than the standard
    ''' TextBox.
    ''' </summary>
    Friend WithEvents t2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents c6 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c8 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c7 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ch3 As System.Windows.Forms.CheckBox
    Friend WithEvents ch2 As System.Windows.Forms.CheckBox
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents تراززیرمجموعهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دفترحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents کپیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ch4 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Compares the pressed key against two shortcuts and ignores every other key, so it does not
    ''' set e.Handled and the key still reaches focused controls.
    ''' </summary>
    Private Sub Form_MororHesab_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
        ' These are separate If blocks rather than ElseIf, but a key event carries a single
        ' KeyCode, so at most one branch runs per press.
        If (e.KeyCode = Keys.F6) Then
            print()
        End If
    End Sub

    ''' <summary>
    ''' Close raises the form's FormClosing event, so a closing handler can still cancel it here,
    ''' just as with Escape.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub


End Class
