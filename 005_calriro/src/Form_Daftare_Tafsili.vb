' Declares part of a Windows Form class: the designer control fields, disposal of the form's
' component container, and public integer and DataTable state that any code holding the form can
' read or change. The constructor builds the controls through InitializeComponent. Option Compare
' Text makes every string comparison in this file ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Daftare_Tafsili
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, and only if it was ever
            ' created.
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
    ''' WithEvents lets Handles clauses in other parts of this class bind to these controls' events.
    ''' </summary>
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel7 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox11 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox10 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox12 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ch3 As System.Windows.Forms.CheckBox
    Friend WithEvents ch2 As System.Windows.Forms.CheckBox
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox

    Public g As Integer
    Public k As Integer
    Public m As Integer
    Public t As Integer
    Public t2 As Integer
    ''' <summary>
    ''' noe is the only integer here given an explicit start value.
    ''' </summary>
    Public noe As Integer = 0
    ''' <summary>
    ''' Created with the form, so dtxeil starts as an empty table rather than Nothing.
    ''' </summary>
    Public dtxeil As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
