' Designer-side half of a Windows Forms form. It declares the form's controls as WithEvents
' fields, holds a few instance state fields that start at their defaults, and releases the
' designer component container when the form is disposed.
Imports Janus.Data
Imports Janus.Data.Generics
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB runs the field initializers for dt and id_sazman before this body, so both are already
    ''' set when InitializeComponent runs.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Public and not initialized, so it is False until a caller or other code in the class assigns
    ''' it.
    ''' </summary>
    Public date_estakhdam As Boolean
    ''' <summary>
    ''' Private; olaviat starts at 0 and sh_hokm at Nothing until assigned.
    ''' </summary>
    Dim olaviat As Integer, sh_hokm As String
    ''' <summary>
    ''' Each form instance gets its own empty table, so dt is not Nothing at first use.
    ''' </summary>
    Dim dt As DataTable = New DataTable
    ''' <summary>
    ''' Callers can write this field; it stays 0 until one does.
    ''' </summary>
    Public id_sazman As Integer = 0

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips Dispose when no container was created; when disposing is False,
            ' managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally, so the base form is disposed even if the container's Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses attach to whatever control is currently assigned to these
    ''' fields, and the handlers follow when a field is reassigned.
    ''' </summary>
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cc1 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tt10 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tdeh As fensaro.TextboxX_chekadAll
    Friend WithEvents Troz As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tt15 As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cc2 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Friend WithEvents trozs As fensaro.TextboxX_chekadAll
    Friend WithEvents tmahs As fensaro.TextboxX_chekadAll
    Friend WithEvents tsals As fensaro.TextboxX_chekadAll
    Friend WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonX8 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX29 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c3 As combobox_chekad.combobox_chekad
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents c2 As combobox_chekad.combobox_chekad
    Friend WithEvents ChEstekhdamDaem As System.Windows.Forms.CheckBox
End Class
