' Holds the designer-side half of a Windows Forms form: the toolbar buttons, labels, text boxes,
' combo boxes and check boxes it hosts, public string fields that other code can fill in, and
' private text and integer fields for the form's working values. The constructor builds the
' controls, and the Dispose override releases the component container before the base form cleans
' up.
Imports Microsoft.Office.Interop

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class G_Frm_M_ListMaliyat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form disposal run even if releasing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing is True), and
            ' only if it was ever created; otherwise the field is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents CheckBox4 As CheckBx.CheckBx
    Friend WithEvents LDeh As DevComponents.DotNetBar.LabelX
    Friend WithEvents TDeh As fensaro.TextboxX_fensaroAll
    Friend WithEvents ChAll As System.Windows.Forms.CheckBox
    Friend WithEvents Combobox_chekad1 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBx1 As CheckBx.CheckBx

    ''' <summary>
    ''' These are public so a caller can set them on the instance before showing the form; until set
    ''' they are Nothing, not empty strings.
    ''' </summary>
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String

    ''' <summary>
    ''' Only this string starts as an empty string; the other private strings start as Nothing and
    ''' the integers as zero.
    ''' </summary>
    Private tahiyeNamedy As String = ""
    Private ShKarkah As String
    Private NameKarfarma As String
    Private Adreess As String
    Private name_shobe As String
    Private Sbimekarkar As Integer
    Private SbimeKarfarma As Integer
    Private Sbimebikari As Integer
    Private tadatadmard As Integer
    Private tadadzan As Integer
    Private jammazamazamashmolbadastmozd As Integer

    ''' <summary>
    ''' InitializeComponent must run first, so every control field above exists before any other
    ''' code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
