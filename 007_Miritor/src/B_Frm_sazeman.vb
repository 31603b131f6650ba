' Partial form class holding the control fields, a few per-instance state fields, the constructor
' and the disposal logic. The constructor builds the layout first and then calls JoinTwinNames.
' Dispose releases the designer's component container before the base form tears itself down.
Imports DevComponents.DotNetBar
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports fensaro

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class B_Frm_sazeman
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so handler methods elsewhere in the class can bind to
    ''' its events with Handles clauses. Renaming a field here breaks those bindings.
    ''' </summary>
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll8 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll9 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ComboBox1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Combobox_chekad1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextboxX_chekadAll3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TCodeSazman As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LDeh As DevComponents.DotNetBar.LabelX
    Friend WithEvents TDeh As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' A single DataTable is created with each form instance and stays alive for the form's
    ''' lifetime.
    ''' </summary>
    Dim dt As New DataTable
    Dim s1 As String
    ''' <summary>
    ''' These public Integer fields start at 0 until other code assigns them, so 0 is
    ''' indistinguishable from a value that was never set.
    ''' </summary>
    Public code_t, code_m, code_k, code_g, code_t2, code_v1, code_v2 As Integer
    Dim s2 As String
    Public code_shobe As Integer
    ''' <summary>
    ''' Unlike the Integer codes above, these public String fields start as Nothing rather than an
    ''' empty string.
    ''' </summary>
    Public code_a, code_sh, code_b, code_da, code_dy As String

    Public Sub New()
        InitializeComponent()
        ' JoinTwinNames runs only after InitializeComponent has created and laid out the controls.
        JoinTwinNames()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, as during finalization, managed components are skipped and
            ' only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block lets the base form dispose even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
