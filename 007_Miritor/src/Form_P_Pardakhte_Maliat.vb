' Declares part of a Windows Forms form: the toolbar, label, button, text-box, picture,
' grid-column and check-box controls that the designer sets up, plus public string, integer and
' Boolean fields that other code can read or assign. The constructor must run InitializeComponent
' before any control field is used. Dispose releases the components container before the base form
' cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_P_Pardakhte_Maliat
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this partial class bind to these controls, and
    ''' reassigning a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents t12 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t20 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LDeh As DevComponents.DotNetBar.LabelX
    Friend WithEvents TDeh As fensaro.TextboxX_chekadAll
    Friend WithEvents CheckBx3 As CheckBx.CheckBx

    ''' <summary>
    ''' These strings stay Nothing until something outside or inside the form assigns them.
    ''' </summary>
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String

    Dim Cclike As Boolean = False
    ''' <summary>
    ''' The integer fields come in three groups of seven sharing the prefixes g, k, m, t, t2, gv and
    ''' zv, and each starts at 0.
    ''' </summary>
    Public gMaliyatPay As Integer
    Public kMaliyatPay As Integer
    Public mMaliyatPay As Integer
    Public tMaliyatPay As Integer
    Public t2MaliyatPay As Integer
    Public gvMaliyatPay As Integer
    Public zvMaliyatPay As Integer

    Public gBedjareme As Integer
    Public kBedjareme As Integer
    Public mBedjareme As Integer
    Public tBedjareme As Integer
    Public t2Bedjareme As Integer
    Public gvBedjareme As Integer
    Public zvBedjareme As Integer

    Public gMahalPay As Integer
    Public kMahalPay As Integer
    Public mMahalPay As Integer
    Public tMahalPay As Integer
    Public t2MahalPay As Integer
    Public gvMahalPay As Integer
    Public zvMahalPay As Integer

    Public control_shomare_chek As Boolean = False

    ''' <summary>
    ''' Until InitializeComponent runs, every WithEvents control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The disposing check keeps the finalizer path from touching managed objects, and the
            ' Nothing check covers a form with no container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form's cleanup still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
