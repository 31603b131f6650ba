' Declares the designer-managed half of a Windows Forms form: its grid columns, labels, buttons
' and text boxes, a few state flags and strings, and teardown of its component container. The
' constructor runs InitializeComponent so these control fields are built before the form is used.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_tarif_hasab_Ertebat_Vabaste1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, as on the finalizer path, managed components are left
            ' alone; a Nothing container is skipped.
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
    ''' WithEvents lets handlers declared with Handles attach to these controls automatically.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextboxX_chekad1 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekad2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextboxX_chekad3 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekad4 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextboxX_chekad5 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekad6 As fensaro.TextboxX_chekadAll

    ''' <summary>
    ''' These are Public so other code can set them from outside the form; each starts as Nothing.
    ''' </summary>
    Public code_g As String, code_k As String, code_m As String, code_t As String, code_t2 As String
    Dim form_shown As Boolean
    Dim noe As Boolean
    Dim s1 As String
    ''' <summary>
    ''' Only m starts True; the other Boolean flags start False by default.
    ''' </summary>
    Dim m As Boolean = True
    Dim biginedit As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
