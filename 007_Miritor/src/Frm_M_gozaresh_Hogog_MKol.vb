' Declares part of a Windows Forms window: its toolbar buttons, split buttons and menu items
' (several with Persian names), a Janus form adorner, a few private state fields and one DataSet1
' instance. The constructor builds the controls through InitializeComponent. Dispose frees the
' component container and then hands off to the base form's cleanup.
Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Data
Imports Janus.Windows.GridEX

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, handler methods with Handles clauses attach to them
    ''' automatically, and assigning a new control to a field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents editToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents فرمت1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فرمت3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton2 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents فرمت1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فرمت2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents یکپرسنلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents همهپرسنلبدوناضافهکاریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تسهیمبههمهدهیاریهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents یکپرسنلکارکناندائمیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents یکپرسنلA5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These three strings stay Nothing until some code assigns them, so any code that reads them
    ''' must allow for Nothing.
    ''' </summary>
    Private NameMazaya As String
    Private NameKoSorat As String
    Private NameTaahodat As String

    ''' <summary>
    ''' Starts as False, the default for a Boolean field.
    ''' </summary>
    Private chappayankarvakarayijodaa As Boolean

    ''' <summary>
    ''' Each form object gets its own DataSet1, created before the constructor body runs and shared
    ''' by every member of this class.
    ''' </summary>
    Private dshame As New DataSet1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing when no container was created, hence the check; disposing
            ' is False on the finalizer path, where managed objects are not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its handle and child controls even
            ' if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
