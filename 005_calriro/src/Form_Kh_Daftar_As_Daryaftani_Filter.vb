' Declares the controls of a Windows Forms dialog and the public fields it shares with other code:
' text boxes with their labels, string fields for conditions, and integer fields mostly in pairs
' ending in 1 and 2. Option Compare Text makes string comparisons written in this file ignore
' case.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Kh_Daftar_As_Daryaftani_Filter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor's only step is InitializeComponent, and the control fields hold Nothing
    ''' until they are assigned, so nothing should read them before that.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even when disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched, and components may be Nothing.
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
    ''' WithEvents means that assigning a new control to this field moves any Handles-clause event
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents t3 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t4 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t7 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t2 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX29 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ts As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t59 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t58 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX30 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t60 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t61 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX37 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX36 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' These four fields are DotNetBar TextBoxX, not TextboxX_fensaro like the other t fields.
    ''' Code that loops over or casts the t fields as one type must handle them separately.
    ''' </summary>
    Friend WithEvents t71 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t70 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t73 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t72 As DevComponents.DotNetBar.Controls.TextBoxX

    ''' <summary>
    ''' These strings start as Nothing, not as empty strings, until they are assigned.
    ''' </summary>
    Public shart, shart_daramad, shart_bank As String
    Public shart_daramad1, shart_bank1 As String
    ''' <summary>
    ''' Integer fields start at 0, so a pair still at 0 and 0 cannot be told apart from one that was
    ''' set to zero.
    ''' </summary>
    Public g1, g2, k1, k2, m1, m2, tr1, tr2 As Integer
    Public tr12, tr22 As Integer
    Public gv1, gv2, zv1, zv2 As Integer
    Public code_bank As Integer
    Public gd1, gd2, kd1, kd2, md1, md2, td1, td2 As Integer
    Public td12, td22 As Integer
    Public gb1, gb2, kb1, kb2, mb1, mb2, tb1, tb2 As Integer
    Public tb12, tb22 As Integer
    Public gvd1, gvd2, zvd1, zvd2 As Integer
    ''' <summary>
    ''' Starts as False until it is set.
    ''' </summary>
    Public Noetatriktavafogi As Boolean
    Public noe As Integer
End Class
