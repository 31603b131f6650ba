' Declares part of a Windows Forms form: the designer-style disposal of its component container,
' the grid columns it can handle events for, and table, flag and string fields that other code can
' read or set. Dispose frees the container only on an explicit dispose, then always passes control
' to the base form.
Imports Miritor.M_ModulFunction
Imports Miritor.M_Public_Var
Imports System.Data.SqlClient
Imports Fensaro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class M_Frm_As_Asnad_Riz
    Inherits System.Windows.Forms.Form

    'Form override dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's Dispose run even if disposing the container throws.
        Try
            ' A false disposing means a finalizer call, where managed objects must not be touched;
            ' components is Nothing when nothing was added to it.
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
    ''' WithEvents lets Handles clauses attach handlers to these columns' events.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public, so code outside the form can read or replace this table.
    ''' </summary>
    Public dt_r As New DataTable
    Public testsabtk As Boolean = False
    Dim dt As New DataTable
    ''' <summary>
    ''' Without an initializer this Boolean starts as False.
    ''' </summary>
    Dim lode_aval As Boolean
    ''' <summary>
    ''' All six strings start as Nothing, not an empty string, until something assigns them.
    ''' </summary>
    Public code_a, code_sh, code_b, code_da, code_dy, noe_atf As String

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist before anything else uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
