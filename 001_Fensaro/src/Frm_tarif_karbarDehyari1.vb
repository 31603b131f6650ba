' Declares the designer-owned half of a Windows Forms window: the constructor, disposal, the
' control fields it lays out, and two public data holders. The constructor builds every declared
' control through InitializeComponent, and Dispose later releases whatever was registered in the
' components container. Option Compare Text makes string comparisons written in this file, such as
' =, <> and Like, case-insensitive.
Option Compare Text

Imports DevComponents.DotNetBar

Imports Newtonsoft.Json.Linq
Imports System.Net.Mail
Imports SelbeTo.ITCMailSystem

Imports Janus.Windows.GridEX


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_tarif_karbarDehyari1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field below stays
    ''' Nothing until it creates and wires that control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees that the base form releases its handle and child controls
        ' even if disposing the container throws.
        Try
            ' When disposing is False, the call comes from the finalizer, so managed components
            ' are left alone. The container can also be Nothing if no component required one.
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
    ''' WithEvents lets handlers bind to these controls with Handles clauses. The form mixes Janus,
    ''' DevComponents DotNetBar and standard WinForms controls, so a replaced control must keep its
    ''' declared type.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TabItem9 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem22 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem5 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem6 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents C2 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Two Janus GridEX grids sit alongside the three standard DataGridView controls declared
    ''' above. Each grid type has its own column and binding model.
    ''' </summary>
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents GridEX2 As Janus.Windows.GridEX.GridEX
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn


#Region "Declaration"
    ''' <summary>
    ''' The table is created empty, with no columns, when the form is constructed. Public access
    ''' lets outside code fill or replace it.
    ''' </summary>
    Public dtVorodAll As New DataTable
    ''' <summary>
    ''' The list starts empty and is filled only by code that adds tablecols items.
    ''' </summary>
    Public list As New List(Of tablecols)
#End Region


End Class
