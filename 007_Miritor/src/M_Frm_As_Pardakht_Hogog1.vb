' Partial Windows Forms class that builds its controls in the constructor, exposes public fields
' for other code to set, and releases its designer component container when disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            ' Components are released only on explicit disposal, and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public noe_atf As String
    Public control_shomare_chek As Boolean = False
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String
    Private edit_mod As Boolean
    Private dt As New DataTable
    Public code_t2 As Integer
    Public code_t As Integer
    Public code_m As Integer
    Public code_k As Integer
    Public code_g As Integer

    Public Sub New()


        InitializeComponent()

    End Sub

End Class
