' Declares part of a Windows Forms form: its toolbar buttons, labels, text and combo boxes, check
' boxes and an open-file dialog, plus the fields that hold its state between event handlers. The
' constructor builds the controls, and Dispose frees the component container before handing off to
' the base form.
Imports fensaro
Imports DevComponents.DotNetBar
Imports System.ComponentModel
Imports combobox_chekad
Imports calriro
Imports chekad.modDeclare
Imports chekad.ModFunctionP
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so Handles clauses can attach to these controls; assigning a new control
    ''' to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Combobox_chekad1 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LDeh As DevComponents.DotNetBar.LabelX
    Friend WithEvents TDeh As fensaro.TextboxX_fensaroAll
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents کپیازماههایقبلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextboxX_chekad2 As System.Windows.Forms.TextBox

#Region "sar baste"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''' varialbs '''''''''''''''''''''''''''''''''''''''''''
    Dim s_code_p, s_name As String
    ''' <summary>
    ''' These tables are created with the form, so code can fill or clear them without checking for
    ''' Nothing.
    ''' </summary>
    Dim dt As New DataTable
    Dim dt_dg As New DataTable
    Dim noe As String
    Dim dt_p As New DataTable
    Dim name_karkarde_addi_rooz As String = ""
    ''' <summary>
    ''' The Public fields can be read and set by other code holding this form; the Integers start at
    ''' 0 and the Strings at Nothing unless given a value.
    ''' </summary>
    Public rdif, soton, insel As Integer
    Public aval_mah, akhar_mah As String

    Private count_mah As Integer

    Dim db_show As Boolean
    ''' <summary>
    ''' Starts False; only code that sets it changes later behaviour.
    ''' </summary>
    Dim SabtHogogBadonSanadMAhGAblEstekhdam As Boolean = False

    Public code_a, code_sh, code_b, code_da, code_dy As String
    Dim DateH As String = ""

    Dim nomayeshmab As Boolean = False
    Dim valGabli As Double

    Public code_p As String
    Public sum_moavag, id_max As Double
    Public date_sodor, date_ejra As String
    Public i As Integer

    Public date_sodorM, date_ejraM, olaviatM As String
    Public sh_hokmMoavage As String = ""
    Dim edit_mode As Boolean = False

    Dim NoeMohasebe As String

#End Region

    ''' <summary>
    ''' InitializeComponent creates the controls, so nothing may touch the WithEvents fields before
    ''' it returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' components stays Nothing when no container was created, so it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
