' Declares a DotNetBar-based Windows form as a designer-generated partial class, with its controls
' and the state its other code uses. The constructor runs InitializeComponent and then points
' TextboxX_fensaro1 at TextboxX_chekad1. Dispose releases the designer's component container
' before the base form. The fields hold integer codes, counters, strings and DataTables, all
' starting at their default or empty values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The alias must be set after InitializeComponent, because TextboxX_chekad1 is declared
    ''' without New and stays Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The ceiling box (Sagf, سقف) is made as TextboxX_chekad1; the saves read it as
        ' TextboxX_fensaro1, calriro's designer name for it. One control under both names.
        TextboxX_fensaro1 = TextboxX_chekad1
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws.
        Try
            ' components can be Nothing when the form has no container-owned components, so it is
            ' checked before Dispose is called.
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
    ''' These WithEvents fields connect any Handles clauses to whichever instance is assigned, so
    ''' replacing a control moves its handlers to the new one.
    ''' </summary>
    Friend WithEvents ButtonX8 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn67 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' The constructor copies this instance into TextboxX_fensaro1, so replacing it later leaves
    ''' the other name on the old control.
    ''' </summary>
    Friend WithEvents TextboxX_chekad1 As fensaro.TextboxX_chekadAll
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ComboBoxEx5 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem18 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem19 As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBoxEx4 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem15 As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' These public codes start at 0, and outside code can set or read them directly.
    ''' </summary>
    Public code_h, code_g, code_k, code_m, code_t, code_t2 As Integer
    Public s1, s2 As String
    ''' <summary>
    ''' Each form instance gets its own empty DataTable here, so its rows and columns must be added
    ''' before use.
    ''' </summary>
    Dim dt1 As New DataTable
    ''' <summary>
    ''' noe starts at 0 and is public, so callers can set it before the form is used.
    ''' </summary>
    Public noe As Integer = 0
    Dim s As String
    Dim dtab As New DataTable
    ''' <summary>
    ''' dtSal is public and created empty, so callers can fill or read it through the form.
    ''' </summary>
    Public dtSal As New DataTable

    ''' <summary>
    ''' sabt_mode is a Byte, so it holds 0 to 255; it starts at 0.
    ''' </summary>
    Dim sabt_mode As Byte = 0
    Dim s_gfal As String

    ''' <summary>
    ''' All five counters start at 0 and are public for other code to update or read.
    ''' </summary>
    Public TedadKol, TedadMoein, TedadT1, TedadT2, TedadV2 As Integer

End Class
