' Declares a Windows form with a data grid of two text columns and one check box column, six
' custom text boxes, several labels and three buttons. The constructor calls InitializeComponent,
' and Dispose releases the component container before the base form cleans up. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_tarif_hasab_Ertebat_Vabaste
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextboxX_fensaro1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX_fensaro2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextboxX_fensaro3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX_fensaro4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextboxX_fensaro5 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX_fensaro6 As calriro.fensaroTexbox.TextboxX_fensaro

    ''' <summary>
    ''' These are public, so code outside the class can read or set them.
    ''' </summary>
    Public code_g, code_k, code_m, code_t, code_t2 As String
    Dim form_shown As Boolean
    Dim noe As Boolean
    Dim s1 As String
    ''' <summary>
    ''' Unlike the other flags, m starts as True.
    ''' </summary>
    Dim m As Boolean = True


    Dim biginedit As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' This is skipped when disposing is False or when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
