' Prints the record behind the selected grid row in one of the print dialog's modes. The handler
' reads seven code columns from the current row, finds the first matching daryaft1 row for
' set_data.id_salmali, and passes its code_d to Form_Kh_Daryaft2PrintObsavo through shared members
' before opening it modally.
Option Compare Text

Partial Public Class Form_Kh_DaryaftListA
    Inherits System.Windows.Forms.Form

    Private Sub چاپقراردادبدونجریمهفرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپقراردادبدونجریمهفرمت2ToolStripMenuItem.Click
        Try
            Dim g As String
            ' Val keeps only the leading number in the cell text, so "12abc" becomes "12" and
            ' non-numeric text becomes "0". Cells 6 to 12 must hold the g, K, M, TT, T2, GV and ZV
            ' codes in that order.
            g = Val(Me.GridEX1.CurrentRow.Cells.Item(6).Value.ToString())

            Dim K As String
            K = Val(Me.GridEX1.CurrentRow.Cells.Item(7).Value.ToString())

            Dim M As String
            M = Val(Me.GridEX1.CurrentRow.Cells.Item(8).Value.ToString())

            Dim TT As String
            TT = Val(Me.GridEX1.CurrentRow.Cells.Item(9).Value.ToString())

            Dim T2 As String
            T2 = Val(Me.GridEX1.CurrentRow.Cells.Item(10).Value.ToString())

            Dim GV As String
            GV = Val(Me.GridEX1.CurrentRow.Cells.Item(11).Value.ToString())

            Dim ZV As String
            ZV = Val(Me.GridEX1.CurrentRow.Cells.Item(12).Value.ToString())
            Dim DT_d As DataTable = New DataTable


            ' The query has no ORDER BY, so when several rows match, which code_d comes first
            ' depends on the database.
            DT_d = objDbfunctions.FunQry("select code_d,date from daryaft1  as a  " & _
                                           "where    a.code_d>0 and  a.salmali=" & Val(set_data.id_salmali) & "   " & _
                                           "and   a.code_g_daramad='" & g & "'  and  a.code_k_daramad='" & K & "'  and  a.code_m_daramad='" & M & "'  " & _
                                          "and  a.code_t_daramad='" & TT & "'  and  a.code_t2_daramad='" & T2 & "'  and     a.code_gv_daramad='" & GV & "'  and   a.code_zv_daramad='" & ZV & "' " _
                                           , ClsFunction.DataType.DataTable)


            ' Resetting to 0 first keeps a code_d from an earlier print from being reused when
            ' nothing matches.
            Form_Kh_Daryaft2PrintObsavo.code_d = 0
            If DT_d.Rows.Count > 0 Then
                Form_Kh_Daryaft2PrintObsavo.code_d = Val(DT_d.Rows.Item(0).Item(0).ToString())
            End If


            ' Both members are set before ShowDialog, so the print form already has them when it
            ' opens.
            Form_Kh_Daryaft2PrintObsavo.Noeprintobsavo2 = 4
            Form_Kh_Daryaft2PrintObsavo.ShowDialog()


        Catch ex As Exception
            ' With no row selected, reading CurrentRow.Cells throws, so the handler ends up here.
            ' That case gets a fixed prompt instead of the exception text.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub


End Class
