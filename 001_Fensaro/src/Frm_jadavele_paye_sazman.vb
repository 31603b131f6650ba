' Declares, in partial form, a Windows Forms form class that holds references to its labels, text
' boxes, combo boxes, grid columns and toolbar buttons, plus per-instance state: a data table, a
' string array with a counter, several strings and a Boolean. Option Compare Text makes =, <, >
' and Like string comparisons in this file ignore case. The constructor calls InitializeComponent,
' and the Dispose override releases the component container before handing off to the base form.
Option Compare Text
Imports Janus.Windows
Imports Janus.Windows.GridEX
Imports chekad.classes
Imports System.Data.DataRow
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_jadavele_paye_sazman
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls, and assigning a
    ''' different instance to any of these fields moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents te8 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox3 As combobox_chekad.combobox_chekad
    Friend WithEvents ce2 As combobox_chekad.combobox_chekad
    Friend WithEvents ce1 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EditToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents new_childToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents t1 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents te2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents te5 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents te13 As fensaro.TextboxX_chekadAll
    Friend WithEvents te15 As fensaro.TextboxX_chekadAll
    Friend WithEvents te17 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The table is created as a field initializer, so it already exists before the constructor
    ''' body runs.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' path(50) declares 51 elements, indexes 0 through 50, so any index outside that range throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim path(50) As String
    Dim i_path As Integer
    Dim code_p As String
    ''' <summary>
    ''' code_vahed is Public, so code outside the form can read or set it, unlike the other state
    ''' fields.
    ''' </summary>
    Public code_vahed As String
    Dim edit_mode As Boolean
    Dim s3 As String
    Dim s_onvan_d As String
    Dim s_fd As String
    Dim s_fb As String
    Dim s_onvan_b As String
    Dim s_moasese As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs even if disposing the container throws.
        Try
            ' A False disposing value means the call comes from finalization, so the container is
            ' left alone, and a Nothing container is skipped as well.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
