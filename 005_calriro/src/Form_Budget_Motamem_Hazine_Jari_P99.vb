' Partial class of a Windows Forms form that declares its menu items, toolbar button, grid columns
' and a few private state fields, releases its component container on disposal, and builds its
' controls in the constructor. Option Compare Text makes the =, <>, < and Like string comparisons
' in this file case-insensitive.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Budget_Motamem_Hazine_Jari_p99
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form's Dispose still runs if releasing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone and only the base cleanup runs.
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
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents برآوردهزینههایعمرانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتبودجهپیشنهادیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column11 is the one button column here; its clicks arrive through the owning grid's cell
    ''' events rather than an event of its own.
    ''' </summary>
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Only sal and i get explicit starting values of zero; the Booleans start False and the
    ''' strings start as Nothing.
    ''' </summary>
    Dim sal As Integer = 0
    Dim sal_gagl As Boolean
    Dim sal_magabl As Boolean

    Dim sabt_form As Boolean
    Dim flag As Boolean
    Dim i As Integer = 0
    Dim s1 As String
    Dim s2 As String
    Dim jostajo As Boolean

    ''' <summary>
    ''' The WithEvents fields stay Nothing until InitializeComponent assigns them, so any code that
    ''' uses them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
