' Each menu handler opens another form modally through its default instance, disposes that
' instance once the dialog closes, then calls dg_show so the grid reflects changes made in the
' dialog.
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits Form

#Region "menu"
    Private Sub تعریفToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفToolStripMenuItem.Click
        D_Frm_Av_Marefi_Mazaya1.ShowDialog()
        ' Disposing the default instance makes the next click get a freshly created form.
        D_Frm_Av_Marefi_Mazaya1.Dispose()
        dg_show()
    End Sub

    Private Sub تعریفکسوراتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکسوراتToolStripMenuItem.Click
        D_Frm_Av_marefi_Kosorat1.ShowDialog()
        D_Frm_Av_marefi_Kosorat1.Dispose()
        dg_show()
    End Sub

    Private Sub تعریفتعهداتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفتعهداتToolStripMenuItem.Click
        D_Frm_Av_marefi_Taahodat_karfarma11.ShowDialog()
        D_Frm_Av_marefi_Taahodat_karfarma11.Dispose()
        dg_show()
    End Sub
#End Region

    Private Sub احکامپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles احکامپرسنلToolStripMenuItem.Click
        ' SetNoeNarmafzar runs before F_Frm_Ev_Ahkam is shown, so it happens ahead of that form's
        ' load.
        Frm_Main_payroll.SetNoeNarmafzar()
        F_Frm_Ev_Ahkam.ShowDialog()
        F_Frm_Ev_Ahkam.Dispose()
        dg_show()
    End Sub


    Private Sub اطلاعاتپرسنلToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles اطلاعاتپرسنلToolStripMenuItem.Click
        C_Frm_Etlate_persnel12.ShowDialog()
        C_Frm_Etlate_persnel12.Dispose()
        ' dg_show runs only after ShowDialog returns, when the personnel dialog has been closed.
        dg_show()
    End Sub
End Class
