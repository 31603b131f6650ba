' Declares the controls and per-instance state of a Windows Forms form, whose designer part builds
' a panel of custom text boxes with labels, a BindingNavigator toolbar, a DataGridView, a ListBox,
' a context menu of Persian-captioned items and a status strip. Every WithEvents control field
' stays Nothing until the constructor runs InitializeComponent, so the constructor links the extra
' box fields only after that call. The remaining fields hold working values such as three
' DataTables, format numbers and copy flags, and other code can set the Public ones on a form
' instance. Dispose releases the designer's component container before handing off to the base
' Form.
Imports System.Data.OleDb
Imports System.Math
Imports System.Security.Cryptography
Imports calriro.clas_acc
Imports calriro.clas_gozaresh
Imports calriro.Class_jadval
Imports calriro.fensaroTexbox
Imports System.Data.SqlClient
Imports calriro.ClassSetting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls, and
    ''' assigning a different object to one of these fields moves its handlers to that object.
    ''' </summary>
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TextBox3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBox1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupPanel3 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents تToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دفترحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t_d_s As System.Windows.Forms.TextBox
    Friend WithEvents t_d_t As System.Windows.Forms.TextBox
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فرمخروجكالاياجنسازانبارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents برگدرخواستازانبارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents صورتمجلسToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents استعلامبهاءToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سندهزینهقطعیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فرمتنخواهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گـواهيانجامكـارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گواهیکارگریToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents صورتجلسهمصرفToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private id As Integer
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string comparisons on it work before any
    ''' caller sets it; RSanad and noe likewise start at zero.
    ''' </summary>
    Public FrmName As String = ""
    Public RSanad As Integer = 0
    Public k As Integer
    Public m As Integer
    ''' <summary>
    ''' Each form instance gets its own Encrypt object, created by the field initializer before the
    ''' rest of the constructor body runs.
    ''' </summary>
    Private Encryptor As Encrypt = New Encrypt()
    Private formatgabzanbar As Integer
    Private formatsoratmajles As Integer
    Private formatDarkhastKharid As Integer
    Private copysharhkoliSoratrize As Boolean
    Private sh As Boolean
    Private sh_phish As Boolean
    Public CopySharhKoli As Boolean
    Public CopyNameHesab As Boolean
    ''' <summary>
    ''' The three tables start empty rather than Nothing, so code can read their Rows and Columns
    ''' without a null check, and each form instance owns its own set.
    ''' </summary>
    Private dtab_k As DataTable = New DataTable()
    Private dtab_d As DataTable = New DataTable()
    Private dtab_s As DataTable = New DataTable()
    Public g1 As Integer
    Public k1 As Integer
    Public m1 As Integer
    Public t1 As Integer
    Public t2 As Integer
    Public code_m1 As Integer
    Public code_m2 As Integer
    Public code_m3 As Integer
    Public code_goroh As Integer
    Public code_zirgoroh As Integer
    Private copy_code_s As Integer
    Private copy_r As String
    Public date_sanad As String
    Public Shomare_sanad As String
    Public CodeHpay As String
    Public gpay As String
    Public kpay As String
    Public mpay As String
    Public t1pay As String
    Public t2pay As String
    Public SumMabpay As String
    Private mh As String
    Private ch As String
    Private m_r As Integer
    Private m_c As Integer
    Private mab As Decimal
    Private sh_shek As String = ""
    Public i As Integer
    Public j As Integer
    Public noe As Integer = 0
    ''' <summary>
    ''' These are Public and start as empty tables per instance, so outside code can fill or replace
    ''' them before the form reads them.
    ''' </summary>
    Public dtab2 As DataTable = New DataTable()
    Public dtab3 As DataTable = New DataTable()
    Public NameHesab As String
    Public s3 As String
    ''' <summary>
    ''' Starts False and is Private, so only code in this class can change it.
    ''' </summary>
    Private edite_vabste As Boolean = False
    Public tager_shomare As Integer
    Public chek As Boolean

    Public Sub New()
        InitializeComponent()
        ' The code names the totals boxes TextboxX_chekad1, 3 and 4 as well.
        TextboxX_chekad1 = TextboxX_fensaro1
        ' These assignments must stay after InitializeComponent. Before that call the right-hand
        ' fields are still Nothing, so the aliases would stay Nothing even after the controls were
        ' created.
        TextboxX_chekad3 = TextboxX_fensaro3
        TextboxX_chekad4 = TextboxX_fensaro4
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form dispose run even if disposing the component container
        ' throws.
        Try
            ' disposing is True only on an explicit Dispose call, not during finalization, so
            ' managed components are released only then, and AndAlso keeps components.Dispose from
            ' running on a Nothing container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on both the disposing and finalizing paths, so the Form's own handle and
            ' resources are always passed to the base cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
