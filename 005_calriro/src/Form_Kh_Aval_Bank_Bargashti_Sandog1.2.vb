' Loads the grid when the form is shown, adding a row via insert1 if it is empty, then focuses the
' last row. It resets i, j, k and m to -1, sets t4 to 1 if table_name holds rows with sabt 1
' matching the current salmali and codes, and hides GroupBox1 unless NoeMali is 4.
Partial Public Class Form_Kh_Aval_Bank_Bargashti_Sandog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must be set before the form is shown, because it is concatenated into the query.
    ''' </summary>
    Public table_name As String
    Public j As Integer
    Public i As Integer
    Private Sub Form_Kh_Aval_Sandog_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Dim style As New DataGridViewCellStyle()
            style.BackColor = Color.WhiteSmoke
            DataGridView1.AlternatingRowsDefaultCellStyle = style

            db_show()
            If DataGridView1.Rows.Count < 1 Then
                insert1()
            End If
            ' Failures here are swallowed, so a grid with fewer than three columns does not stop
            ' the query below.
            Try
                Me.ActiveControl = DataGridView1

                ' Select cell Row and Column
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(2)
            Catch ew As Exception
            End Try

            i = -1
            j = -1
            k = -1
            m = -1

            Dim dt As New DataTable
            ' Single quotes in the code values are doubled, but salmali and noe are appended as
            ' they are.
            dt = objDbfunctions.FunQry("select *  from  " & table_name & "   where salmali='" & set_data.id_salmali & "' and sabt='1'  and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' " & noe & "", ClsFunction.DataType.DataTable)
            t4.Text = "  "
            If dt.Rows.Count > 0 Then
                t4.Text = 1
            Else
                t4.Clear()
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
        ' This is outside the Try, so it runs even after an error.
        If set_narmafzar.NoeMali <> 4 Then
            GroupBox1.Visible = False
        End If
    End Sub

End Class
