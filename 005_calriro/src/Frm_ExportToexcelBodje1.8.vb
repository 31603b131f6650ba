' Part of a form that turns the ComboBox9 selection into a pair of scale values, tagsim and zarb,
' kept as form state.
Partial Public Class Frm_ExportToexcelBodje1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Indices 0 to 4 each set both fields, so at most one exceeds 1; index 2 gives tagsim 1000000,
    ''' zarb 1. Any other index, such as -1 with nothing selected, keeps the earlier values.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        If ComboBox9.SelectedIndex = 0 Then
            tagsim = 1
            zarb = 1
        End If
        If ComboBox9.SelectedIndex = 1 Then
            tagsim = 1000
            zarb = 1
        End If
        If ComboBox9.SelectedIndex = 2 Then
            tagsim = 1000000
            zarb = 1
        End If
        ' Indices 3 and 4 mirror 1 and 2, moving the factor to zarb.
        If ComboBox9.SelectedIndex = 3 Then
            tagsim = 1
            zarb = 1000
        End If
        If ComboBox9.SelectedIndex = 4 Then
            tagsim = 1
            zarb = 1000000
        End If
    End Sub

    Private Sub GroupPanel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub R12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub R2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
