' Declares a Windows form's per-instance state fields, builds its controls on construction,
' releases its component container on disposal, and holds four menu items declared WithEvents so
' their events can be handled.
Imports DevComponents.DotNetBar
Imports calriro.clas_acc_salart
Imports fensaro
Imports chekad.edari_tanzimat
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form

	Dim s_code_p As String
	Dim s_name As String
	''' <summary>
	''' Both tables are created with each form instance, so they start empty rather than Nothing.
	''' </summary>
	Dim dt As New DataTable
	Dim dt_dg As New DataTable
	Dim noe As String
	Dim dt_p As New DataTable
	Dim name_karkarde_addi_rooz As String = ""
	''' <summary>
	''' Public, so code outside the form can read or set these counters directly.
	''' </summary>
	Public rdif, soton, insel As Integer
	Public aval_mah, akhar_mah, date_sodor, date_ejra As String
	Dim count_mah As Integer
    Dim sh_hokm As String
    Dim olaviat As Integer
	Dim magdar_alalhasab As Double
    Dim magdar_pay_alalhasab As Double
    Dim noe_pay_alalhasab As Boolean
    Dim ediet_aval As Boolean
	Dim insert_aval As Boolean
	Public sum_moavag As Double
	Public id_max As Double
	Public i As Integer
	Public code_p As String
	Dim edit_mode As Boolean = False
	Dim code_personel As String = ""

    ''' <summary>
    ''' InitializeComponent runs here so the controls exist before the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' container throws.
        Try
            ' The container is touched only when disposing is True, and only if it is not Nothing.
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
    ''' WithEvents lets Handles clauses attach handlers to these menu items' events.
    ''' </summary>
    Friend WithEvents تعریفکسوراتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفتعهداتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents احکامپرسنلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اطلاعاتپرسنلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
