Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports DevComponents.DotNetBar
Imports calriro.fensaroMD

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Budget_Omrani
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose still runs if disposing the component container
        ' throws. Skipping it would leave the form's window handle and child controls undisposed.
        Try
            ' components is only disposed on an explicit Dispose, never from the finalizer. It
            ' stays Nothing when the designer adds no container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0, so sal starts at 0.
    ''' </summary>
    Dim sal As Integer = Nothing
    ''' <summary>
    ''' Unassigned Boolean fields start as False, and so do flag and jostajo.
    ''' </summary>
    Dim sabt_form As Boolean
    Dim flag As Boolean
    ''' <summary>
    ''' These are Public so code outside this class can set them, for example before the form is
    ''' shown.
    ''' </summary>
    Public noe_form As String
    Public date_form As String
    Public noe_filde As String
    ''' <summary>
    ''' Each form instance creates its own DataTable when it is constructed.
    ''' </summary>
    Dim dtsabt As New DataTable
    Dim i As Integer = 0
    ''' <summary>
    ''' Option Compare Text at the top of this file makes = and &lt; on strings here ignore case.
    ''' Comparisons in other files follow those files' own setting.
    ''' </summary>
    Dim s1, s2 As String
    Dim jostajo As Boolean

End Class
