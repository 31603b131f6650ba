' Partial designer-side declaration of a Windows Form holding its disposal logic, some control
' fields, ten public integer fields and a private flag. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Kh_Fish
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees the base form is disposed even if disposing the component list
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TTel As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TColeMeli As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Public Integer fields start at 0 until assigned.
    ''' </summary>
    Public code_gb As Integer
    Public code_kb As Integer
    Public code_mb As Integer
    Public code_tb As Integer
    Public code_t2b As Integer


    Public code_gd As Integer
    Public code_kd As Integer
    Public code_md As Integer
    Public code_td As Integer
    Public code_t2d As Integer

    Private N As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control field is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
