' Designer-generated half of a Windows Forms form, holding its controls as WithEvents fields and
' its cleanup logic. The constructor and Dispose share the components container: construction runs
' InitializeComponent, and Dispose later releases that container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_gozarsh_amval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first, so every control field below exists before any other code on
    ''' the form uses it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees base disposal even if disposing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True) and
            ' only if the container was created.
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
    ''' WithEvents lets handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents t25 As System.Windows.Forms.TextBox
    Friend WithEvents t28 As System.Windows.Forms.TextBox
    Friend WithEvents t27 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents c3 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents لیستاموالفرمت1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents لیستاموالفرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents لیستاموالواحدToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents لیستاموالفرمت3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' In Visual Basic, As String applies to every name in this list, so all thirteen fields are
    ''' Strings.
    ''' </summary>
    Dim s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11, s12, s13 As String
End Class
