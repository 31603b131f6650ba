' Declares the designer half of a Windows Forms form that holds its grid columns, custom text
' boxes, combo box, button and check box as WithEvents fields, plus integer and string fields for
' state. The constructor builds the controls, and Dispose releases the designer's component
' container before the base form tears down. The Public integer fields can be set from outside the
' class, and the private ones are used only within this partial class. None of the state fields
' are read or written in this file.
Imports calriro.Class_Fensaro
Imports calriro.usersetting
Imports calriro.clsSub_Form



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first, so the WithEvents fields are assigned and their
    ''' Handles-bound event handlers are attached before any later code in the constructor uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the form's own handle and child controls are still released.
        Try
            ' Managed components are disposed only when disposing is True; on the finalizer path
            ' (False) they may already be gone, and components stays Nothing if the designer never
            ' created it.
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
    ''' Because these are WithEvents, assigning a new control to the field moves any Handles-bound
    ''' handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents TextboxX_fensaroAll1 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll2 As Fensaro.TextboxX_fensaroAll
    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TextboxX_fensaroAll3 As Fensaro.TextboxX_fensaroAll
    ''' <summary>
    ''' The column fields are typed by cell kind: CheckBoxColumn fields give Boolean-style check
    ''' cells, TextBoxColumn fields give text cells.
    ''' </summary>
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonX8 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Ch1 As CheckBx.CheckBx

    ''' <summary>
    ''' Each form instance gets its own empty DataTable with no columns until code fills it.
    ''' </summary>
    Dim dt As New DataTable

    Dim s1 As String
    Dim s2 As String
    ''' <summary>
    ''' The Public integer fields start at 0, so any reader sees 0 until a caller assigns a value.
    ''' </summary>
    Public code_t2 As Integer
    Public code_t As Integer

    Public code_m As Integer
    Public code_k As Integer
    Public code_g As Integer
    Public code_v1 As Integer
    Public code_v2 As Integer
    Public code_m1 As Integer
    Public code_m2 As Integer
    Public code_m3 As Integer
    ''' <summary>
    ''' Starts as False for every new form instance.
    ''' </summary>
    Dim allow_tabChenge As Boolean

    ''' <summary>
    ''' Initialised to an empty string, so string operations on it work before it is first set; the
    ''' other String fields below start as Nothing.
    ''' </summary>
    Dim s_estekhdam As String = ""

    Dim IdEstekhdamCopy As String
    Dim IdKhososiyatCoy As String
    Dim salcopy As String
    Dim mahcopy As String
    Dim NametaahodatCopy As String
    Dim Noetaahodat As String
    Dim NametaahodatKoliCopy As String


    ''' <summary>
    ''' Like the other private strings here, this stays Nothing until assigned, so comparisons or
    ''' method calls on it must allow for that.
    ''' </summary>
    Dim NoetaahodatCopy As String
End Class
