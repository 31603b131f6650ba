Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Daftare_Hesab
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ch3 As System.Windows.Forms.CheckBox
    Friend WithEvents ch2 As System.Windows.Forms.CheckBox
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' These public counters start at zero and are shared with any code holding this form.
    ''' </summary>
    Public g As Integer
    Public z As Integer
    Public cm1 As Integer
    Public cm2 As Integer
    Public cm3 As Integer
    Public noe As Integer = 0
    Public g1 As Integer
    Public k1 As Integer
    Public m1 As Integer
    Public t1 As Integer
    Public t12 As Integer

    ''' <summary>
    ''' Field initializers run before the constructor body, so this table already exists when
    ''' InitializeComponent raises any events. Each form instance gets its own table.
    ''' </summary>
    Public dtxeil As New DataTable

    ''' <summary>
    ''' Control fields are Nothing until InitializeComponent runs, so no code may touch them before
    ''' this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form releases its handle even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer. The
            ' container stays Nothing when the designer adds no component that needs it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs last so the child components are released while the form still exists.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the account and the account range, brings the combos back to their first item
    ''' (ComboBox3 to its second), date mode, and clears the chosen dependent group (g, z, cm1..3),
    ''' as Form_Daftare_Kol11.reset.
    ''' </summary>
    Private Sub reset()
        RadioButton1.Checked = True
        RadioButton2.Checked = True
        For Each tb As TextBox In New TextBox() {TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBoxX1, TextBoxX2}
            tb.Clear()
        Next
        If ComboBox2.Items.Count > 0 Then ComboBox2.Text = Trim(ComboBox2.Items(0).ToString)
        If ComboBox3.Items.Count > 1 Then ComboBox3.Text = Trim(ComboBox3.Items(1).ToString)
        If ComboBox1.Items.Count > 3 Then ComboBox1.SelectedIndex = 3
        CheckBoxX1.Checked = False
        g = 0 : z = 0 : cm1 = 0 : cm2 = 0 : cm3 = 0
        g1 = 0 : k1 = 0 : m1 = 0 : t1 = 0 : t12 = 0
        ch1.Checked = True
        ch2.Checked = True
        ch3.Checked = True
        TextBox5.Focus()
    End Sub

End Class
