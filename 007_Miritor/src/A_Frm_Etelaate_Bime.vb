' Declares a Windows Forms window and its controls: panels, labels, a tab control with tab pages,
' custom text boxes, a data grid with text and check-box columns, a binding navigator and toolbar
' buttons. It also holds a DataTable and several integer and string fields for the rest of the
' class to use. The constructor builds the controls and then makes two field names point at one
' text box. Dispose releases the component container before the base form tears down. The
' SqlClient import brings SQL Server client types into scope for the rest of the class.
Imports System.Data.SqlClient
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is a Friend WithEvents field. Handles clauses elsewhere in the class can attach
    ''' to it, and code in the same assembly can reach it. Assigning a different object to one of
    ''' these fields moves any Handles-attached handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' VB identifiers are case-insensitive, so SaveToolStripButton and saveToolStripButton1, or
    ''' toolStripSeparator and ToolStripSeparator1, stay distinct only through the trailing 1.
    ''' Renaming one so the suffix drops would collide with the other.
    ''' </summary>
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents newToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckBox1 As CheckBx.CheckBx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents editToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' The tab control pairs each TabItem with a TabControlPanel. Three pairs are declared here,
    ''' numbered 1, 2 and 4, so a new page must be given a matching item and panel.
    ''' </summary>
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    ''' <summary>
    ''' Every text box below has the same fensaro.TextboxX_fensaroAll type, whatever its name. Names
    ''' such as TextBox10, TextboxX3, t2, t3 or TDeh do not signal a different control class.
    ''' </summary>
    Friend WithEvents TextBox10 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox9 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox8 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll10 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll24 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll7 As fensaro.TextboxX_fensaroAll
    ''' <summary>
    ''' These column fields belong to the form's grid or grids. Their order here says nothing about
    ''' their display order, which is set by the columns collection the designer fills.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column17 is the only check-box column among the declared columns. Its cells hold a Boolean
    ''' or DBNull rather than text, so code reading them must not treat the value as a string.
    ''' </summary>
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LDeh As DevComponents.DotNetBar.LabelX
    Friend WithEvents TDeh As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' The DataTable is created once per form instance and lives for as long as the form does. Any
    ''' rows loaded into it stay until the code clears or replaces the table.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Fields declared with Dim at class level are Private to this form. Until code in the class
    ''' assigns them, the Integer ones start at 0 and s2 starts as Nothing.
    ''' </summary>
    Dim s2 As String
    Dim code_s_kargah As Integer
    ''' <summary>
    ''' code_sazeman is Public, so another form can set or read it on this instance, for example
    ''' before showing it. Until then it holds 0.
    ''' </summary>
    Public code_sazeman As Integer
    Dim code_s_bazneshastegi As Integer
    Dim code_s_ejemai As Integer
    Dim code_s_hageBimeEjtemai As Integer
    Dim code_s_darmani As Integer
    ''' <summary>
    ''' All five names share the String type and are Public. Each starts as Nothing, so callers
    ''' reading them before they are set must allow for Nothing rather than an empty string.
    ''' </summary>
    Public code_a, code_sh, code_b, code_da, code_dy As String

    ''' <summary>
    ''' The order matters. InitializeComponent must create the controls before the alias copies
    ''' TextboxX_chekadAll6, because reversing the two steps would leave TextboxX_fensaroAll6
    ''' holding Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The designer makes the branch box as TextboxX_chekadAll6; the insurer picker
        ' (F1_Frm_Sazeman, "Form_kargah") reaches it as TextboxX_fensaroAll6: one control.
        TextboxX_fensaroAll6 = TextboxX_chekadAll6
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs even if disposing the component
        ' container throws, so the form's handle and child controls are always released.
        Try
            ' Components are released only on the explicit dispose path, when disposing is True.
            ' components stays Nothing when no designer component needed a container, and the
            ' check skips it in that case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal runs last, after the contained components are gone, and it
            ' releases the window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
