' Keeps the form from closing while grid data looks unsaved, and computes the next olaviat value
' for the current set_data key. The closing handler cancels the close in either of two unsaved
' states. max_code queries p_Ev_Ahkam_Hogog filtered by five codes.
Imports Fensaro.modPublic
Partial Public Class F_Frm_Ev_Ahkam_Hogog
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Ev_Ahkam_Hogog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        t3.Clear()
        ' Rows present while t4.Tag reads as zero (Val gives 0 for empty or non-numeric text)
        ' count as unsaved, so the close is cancelled.
        If (DataGridView1.Rows.Count > 0) And (Val(t4.Tag) = 0) Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Return

        End If

        ' With a positive t4.Tag, ToolStripButton9 disabled and ToolStripButton10 enabled also
        ' blocks closing.
        If (ToolStripButton9.Enabled = False) And (ToolStripButton10.Enabled = True) And (Val(t4.Tag) > 0) Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Return
        End If
        Try


        Catch ex As Exception

        End Try

    End Sub
    Private Sub TextboxX_fensaro2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro2.Enter
        ' Focus moves straight to the grid, so this textbox never keeps focus on Enter.
        ActiveControl = DataGridView1
    End Sub
    Private Function max_code() As Integer

        ' Single quotes in each code are doubled before being placed inside the SQL text.
        dt = CType(objdbfunctions.FunQry("SELECT max(olaviat) as [max] FROM p_Ev_Ahkam_Hogog       where code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable), DataTable)
        If dt.Rows.Count > 0 Then
            ' MAX over no matching rows gives NULL, whose text makes Val return 0, so the result
            ' is 1; a stored max of 4 gives 5.
            Return CInt(Val(dt.Rows(0).Item(0).ToString) + 1)
        Else
            Return 1
        End If


    End Function

End Class
