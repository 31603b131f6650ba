' Declares the designer half of a Windows Forms form: the constructor builds it through
' InitializeComponent, Dispose releases the component container before the base form, and fields
' hold its DevComponents labels and panels, plain combo boxes and custom text boxes. Public
' integer and string fields expose state on each form instance that nothing here reads or writes.
' Option Compare Text makes string comparisons with = or Like in this file ignore case.
Option Compare Text

Imports DevComponents.Editors.DateTimeAdv

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Taraze_Jame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Construction only calls InitializeComponent; the control fields below have no initializers,
    ''' so each stays Nothing until something assigns it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose still runs if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone; components is also Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Always reached, so the base form releases its own resources on both dispose paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles clauses, and Friend lets any
    ''' code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents expandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents textEvents As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Text boxes appear in groups with a LabelX declared between a t-prefixed box and an n- or
    ''' nm-prefixed box, such as t12, LabelX10, n12.
    ''' </summary>
    Friend WithEvents t12 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents n12 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t11 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents n11 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t510 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents n10 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t59 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents n59 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t58 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents n58 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t57 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents n57 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t6 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents nm6 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t5 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents nm5 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t4 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents nm4 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t3 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents nm3 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t2 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents nm2 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents t1 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents nm1 As calriro.chekadTexbox.TextboxX_chekad
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cT3 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cT2 As System.Windows.Forms.ComboBox
    Friend WithEvents cT1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' These integers start at 0 until assigned.
    ''' </summary>
    Public g1 As Integer
    Public g2 As Integer
    Public k1 As Integer
    Public k2 As Integer
    Public m1 As Integer
    Public m2 As Integer
    Public tr1 As Integer
    Public tr2 As Integer
    Public tr12 As Integer
    Public tr22 As Integer
    Public gv1 As Integer
    Public gv2 As Integer
    Public zv1 As Integer
    Public zv2 As Integer
    Public noe As Integer
    ''' <summary>
    ''' These strings start as Nothing, not an empty string, until assigned.
    ''' </summary>
    Public code_h_as As String
    Public code_h_ta As String
    Public name_h_as As String
    Public name_h_ta As String

End Class
