' Declares a Windows Forms window with a grid, text boxes, labels, a context menu and a binding
' navigator, plus private string, flag and decimal fields and two public DataTables holding the
' form's working state. Option Compare Text makes string comparisons with =, <> and Like in this
' file ignore case. The constructor must run InitializeComponent before any control field is used.
' Dispose releases the component container and then the base form.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Show_Dafater_t
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX4 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX3 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextBoxX2 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX1 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX7 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX6 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX5 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private s1 As String
    Private s2 As String
    Private s3 As String
    Private s4 As String
    Private s5 As String
    Private s6 As String
    Private s7 As String
    Private s8 As String

    Private s_m_code As String
    Private s_m_date As String

    ''' <summary>
    ''' Starts False, so no date filtering applies until code sets it.
    ''' </summary>
    Private datefilter As Boolean = False

    Private NameCode_s As String
    ''' <summary>
    ''' Created together with the form, so code can add columns and rows without checking for
    ''' Nothing.
    ''' </summary>
    Private table As New DataTable
    ''' <summary>
    ''' These Decimal totals start at 0 with no explicit initialisation, so sums can accumulate
    ''' straight away; Decimal avoids the binary rounding that Double would bring into totals.
    ''' </summary>
    Private sum_bad As Decimal
    Private sum_bas As Decimal
    Private manda As Decimal
    Private sum_m_bad As Decimal
    Private sum_m_bas As Decimal

    ''' <summary>
    ''' Public and created at construction, so other code sees an empty table rather than Nothing
    ''' until it fills or replaces one.
    ''' </summary>
    Public dt1 As New DataTable
    Public dt2 As New DataTable

    ''' <summary>
    ''' InitializeComponent has to come first, because until it runs every control field above is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing a component throws.
        Try
            ' disposing is False on the finalizer path, where managed components must not be
            ' touched; components stays Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on both paths so the window handle and base resources are always released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
