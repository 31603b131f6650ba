' Binds a data table to the grid's predefined columns and walks the rows to build a running
' balance from an opening difference. Each row gets a sign label in column 5 and an absolute
' amount in column 6. The per-row column sums are then combined with the opening sums into summary
' text boxes. A context-menu action swaps set_data.id_salmali to the current row's value while a
' dialog is open.
Option Compare Text

Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    Public Sub db_show()
        mande()
        Dim newcellstyle As New DataGridViewCellStyle
        newcellstyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = newcellstyle

        ' Clearing the source before turning off auto-generation makes the grid map only the
        ' designer columns by index. Columns 5 and 6 stay unbound so the loop can fill them.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = table
        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date_s"
        DataGridView1.Columns(2).DataPropertyName = noesharh
        DataGridView1.Columns(3).DataPropertyName = "mab_bad"
        DataGridView1.Columns(4).DataPropertyName = "mab_bas"
        DataGridView1.Columns(7).DataPropertyName = "salmali"
        DataGridView1.Columns(8).DataPropertyName = "code_sa"
        ' The balance starts at sum_m_bad minus sum_m_bas and each row adds cell 3 minus cell 4.
        ' For example, start 100, then cell 3 = 50 and cell 4 = 200 gives -50, so the row shows
        ' "بس" and 50.
        manda = sum_m_bad - sum_m_bas
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                manda = manda + CDec(DataGridView1.Rows(i).Cells(3).Value.ToString) - CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                If manda > 0 Then
                    DataGridView1.Rows(i).Cells(5).Value = "بد"

                ElseIf manda < 0 Then
                    DataGridView1.Rows(i).Cells(5).Value = "بس"

                Else
                    DataGridView1.Rows(i).Cells(5).Value = ""

                End If
                DataGridView1.Rows(i).Cells(6).Value = Math.Abs(manda)
                ' These two sums accumulate the raw cell 3 and cell 4 values across all rows.
                sum_bad = sum_bad + CDec(DataGridView1.Rows(i).Cells(3).Value.ToString)
                sum_bas = sum_bas + CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)

            Next

        End If
        Me.TextBoxX5.Text = sum_m_bad
        Me.TextBoxX3.Text = sum_m_bas
        Me.TextBoxX1.Text = Math.Abs(sum_m_bad - sum_m_bas)
        Me.TextBoxX6.Text = (sum_bad + sum_m_bad)
        Me.TextBoxX7.Text = (sum_bas + sum_m_bas)
        ' Commas are stripped before CDec because the text boxes may hold grouped numbers. The
        ' next line replaces the absolute difference set earlier with a signed one.
        Me.TextBoxX2.Text = CDec(Replace(Me.TextBoxX6.Text, ",", "")) - CDec(Replace(Me.TextBoxX7.Text, ",", ""))
        Me.TextBoxX1.Text = CDec(Replace(Me.TextBoxX5.Text, ",", "")) - CDec(Replace(Me.TextBoxX3.Text, ",", ""))


    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        db_show()


    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim oldid As Integer
        Try
            If DataGridView1.Rows.Count > 0 Then
                oldid = set_data.id_salmali
                ' Val turns non-numeric text into 0 instead of throwing.
                set_data.id_salmali = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString.Trim))
                Form_sanad_ha1a.ShowDialog()

                ' The previous id is restored so later code does not keep the row's value.
                set_data.id_salmali = oldid
            End If

        Catch ex As Exception

            ' The previous id is restored on any failure as well, before the error is shown.
            set_data.id_salmali = oldid
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
    End Sub

End Class
