' Handles a menu click that reads the seven income-code levels from the selected grid row. It
' finds a matching daryaft1 record for set_data.id_salmali and opens Form_Kh_Daryaft2PrintObsavo
' modally with that record's code_d and Noeprintobsavo2 set to 4. Any failure is caught and shown
' in a message box. Key-up in t1 or t2 clears the grid's data source, leaving it empty until it is
' bound again.
Imports System.Data
Partial Public Class Form_Kh_DaryaftList
    Inherits System.Windows.Forms.Form

    Private Sub چاپقراردادبدونجریمهفرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپقراردادبدونجریمهفرمت2ToolStripMenuItem.Click
        Try

            ' Cells 6 to 12 must hold the seven income-code levels in the order g, k, m, t, t2,
            ' gv, zv. Val turns non-numeric text into "0". With no current row or an empty cell,
            ' no dialog opens and the catch below says why.
            Dim cgd As String = Val(GridEX1.CurrentRow.Cells(6).Value.ToString)
            Dim cgk As String = Val(GridEX1.CurrentRow.Cells(7).Value.ToString)
            Dim cgm As String = Val(GridEX1.CurrentRow.Cells(8).Value.ToString)
            Dim cgt As String = Val(GridEX1.CurrentRow.Cells(9).Value.ToString)
            Dim cgt2 As String = Val(GridEX1.CurrentRow.Cells(10).Value.ToString)
            Dim cgv As String = Val(GridEX1.CurrentRow.Cells(11).Value.ToString)
            Dim cgzv As String = Val(GridEX1.CurrentRow.Cells(12).Value.ToString)


            Dim dt_query As New DataTable

            ' Each code is compared as a quoted string, so a code that Val reduced to 0 matches
            ' only rows storing 0. Rows with code_d of 0 or less are excluded.
            dt_query = objDbfunctions.FunQry("select code_d,date from daryaft1  as a  where    a.code_d>0 and  a.salmali=" & Val(set_data.id_salmali) & "  " & _
                           " and   a.code_g_daramad='" & cgd & "'  and  a.code_k_daramad='" & cgk & "'  and  a.code_m_daramad='" & cgm & "'  and  a.code_t_daramad='" & cgt & "'  and  a.code_t2_daramad='" & cgt2 & "'  " & _
                           "and     a.code_gv_daramad='" & cgv & "'  and   a.code_zv_daramad='" & cgzv & "' ", ClsFunction.DataType.DataTable)
            ' Resetting to 0 stops a code from an earlier click carrying over when no row matches.
            Form_Kh_Daryaft2PrintObsavo.code_d = 0
            If dt_query.Rows.Count > 0 Then
                ' Only the first row is used. With no ORDER BY, which of several matches comes
                ' first is up to the database.
                Form_Kh_Daryaft2PrintObsavo.code_d = Val(dt_query.Rows(0).Item(0).ToString)
            End If
            Form_Kh_Daryaft2PrintObsavo.Noeprintobsavo2 = 4
            Form_Kh_Daryaft2PrintObsavo.ShowDialog()

        Catch ex As Exception
            ' A missing selection gets its own message; every other failure shows the exception
            ' text.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub

    Private Sub t1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyUp
        ' The grid is unbound on every key release, including keys that do not change the text.
        GridEX1.DataSource = Nothing

    End Sub

    Private Sub t2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyUp
        GridEX1.DataSource = Nothing

    End Sub

End Class
