' Partial Windows Forms form whose constructor builds its controls through InitializeComponent and
' whose Dispose releases the component container before the base form, with public fields any
' holder of the form can read or write.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Frm_Ev_Ahkam_Sayer
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' Skipped when called from the finalizer or when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Co2 As combobox_fensaro.combobox_fensaro
    Friend WithEvents Co1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents CheckBx1 As CheckBx.CheckBx
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Co3 As combobox_fensaro.combobox_fensaro

    Public sh_hokm As String
    Public sh_parvande As String
    Public code_kargah As String
    Public code_sazman_bimedarmani As Integer
    Public code_sazman_bimebazneshastagi As Integer
    Public code_sazman_bimedana As Integer
    Public code_sazman_bimealborz As Integer

    ''' <summary>
    ''' Each form instance gets its own empty table, and Shagel starts False.
    ''' </summary>
    Dim dt As New DataTable
    Dim Shagel As Boolean = False

End Class
