' Declares the designer side of a Windows Forms window: its toolbar, text boxes, grids and check
' boxes, a set of Boolean flags and a counter, and an encryptor instance. The constructor runs
' InitializeComponent, which must assign the WithEvents controls before any code touches them.
' Dispose releases the components container when the form is disposed. Option Compare Text makes
' string comparisons with = and Like in this file ignore case.
Option Compare Text
Imports Janus.Windows.GridEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_tarif_karbar_mali
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, not during
            ' finalization, and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its handle even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields start as Nothing, and Handles clauses bound to them take effect only once
    ''' each field is assigned.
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
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBox3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This column holds check boxes despite its text-box name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox

    Public noe_form As String
    ''' <summary>
    ''' These 42 flags, like the named Booleans below, start False until code sets them.
    ''' </summary>
    Private a1, a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14, a15, a16, a17, a18, a19 As Boolean
    Private a20, a21, a22, a23, a24, a25, a26, a27, a28, a29, a30, a31, a32, a33, a34, a35, a36, a37, a38, a39, a40, a41, a42 As Boolean
    Private taraz_hasab_v, taraz_j, daryaft, nage, vosol, odat, aval_sandog, aval_bank, aval_bargashti, sarrasid, asnad_daryafti, gofl_shabake, bank, gozaresh_shora, asnad_batafkik, tavizcode, copycode As Boolean
    Private daramad, morordaramad, RizDaramad, fish As Boolean

    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Private b As Integer

    Private Code As String = "abcdefghijk"
    ''' <summary>
    ''' A new instance is created for each form instance, before the constructor body runs.
    ''' </summary>
    Private Encryptor As New Encrypt()

    ''' <summary>
    ''' InitializeComponent is called first so the control fields are set before any later code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
