' Declares the designer-generated half of a Windows Forms form. The constructor builds the
' controls through InitializeComponent, then points two further text box names at existing
' controls. Dispose releases the designer's component container before the base form. The fields
' hold DotNetBar labels and text boxes, TextboxX_fensaro boxes, a Janus GridEX grid, and integer
' codes plus a mode flag for the form's other code. Option Compare Text makes string comparisons
' with = and Like in this file case-insensitive.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Tarife_Gharardad
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' sabt sends the focus to the missing agreement number and contractor under these names.
        TextBox2 = TextboxX1
        ' Both assignments must come after InitializeComponent so the two names receive the
        ' created controls instead of Nothing.
        TextBox3 = TIdPamankar
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures MyBase.Dispose still runs if disposing the container throws.
        Try
            ' A finalizer call passes False, so the container is left untouched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextboxX106 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextboxX105 As calriro.fensaroTexbox.TextboxX_fensaro
    ''' <summary>
    ''' Unlike most of the numbered boxes, this one and TextBoxX20 are plain DotNetBar TextBoxX
    ''' controls rather than TextboxX_fensaro.
    ''' </summary>
    Friend WithEvents TextBoxX19 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX29 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX30 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX32 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX36 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX37 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX38 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX39 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX40 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents TextboxX103 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX20 As DevComponents.DotNetBar.Controls.TextBoxX

    Public code_g As Int32
    Public code_k As Int32
    Public code_m As Int32
    ''' <summary>
    ''' Both code_t and code_t2 are Int32.
    ''' </summary>
    Public code_t, code_t2 As Int32
    Public code_groh As Int32
    Public code_zirgroh As Int32
    ''' <summary>
    ''' Dim at class level makes these private; the integers start at 0, sabt_mode at False and s at
    ''' Nothing until assigned.
    ''' </summary>
    Dim id_g As Int32
    Dim r As Int32
    Dim sabt_mode As Boolean
    Dim s As String
End Class
