' Declares part of a Windows Forms window: its controls (custom text boxes, labels, toolbar
' buttons, check boxes, a combo box and a save dialog), some public integers and a data table,
' plus its constructor and disposal. Option Compare Text makes string comparisons in this file
' ignore case.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Daftare_Moen
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBox8 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox9 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ch3 As System.Windows.Forms.CheckBox
    Friend WithEvents ch2 As System.Windows.Forms.CheckBox
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox

    Public g As Integer
    Public k As Integer
    Public m As Integer
    Public noe As Integer = 0
    ''' <summary>
    ''' Created with each form instance, so it starts empty but is never Nothing.
    ''' </summary>
    Public dtxeil As New DataTable

    ''' <summary>
    ''' InitializeComponent creates the control fields; until it runs, they are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This is in Finally so the base form still releases its handle and child controls
            ' even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
