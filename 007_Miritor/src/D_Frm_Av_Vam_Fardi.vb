' Designer-side half of a Windows Forms form: it holds the form's controls as WithEvents fields
' and keeps a set of public integer, string and boolean fields open to other code. The constructor
' runs InitializeComponent, and Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class D_Frm_Av_Vam_Fardi
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers with Handles clauses bind to these controls, and assigning a new
    ''' instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TextboxX_chekadAll3 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll6 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll7 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll8 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll10 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_chekadAll
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tt10 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tt15 As fensaro.TextboxX_fensaroAll
    Friend WithEvents tt12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents tt11 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' All twenty integers start at zero, and because they are public, any holder of the form can
    ''' read or change them directly.
    ''' </summary>
    Public g1, k1, m1, t11, t21, gv1, zv1, m11, m21, m31 As Integer
    Public g2, k2, m2, t12, t22, gv2, zv2, m12, m22, m32 As Integer
    Public shomareasli As String = ""
    Public control_shomare_chek As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on explicit disposal, not during finalization, and
            ' only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base disposal still runs when releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
