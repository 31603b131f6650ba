' Declares the designer-managed controls and fields of a Windows form and handles its disposal.
' The constructor builds the controls, then points two field names at controls created under other
' names. Because the aliasing reads controls that InitializeComponent creates, the constructor
' must run InitializeComponent before it.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports calriroount
Imports fensaro
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class D_Frm_Av_mazaya_Mohasebat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's disposal run even if disposing the component container
        ' throws.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched;
            ' components stays Nothing when the form holds no non-control components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonX_zarb As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX_jam As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX_menha As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX_tagsim As DevComponents.DotNetBar.ButtonX
    Friend WithEvents bozorgtarB As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBoxX16 As fensaro.TextboxX_fensaroAll
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextboxX_fensaroAll2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX

#Region "Variables"
    Public result As String
    Public frm_name As String
    ''' <summary>
    ''' Each form instance gets its own empty table, so nothing carries over between instances.
    ''' </summary>
    Dim dt As New System.Data.DataTable
    Public code_estakhdam As Integer
    Public code_khososiat As Integer
    ''' <summary>
    ''' VB array bounds give the upper index, so s has 501 slots, 0 through 500.
    ''' </summary>
    Dim s(500) As String
    Dim m1 As String
    Dim m2 As String
    Dim s1 As String
    Dim s2 As String
    Dim ss As String
#End Region

    ''' <summary>
    ''' The aliases must follow InitializeComponent, since before it the source controls are Nothing
    ''' and both fields would stay Nothing; being WithEvents fields, any Handles clauses on them
    ''' attach to the assigned controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The name filter is made as TextboxX_chekadAll1 (its TextChanged reruns onvan_select);
        ' onvan_select and the reset read it as TextboxX_fensaroAll1. One control under both names.
        TextboxX_fensaroAll1 = TextboxX_chekadAll1
        ' The employment type box is made as TextboxX_chekadAll2; the element forms fill it as
        ' TextboxX_fensaroAll2 before they show this form.
        TextboxX_fensaroAll2 = TextboxX_chekadAll2
    End Sub

End Class
