' Declares a Windows Forms window built from DotNetBar panels, buttons and labels, two
' DataGridViews with their text columns, a BindingNavigator toolbar, a copy context menu and
' several fensaro.TextboxX_chekadAll input boxes. The class is partial: the controls are declared
' here but created and laid out by InitializeComponent, which the constructor runs before anything
' else touches them. Alongside the controls it keeps form-level state, DataTables and many Double
' totals starting at zero, that lasts for the life of the form instance. Dispose releases the
' components container before the base form is torn down.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class M_Frm_As_Pardakht_Hogog_Per1A
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so Handles clauses elsewhere in the class bind to
    ''' whatever instance the field holds. Assigning a different instance to one of these fields
    ''' moves its handlers to the new object.
    ''' </summary>
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t7 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Copy As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The grid columns are kept as fields so code can reach them by name. Their order in each grid
    ''' comes from how they are added to it, not from the order of these declarations.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t4 As fensaro.TextboxX_chekadAll
    Friend WithEvents t3 As fensaro.TextboxX_chekadAll
    Friend WithEvents t6 As fensaro.TextboxX_chekadAll
    Friend WithEvents t5 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim code_estekhdam As String = ""
    Dim clik As Boolean
    ''' <summary>
    ''' These four tables are declared without New, so each stays Nothing until code assigns it.
    ''' Calling a member on one before that throws a NullReferenceException. dts and dt, by
    ''' contrast, are created along with the form.
    ''' </summary>
    Dim dtmab As DataTable
    Dim dtmabp As DataTable
    Dim dteidiA As DataTable
    Dim dtp_M_Mamoriyat As DataTable
    Dim dts As New DataTable
    Dim dt As New DataTable
    Dim s5 As String
    Dim s6 As String
    ''' <summary>
    ''' These totals are fields, not locals, so their values carry over between calls on the same
    ''' form. A calculation that adds into one must zero it first. For example, adding 100 in two
    ''' separate runs leaves 200. Each plain name, together with its _k, _pay and _n variants, is a
    ''' separate field.
    ''' </summary>
    Dim sum_daryafti As Double = 0
    Dim sum_daryafti_k As Double = 0
    Dim mabalg_joze As Double = 0
    Dim azafekari As Double = 0
    Dim azafekari_k As Double = 0
    Dim mamoriat As Double = 0
    Dim mamoriat_k As Double = 0
    Dim jime As Double = 0
    Dim jime_k As Double = 0
    Dim eidi As Double = 0
    Dim eidi_k As Double = 0
    Dim refahi As Double = 0
    Dim refahi_k As Double = 0
    Dim refahi_pay As Double = 0
    Dim refahi_pay_k As Double = 0
    Dim refahi_n As Double = 0
    Dim bime As Double = 0
    Dim bime_k As Double = 0
    Dim maliyat As Double = 0
    Dim maliyat_k As Double = 0
    Dim eidiM As Double = 0
    Dim eidi_kM As Double = 0
    Dim sum_daryafti_pay As Double = 0
    Dim sum_daryafti_pay_k As Double = 0
    Dim mabalg_joze_pay As Double = 0
    Dim azafekari_pay As Double = 0
    Dim azafekari_pay_k As Double = 0
    Dim bime_pay As Double = 0
    Dim bime_pay_k As Double = 0
    Dim maliyat_pay As Double = 0
    Dim maliyat_pay_k As Double = 0
    Dim mamoriat_pay As Double = 0
    Dim mamoriat_pay_k As Double = 0
    Dim jime_pay As Double = 0
    Dim jime_pay_k As Double = 0
    Dim eidi_pay As Double = 0
    Dim eidi_pay_k As Double = 0
    Dim payankar As Double = 0
    Dim payankar_k As Double = 0
    Dim payankar_pay As Double = 0
    Dim payankar_pay_k As Double = 0
    Dim azafekari_n As Double = 0
    Dim mamoriat_n As Double = 0
    Dim jime_n As Double = 0
    Dim eidi_n As Double = 0
    Dim payankar_n As Double = 0
    Dim mabalg_joze_n As Double = 0
    Dim mab_pay As Double = 0
    Dim mab_gabl_pay As Double = 0
    Dim sepordeBarhogog As Double = 0
    Dim sepordeBarhogogpy As Double = 0
    Dim sepordeBarhogogn As Double = 0
    Dim mabmaliyat As Double = 0
    Dim mabbime As Double = 0

    ''' <summary>
    ''' In a single Dim with one As clause, all five names are String. Each starts as Nothing,
    ''' unlike code_estekhdam, which is initialised.
    ''' </summary>
    Dim s1, s2, s3, s4, s As String

    ''' <summary>
    ''' InitializeComponent has to run first. The assignment that follows reads TextboxX_chekadAll2,
    ''' which stays Nothing until the designer code creates it. With the order reversed, the second
    ''' name would keep Nothing and would never point at the visible box.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Load ends on the employment-code box (F1 picker), made as TextboxX_chekadAll2 and named
        ' TextboxX_fensaroAll2 there. One control under both names.
        TextboxX_fensaroAll2 = TextboxX_chekadAll2
    End Sub

    'System.Windows.Forms.Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form's cleanup runs even if disposing the container
        ' throws.
        Try
            ' disposing is True when the call comes through Dispose() and False when it comes from
            ' the finalizer. Managed objects should only be touched in the first case. components
            ' stays Nothing when no designer component needed the container, so that check avoids
            ' a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This releases the window handle and the child controls that the base Form owns. It
            ' runs last so the container's components are already gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
