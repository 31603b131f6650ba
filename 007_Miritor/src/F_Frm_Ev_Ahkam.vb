' Builds the form's controls at construction and releases the designer's component container on
' disposal. Tool strip buttons, a split button, menu items and a separator are declared WithEvents
' so handlers can attach through Handles clauses. Form-level fields hold a flag, a row index,
' strings, a decimal and a data table.
Imports System.Data.SqlClient
Imports Fensaro

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates the controls, so any setup that touches them must come after
    ''' this call.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' On the finalizer path disposing is False, so managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents کارکنانآتشنشانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کارکناندهیاریفرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فرمتدهیارومسئولمالی2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فرمتمسئولمالیدائمی2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSplitButton3 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents فرمت1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents خدماتکشوریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents قانونخاصToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents قانونکارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کارمعینمشخصToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents نظامهماهنگپرداختToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Public, so code outside this class can read or set these values.
    ''' </summary>
    Public new_hokm As Boolean
    Dim row As Integer
    Dim s1, s2, s3, s4 As String
    Public code_a, code_sh1, code_b, code_da, code_dy As String
    Dim saat_roz As Decimal
    ''' <summary>
    ''' Initialized at its declaration, so dt is not Nothing by the time the constructor body runs.
    ''' </summary>
    Dim dt As DataTable = New DataTable
    Dim code_ph As String
    Dim code_Sh As String
    Dim DateSodor As String
    Dim dateEjra As String
End Class
