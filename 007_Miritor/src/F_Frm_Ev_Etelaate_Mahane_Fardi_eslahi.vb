' This is the designer half of a Windows Forms window. It lays out a panel holding a binding
' navigator with tool-strip buttons, two data grids, a group panel of labelled text and combo
' boxes, three buttons and a timer. The constructor builds the controls and then points a second
' pair of names at two boxes inside GroupPanel6. Dispose releases the designer's component
' container before the base form. The fields after the controls hold tables, strings, counters and
' flags that the form's other code reads and writes between events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any method with a Handles clause on it is wired up
    ''' whenever the field is assigned. Friend access lets other code in the same assembly reach the
    ''' control directly.
    ''' </summary>
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents GroupPanel6 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents c1 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents t3 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c2 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents EditToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents t2 As fensaro.TextboxX_chekadAll
    Friend WithEvents t1 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents t7 As fensaro.TextboxX_chekadAll
    Friend WithEvents t6 As fensaro.TextboxX_chekadAll
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents N4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents N3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents N2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents N1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Combobox_chekad1 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These tables are created by field initialisers, which run before the constructor body, so
    ''' they already exist when InitializeComponent and any handler it triggers run.
    ''' </summary>
    Dim s_code_p, s_name As String, dt As New DataTable
    Dim dt_dg As New DataTable
    Dim noe As String
    Dim dt_p As New DataTable
    Dim name_karkarde_addi_rooz As String = ""
    ''' <summary>
    ''' Unlike the other fields, these are Public, so code outside the form can read or set them
    ''' directly.
    ''' </summary>
    Public rdif, soton, insel As Integer
    Public aval_mah, akhar_mah As String
    Dim count_mah As Integer
    Dim sh_hokm As String
    Dim olaviat As Integer
    Dim magdar_alalhasab, magdar_pay_alalhasab As Long
    Dim noe_pay_alalhasab As Boolean
    ''' <summary>
    ''' edit_mode starts False and stays False until some other code sets it.
    ''' </summary>
    Dim edit_mode As Boolean = False
    Dim code_p As String

    ''' <summary>
    ''' InitializeComponent must come first. Before it runs, TextboxX_chekadAll1 and
    ''' Combobox_chekad1 are Nothing, and the assignments below would copy Nothing into the second
    ''' names.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The year and month boxes of GroupPanel6 are made as TextboxX_chekadAll1 and Combobox_chekad1;
        ' the form's code and key handlers use them as TextboxX_fensaroAll1 and Combobox_fensaro1.
        ' One control under both names; only the second names have handlers, so each key runs once.
        TextboxX_fensaroAll1 = TextboxX_chekadAll1
        Combobox_fensaro1 = Combobox_chekad1
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the container throws.
        Try
            ' When the call comes from the finaliser, disposing is False and the container is left
            ' alone. components is also Nothing when no designer component needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
