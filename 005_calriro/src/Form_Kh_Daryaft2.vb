' Holds the control fields and form-level state of a Windows Forms form that mixes DotNetBar
' panels, tabs and text boxes, Janus adorners and standard grids, tool strips and menus, and
' contains no procedures of its own. The fields come in parallel groups: five public DataTables,
' two seven-member integer sets whose names differ only by the _daryaftkonande or _daramad suffix,
' and a handful of flags and mode values. Option Compare Text makes the string comparison
' operators, Like and the default mode of functions such as InStr and StrComp in this file
' case-insensitive, so "ABC" = "abc" is True here.
Option Compare Text

Imports mivirel
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports Janus.Windows.GridEX
Imports Excel = Microsoft.Office.Interop.Excel
Imports Janus.Windows
Imports System.Data
Imports DevComponents.DotNetBar
Imports System.Math
Imports Miritor
Imports calriro.fensaroTexbox

Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so methods can attach to its events with a
    ''' Handles clause; assigning a new control to one of these fields detaches such handlers from
    ''' the old instance and attaches them to the new one.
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
    ''' DataGridView2, DataGridView1 and DataGridView3 are three separate grids, declared out of
    ''' numeric order; each column field further down belongs to whichever grid the designer added
    ''' it to, not necessarily the grid declared nearest to it.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    ''' <summary>
    ''' The t-prefixed TextBoxX fields run t1 to t24 and t51 to t57, with no t18 to t20 or t25 to
    ''' t50, and are declared out of numeric order, so find them by exact name rather than by
    ''' position.
    ''' </summary>
    Friend WithEvents t15 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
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
    ''' Identifiers written in Persian script are valid Visual Basic names and must be referenced
    ''' with exactly the same characters; Option Compare Text does not govern identifier matching.
    ''' </summary>
    Friend WithEvents دفتردرآمدچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفحسابوابستهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفبانکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite their names, ListBox1 to ListBox5 are declared as DevComponents TextBoxX controls,
    ''' so code using them gets TextBoxX members such as Text, not list members such as Items or
    ''' SelectedIndex.
    ''' </summary>
    Friend WithEvents ListBox1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t23 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t22 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t24 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents تغییراتتاریختوافقشدهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab2 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TextBoxX5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t55 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t56 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t53 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t54 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t51 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t52 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t57 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t21 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents t4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t10 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t8 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t12 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t14 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t13 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t7 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t11 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t9 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents تنضیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tf As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column10 is the only combo box column among the grid columns declared here; a cell value
    ''' that is not among its items makes the DataGridView raise its DataError event when the cell
    ''' is formatted.
    ''' </summary>
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' k, m, j and i are Public fields shared by the whole instance and start at 0; any method that
    ''' uses one as a counter shares that storage with every other method, so a call that changes
    ''' one inside another's loop alters the caller's value, and other classes can read or change
    ''' them too.
    ''' </summary>
    Public k, m, j, i As Integer
    ''' <summary>
    ''' A class-level Dim is Private, so edite_vabste is visible only inside this class and starts
    ''' as False.
    ''' </summary>
    Dim edite_vabste As Boolean
    ''' <summary>
    ''' dtab1 to dtab5 are Public and hold Nothing until assigned, so reading Rows or Columns before
    ''' a table is set throws NullReferenceException; because they are public fields, any holder of
    ''' the form can replace a table outright.
    ''' </summary>
    Public dtab1 As DataTable
    Public dtab2 As DataTable
    Public dtab3 As DataTable
    Public dtab4 As DataTable
    Public dtab5 As DataTable
    ''' <summary>
    ''' This Public group of seven integers has the same g, k, m, t, t2, gv and zv stems as the
    ''' _daramad group below; each starts at 0, so a read before assignment yields 0 rather than
    ''' failing.
    ''' </summary>
    Public code_g_daryaftkonande As Integer
    Public code_k_daryaftkonande As Integer
    Public code_m_daryaftkonande As Integer
    Public code_t_daryaftkonande As Integer

    Public code_t2_daryaftkonande As Integer
    Public code_gv_daryaftkonande As Integer
    Public code_zv_daryaftkonande As Integer

    ''' <summary>
    ''' Parallel to the _daryaftkonande group member for member, so a change to one set of stems
    ''' usually needs the matching change here to keep both groups aligned.
    ''' </summary>
    Public code_g_daramad As Integer
    Public code_k_daramad As Integer
    Public code_m_daramad As Integer
    Public code_t_daramad As Integer

    Public code_t2_daramad As Integer
    Public code_gv_daramad As Integer
    Public code_zv_daramad As Integer
    ''' <summary>
    ''' karbar and sabtdaramad are Private flags that start as False and can be changed only from
    ''' inside this class.
    ''' </summary>
    Private karbar As Boolean
    Private sabtdaramad As Boolean
    ''' <summary>
    ''' noe_chap is Public and starts at 0, so any caller can set it before the form acts on it.
    ''' </summary>
    Public noe_chap As Integer
    ''' <summary>
    ''' mab_kol is a Decimal, so totals accumulated in it keep exact base-ten digits instead of the
    ''' rounding drift that Double shows with values such as 0.1; it starts at 0 and overflows with
    ''' an OverflowException beyond about 7.9 × 10^28.
    ''' </summary>
    Dim mab_kol As Decimal
    ''' <summary>
    ''' noe_print is Nothing until assigned; the &amp; operator treats Nothing as an empty string,
    ''' but calling a member such as Length or Trim on it throws NullReferenceException.
    ''' </summary>
    Dim noe_print As String

    ''' <summary>
    ''' noe is Public and starts at 0, while namekarbar is Private and stays Nothing until code in
    ''' this class assigns it.
    ''' </summary>
    Public noe As Integer
    Private namekarbar As String

End Class
