' Declares one part of the form: the designer-managed controls, the constructor and Dispose, plus
' the form's own state fields. The constructor builds the controls through InitializeComponent.
' Dispose releases the component container and then hands off to the base form. The Public fields
' can be set and read from outside, and the Dim fields stay private to this form's code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_sanad_h
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent assigns them, so any
    ''' constructor code added later belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the container
        ' throws.
        Try
            ' The disposing value is False on the finalizer path, so the container is only
            ' released on an explicit Dispose, and the check also covers a form that never created
            ' a container.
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
    ''' Because these fields are WithEvents, assigning a control to one hooks up any Handles-clause
    ''' handlers, and reassigning it moves them to the new control.
    ''' </summary>
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextBoxX1 As FensaroTextbox.TextboxX_fensaroAll
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextBoxX2 As FensaroTextbox.TextboxX_fensaroAll
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t_d_s As System.Windows.Forms.TextBox
    Friend WithEvents t_d_t As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column3 is the only checkbox column among these grid columns, so its cells hold Boolean
    ''' values rather than text.
    ''' </summary>
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim id As Integer
    Public FrmName As String = ""
    Public k, m As Integer
    ''' <summary>
    ''' The Encrypt instance is created per form, as field initialization, before the constructor
    ''' body runs.
    ''' </summary>
    Dim Encryptor As New Encrypt
    Public CopySharhKoli, CopyNameHesab As Boolean
    ''' <summary>
    ''' The As New clause gives each variable in this Dim list its own separate DataTable, so dtab_k
    ''' and dtab_d never share rows.
    ''' </summary>
    Dim dtab_k, dtab_d As New DataTable
    Dim copy_code_s As Integer
    Dim copy_r As String
    Dim mh, ch As String
    Dim m_r, m_c As Integer
    Dim mab As Decimal
    Dim s As Boolean
    ''' <summary>
    ''' The field starts as an empty string rather than Nothing, so string operations on it work
    ''' before it is assigned.
    ''' </summary>
    Dim sh_shek As String = ""
    Public i, j As Integer
    Public noe As Integer = 0
    Public dtab2, dtab3 As New DataTable
    Dim NameHesab As String
    Public s3 As String

    Public tager_shomare As Integer
    Public chek As Boolean
End Class
