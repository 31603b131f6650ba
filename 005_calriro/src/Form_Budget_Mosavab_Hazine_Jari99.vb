' Declares the fields of a Windows Forms form: its layout controls, input boxes, two data grids, a
' navigator toolbar with extra buttons, a context menu, file and folder dialogs, and a few private
' state values. The constructor builds the controls before the form is used, and Dispose releases
' the designer's component container before handing off to the base form. Option Compare Text
' makes every string comparison in this file use text order rather than binary order, so "=", "<"
' and Like ignore letter case here.
Option Compare Text

Imports DevComponents.DotNetBar
Imports Microsoft.Office.Interop
Imports calriro.fensaroTexbox

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Budget_Mosavab_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, since each WithEvents field below stays Nothing until it
    ''' does, and any handler that touches one earlier would fail.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The disposing flag is False when the runtime finalizer calls in, and then other
            ' managed objects must not be touched. The container is also Nothing when no component
            ' on the form needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs even when components.Dispose throws,
            ' so the form's own handle and child controls are freed either way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives code elsewhere in the same assembly access to these controls. WithEvents lets
    ''' methods bind to their events through Handles clauses, and assigning a new object to a field
    ''' moves those bindings to it.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ComboBoxEx1 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' TextboxX_fensaro comes from the imported calriro.fensaroTexbox namespace. All twelve
    ''' numbered input boxes use this type rather than a stock TextBox.
    ''' </summary>
    Friend WithEvents TextBoxX8 As TextboxX_fensaro
    Friend WithEvents TextBoxX9 As TextboxX_fensaro
    Friend WithEvents TextBoxX10 As TextboxX_fensaro
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX5 As TextboxX_fensaro
    Friend WithEvents TextBoxX6 As TextboxX_fensaro
    Friend WithEvents TextBoxX7 As TextboxX_fensaro
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' This form has two grids, DataGridView11 and DataGridView1. Each column field below belongs
    ''' to only one of them, so check which grid owns a column before moving it.
    ''' </summary>
    Friend WithEvents DataGridView11 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX2 As TextboxX_fensaro
    Friend WithEvents TextBoxX3 As TextboxX_fensaro
    Friend WithEvents TextBoxX4 As TextboxX_fensaro
    Friend WithEvents TextBoxX1 As TextboxX_fensaro
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX11 As TextboxX_fensaro
    Friend WithEvents TextBoxX12 As TextboxX_fensaro
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextBoxX20 As TextboxX_fensaro
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' These menu item fields are named in Persian script. They are valid Visual Basic identifiers
    ''' and must be referred to exactly as spelled.
    ''' </summary>
    Friend WithEvents برآوردهزینههایجاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents برآوردهزینههایعمرانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتبودجهپیشنهادیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These dialogs return a result only after ShowDialog. SelectedPath and FileName stay unset
    ''' until the user confirms.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Clicks on cells in a button column are reported through the grid's CellContentClick or
    ''' CellClick events. The column raises no Click event of its own per button.
    ''' </summary>
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Fields declared with Dim at class level are Private. They keep their values for the life of
    ''' the form instance, across every event handler. An Integer already starts at 0, so the
    ''' initializer only makes that explicit.
    ''' </summary>
    Dim sal As Integer = 0
    ''' <summary>
    ''' Boolean fields start as False until code sets them.
    ''' </summary>
    Dim sal_gagl, sal_magabl As Boolean
    Dim sabt_form As Boolean
    Dim flag As Boolean
    ''' <summary>
    ''' As a form-level field, i is shared by every method that uses it. A loop in one handler can
    ''' therefore leave a value that another handler sees.
    ''' </summary>
    Dim i As Integer = 0
    ''' <summary>
    ''' s1 and s2 start as Nothing, not as an empty string. Any comparison with them falls under
    ''' Option Compare Text.
    ''' </summary>
    Dim s1, s2 As String
    Dim jostajo As Boolean

End Class
