' Formats numeric entries in t5 and t6 with thousands separators as they are typed, copies t5 into
' t6, t9 into t11 and t17 into t19, and clears dependent fields and counters when upstream fields
' change. Because t9 copies into t11, each t9 change also runs the t11 handler.
Option Compare Text

Partial Public Class Form_Kh_Nagd_Filter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t9 changes zero all four counters; t11 changes zero only gv2 and zv2.
    ''' </summary>
    Public gv1, gv2, zv1, zv2 As Integer

    Private Sub t5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        If IsNumeric(Replace(t5.Text, ",", "")) Then
            ' Commas are stripped and the number is regrouped, so "1234567" becomes "1,234,567";
            ' zero formats to an empty string.
            t5.Text = Format(CDec(Replace(t5.Text, ",", "")), "###,###,###,###,###,###,###,###")
            ' Replacing Text moves the caret, so it is put back at the end for continued typing.
            t5.SelectionStart = Len(t5.Text)
        End If
        ' This assignment raises t6's TextChanged, which formats t6 again.
        t6.Text = t5.Text
    End Sub

    Private Sub t6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        If IsNumeric(Replace(t6.Text, ",", "")) Then
            t6.Text = Format(CDec(Replace(t6.Text, ",", "")), "###,###,###,###,###,###,###,###")
            t6.SelectionStart = Len(t6.Text)
        End If
    End Sub

    Private Sub t7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged

    End Sub

    Private Sub t9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t9.TextChanged
        t11.Text = t9.Text
        t13.Clear()
        t14.Clear()
        t15.Clear()
        t16.Clear()

        gv1 = 0
        gv2 = 0
        zv1 = 0
        zv2 = 0

    End Sub

    Private Sub t11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t11.TextChanged
        t15.Clear()
        t16.Clear()
        gv2 = 0
        zv2 = 0

    End Sub

    Private Sub t17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t17.TextChanged
        t19.Text = t17.Text
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Call reset()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()

    End Sub
End Class
