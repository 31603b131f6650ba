' Partial Windows form whose constructor runs the designer setup, whose Dispose releases the
' designer component container before base disposal, and which exposes public flags, code and text
' fields for other code to set.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class M_Frm_As_Pardakht_alalhasab
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The designer container is released only on explicit disposal, and only when it
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, this runs even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBx3 As CheckBx.CheckBx

#Region "          Fildes              "

    Public noe_atf As String
    ''' <summary>
    ''' Both flags start False until other code sets them.
    ''' </summary>
    Public control_shomare_chek As Boolean = False
    Public sabtsanad As Boolean = False
    Dim dt As New DataTable

    ''' <summary>
    ''' All five start at zero until assigned.
    ''' </summary>
    Public code_t, code_m, code_k, code_g, code_t2 As Integer

#End Region
End Class
