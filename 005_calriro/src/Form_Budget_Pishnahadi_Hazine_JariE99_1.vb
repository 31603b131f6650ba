Option Compare Text

Imports Janus.Windows.GridEX
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Budget_Pishnahadi_Hazine_JariE99_1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim fields are Private to this form and keep their values between event handlers
    ''' for the life of the form instance.
    ''' </summary>
    Dim s As String = ""
    Dim sal As Integer = 0
    ''' <summary>
    ''' These Boolean fields start as False until code sets them.
    ''' </summary>
    Dim sal_gagl As Boolean
    Dim sal_magabl As Boolean
    ''' <summary>
    ''' Both codes start at 0 and share one declaration line. Each keeps the Integer type.
    ''' </summary>
    Dim code_sal_gabl As Integer = 0, code_sal_magabl As Integer = 0
    Dim sabt_form As Boolean
    Dim flag As Boolean
    ''' <summary>
    ''' This counter is a form-level field rather than a local one, so its value carries over from
    ''' one method call to the next.
    ''' </summary>
    Dim i As Integer = 0
    ''' <summary>
    ''' Unlike s, these two start as Nothing, so string operations on them before assignment can
    ''' fail.
    ''' </summary>
    Dim s1, s2 As String
    Dim jostajo As Boolean

    ''' <summary>
    ''' InitializeComponent must run before any other code in the constructor, because every control
    ''' field below is Nothing until it creates and assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form always releases its own handle and child
        ' controls, even if disposing the component container throws.
        Try
            ' components stays Nothing when the designer added no non-control components, so the
            ' check avoids a null reference. When disposing is False the call comes from a
            ' finalizer, and managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
