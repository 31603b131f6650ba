' Defines a Windows Forms window built from a DataGridView with a BindingNavigator toolbar,
' DevComponents text boxes, labels and buttons, a context menu and a Janus ribbon adorner. The
' constructor builds the controls and then runs JoinTwinNames, so that call can rely on every
' control field being assigned. Public fields can be read or set by any code holding the form
' instance. Private fields hold working state for the class's methods, including a DataTable.
' Disposal releases the component container first and the base form last.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Frm_Ev_Ahkam_Hogog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally lets MyBase.Dispose still run if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not during
            ' finalization. The IsNot Nothing test covers a form whose components need no
            ' container.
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
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new object to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupPanel6 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents t3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents تعریفمزایاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents کپیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جایگذاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextboxX_fensaro2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This public field and the private code_estekhdam below differ by one letter and are separate
    ''' storage, so setting one leaves the other unchanged.
    ''' </summary>
    Public code_estakhdam As Integer
    Public sh_hokm As String
    Public data_ejra As String
    Public anvan As String
    Public olaviat As Integer

    ''' <summary>
    ''' dt and dtCopy exist as soon as the form is constructed, with no columns or rows until code
    ''' fills them.
    ''' </summary>
    Dim dt As New DataTable
    Private date_sodor As String
    Private code_estekhdam As Integer
    ''' <summary>
    ''' i and j are class-level, so every method of the form reads and writes the same two counters.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    ''' <summary>
    ''' date_ejra_aval starts as "", while s and s1 start as Nothing. VB's = treats the two alike,
    ''' but calling .Length on s or s1 throws until they are assigned.
    ''' </summary>
    Dim date_ejra_aval As String = ""
    Dim s As String
    Dim s1 As String

    Dim nomayeshmab As Boolean = False
    Public dtCopy As New DataTable

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, when the control fields already hold their objects.
        JoinTwinNames()
    End Sub

End Class
