' Windows Forms designer half of a form: the constructor builds the controls through
' InitializeComponent, and Dispose releases the component container before handing off to the base
' form. The remaining lines declare the controls and the form's state fields. Declaring the
' controls WithEvents lets handlers in the class bind to them with Handles clauses.
Imports fensaro
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX.EditControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class G_Frm_M_ListBimeBazneshashtegi
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), not
            ' during finalization, and the Nothing check covers a form that has no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents t1 As fensaro.TextboxX_chekadAll

    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c1 As combobox_chekad.combobox_chekad

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents t2 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TextboxX_chekadAll3 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextBox5 As fensaro.TextboxX_chekadAll
    Friend WithEvents LDeh As DevComponents.DotNetBar.LabelX
    Friend WithEvents TDeh As fensaro.TextboxX_chekadAll
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' These public String fields start as Nothing, and any code holding the form instance can read
    ''' or set them.
    ''' </summary>
    Public code_karkah As String
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String

    '-----------------------------
    Dim DataSetBime As New DataSet1
    Private ShKarkah As String
    Private NameKarfarma As String
    Private Adreess As String
    Private name_shobe As String

    ''' <summary>
    ''' All six Integer fields share one Dim and start at zero in each new form instance.
    ''' </summary>
    Dim Sbimekarkar, SbimeKarfarma, Sbimebikari, tadatadmard, tadadzan, jammazamazamashmolbadastmozd As Integer
End Class
