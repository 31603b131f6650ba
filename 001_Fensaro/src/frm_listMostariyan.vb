' Declares the designer half of a Windows Forms form: its text boxes, labels, check boxes, combo
' boxes and toolstrip buttons, plus a per-form DataTable. The constructor builds the controls
' through InitializeComponent, and Dispose releases the components container before the base Form
' cleans up. Option Compare Text makes string comparisons and Like in this file case-insensitive.
Option Compare Text

Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Json = Newtonsoft.Json.JsonConvert

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_ListMostariyan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures the base Form is still disposed if releasing the container
        ' throws.
        Try
            ' Disposing is False on the finalizer path, where managed components must not be
            ' touched; components stays Nothing if nothing was ever added to it.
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
    ''' WithEvents lets Handles clauses elsewhere in this partial class bind to these controls, and
    ''' assigning a new instance moves those handlers to it.
    ''' </summary>
    Friend WithEvents tt16 As System.Windows.Forms.TextBox
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tt17 As System.Windows.Forms.TextBox
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tt12 As TextboxX_fensaroAll
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents tt10 As System.Windows.Forms.TextBox
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TId As TextboxX_fensaroAll
    Friend WithEvents tt1 As TextboxX_fensaroAll
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tt7 As TextboxX_fensaroAll
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextboxX_fensaroAll2 As TextboxX_fensaroAll
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cc1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents C1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Starts empty with each form instance and is visible to all code in this class.
    ''' </summary>
    Dim dtab As New DataTable
#Region "other"
    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent runs, so it must come before any
    ''' other setup code.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

End Class
