''' <summary>
''' A form whose first toolbar button closes it; entering t6 hands focus to BindingNavigator1
''' instead.
''' </summary>
Public Class D_Frm_Av_Vam_FardiPersonel

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Sub t6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ActiveControl = BindingNavigator1
    End Sub
End Class
