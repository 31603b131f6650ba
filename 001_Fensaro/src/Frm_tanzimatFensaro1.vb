' Declares the designer-managed half of a Windows Forms window: the fields for its panels,
' buttons, labels, text boxes, combo box, binding navigator, open-file dialog and many check
' boxes, plus its constructor and disposal logic. The constructor calls InitializeComponent, and
' Dispose releases the components container before handing off to the base Form. Option Compare
' Text makes string comparisons written with VB operators such as = and Like in this file
' case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports System.IO.Path

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_tanzimatFensaro1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One Encrypt instance is created for each form instance when the form is constructed, before
    ''' the constructor body runs, and lives as long as the form.
    ''' </summary>
    Dim Encryptor As New Encrypt
    ''' <summary>
    ''' Holds Nothing until code assigns an array, so reading its Length before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim byte_arry() As Byte

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components container
        ' throws, so the base Form's own cleanup is never skipped.
        Try
            ' Managed components are released only on an explicit Dispose call, where disposing is
            ' True, and only when a container was created; on the finalizer path this step is
            ' skipped.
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
    ''' WithEvents makes any method with a Handles clause for one of these controls attach
    ''' automatically whenever the field is assigned, and detach when it is reassigned.
    ''' </summary>
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cch1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TextboxX_fensaroAll2 As System.Windows.Forms.TextBox
    Friend WithEvents TextboxX_fensaroAll1 As System.Windows.Forms.TextBox
    Friend WithEvents TIdk As System.Windows.Forms.TextBox
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' tk, t3 and t2 use the project's TextboxX_fensaroAll type, whereas TextboxX_fensaroAll1 and
    ''' TextboxX_fensaroAll2 above are plain TextBox controls.
    ''' </summary>
    Friend WithEvents tk As TextboxX_fensaroAll
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents t3 As TextboxX_fensaroAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t2 As TextboxX_fensaroAll
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents C7 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents C6 As System.Windows.Forms.CheckBox
    Friend WithEvents c4 As System.Windows.Forms.CheckBox
    Friend WithEvents c3 As System.Windows.Forms.CheckBox
    Friend WithEvents c1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox

End Class
