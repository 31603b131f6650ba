' Declares the controls and state of a form that mixes DevComponents DotNetBar controls with
' standard Windows Forms controls: labels, text boxes, a combo box, toolbar buttons, a context
' menu with its items, and many grid columns, plus private and public fields for codes, flags and
' data tables. The field initializers run inside Sub New before its body, so every DataTable field
' exists before InitializeComponent builds the controls. Dispose releases the designer's component
' container and then always hands off to the base form. Option Compare Text makes =, <, > and Like
' string comparisons in this file ignore case, using the current culture's text order.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls by field name;
    ''' assigning a new instance to one of these fields moves the handlers to the new object.
    ''' </summary>
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Despite their names, ListBox1, ListBox2, ListBox5 and ListBox6 are DotNetBar TextBoxX text
    ''' boxes, so code reading them works with Text, not with items or a selected index.
    ''' </summary>
    Friend WithEvents ListBox6 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox5 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ListBox1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' These menu items use non-Latin identifiers, which Visual Basic accepts; code and Handles
    ''' clauses must spell them exactly as declared.
    ''' </summary>
    Friend WithEvents تعریفحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفحسابوابستهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents چاپToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TMah As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TSal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents مستقیمToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents A4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column9 is the only check box column among these grid columns; every other column listed
    ''' here is a text box column.
    ''' </summary>
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپفرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region " variable"
    ''' <summary>
    ''' Boolean fields in this region, tikchek included, start as False until code sets them.
    ''' </summary>
    Private tikchek As Boolean

    ''' <summary>
    ''' String fields without an initializer start as Nothing, so code reading them before
    ''' assignment must allow for that.
    ''' </summary>
    Private code_hbr As String
    Private name_br As String
    Private codegbr As String
    Private codekbr As String
    Private codembr As String
    Private codetbr As String
    Private codet2br As String
    ''' <summary>
    ''' These Integer fields are Public and start at 0; any code holding a reference to the form can
    ''' set them, before or after it is shown.
    ''' </summary>
    Public code_gb As Integer
    Public code_kb As Integer
    Public code_mb As Integer
    Public code_tb As Integer
    Public code_t2b As Integer


    ''' <summary>
    ''' Each DataTable field is created once at construction, so it is not Nothing unless code later
    ''' reassigns it.
    ''' </summary>
    Private dt_show As New DataTable
    Public nagde As Boolean
    Private dt As New DataTable
    ''' <summary>
    ''' dtab2 and dtab3 are Public, so outside code can fill, read or replace them while the form is
    ''' alive.
    ''' </summary>
    Public dtab2 As New DataTable
    Public dtab3 As New DataTable

    Private id_r As Double

    ''' <summary>
    ''' m and k are Integer fields that start at 0 and keep their values across calls for the life
    ''' of the form.
    ''' </summary>
    Private m As Integer
    Private k As Integer
    Private dt_bank As New DataTable
    Private dt_adress As New DataTable

    Private tadad_chap_barge_chek As Boolean

    Private dt_show_print As New DataTable
    Private namekarbar As String
    Private Escape_ket As Boolean

    ''' <summary>
    ''' noe_print is the only String field in this region given an explicit starting value.
    ''' </summary>
    Private noe_print As String = ""
    ''' <summary>
    ''' noeprinttaki starts at 1 rather than the Integer default of 0.
    ''' </summary>
    Private noeprinttaki As Integer = 1


#End Region

    ''' <summary>
    ''' Field initializers, including every New DataTable, run before this body, so
    ''' InitializeComponent can rely on them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Dispose runs even if disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed components
            ' are left alone; components is also Nothing when no component was added to the
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
