' Reads an Excel sheet of approved current-expense amounts and writes each line into
' budje_pishnahadi_hazinejari, and also wires two toolbar actions. ImportExcellData loads the
' sheet into a DataTable over OLE DB. For each row it looks up the matching account in
' tafsili_hasab2, then inserts a new budget row or updates the existing one. Afterwards it
' refreshes the grid and totals. Its filters come from form state: code_a through code_dy,
' id_salmali, NoeMali and ComboBoxEx1. OpenFileDialog1.FileName must already name the workbook.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Form_Budget_Mosavab_Hazine_Jari
    Inherits System.Windows.Forms.Form

    Public Sub ImportExcellData()
        ' coef stays 1 whatever NoeMali is, so the multiply branch stores the sheet amount as read
        ' and the divide branch stores it rounded.
        Dim coef As Integer = 1
        If NoeMali <> 3 Then
            coef = coef
        End If
        Dim cn As String

        ' HDR=YES makes the first sheet row the column names rather than data, and IMEX=1 has the
        ' ACE provider read mixed-type columns as text, which is why amounts are later parsed with
        ' Val.
        cn = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & _
               OpenFileDialog1.FileName & _
               "; Extended Properties='Excel 8.0; IMEX=1; HDR=YES'"
        Dim adp As OleDbDataAdapter
        Dim tableL As New DataTable
        adp = New OleDbDataAdapter("Select * From [Sheet1$]", cn)
        ' A failure here is swallowed so that a workbook without Sheet1 falls through to the
        ' second sheet name below.
        Try
            adp.Fill(tableL)
        Catch exp As Exception

        End Try

        ' The second sheet is tried only when Sheet1 gave no rows, so tableL is never filled from
        ' both sheets.
        If tableL.Rows.Count < 1 Then
            adp = New OleDbDataAdapter("Select * From [مصوب خدمات اداری و روستایی$]", cn)
            Try
                adp.Fill(tableL)
            Catch exp As Exception
                System.Windows.Forms.MessageBox.Show(exp.Message)
            End Try
        End If


        Try

            Dim dt_tafsili_hasab As New DataTable
            Dim dt_select As New DataTable


            ' Row index 0 is the first row under the header: a sheet's first budget line, or in a
            ' sheet this form exported its titles row, whose code matches no account.
            For i = 0 To tableL.Rows.Count - 1

                ' Selection index 0 maps to code_k 1 and any other index to code_k 2. NoeMali 3
                ' maps to code_g 7 and NoeMali 1 to code_g 8. For any other NoeMali no lookup
                ' runs, and dt_tafsili_hasab keeps what the previous row loaded, which is empty on
                ' the first row.
                If ComboBoxEx1.SelectedIndex = 0 Then
                    If NoeMali = 3 Then
                        ' Column 0 holds the code_h matched against the account. Latin and Arabic
                        ' commas are stripped before Val, so "1,250" becomes 1250, and a
                        ' non-numeric cell such as a title becomes 0.
                        dt_tafsili_hasab = objDbfunctions.FunQry("select code_g, code_k, code_m, code_t, code_t2  from tafsili_hasab2 where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "  and code_h=" & Val(Trim(tableL.Rows(i)(0).ToString.Replace(",", "").Replace("،", ""))) & "  and code_g=7 and code_K=1", ClsFunction.DataType.DataTable)
                    End If
                    If NoeMali = 1 Then
                        dt_tafsili_hasab = objDbfunctions.FunQry("select code_g, code_k, code_m, code_t, code_t2  from tafsili_hasab2 where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "  and code_h=" & Val(Trim(tableL.Rows(i)(0).ToString.Replace(",", "").Replace("،", ""))) & "  and code_g=8  and code_K=1", ClsFunction.DataType.DataTable)
                    End If
                Else
                    If NoeMali = 3 Then
                        dt_tafsili_hasab = objDbfunctions.FunQry("select code_g, code_k, code_m, code_t, code_t2  from tafsili_hasab2 where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "  and code_h=" & Val(Trim(tableL.Rows(i)(0).ToString.Replace(",", "").Replace("،", ""))) & "  and code_g=7 and code_K=2", ClsFunction.DataType.DataTable)
                    End If
                    If NoeMali = 1 Then
                        dt_tafsili_hasab = objDbfunctions.FunQry("select code_g, code_k, code_m, code_t, code_t2  from tafsili_hasab2 where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "  and code_h=" & Val(Trim(tableL.Rows(i)(0).ToString.Replace(",", "").Replace("،", ""))) & "  and code_g=8 and code_K=2", ClsFunction.DataType.DataTable)
                    End If
                End If

                ' A new command is built for every sheet row, so the parameters of one row never
                ' carry into the next.
                Dim Cmd2 As New SqlClient.SqlCommand
                Cmd2.Connection = ClsFunction.setcon()
                Cmd2.CommandText = "insert into budje_pishnahadi_hazinejari(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy, tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl, tadad_pishnadi, mab_pishnadi, tadad_mosavab,   mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p,DateSabt)" & _
                  "values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy,  @tadad_g_salmagabl, @mab_g_salmagabl, @tadad_mosavab_salgab, @mab_mosavab_salgabl, @tadad_pishnadi, @mab_pishnadi, @tadad_mosavab,   @mab_mosavab, @tadad_motamem, @mab_motamem, @tadad_motamem_p, @mab_motamem_p,@DateSabt)"


                Cmd2.CommandType = CommandType.Text
                Cmd2.Parameters.AddWithValue("@salmali", Val(id_salmali))
                Cmd2.Parameters.AddWithValue("@code_a", code_a)
                Cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                Cmd2.Parameters.AddWithValue("@code_b", code_b)
                Cmd2.Parameters.AddWithValue("@code_da", code_da)
                Cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                Cmd2.Parameters.AddWithValue("@DateSabt", date_roze)
                ' Every count and amount column starts at zero except mab_mosavab, which comes
                ' from the sheet.
                Cmd2.Parameters.AddWithValue("@tadad_g_salmagabl", 0)
                Cmd2.Parameters.AddWithValue("@mab_g_salmagabl", 0)
                Cmd2.Parameters.AddWithValue("@tadad_mosavab_salgab", 0)
                Cmd2.Parameters.AddWithValue("@mab_mosavab_salgabl", 0)
                Cmd2.Parameters.AddWithValue("@tadad_pishnadi", 0)
                Cmd2.Parameters.AddWithValue("@mab_pishnadi", 0)
                Cmd2.Parameters.AddWithValue("@tadad_mosavab", 0)
                If NoeMali <> 3 Then
                    ' Column index 5, the sixth sheet column, is the approved amount; "12،500"
                    ' parses to 12500.
                    Cmd2.Parameters.AddWithValue("@mab_mosavab", Val(tableL.Rows(i)(5).ToString.Replace(",", "").Replace("،", "")) * coef)
                Else
                    Cmd2.Parameters.AddWithValue("@mab_mosavab", Math.Round(Val(tableL.Rows(i)(5).ToString.Replace(",", "").Replace("،", "")) / coef))
                End If
                Cmd2.Parameters.AddWithValue("@tadad_motamem", 0)
                Cmd2.Parameters.AddWithValue("@mab_motamem", 0)
                Cmd2.Parameters.AddWithValue("@tadad_motamem_p", 0)
                Cmd2.Parameters.AddWithValue("@mab_motamem_p", 0)

                ' These code_g/code_k pairs repeat the lookup filter above, so the stored key
                ' matches the account that was found. If NoeMali is neither 1 nor 3, these
                ' parameters are never added.
                If ComboBoxEx1.SelectedIndex = 0 Then
                    If NoeMali = 3 Then
                        Cmd2.Parameters.AddWithValue("@code_g", 7)
                        Cmd2.Parameters.AddWithValue("@code_k", 1)
                    End If
                    If NoeMali = 1 Then
                        Cmd2.Parameters.AddWithValue("@code_g", 8)
                        Cmd2.Parameters.AddWithValue("@code_k", 1)
                    End If
                Else
                    If NoeMali = 3 Then
                        Cmd2.Parameters.AddWithValue("@code_g", 7)
                        Cmd2.Parameters.AddWithValue("@code_k", 2)
                    End If
                    If NoeMali = 1 Then
                        Cmd2.Parameters.AddWithValue("@code_g", 8)
                        Cmd2.Parameters.AddWithValue("@code_k", 2)
                    End If
                End If


                ' A sheet row whose code_h matches no account is skipped without any message.
                If dt_tafsili_hasab.Rows.Count > 0 Then

                    ' Only the first matching account row is used for code_m, code_t and code_t2.
                    Cmd2.Parameters.AddWithValue("@code_m", Trim(dt_tafsili_hasab.Rows(0)(2).ToString.Replace(",", "").Replace("،", "")))
                    Cmd2.Parameters.AddWithValue("@code_t", Trim(dt_tafsili_hasab.Rows(0)(3).ToString.Replace(",", "").Replace("،", "")))
                    Cmd2.Parameters.AddWithValue("@code_t2", Trim(dt_tafsili_hasab.Rows(0)(4).ToString.Replace(",", "").Replace("،", "")))

                    ' The existence check uses the full account key plus the unit codes and year,
                    ' so each account gets at most one insert from this routine.
                    dt_select = objDbfunctions.FunQry(" select * from   budje_pishnahadi_hazinejari  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " and code_g=" & Trim(dt_tafsili_hasab.Rows(0)(0).ToString.Replace(",", "").Replace("،", "")) & "  and code_k=" & Trim(dt_tafsili_hasab.Rows(0)(1).ToString.Replace(",", "").Replace("،", "")) & "  and code_m=" & Trim(dt_tafsili_hasab.Rows(0)(2).ToString.Replace(",", "").Replace("،", "")) & "  and code_t=" & Trim(dt_tafsili_hasab.Rows(0)(3).ToString.Replace(",", "").Replace("،", "")) & "  and code_t2=" & Trim(dt_tafsili_hasab.Rows(0)(4).ToString.Replace(",", "").Replace("،", "")), ClsFunction.DataType.DataTable)
                    If dt_select.Rows.Count < 1 Then
                        Cmd2.ExecuteNonQuery()
                    Else
                        ' @mab_motamem_excel is used only by the update text. The insert text
                        ' never references it, which is why it is added only in this branch.
                        Cmd2.Parameters.AddWithValue("@mab_motamem_excel", Val(tableL.Rows(i)(5).ToString.Replace(",", "").Replace("،", "")) * coef)
                        If NoeMali <> 3 Then
                            ' On update, both supplementary columns take the same sheet amount as
                            ' mab_mosavab. The other amount columns keep their stored values, and
                            ' both branches set the same columns.
                            Cmd2.CommandText = " update budje_pishnahadi_hazinejari set DateSabt=@DateSabt ,mab_mosavab=@mab_mosavab ,mab_motamem=@mab_motamem_excel ,mab_motamem_p=@mab_motamem_excel  where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and code_g=@code_g  and code_k=@code_k  and code_m=@code_m  and code_t=@code_t  and code_t2=@code_t2"
                        Else
                            Cmd2.CommandText = " update budje_pishnahadi_hazinejari set DateSabt=@DateSabt ,mab_mosavab=@mab_mosavab,mab_motamem=@mab_motamem_excel ,mab_motamem_p=@mab_motamem_excel   where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and code_g=@code_g  and code_k=@code_k  and code_m=@code_m  and code_t=@code_t  and code_t2=@code_t2"
                        End If
                        Cmd2.CommandType = CommandType.Text
                        ' The command reuses all parameters added above; the key parameters bind
                        ' the WHERE clause to the same row found by the existence check.
                        Cmd2.ExecuteNonQuery()
                    End If
                End If

            Next i

        Catch exp As Exception
            ' Any error inside the loop ends the import at that row; rows already written remain
            ' in the table.
            System.Windows.Forms.MessageBox.Show(exp.Message)
        End Try
        ' The grid and totals are refreshed even after an error, so they show whatever rows were
        ' written.
        Call dg_show()
        Call set_jammablag()

    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        ' Form_Tanzimat1 opens modally, so this form waits until that dialog closes.
        Form_Tanzimat1.ShowDialog()
    End Sub
    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click

        ' The export works from DataGridView1, so it reflects the rows the grid currently shows.
        Call ClsFunction.ExportToExcelKoli(DataGridView1, "")

    End Sub
End Class
