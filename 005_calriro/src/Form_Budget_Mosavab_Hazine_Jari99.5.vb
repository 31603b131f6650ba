' Reads approved current-expense amounts from an Excel sheet into the budje_pishnahadi_hazinejari
' table, and lets the user edit a single amount from the grid. ImportExcellData reads the sheet
' through OLE DB and resolves each row's code through GetTafsiliHesab. It then inserts a new
' record or updates the matching one, and FillTable runs each SQL lookup. The grid click handler
' opens a modal detail form for column 11, saves the returned amount to column 5 and recomputes
' the totals row. Every query filters by the form's code_a, code_sh, code_b, code_da, code_dy and
' id_salmali values, so these must be set before any method here runs.
Imports DevComponents.DotNetBar.Controls
Imports System.Data.OleDb
Imports Newtonsoft.Json
Partial Public Class Form_Budget_Mosavab_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    Public Sub ImportExcellData()
        ' nazmafzar stays 1 on every path, so the amount scaling in the loop leaves values
        ' unchanged except for the rounding on the NoeMali = 3 path.
        Dim nazmafzar As Integer = 1
        If NoeMali <> 3 Then nazmafzar = nazmafzar

        ' IMEX=1 makes the driver read mixed-type columns as text, which is why every cell below
        ' goes through ToString and Val. The file is whatever OpenFileDialog1 last selected, and
        ' only Sheet1 is read.
        Dim serverName As String = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
           "Data Source=" & OpenFileDialog1.FileName & "; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("Select * From [Sheet1$]", serverName)

        ' A failed read is reported but not rethrown: dt stays empty, the loop runs zero times,
        ' and DG_Show and set_jammablag still run afterwards.
        Try
            da.Fill(dt)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        Try
            Dim table_t As New DataTable
            Dim table_t_new As New DataTable

            ' The export writes two header rows: HDR=YES takes the first as column names, so row 0
            ' is the captions row and the loop starts at index 1 with the first data row.
            For i As Integer = 1 To dt.Rows.Count - 1 Step 1
                ' Column 0 holds the code_h value looked up in tafsili_hasab2. The combo picks
                ' code_k (index 0 gives 1, any other index gives 2) and NoeMali picks code_g (3
                ' gives 7, 1 gives 8). The same pairs are repeated below for @code_g and @code_k,
                ' so both blocks must change together.
                If ComboBoxEx1.SelectedIndex = 0 Then
                    If NoeMali = 3 Then
                        table_t = GetTafsiliHesab(Val(Trim(dt.Rows(i).Item(0).ToString())), 7, 1)
                    End If
                    If NoeMali = 1 Then
                        table_t = GetTafsiliHesab(Val(Trim(dt.Rows(i).Item(0).ToString())), 8, 1)
                    End If
                Else
                    If NoeMali = 3 Then
                        table_t = GetTafsiliHesab(Val(Trim(dt.Rows(i).Item(0).ToString())), 7, 2)
                    End If

                    If NoeMali = 1 Then
                        table_t = GetTafsiliHesab(Val(Trim(dt.Rows(i).Item(0).ToString())), 8, 2)
                    End If
                End If
                ' Every count and every amount other than mab_mosavab is inserted as zero; only
                ' column 5 of the sheet carries data into a new record.
                Dim cmd2 As New SqlClient.SqlCommand()
                cmd2.Connection = ClsFunction.setcon()
                cmd2.CommandText = "insert into budje_pishnahadi_hazinejari(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy," & _
                    " tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl, tadad_pishnadi, mab_pishnadi, tadad_mosavab,  " & _
                    " mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p,DateSabt)" & _
                    "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy, " & _
                    " @tadad_g_salmagabl, @mab_g_salmagabl, @tadad_mosavab_salgab, @mab_mosavab_salgabl, @tadad_pishnadi, @mab_pishnadi, @tadad_mosavab,  " & _
                    " @mab_mosavab, @tadad_motamem, @mab_motamem, @tadad_motamem_p, @mab_motamem_p,@DateSabt)"
                cmd2.CommandType = CommandType.Text
                cmd2.Parameters.AddWithValue("@salmali", Val(id_salmali))
                cmd2.Parameters.AddWithValue("@code_a", code_a)
                cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                cmd2.Parameters.AddWithValue("@code_b", code_b)
                cmd2.Parameters.AddWithValue("@code_da", code_da)
                cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                cmd2.Parameters.AddWithValue("@DateSabt", date_roze)
                cmd2.Parameters.AddWithValue("@tadad_g_salmagabl", 0)
                cmd2.Parameters.AddWithValue("@mab_g_salmagabl", 0)
                cmd2.Parameters.AddWithValue("@tadad_mosavab_salgab", 0)
                cmd2.Parameters.AddWithValue("@mab_mosavab_salgabl", 0)
                cmd2.Parameters.AddWithValue("@tadad_pishnadi", 0)
                cmd2.Parameters.AddWithValue("@mab_pishnadi", 0)
                cmd2.Parameters.AddWithValue("@tadad_mosavab", 0)
                ' Example: a column 5 value of 1250.6 is stored as 1250.6 when NoeMali is not 3,
                ' and as 1251 when it is 3, since Math.Round is applied only on that path.
                If NoeMali <> 3 Then
                    cmd2.Parameters.AddWithValue("@mab_mosavab", Val(dt.Rows(i).Item(5).ToString()) * nazmafzar)
                Else
                    cmd2.Parameters.AddWithValue("@mab_mosavab", Math.Round(Val(dt.Rows(i).Item(5).ToString()) / nazmafzar))
                End If
                cmd2.Parameters.AddWithValue("@tadad_motamem", 0)
                cmd2.Parameters.AddWithValue("@mab_motamem", 0)
                cmd2.Parameters.AddWithValue("@tadad_motamem_p", 0)
                cmd2.Parameters.AddWithValue("@mab_motamem_p", 0)
                If ComboBoxEx1.SelectedIndex = 0 Then
                    If NoeMali = 3 Then
                        cmd2.Parameters.AddWithValue("@code_g", 7)
                        cmd2.Parameters.AddWithValue("@code_k", 1)
                    End If
                    If NoeMali = 1 Then
                        cmd2.Parameters.AddWithValue("@code_g", 8)
                        cmd2.Parameters.AddWithValue("@code_k", 1)
                    End If
                Else
                    If NoeMali = 3 Then
                        cmd2.Parameters.AddWithValue("@code_g", 7)
                        cmd2.Parameters.AddWithValue("@code_k", 2)
                    End If
                    If NoeMali = 1 Then
                        cmd2.Parameters.AddWithValue("@code_g", 8)
                        cmd2.Parameters.AddWithValue("@code_k", 2)
                    End If
                End If

                ' A sheet row whose code finds no record in tafsili_hasab2 is skipped without a
                ' message; neither the insert nor the update runs for it.
                If table_t.Rows.Count > 0 Then
                    cmd2.Parameters.AddWithValue("@code_m", Trim(table_t.Rows(0).Item(2).ToString()))
                    cmd2.Parameters.AddWithValue("@code_t", Trim(table_t.Rows(0).Item(3).ToString()))
                    cmd2.Parameters.AddWithValue("@code_t2", Trim(table_t.Rows(0).Item(4).ToString()))


                    ' The existence check uses code_g and code_k from the lookup row. These equal
                    ' the constants bound to cmd2 because GetTafsiliHesab filtered on those same
                    ' values.
                    Dim cmdFind As New SqlClient.SqlCommand(" select * from   budje_pishnahadi_hazinejari " & _
                                                        " where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da" & _
                                                        " and code_dy=@code_dy and salmali=@salmali and code_g=@code_g" & _
                                                        "  and code_k=@code_k  and code_m=@code_m" & _
                                                        "  and code_t=@code_t  and code_t2=@code_t2", ClsFunction.setcon())
                    cmdFind.Parameters.AddWithValue("@code_a", code_a)
                    cmdFind.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdFind.Parameters.AddWithValue("@code_b", code_b)
                    cmdFind.Parameters.AddWithValue("@code_da", code_da)
                    cmdFind.Parameters.AddWithValue("@code_dy", code_dy)
                    cmdFind.Parameters.AddWithValue("@salmali", Val(id_salmali))
                    cmdFind.Parameters.AddWithValue("@code_g", Trim(table_t.Rows(0).Item(0).ToString()))
                    cmdFind.Parameters.AddWithValue("@code_k", Trim(table_t.Rows(0).Item(1).ToString()))
                    cmdFind.Parameters.AddWithValue("@code_m", Trim(table_t.Rows(0).Item(2).ToString()))
                    cmdFind.Parameters.AddWithValue("@code_t", Trim(table_t.Rows(0).Item(3).ToString()))
                    cmdFind.Parameters.AddWithValue("@code_t2", Trim(table_t.Rows(0).Item(4).ToString()))
                    table_t_new = FillTable(cmdFind)
                    ' Inserts when no record exists for this key and updates otherwise, so
                    ' importing the same sheet again overwrites amounts instead of adding a second
                    ' record.
                    If table_t_new.Rows.Count < 1 Then
                        cmd2.ExecuteNonQuery()
                    Else
                        ' The update reuses cmd2 with its bound parameters and also sets
                        ' mab_motamem and mab_motamem_p to the sheet amount, which is never
                        ' rounded here. Counts and other amounts already stored are left
                        ' untouched.
                        cmd2.Parameters("@mab_motamem").Value = Val(dt.Rows(i).Item(5).ToString()) * nazmafzar
                        cmd2.Parameters("@mab_motamem_p").Value = Val(dt.Rows(i).Item(5).ToString()) * nazmafzar
                        cmd2.CommandText = " update budje_pishnahadi_hazinejari set DateSabt=@DateSabt ,mab_mosavab=@mab_mosavab ,mab_motamem=@mab_motamem ,mab_motamem_p=@mab_motamem_p  where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali" & " and code_g=@code_g " & " and code_k=@code_k " & " and code_m=@code_m " & " and code_t=@code_t " & " and code_t2=@code_t2"
                        cmd2.CommandType = CommandType.Text
                        cmd2.ExecuteNonQuery()
                    End If
                End If
            Next


        Catch ex As Exception
            ' An exception on any row stops the loop. Rows already written stay in the table,
            ' since no transaction wraps them.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        DG_Show()
        set_jammablag()

    End Sub

    ''' <summary>
    ''' Returns code_g, code_k, code_m, code_t and code_t2 in that column order, which
    ''' ImportExcellData reads by index 0 to 4. An empty table means no account matches codeH under
    ''' the given codeG and codeK.
    ''' </summary>
    Private Function GetTafsiliHesab(codeH As Double, codeG As Integer, codeK As Integer) As DataTable
        Dim cmd As New SqlClient.SqlCommand("select code_g, code_k, code_m, code_t, code_t2  from tafsili_hasab2 where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali  and code_h=@code_h  and code_g=@code_g and code_K=@code_k", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        cmd.Parameters.AddWithValue("@code_h", codeH)
        cmd.Parameters.AddWithValue("@code_g", codeG)
        cmd.Parameters.AddWithValue("@code_k", codeK)
        Return FillTable(cmd)
    End Function

    ''' <summary>
    ''' The adapter opens the command's connection if it is closed and returns it to that state
    ''' after filling. Only the adapter is disposed here, not the command or its connection.
    ''' </summary>
    Private Function FillTable(cmd As SqlClient.SqlCommand) As DataTable
        Dim result As New DataTable
        Using adapter As New SqlClient.SqlDataAdapter(cmd)
            adapter.Fill(result)
        End Using
        Return result
    End Function

    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click

        Try
            ' The last grid row is the totals row (the sum below is written into it), so clicks on
            ' it are ignored.
            If DataGridView1.CurrentRow.Index = DataGridView1.Rows.Count - 1 Then Exit Sub
            ' Only a click in column 11 opens the detail form; clicks in other columns do nothing.
            If DataGridView1.CurrentCell.ColumnIndex = 11 Then
                If NoeMali = 3 Then
                    ' For NoeMali = 3, a row whose column 7 is 1 is refused with an error message
                    ' before the detail form opens.
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString().Trim()) = 1 Then Pmsgbox.ShowMessage(1, "حساب فوق در سطح وابسته نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
                End If
                ' Both branches set the caption the same way: the text of columns 0 and 1 joined
                ' by " _ ", e.g. "2101" and "Rent" give "2101 _ Rent".
                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString()) = 1 Then
                    Form_Budget_M_Hazine_JariE99.Text = DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim() & " _ " & DataGridView1.CurrentRow.Cells(1).Value.ToString().Trim()
                    Form_Budget_M_Hazine_JariE99.OfficeFormAdorner1.DocumentName = DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim() & " _ " & DataGridView1.CurrentRow.Cells(1).Value.ToString().Trim()
                Else
                    Form_Budget_M_Hazine_JariE99.Text = DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim() & " _ " & DataGridView1.CurrentRow.Cells(1).Value.ToString().Trim()
                    Form_Budget_M_Hazine_JariE99.OfficeFormAdorner1.DocumentName = DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim() & " _ " & DataGridView1.CurrentRow.Cells(1).Value.ToString().Trim()
                End If
                Form_Budget_M_Hazine_JariE99.Noe = 1

                ' The row index is captured before the modal dialog, so the save and the refocus
                ' after it target the same row.
                Dim cr As Integer = DataGridView1.CurrentRow.Index
                Form_Budget_M_Hazine_JariE99.ShowDialog()
                Try
                    ' The amount is read from t2 with Latin and Arabic commas removed, e.g.
                    ' "1,250,000" becomes 1250000. Any failure here is swallowed and nothing is
                    ' saved.
                    DataGridView1.CurrentRow.Cells(5).Value = Val(Form_Budget_M_Hazine_JariE99.t2.Text.Replace(",", "").Replace("،", ""))
                    BudgetGrid.SaveCell(DataGridView1, "budje_pishnahadi_hazinejari", cr, 5)
                Catch ex As Exception

                End Try
                ' Disposing the default instance makes the next reference to
                ' Form_Budget_M_Hazine_JariE99 create a fresh form, so no dialog state carries
                ' over to the next click.
                Form_Budget_M_Hazine_JariE99.Dispose()
                set_jammablag()
                DataGridView1.CurrentCell = DataGridView1.Rows(cr).Cells(11)

                Dim jam_mablag As Double
                Try
                    If DataGridView1.Rows.Count > 0 Then
                        ' Sums column 5 over every row except the last (totals) row and writes the
                        ' result to that row and to TextBoxX4; e.g. rows of 100 and 250 give 350.
                        For i As Integer = 0 To DataGridView1.Rows.Count - 2 Step 1
                            jam_mablag += Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                        Next
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(5).Value = jam_mablag
                        TextBoxX4.Text = jam_mablag
                    End If
                Catch ex As Exception

                End Try

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub تنظیماتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تنظیماتToolStripMenuItem.Click
        ' Opens Form_Tanzimat1 modally; this form waits until it closes.
        Form_Tanzimat1.ShowDialog()
    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ' Exports the grid's contents through ClsFunction.ExportToExcelKoli, passing an empty
        ' string as the second argument.
        ClsFunction.ExportToExcelKoli(DataGridView1, "")
    End Sub
End Class
