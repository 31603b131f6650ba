' Holds the designer-side half of a Windows Forms form: it declares the menu items, toolbar
' buttons, grid columns, text boxes and panels as WithEvents fields, plus the form-level state
' shared by the form's other code. The constructor builds the controls through InitializeComponent
' and then points two extra names at text boxes it created, and Dispose releases the designer's
' component container. Option Compare Text makes every "=", "<>", "<" and Like on strings in this
' file compare by text order rather than binary code. So "ABC" = "abc" is True here.
Option Compare Text
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports mivirel.anbar_gozaresh
Imports Newtonsoft.Json
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is WithEvents so that handler methods declared with Handles clauses
    ''' attach to it. Assigning a different object to one of these fields moves those handlers to
    ''' the new object.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Identifiers written in non-Latin letters are legal Visual Basic names and are used exactly
    ''' as declared wherever the form refers to these items.
    ''' </summary>
    Friend WithEvents دفترحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The grid's columns are declared below: Column3 and Column9 are checkbox columns, so their
    ''' cell values are Boolean, while all the others hold text.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents مشخصاتچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعریفدستهچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' TextBoxX2, TextboxX_fensaro1 and TextboxX_fensaro2 share this custom text box type, unlike
    ''' the DevComponents TextBoxX fields and the plain TextBox fields t_d_s, t_d_t, TextBox6 and
    ''' TextBox7.
    ''' </summary>
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents سندهزینهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t_d_s As System.Windows.Forms.TextBox
    Friend WithEvents t_d_t As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents عطفToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupPanel5 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents رسیدچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تائیدیهچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سندToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents مروردستهچکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupPanel7 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents TextBoxX4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents صورتمجلسToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سندهزینهغیرقطعیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents دستورپرداختToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents کپیمبلغاختلافبهبدهکارسطرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کپیمبلغاختلافبهبستانکارسطرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Despite its name, TextBoxX1 is a RichTextBox, not a DevComponents TextBoxX, so code using it
    ''' gets the RichTextBox members.
    ''' </summary>
    Friend WithEvents TextBoxX1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_fensaro1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' OpenFileDialog1 only returns the path the user picks. Whatever reads that file does so
    ''' outside the dialog.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فیشحقوقToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextboxX_fensaro2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The fields below start at their type defaults when no initializer is given: 0 for Integer
    ''' and Decimal, False for Boolean, Nothing for String.
    ''' </summary>
    Dim id As Integer
    Public FrmName As String = ""
    ''' <summary>
    ''' k, m, i, j, noe, dtab2, dtab3, NameHesab, s3, tager_shomare, chek and the Copy flags are
    ''' Public, so code outside the form can set them before or while it is shown.
    ''' </summary>
    Public k As Integer, m As Integer
    ''' <summary>
    ''' A new Encrypt instance is created for each form instance, when the form is constructed.
    ''' </summary>
    Dim Encryptor As New Encrypt
    Dim NomayeshSotonNameHesabDarSanad As Boolean = False
    Dim insertRowTest As Boolean
    Dim moshahedehame As Boolean
    Dim barasi As Boolean = False
    Dim tayid As Boolean = False
    Dim sh As Boolean, sh_phish As Boolean, NMVariz As Boolean
    Public CopySharhKoli As Boolean, CopyNameHesab As Boolean, CopySharhAsRadifGabl As Boolean
    Dim formatDarkhastKharid As Integer = 0, formatDarkhastSanad As Integer = 0, nomayeshmab As Boolean = False
    ''' <summary>
    ''' Each DataTable here and on the later lines is created with the form, so it is never Nothing,
    ''' but it starts with no columns or rows until the form's code fills it.
    ''' </summary>
    Dim dtab_k As New DataTable, dtab_d As New DataTable
    ''' <summary>
    ''' SabtKonandeh and Creator start as "", while NameHesab, s3, mh and ch start as Nothing. A
    ''' test such as Is Nothing behaves differently for the two groups.
    ''' </summary>
    Public SabtKonandeh As String = "", Creator As String = ""
    Dim mh As String, ch As String
    ''' <summary>
    ''' mab is Decimal, so sums kept in it avoid the rounding of Double.
    ''' </summary>
    Dim m_r As Integer, m_c As Integer, mab As Decimal
    Dim sh_shek As String = ""
    Public i As Integer, j As Integer, noe As Integer = 0
    Public dtab2 As New DataTable, dtab3 As New DataTable, NameHesab As String, s3 As String
    Dim edite_vabste As Boolean = False
    Public tager_shomare As Integer
    Public chek As Boolean
    Dim dtFormatSanadhazine As New DataTable
    Dim ChapDarvaghSanadHazine As Integer
    ''' <summary>
    ''' r starts as DialogResult.None, whose value is 0, until a dialog result is stored in it.
    ''' </summary>
    Private r As Windows.Forms.DialogResult

    ''' <summary>
    ''' InitializeComponent must run first: the designer fields stay Nothing until it creates the
    ''' controls, so aliasing them any earlier would store Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The code also names the voucher's reference box TextboxX_chekad1 and the amount box shown
        ' over the grid TextboxX_chekad2.
        TextboxX_chekad1 = TextboxX_fensaro1
        ' The alias copies what the field holds at this moment. If TextboxX_fensaro2 were later
        ' assigned another control, TextboxX_chekad2 would still refer to the first one.
        TextboxX_chekad2 = TextboxX_fensaro2
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form's Dispose runs even if disposing the component
        ' container throws.
        Try
            ' components is only disposed when disposing is True, meaning Dispose was called from
            ' code, and when the designer created a container. With disposing False only the base
            ' cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call tears down the form's child controls and window handle, so it must run
            ' last and exactly once per Dispose call.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
