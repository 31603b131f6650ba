' Declares the controls and fields of a Windows Forms form and manages their lifetime. The
' constructor builds the controls through InitializeComponent, and Dispose releases the designer's
' component container before the base form cleans up. Option Compare Text makes string comparisons
' in this file ignore case.
Option Compare Text

Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar
Imports Fensaro

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_chape_sanad2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first so every WithEvents control field is assigned before any
    ''' handler or caller uses it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only when disposing is True, because during finalization
            ' its objects may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still frees its resources even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance to a
    ''' field moves its handlers to that instance.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox3 As Global.calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox1 As Global.calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox4 As Global.calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox2 As Global.calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Class-level Dim is Private, and the table is created with each form instance, so it starts
    ''' empty.
    ''' </summary>
    Dim dtab As New DataTable
    ''' <summary>
    ''' Public, so other code can set it after construction, and it is Nothing until then.
    ''' </summary>
    Public SabtKonandeh As String
    ''' <summary>
    ''' False until the form's code sets it.
    ''' </summary>
    Dim print_mostagim As Boolean

End Class
