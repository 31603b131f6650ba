' Declares a Windows Forms window: two data grids, a binding navigator toolbar with buttons, a
' button, and three group panels of labels and custom text boxes, plus three state fields. The
' constructor builds the controls through InitializeComponent. Dispose releases the component
' container and then the base form. Option Compare Text makes the =, <> and Like string
' comparisons in this file case-insensitive, so code here that compares text against user input
' ignores letter case.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Budget_Masaref2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in this class attach to these controls with Handles clauses; each
    ''' field stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    ''' <summary>
    ''' This grid and DataGridView1 are separate controls, each placed in its own group panel, with
    ''' its own set of columns declared below.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX8 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX9 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX10 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX5 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX6 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX7 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' Grid column objects; they exist only once InitializeComponent creates them and adds them to
    ''' their grid.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public so the code that opens the form can set it before showing it; it is Nothing until
    ''' that code assigns a value.
    ''' </summary>
    Public noe_form As String
    ''' <summary>
    ''' Private with no initializer, so the language starts it at False.
    ''' </summary>
    Private flag As Boolean
    ''' <summary>
    ''' Set explicitly to False, so every new instance starts in the same state.
    ''' </summary>
    Private form_sabt As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because any event handler or caller that touches a
    ''' control before then gets a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its handle even if disposing the container
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects are
            ' left alone; components stays Nothing when no container-owned component was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
