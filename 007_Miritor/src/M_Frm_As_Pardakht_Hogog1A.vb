' Holds the public and private fields of a partial class, and a constructor whose only step is to
' run InitializeComponent.
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports Miritor.ModField
Imports Miritor.ModCulture
Imports Miritor.ModDate
Imports Miritor.ModControl
Imports Miritor.ModOther
Imports Microsoft.JScript

Partial Public Class M_Frm_As_Pardakht_Hogog1A
    Public noe_atf As String
    Public control_shomare_chek As Boolean = False
    Public code_a, code_sh, code_b, code_da, code_dy As String
    Private edit_mod As Boolean        'بمنظور تشخيص اينكه اضافه شود يا وير اضافه على ويرايش
    ''' <summary>
    ''' Starts as an empty DataTable, so it is never Nothing after construction.
    ''' </summary>
    Private dt As New DataTable
    Public code_t2, code_t, code_m, code_k, code_g As Integer

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
