' Declares a Windows Forms form that mixes standard controls with DevComponents DotNetBar controls
' and custom text-box types, and imports the Excel interop namespace under the alias Excel. Every
' control field is declared WithEvents, so event handlers can attach to it through Handles
' clauses. The fields after the controls hold per-instance state with zero, False, empty-string or
' empty-table defaults; some are Public, so code outside the form can read or set them.
' Construction runs the field initializers and then InitializeComponent, and Dispose tears the
' form down.
Imports Fensaro
Imports Excel = Microsoft.Office.Interop.Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-control components; Dispose releases it only when it is not Nothing, so
    ''' the form still disposes cleanly if nothing was ever added.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one moves any
    ''' Handles-bound handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t_d_s As System.Windows.Forms.TextBox
    Friend WithEvents t_d_t As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents GroupPanel7 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBoxX1 As System.Windows.Forms.RichTextBox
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
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekad1 As chekadTexbox.TextboxX_chekad

    ''' <summary>
    ''' Private counters and flags without initializers start at the type default: 0 for Integer and
    ''' False for Boolean.
    ''' </summary>
    Dim id As Integer
    ''' <summary>
    ''' Initialized to an empty string, so reading it before any assignment does not return Nothing.
    ''' </summary>
    Public FrmName As String = ""
    Public k, m As Integer
    ''' <summary>
    ''' Each form instance gets its own Encrypt object, created by the field initializer before the
    ''' constructor body calls InitializeComponent.
    ''' </summary>
    Dim Encryptor As New Encrypt()
    Dim NomayeshSotonNameHesabDarSanad As Boolean = False
    Dim insertRowTest As Boolean
    Dim moshahedehame As Boolean
    Dim sh As Boolean
    Dim sh_phish As Boolean
    Public CopySharhKoli As Boolean
    Public CopyNameHesab As Boolean
    Public CopySharhAsRadifGabl As Boolean
    Dim formatDarkhastKharid As Integer = 0
    Dim formatDarkhastSanad As Integer = 0
    ''' <summary>
    ''' Both tables start empty, with no columns or rows, and belong to this form instance alone.
    ''' </summary>
    Dim dtab_k As New DataTable
    Dim dtab_d As New DataTable
    ''' <summary>
    ''' Public with empty-string defaults, so code outside the form can set or read them at any
    ''' time.
    ''' </summary>
    Public SabtKonandeh As String = ""
    Public DelTime As String = ""
    ''' <summary>
    ''' These strings have no initializer, so they stay Nothing until assigned; m_r and m_c start at
    ''' 0 and mab at 0D.
    ''' </summary>
    Dim mh, ch As String
    Dim m_r, m_c As Integer
    Dim mab As Decimal
    Dim dasta_chek_darad As Boolean
    Dim sh_shek As String = ""
    Public i, j As Integer
    Public noe As Integer = 0
    ''' <summary>
    ''' Public DataTables, so other code can hold and change the same table objects this form uses.
    ''' </summary>
    Public dtab2 As New DataTable
    Public dtab3 As New DataTable
    Public NameHesab As String
    Public s3 As String
    Dim edite_vabste As Boolean = False
    Public tager_shomare As Integer
    Public chek As Boolean
    Dim dtFormatSanadhazine As New DataTable
    Dim ChapDarvaghSanadHazine As Integer

    ''' <summary>
    ''' Field initializers such as the DataTables and Encryptor have already run when
    ''' InitializeComponent is called here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Marks the method as non-user code, so the debugger steps over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form's Dispose runs even if disposing the component
        ' container throws.
        Try
            ' AndAlso skips the Nothing check when disposing is False, so managed components are
            ' released only on an explicit Dispose and not from a finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
