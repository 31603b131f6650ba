' Designer-side setup of a Windows form: the constructor builds the form through
' InitializeComponent, and Dispose releases the designer component container before the base form
' cleans up. The class also declares the form's button and toolbar-button fields, public integer
' fields and a DataTable held for the form's lifetime.
Imports System.Data.OleDb
Imports System.Data.ProviderBase
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports fensaro.modMain
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components may be Nothing, and it is released only on an explicit Dispose, not
            ' during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base Form still disposes even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton

    Dim dtp As New amar
    ''' <summary>
    ''' These fields start at zero and, being Public, can be set from outside the form.
    ''' </summary>
    Public code_g As Integer
    Public code_k As Integer
    Public code_m As Integer
    Public code_t As Integer
    Public code_t2 As Integer
    Public code_ga As Integer
    Public code_ka As Integer
    Public code_ma As Integer
    Public code_ta As Integer
    Public code_t2a As Integer
    Dim sal As Integer

    ''' <summary>
    ''' Created once per form instance, so rows stay until it is cleared.
    ''' </summary>
    Dim table As New DataTable

End Class
