' Declares the controls and state of a Windows Forms form: standalone hh_ta and mm_ta text boxes,
' three sets of text boxes suffixed rooz, saat and dagige (prefixed mande, zakhire and sagf),
' labels, group panels and grid text columns. It also holds public fields that outside code can
' read or set. The constructor builds the controls through InitializeComponent, and Dispose
' releases the designer's component container before the base form.
Imports System.Data.OleDb
Imports calriro.The_acc_sanads
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these text boxes with Handles clauses; the field
    ''' stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents hh_ta As fensaro.TextboxX_chekadAll
    Friend WithEvents mm_ta As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents mande_saat As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents mande_rooz As fensaro.TextboxX_chekadAll
    Friend WithEvents mande_dagige As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents zakhire_rooz As fensaro.TextboxX_chekadAll
    Friend WithEvents zakhire_saat As fensaro.TextboxX_chekadAll
    Friend WithEvents zakhire_dagige As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents sagf_rooz As fensaro.TextboxX_chekadAll
    Friend WithEvents sagf_saat As fensaro.TextboxX_chekadAll
    Friend WithEvents sagf_dagige As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' Public, so any code holding the form can set these before showing it; the Integers start at
    ''' 0 and the Strings at Nothing until assigned.
    ''' </summary>
    Public code_morakhasi, code_khososiat As Integer
    Public sh_hokm, mabna As String
    ''' <summary>
    ''' Each form instance gets its own empty DataTable, created when the field initializers run.
    ''' </summary>
    Dim dt As New DataTable
    Dim s As String
    Public code_estekhdam_girande As Integer

    ''' <summary>
    ''' InitializeComponent must run first; before it, every control field is Nothing and touching
    ''' one throws.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, managed components are left alone; components may also be
            ' Nothing if the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
