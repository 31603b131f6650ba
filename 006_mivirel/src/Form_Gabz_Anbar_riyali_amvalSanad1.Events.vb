' Handlers of Form_Gabz_Anbar_riyali_amvalSanad1 that nothing joined.
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1
    ''' <summary>انتخاب همه: ticks (or clears) the issue box (column 7, "حواله") of every line while the
    ''' receipt can still be changed, as the handover minutes' CheckBoxX1 checks.</summary>
    Private Sub CheckBoxX1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxX1.CheckedChanged
        If Not (SaveToolStripButton.Enabled And DataGridView1.Rows.Count > 0) Then Exit Sub
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not row.IsNewRow Then row.Cells(7).Value = CheckBoxX1.Checked
        Next
    End Sub
End Class
