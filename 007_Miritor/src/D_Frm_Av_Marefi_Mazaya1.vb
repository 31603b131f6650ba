' Declares the fields and teardown of a Windows Forms form: grid columns, a button and a checkbox,
' plus working state such as a DataTable, several public integer codes and private string fields.
' The constructor builds the controls through InitializeComponent and only then calls
' JoinTwinNames. Dispose releases the designer component container before handing off to the base
' form.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports fensaro

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared WithEvents so that handlers elsewhere in this partial class can attach with Handles
    ''' clauses, and Friend so other code in the same assembly can reach them.
    ''' </summary>
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonX8 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Ch1 As CheckBx.CheckBx

    ''' <summary>
    ''' Created when the instance is built, before the constructor body runs, so it already exists
    ''' when any instance method first reads it.
    ''' </summary>
    Dim dt As New DataTable
    Dim s1 As String
    Dim s2 As String

    ''' <summary>
    ''' These public Integer fields start at zero and can be set from outside the form through any
    ''' reference to it.
    ''' </summary>
    Public code_t2 As Integer
    Public code_t As Integer
    Public code_m As Integer
    Public code_k As Integer
    Public code_g As Integer
    Public code_v1 As Integer
    Public code_v2 As Integer
    Public code_m1 As Integer
    Public code_m2 As Integer
    Public code_m3 As Integer
    ''' <summary>
    ''' Starts as False, the Boolean default, until some code assigns it.
    ''' </summary>
    Dim allow_tabChenge As Boolean
    Dim s_estekhdam As String = ""

    ''' <summary>
    ''' These private strings stay Nothing until assigned, so code that reads them must allow for
    ''' that case.
    ''' </summary>
    Private IdEstekhdamCopy As String
    Private IdKhososiyatCoy As String
    Private salcopy As String
    Private mahcopy As String
    Private NameMAzayaCopy As String
    Private NoeMazaya As String
    Private NameMAzayaKoliCopy As String
    Private NoeMazayaCopy As String

    Public Sub New()
        InitializeComponent()
        ' Called after InitializeComponent so that the controls and columns created there already
        ' exist when it runs.
        JoinTwinNames()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only an explicit Dispose call (disposing True) releases the container's components;
            ' a finalizer call skips managed objects, which may already have been collected.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in the Finally block so the base form is disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
