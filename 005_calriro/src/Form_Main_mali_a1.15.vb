' Three menu handlers each pass a group label and an item label to set_data.TestShow, return when
' it gives False, and otherwise open a form modally.
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    Private Sub ارسالاطاعاتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ارسالاطاعاتToolStripMenuItem.Click
        If Not set_data.TestShow("امکانات", "ارسال اطلاعات") Then
            Return
        End If

        Form_ٍErsal.ShowDialog()

    End Sub

    Private Sub تعویضToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعویضToolStripMenuItem.Click
        If Not set_data.TestShow("امکانات", "تعویض کد حسابها") Then
            Return
        End If


        Form_Ep_Taviz_Cod_V2.ShowDialog()
        ' Disposing the default instance once ShowDialog returns makes the next access create a
        ' fresh form instead of reusing this one's state.
        Form_Ep_Taviz_Cod_V2.Dispose()
    End Sub

    Private Sub ثبتفیشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ثبتفیشToolStripMenuItem.Click
        If Not set_data.TestShow("درآمد", "ثبت فیش") Then
            Return
        End If


        Form_Kh_Fish.ShowDialog()
        Form_Kh_Fish.Dispose()
    End Sub
End Class
