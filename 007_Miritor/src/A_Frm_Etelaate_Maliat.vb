' Declares the designer-managed half of a Windows Forms window: it holds the control fields, tears
' down the component container when the form is disposed, and keeps per-instance values that the
' rest of the partial class shares. The constructor builds every control first and only then calls
' JoinTwinNames, so that call runs against fully created controls. The public code fields are open
' for callers to set before the form is used.
Imports fensaro
Imports DevComponents
Imports combobox_chekad

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs, and the window handle is released,
        ' even if disposing the container throws.
        Try
            ' disposing is False when the call comes from the finalizer, and managed objects such
            ' as the container must then be left alone; components stays Nothing when the designer
            ' created nothing for it to track.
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
    ''' Because these are WithEvents fields, assigning a control in InitializeComponent attaches any
    ''' Handles clauses written for it, and reassigning a field detaches them from the old control.
    ''' </summary>
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll8 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll10 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll9 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll11 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll13 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll14 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll16 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll15 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll17 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll20 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll19 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll18 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll24 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll23 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll22 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll21 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll25 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll4 As fensaro.TextboxX_fensaroAll
    ''' <summary>
    ''' Grid column fields; Column9 is the only checkbox column among them, and the rest hold text.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll26 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll27 As fensaro.TextboxX_fensaroAll
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LDeh As DevComponents.DotNetBar.LabelX
    Friend WithEvents TDeh As fensaro.TextboxX_fensaroAll
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Public, so callers can set it from outside; it reads 0 until something assigns it.
    ''' </summary>
    Public code_sazeman As Integer
    ''' <summary>
    ''' One As clause covers the whole list, so all four names are Integer and start at 0.
    ''' </summary>
    Dim code_s_makhfi, code_s_maliati, code_s_goroh, code_s_raste As Integer
    Dim tarikh_gable_update As String
    ''' <summary>
    ''' Each form instance gets its own empty table, created by the field initializer before the
    ''' constructor body runs.
    ''' </summary>
    Dim dt As New DataTable
    Dim s1 As String
    Dim shoro As String = ""
    ''' <summary>
    ''' The As String clause applies to all five names; each starts as Nothing, so code that reads
    ''' them before a caller assigns them must allow for that.
    ''' </summary>
    Public code_a, code_sh, code_b, code_da, code_dy As String

    ''' <summary>
    ''' InitializeComponent must come first so the WithEvents fields already hold live controls
    ''' before JoinTwinNames or any later step touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        JoinTwinNames()
    End Sub

End Class
