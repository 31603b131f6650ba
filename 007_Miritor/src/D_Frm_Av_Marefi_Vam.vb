' Holds the designer half of a Windows Forms form: the control fields, the constructor, Dispose,
' and a few state fields shared with the rest of this partial class. The constructor runs
' InitializeComponent, which is where the WithEvents fields below receive their control instances,
' so they are Nothing until it runs. Dispose frees the components container before handing off to
' the base Form. The Imports bring members of the Miritor modules, Office interop and Janus data
' types into unqualified scope for this file only.
Imports Miritor.G_Fun_Sql
Imports Miritor.G_Fun
Imports Microsoft.Office.Interop
Imports Janus.Data
Imports Miritor.G_Com
Imports Miritor.G_Var

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class D_Frm_Av_Marefi_Vam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must stay the first call here, so that any later code in the constructor
    ''' finds the controls already created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the container throws, so
        ' the form's own resources are still released.
        Try
            ' Components are disposed only on an explicit Dispose (disposing True), not on the
            ' finalizer path, and only when the container exists.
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
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls, and assigning
    ''' a new instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents TextBoxX7 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll3 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' The form declares three grids: DataGridView1, DataGridView3 and DataGridView4.
    ''' </summary>
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents editToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ContextMenuStrip1 is the menu whose three items are declared just below.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents انواعاستخدامToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کپیخصوصیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جایگذاریخصوصیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These checkbox columns hold Boolean-style cell values, unlike the text columns around them.
    ''' </summary>
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Field initializers run before the constructor body, so dt already exists by the time
    ''' InitializeComponent runs.
    ''' </summary>
    Dim dt As New DataTable
    Dim s1, s2 As String
    ''' <summary>
    ''' These four codes are Public, so code outside the form can set them, for example before the
    ''' form is shown. As Integer fields they start at 0.
    ''' </summary>
    Public code_t As Integer ' نوع حکم
    Public code_m As Integer 'مدرک تحصیلی
    Public code_k As Integer 'مقطع کتسابی
    Public code_g As Integer 'نوع گذران
    ''' <summary>
    ''' As a Boolean field, allow_tabChenge starts as False until code sets it.
    ''' </summary>
    Private allow_tabChenge As Boolean
    ''' <summary>
    ''' s_estekhdam starts as a real string rather than Nothing, so string methods called on it
    ''' cannot throw a null reference before its first assignment.
    ''' </summary>
    Dim s_estekhdam As String = ""
End Class
