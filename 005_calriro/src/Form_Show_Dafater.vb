' Declares the designer half of a Windows Forms form. The constructor builds the controls, and
' Dispose releases the designer's component container. The WithEvents fields hold the grid, text
' boxes, labels, context menu and navigator so that handlers elsewhere in the class can attach
' with Handles. Class-level tables, strings, decimals and a flag give every method of the partial
' class shared state. Option Compare Text makes = and < string comparisons in this file
' case-insensitive.
Option Compare Text

Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports Fensaro
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Runtime.InteropServices
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates the controls and assigns every WithEvents field, so any code
    ''' that reads those fields before this call would find Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose. On the finalizer path,
            ' disposing is False and they are skipped. components stays Nothing when the designer
            ' added nothing to the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally means the base form still frees its window handle even if
            ' components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Through WithEvents, handlers declared with Handles bind to whatever control the field holds,
    ''' and assigning a new control moves them to it.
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
    Friend WithEvents TextBoxX4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX7 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX6 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX5 As calriro.fensaroTexbox.TextboxX_fensaro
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
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These tables are public, so other code can fill or read them directly. They are created at
    ''' field initialization, so they are empty, not Nothing, when the constructor runs.
    ''' </summary>
    Public dt1 As New DataTable
    Public dt2 As New DataTable
    ''' <summary>
    ''' These strings start as Nothing until some method assigns them.
    ''' </summary>
    Dim s1, s2, s3, s4, s5, s6, s_m_code, s_m_date, s7 As String
    ''' <summary>
    ''' datefilter starts False.
    ''' </summary>
    Dim datefilter As Boolean = False
    Dim NameCode_s As String
    ''' <summary>
    ''' Under Option Compare Text, comparing noesharh with "SHARH" or "Sharh" is also True.
    ''' </summary>
    Dim noesharh As String = "sharh"
    Dim table As New DataTable
    ''' <summary>
    ''' These Decimal fields start at 0, and Decimal keeps base-10 amounts exact when they are
    ''' summed.
    ''' </summary>
    Dim sum_bad, sum_bas, manda, sum_m_bad, sum_m_bas As Decimal
End Class
