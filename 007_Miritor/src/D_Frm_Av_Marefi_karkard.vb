' Declares a Windows Forms form as a partial class, holding the container disposal logic, the
' WithEvents control fields and some per-instance working fields. The constructor calls
' InitializeComponent, which must run before any control field is used, because until then those
' fields are Nothing. Handlers in other parts of the partial class can attach to the controls
' through Handles clauses, because the fields are declared WithEvents.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base disposal run even if disposing the component container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True);
            ' on the finalizer path they are left alone. The Nothing check covers a form whose
            ' container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs last, so the form's own components are released before the base Form tears
            ' down its handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-clause
    ''' handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents TextBoxX11 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents انواعاستخدامToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جایگذاریخصوصیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' These grid column fields mix checkbox columns, whose cells carry Boolean values, and text
    ''' columns; code that reads the cells must match each column's type.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CheckBx2 As CheckBx.CheckBx
    Friend WithEvents CheckBx1 As CheckBx.CheckBx
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Each form instance gets its own empty table, created before the constructor body runs.
    ''' </summary>
    Dim dt As New DataTable
    Dim s1, s2 As String
    ''' <summary>
    ''' This flag starts as False until some code sets it.
    ''' </summary>
    Dim allow_tabChenge As Boolean
#Region "new_code"
    ''' <summary>
    ''' Unlike the other strings in this region, this one starts as "" rather than Nothing, so
    ''' calling an instance member such as Length on it does not throw before it is first assigned.
    ''' </summary>
    Dim s_estekhdam As String = ""
    Dim IdEstekhdamCopy As String 'ستونهای جدول استخدام
    Dim IdKhososiyatCoy As String 'ستونهای جدول خصوصیات
    Dim salcopy As String
    Dim mahcopy As String
    Dim NamekarkardCopy As String
    Dim Noekarkard As String
    Dim NamekarkardKoliCopy As String
    Dim NoekarkardCopy As String
#End Region

    ''' <summary>
    ''' Calling InitializeComponent here creates and wires the controls, so no control field should
    ''' be touched before this call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
