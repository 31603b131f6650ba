' Declares the controls and state fields of a Windows Forms form: a navigator toolbar, a tabbed
' panel with two data grids, text boxes, labels and a context menu. The constructor builds every
' control through InitializeComponent before any other code can touch them. Dispose later tears
' down the components container and then the base form. The public fields and tables are the state
' that other code in the program reads and writes on an open instance. Option Compare Text makes
' =, <, > and Like on strings in this file case-insensitive, following the current culture's text
' order.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the rest of the class bind to these controls. Assigning a
    ''' new object to one of these fields moves its handlers to that object. Friend access lets any
    ''' class in the assembly reach the controls directly.
    ''' </summary>
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    ''' <summary>
    ''' DataGridView2 sits inside TabControlPanel1; DataGridView1 is declared separately further
    ''' down.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents t15 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents t17 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t16 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Keeping the grid columns as fields lets code address a column by field instead of by index,
    ''' so reordering the columns does not break lookups.
    ''' </summary>
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These four counters are public and start at 0 on each new instance; other code sharing one
    ''' instance sees the same values.
    ''' </summary>
    Public k, m, j, i As Integer
    ''' <summary>
    ''' Starts False on each new form and is visible only inside this class.
    ''' </summary>
    Dim edite_vabste As Boolean = False
    ''' <summary>
    ''' Unlike the other flags it defaults to True, so callers must clear it explicitly to change
    ''' the default behaviour.
    ''' </summary>
    Public CopyDaramd As Boolean = True
    ''' <summary>
    ''' Each form instance creates its own five empty DataTables at construction. Being public, they
    ''' can be filled or read by other forms before or after the form is shown.
    ''' </summary>
    Public dtab1 As New DataTable
    Public dtab2 As New DataTable
    Public dtab3 As New DataTable
    Public dtab4 As New DataTable
    Public dtab5 As New DataTable
    ''' <summary>
    ''' These Integer codes start at 0 until assigned, so a 0 read from them cannot be told apart
    ''' from a value never set.
    ''' </summary>
    Public code_g_daryaftkonande As Integer
    Public code_k_daryaftkonande As Integer
    Public code_m_daryaftkonande As Integer
    Public code_t_daryaftkonande As Integer
    Public code_t2_daryaftkonande As Integer
    Public code_gv_daryaftkonande As Integer
    Public code_zv_daryaftkonande As Integer
    Public code_g_daramad As Integer
    Public code_k_daramad As Integer
    Public code_m_daramad As Integer
    Public code_t_daramad As Integer
    Public code_t2_daramad As Integer
    Public code_gv_daramad As Integer
    Public code_zv_daramad As Integer
    ''' <summary>
    ''' Private flag, False until set.
    ''' </summary>
    Dim karbar As Boolean
    ''' <summary>
    ''' Initialised to an empty string rather than Nothing, so calling string members on it such as
    ''' Length does not throw before it is first assigned.
    ''' </summary>
    Dim ControlSabt As String = ""
    Public noe_chap As Integer
    ''' <summary>
    ''' Decimal keeps base-10 amounts exact when summed, where Double would round.
    ''' </summary>
    Dim mab_kol As Decimal
    ''' <summary>
    ''' Remains Nothing until assigned; under Option Compare Text, comparisons against it ignore
    ''' case.
    ''' </summary>
    Dim noe_print As String
    Public noe As Integer
    Dim namekarbar As String

    ''' <summary>
    ''' InitializeComponent must run first, because every control field is Nothing until it does.
    ''' Any setup added here belongs after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Dispose still runs if disposing the container throws.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched.
            ' components stays Nothing when no component needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class releases the window handle and disposes the child controls in its
            ' Controls collection.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
