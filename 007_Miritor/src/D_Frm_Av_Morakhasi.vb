' Designer-maintained half of a Windows Forms dialog: it declares the dialog's controls, the
' component container and a few data fields, and supplies disposal and the constructor. The
' controls include text boxes, radio buttons, check boxes, labels, a combo box, a button and a
' data grid, drawn from Windows Forms, DevComponents DotNetBar and the fensaro, combobox_fensaro
' and CheckBx libraries. The constructor builds every control through InitializeComponent, so no
' control field can be used before construction finishes. The public integer fields carry values
' between this form and whoever opens it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class D_Frm_Av_Morakhasi
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. The container stays Nothing when the form owns no non-control
            ' components, hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call runs on every path and releases the window handle and the child
            ' controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets methods of this class attach to their events with Handles
    ''' clauses. Friend access lets other code in the same assembly reach them directly.
    ''' </summary>
    Friend WithEvents zakhire_m_rooz As fensaro.TextboxX_fensaroAll
    Friend WithEvents zakhire_m_saat As fensaro.TextboxX_fensaroAll
    Friend WithEvents zakhire_m_dagige As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents entegale_kol As System.Windows.Forms.RadioButton
    Friend WithEvents mande_sabet As System.Windows.Forms.RadioButton
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents mande_rooz As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents mande_saat As fensaro.TextboxX_fensaroAll
    Friend WithEvents mande_dagige As fensaro.TextboxX_fensaroAll
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox3 As combobox_fensaro.combobox_fensaro
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBox3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents noe_estekhdam As fensaro.TextboxX_fensaroAll
    Friend WithEvents code_khososiat As fensaro.TextboxX_fensaroAll
    ''' <summary>
    ''' The grid and the column fields that follow are separate objects. A column only appears in
    ''' the grid once it has been added to the grid's Columns collection.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents estegrar As CheckBx.CheckBx
    Friend WithEvents adame_mojavez As System.Windows.Forms.RadioButton
    Friend WithEvents zakhire As CheckBx.CheckBx
    Friend WithEvents f1_beduneHogug As fensaro.TextboxX_fensaroAll
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' One empty DataTable is created per form instance when the form is constructed, and it is
    ''' shared by all of that instance's code.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Both strings are Nothing until some code assigns them, so any use must allow for that.
    ''' </summary>
    Dim s1 As String
    Dim s2 As String
    ''' <summary>
    ''' The field is 0 until the caller sets it, which has to happen before any code on the form
    ''' reads it.
    ''' </summary>
    Public code_estekhdam As Integer                             'annode karmand dar in form ba meghdar farakhani mishavad

    Public code_makhfi_karkard As Integer                        ' record mokhfi ke code karkard dar ahad mojodiyat keh "b"r mibahsad va dar morakhasi 1 karar migirad
    ''' <summary>
    ''' A Boolean field starts False, so tab changes are governed by that default until code sets
    ''' it.
    ''' </summary>
    Private allow_tabChenge As Boolean                           'vaghti meghdar morakhasi dar tab 1 estekhraj mishavad bayad derange khali koni baraye negah dashtane meghdar dar tab donbale form
    ''' <summary>
    ''' The field stays 0 unless form code writes it, so a caller reading it back should treat 0 as
    ''' no value set.
    ''' </summary>
    Public code_morakhasi_f1 As Integer                          'baraye inke code record morakhasi be form 1 barhgardanad

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields are Nothing before it creates
    ''' and lays out the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
