' Declares the designer half of a Windows Forms dialog: a constructor, disposal of the component
' container, the toolbar, label, text box, combo box and check box controls, and plain String and
' Double fields. The constructor builds the controls through InitializeComponent. The WithEvents
' fields let event handlers elsewhere in the partial class bind with Handles clauses. The trailing
' fields hold per-instance state that other members of the class can read and write.
Imports calriro.dataSet_acc
Imports ExcelApp = Microsoft.Office.Interop.Excel


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class G_Frm_M_ListBime2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and lays out every control field, so any code that touches a
    ''' control must run after this call or it will find Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still releases its handle even if disposing
        ' the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone.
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
    ''' WithEvents lets Handles clauses attach automatically, and assigning a different control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_fensaroAll2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LDeh As DevComponents.DotNetBar.LabelX
    Friend WithEvents TDeh As fensaro.TextboxX_fensaroAll
    Friend WithEvents ChAll As System.Windows.Forms.CheckBox
    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro

    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents te2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents te1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' These public strings start as Nothing until some code assigns them.
    ''' </summary>
    Public code_karkah, code_a, code_sh, code_b, code_da, code_dy As String
    ''' <summary>
    ''' Field initializers run before the constructor body, so this dataset exists before
    ''' InitializeComponent runs.
    ''' </summary>
    Dim DataSetBime As New calriro.DataSetBime
    ''' <summary>
    ''' This starts as an empty string, while the strings on the next line start as Nothing.
    ''' </summary>
    Dim tahiyeNamedy As String = ""
    Dim ShKarkah, NameKarfarma, Adreess, name_shobe As String
    ''' <summary>
    ''' Double fields start at 0 until assigned.
    ''' </summary>
    Dim Sbimekarkar, SbimeKarfarma, Sbimebikari As Double
    Dim tadatadmard, tadadzan, jammazamazamashmolbadastmozd As Double

End Class
