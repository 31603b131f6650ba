' Holds the designer-side part of a Windows Forms form. It declares the form's child controls, a
' Dispose override that releases the components container, and a few public fields that code
' outside the form can read or set. The constructor runs InitializeComponent before anything else.
' Until something assigns them, the WithEvents control fields hold Nothing.
Imports fensaro.MySQL
Imports fensaro.lang_chek
Imports combobox_fensaro900411
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class B_Frm_Estekhtam
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws, so the
        ' form's own resources are still released.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched.
            ' components can also be Nothing when nothing was placed in the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses, and assigning a new control to one
    ''' of these fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents c6 As CheckBx.CheckBx
    Friend WithEvents c2 As CheckBx.CheckBx
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t9 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Co3 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c10 As combobox_fensaro.combobox_fensaro
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBx1 As CheckBx.CheckBx
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents تعریفپرسنلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جایگذاریخصوصیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents C11 As combobox_fensaro.combobox_fensaro

    ''' <summary>
    ''' Each form instance gets its own DataTable, shared by all the methods of this class.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' These public strings stay Nothing until assigned.
    ''' </summary>
    Public sh_hokm As String
    Public sh_parvande As String
    Public code_kargah As String

    Dim s1 As String
    ''' <summary>
    ''' These public Integer fields read 0 until assigned.
    ''' </summary>
    Public code_sazman_bimedarmani As Integer
    Public code_sazman_bimebazneshastagi As Integer
    Public code_sazman_bimedana As Integer
    Public code_sazman_bimealborz As Integer

    Dim codeestekhdamcopy As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first, so that the controls exist before any other setup
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
