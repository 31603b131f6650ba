' Partial form class whose constructor builds the designer controls and whose Dispose override
' releases the designer's component container before the base form cleanup. The field list
' declares the form's controls: custom text boxes and a combo box, labels, buttons, a numeric
' input, a tab item, a group panel, a data grid with typed text and checkbox columns, and a
' context menu with three items. Below the controls sit working state for the form's own code: a
' DataTable, two strings, four public integers, a Boolean flag and one initialized string.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class D_Frm_Av_Eydi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields declared WithEvents start as Nothing, and any Handles-bound event handlers attach
    ''' only once a control object is assigned to the field.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' base form's handle cleanup is never skipped.
        Try
            ' Managed components are released only when disposing is True; on the finalizer path
            ' (False) they are left alone. AndAlso short-circuits, so a container that was never
            ' created is not dereferenced.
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
    ''' Friend lets other code in the same assembly reach these controls directly, and WithEvents
    ''' allows handlers to bind to them through Handles clauses.
    ''' </summary>
    Friend WithEvents TextBoxX4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' The column fields declared after this grid are typed column objects, so code can refer to a
    ''' column by field instead of by index or name string.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBoxX6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TabItem3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextBoxX3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBoxX2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboBox4 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TextBox2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DoubleInput1 As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These three menu items are WithEvents, so their Click handlers can be bound by Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents انواعاستخدامToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کپیخصوصیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جایگذاریخصوصیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Checkbox columns hold Boolean-style cell values, unlike the text columns around them.
    ''' </summary>
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes this Private. The table is created once with the form and lives as
    ''' long as the instance.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' With no initializer these start as Nothing; VB's = operator still treats Nothing as equal to
    ''' an empty string.
    ''' </summary>
    Dim s1, s2 As String
    ''' <summary>
    ''' Public and uninitialized, so each starts at 0 until something inside or outside the class
    ''' assigns it.
    ''' </summary>
    Public code_t, code_m, code_k, code_g As Integer
    ''' <summary>
    ''' Starts False, since no initializer is given.
    ''' </summary>
    Dim allow_tabChenge As Boolean
    ''' <summary>
    ''' Unlike s1 and s2, this string is initialized explicitly, so it is never Nothing before first
    ''' use.
    ''' </summary>
    Dim s_estekhdam As String = ""
End Class
