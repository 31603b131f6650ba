Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Budget_Pishnahadi_Hazine_JariShora1401
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and wires every control declared below. Until it runs those
    ''' fields are Nothing, so any setup that touches them has to come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if releasing the container throws; otherwise
        ' the form's window handle and base resources would be left behind.
        Try
            ' components is Nothing when the form holds no non-control components. When disposing
            ' is False the call comes from the finalizer, where other managed objects must not be
            ' touched, so the container is released only on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents برآوردهزینههایعمرانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتبودجهپیشنهادیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Dim at class level makes these fields Private. Every part of this partial class can see
    ''' them, but nothing outside the form can.
    ''' </summary>
    Dim s As String = ""
    Dim sal As Integer = 0 'سال جاری
    ''' <summary>
    ''' Class-level Booleans start as False until code sets them, and Integers start as 0 unless
    ''' given a value.
    ''' </summary>
    Dim sal_gagl As Boolean 'برای تایید سال قبل از مالی
    Dim sal_magabl As Boolean 'برای تایید سال مقابل مالی
    Dim code_sal_gabl As Integer = 0 'برای ضبط کد سال قبل از مالی
    Dim code_sal_magabl As Integer = 0 'برای ضبط کد سال مقابل مالی
    Dim sabt_form As Boolean 'برای نگهداری حالت فرم از نظر اضافه کردن یا تغیر یک چرخه تولید
    Dim flag As Boolean
    Dim i As Integer = 0
    ''' <summary>
    ''' Unlike s, s1 and s2 have no initializer and start as Nothing, so calling a String method on
    ''' them before they are assigned raises a NullReferenceException.
    ''' </summary>
    Dim s1 As String
    Dim s2 As String
    Dim jostajo As Boolean

End Class
