' Inserts and deletes budje_masaref rows that share the form's salmali and the five code fields,
' and writes the amounts typed in t3 and t4 into the row with Id 20 of that group. The two menu
' handlers act on the grid's current row: they read its Id from column 5, run their SQL and then
' call db_show. Both handlers check the shared form_sabt flag first and refuse to change anything
' while it is True. The t3 and t4 key-up handlers choose which amount columns to write from
' noe_form, and they do this on every key release. Option Compare Text makes the noe_form string
' tests ignore letter case, so "budget_mosavab" matches "Budget_Mosavab".
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Budget_ManabeMasaref
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' When True, both the insert and the delete handler stop and show an error instead of changing
    ''' rows. It starts as False.
    ''' </summary>
    Dim form_sabt As Boolean

    ''' <summary>
    ''' Inserts a blank row at the current grid position. It first shifts the Ids of that row and of
    ''' every later row up by one, then inserts a new row that reuses the freed Id.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' Commits any cell edit still in progress so the values read from the grid are
            ' current. A failure here is ignored on purpose so that the handler goes on.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        If form_sabt = False Then
            If DataGridView1.Rows.Count > 0 Then

                Dim cmd2 As SqlCommand
                Dim cmd As SqlCommand

                ''''''''''''''e.t|a.hm't|a.le''''''''''''''''''
                Try
                    ' If CurrentCell is Nothing, reading Selected throws, and the Catch below
                    ' shows the same "select a row" message. So having no current cell and having
                    ' an unselected cell end the same way.
                    If DataGridView1.CurrentCell.Selected = False Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ''''''''''''''e.t|a.hm't|a.le_payan'''''''''''''''

                cmd = New SqlCommand
                cmd.Connection = ClsFunction.setcon

                ' The shift must run before the insert. Otherwise the new row would share its Id
                ' with the current row. Example: if the current row has Id 5 and the group holds
                ' Ids 5, 6 and 7, they become 6, 7 and 8, and the insert then adds Id 5. Only rows
                ' matching salmali and all five codes are shifted.
                cmd.CommandText = " update budje_masaref set Id= Id+1  where " & _
                " salmali=@salmali" & _
                " and Id>=@Id" & _
                " and code_a=@code_a " & _
                " and code_sh=@code_sh" & _
                " and code_b=@code_b" & _
                " and code_da=@code_da" & _
                " and code_dy=@code_dy"
                cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                ' Column 5 of the grid holds the row Id. Val turns its text into a number and
                ' gives 0 when the text does not start with a digit.
                cmd.Parameters.AddWithValue("@Id", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)

                cmd.CommandType = CommandType.Text
                Try
                    ' If the shift fails, the error text is shown and the handler returns before
                    ' the insert, so no row is added.
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                'daryaft voroodi az grid(set kardan value ha)
                Dim satr As Integer = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)

                cmd2 = New SqlCommand
                cmd2.Connection = ClsFunction.setcon
                ' The new row gets only the key columns. Every other column is left to the table's
                ' defaults. The Id value is read again from column 5 of the grid.
                cmd2.CommandText = "insert into budje_masaref(salmali,Id,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@Id,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                cmd2.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                cmd2.Parameters.AddWithValue("@Id", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cmd2.Parameters.AddWithValue("@code_a", code_a)
                cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                cmd2.Parameters.AddWithValue("@code_b", code_b)
                cmd2.Parameters.AddWithValue("@code_da", code_da)
                cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                cmd2.Parameters.AddWithValue("@sh_fish", 0)
                cmd2.ExecuteNonQuery()
                ''''''''''''''''''payan''''''''''''''''''''''
                Dim k As Integer
                ' The row index is saved before db_show is called. This lets the cursor return to
                ' the same grid position, and the Selected flag is set again only when some row is
                ' displayed.
                k = DataGridView1.CurrentCell.RowIndex
                db_show()
                DataGridView1.CurrentCell = DataGridView1.Rows(k).Cells(0)
                If DataGridView1.DisplayedRowCount(True) > 0 Then DataGridView1.CurrentCell.Selected = True
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم بودجه ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current grid row after a Yes/No confirmation. The row is matched on salmali, its
    ''' exact Id and the five codes.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        If form_sabt = False Then


            ' A grid with only one row is refused. This handler never removes the last remaining
            ' row.
            If DataGridView1.Rows.Count = 1 Then
                Pmsgbox.ShowMessage(1, "سطر مورد نظر قابل حذف نمی شد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If DataGridView1.Rows.Count > 0 Then
                '''''''''e.t|a.hm't|a.le'''''''''''''''''''
                Try
                    If DataGridView1.CurrentCell.Selected = False Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                '''''''e.t|a.hm't|a.le_payan'''''''''''''''

                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub

                Dim cmd As SqlCommand

                cmd = New SqlCommand
                cmd.Connection = ClsFunction.setcon

                ' Unlike the insert, the delete does not renumber the rows after it. Deleting Id 6
                ' from Ids 5, 6 and 7 leaves 5 and 7.
                cmd.CommandText = " delete from budje_masaref   where " & _
                " salmali=@salmali" & _
                " and Id=@Id" & _
                " and code_a=@code_a " & _
                " and code_sh=@code_sh" & _
                " and code_b=@code_b" & _
                " and code_da=@code_da" & _
                " and code_dy=@code_dy"
                cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                cmd.Parameters.AddWithValue("@Id", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)

                cmd.CommandType = CommandType.Text
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' db_show is called only after the delete succeeds. On an error the message is
                ' shown and the grid is left as it was.
                db_show()
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم بودجه ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every key release in t3 and writes the typed amount into the row with Id 20 of the
    ''' current group. The digits are kept after both the Latin "," and the Arabic "،" separators
    ''' are removed. Example: "1,250،000" becomes "1250000", which Val reads as 1250000. Empty text
    ''' gives 0.
    ''' </summary>
    Private Sub t3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyUp
        ' Each noe_form value writes one stage's column and every column after it.
        ' Budget_Pishnahadi sets all four columns. Budget_Mosavab skips MabP. Budget_Motamem_P
        ' sets only MabMtP and MabMt. Budget_Motamem sets only MabMt. So an earlier stage's amount
        ' is never overwritten from a later stage.
        If noe_form = "Budget_Pishnahadi" Then
            objDbfunctions.FunQry("update   budje_masaref " & _
                          " set  MabP='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "'," & _
                          "MabMs='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "'," & _
                          " MabMtP='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "'," & _
                          " MabMt='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "' " & _
                          " where  code_a='" & code_a & "' " & _
                          " and code_sh='" & code_sh & "'" & _
                          " and code_b='" & code_b & "'" & _
                          " and code_da='" & code_da & "'" & _
                          " and code_dy='" & code_dy & "'" & _
                          " and salmali=" & Val(id_salmali) & " " & _
                          " and Id ='20'  ", ClsFunction.DataType.DataTable)
        End If

        If noe_form = "Budget_Mosavab" Then
            objDbfunctions.FunQry("update   budje_masaref " & _
                                 " set  MabMs='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "'," & _
                                 " MabMtP='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "'," & _
                                 " MabMt='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "' " & _
                                 " where  code_a='" & code_a & "' " & _
                                 " and code_sh='" & code_sh & "'" & _
                                 " and code_b='" & code_b & "'" & _
                                 " and code_da='" & code_da & "'" & _
                                 " and code_dy='" & code_dy & "'" & _
                                 " and salmali=" & Val(id_salmali) & " " & _
                                 " and Id ='20'  ", ClsFunction.DataType.DataTable)
        End If

        If noe_form = "Budget_Motamem_P" Then
            objDbfunctions.FunQry("update   budje_masaref " & _
                               " set  MabMtP='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "', MabMt='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "' " & _
                               " where  code_a='" & code_a & "' " & _
                               " and code_sh='" & code_sh & "'" & _
                               " and code_b='" & code_b & "'" & _
                               " and code_da='" & code_da & "'" & _
                               " and code_dy='" & code_dy & "'" & _
                               " and salmali=" & Val(id_salmali) & " " & _
                               " and Id ='20'  ", ClsFunction.DataType.DataTable)
        End If

        If noe_form = "Budget_Motamem" Then
            objDbfunctions.FunQry("update   budje_masaref " & _
                                  " set  MabMt='" & Val(t3.Text.Replace(",", "").Replace("،", "")) & "' " & _
                                  " where  code_a='" & code_a & "' " & _
                                  " and code_sh='" & code_sh & "'" & _
                                  " and code_b='" & code_b & "'" & _
                                  " and code_da='" & code_da & "'" & _
                                  " and code_dy='" & code_dy & "'" & _
                                  " and salmali=" & Val(id_salmali) & " " & _
                                  " and Id ='20'  ", ClsFunction.DataType.DataTable)
        End If
        ' Enter or Left moves the cursor from t3 to t4. The update above has already run for this
        ' key, so the amount is saved before focus leaves.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            t4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This is the t4 counterpart of t3_KeyUp. It writes to the columns ending in M and follows the
    ''' same cascade chosen by noe_form, for the same row with Id 20. Separators are removed and the
    ''' text is converted with Val in the same way.
    ''' </summary>
    Private Sub t4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyUp
        If noe_form = "Budget_Pishnahadi" Then
            objDbfunctions.FunQry("update   budje_masaref " & _
                         " set  MabPM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "'," & _
                         "MabMsM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "'," & _
                         " MabMtPM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "'," & _
                         " MabMtM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "' " & _
                         " where  code_a='" & code_a & "' " & _
                         " and code_sh='" & code_sh & "'" & _
                         " and code_b='" & code_b & "'" & _
                         " and code_da='" & code_da & "'" & _
                         " and code_dy='" & code_dy & "'" & _
                         " and salmali=" & Val(id_salmali) & " " & _
                         " and Id ='20'  ", ClsFunction.DataType.DataTable)
        End If

        ' Budget_Mosavab leaves MabPM unchanged and writes the same value to MabMsM, MabMtPM and
        ' MabMtM.
        If noe_form = "Budget_Mosavab" Then
            objDbfunctions.FunQry("update   budje_masaref " & _
                " set  MabMsM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "'," & _
                " MabMtPM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "'," & _
                " MabMtM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "' " & _
                " where  code_a='" & code_a & "' " & _
                " and code_sh='" & code_sh & "'" & _
                " and code_b='" & code_b & "'" & _
                " and code_da='" & code_da & "'" & _
                " and code_dy='" & code_dy & "'" & _
                " and salmali=" & Val(id_salmali) & " " & _
                " and Id ='20'  ", ClsFunction.DataType.DataTable)
        End If

        ' Budget_Motamem_P writes only the last two M columns. The earlier stages' values stay as
        ' they were.
        If noe_form = "Budget_Motamem_P" Then
            objDbfunctions.FunQry("update   budje_masaref " & _
                                 " set  MabMtPM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "', MabMtM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "' " & _
                                 " where  code_a='" & code_a & "' " & _
                                 " and code_sh='" & code_sh & "'" & _
                                 " and code_b='" & code_b & "'" & _
                                 " and code_da='" & code_da & "'" & _
                                 " and code_dy='" & code_dy & "'" & _
                                 " and salmali=" & Val(id_salmali) & " " & _
                                 " and Id ='20'  ", ClsFunction.DataType.DataTable)
        End If

        If noe_form = "Budget_Motamem" Then
            objDbfunctions.FunQry("update   budje_masaref " & _
                                  " set  MabMtM='" & Val(t4.Text.Replace(",", "").Replace("،", "")) & "' " & _
                                  " where  code_a='" & code_a & "' " & _
                                  " and code_sh='" & code_sh & "'" & _
                                  " and code_b='" & code_b & "'" & _
                                  " and code_da='" & code_da & "'" & _
                                  " and code_dy='" & code_dy & "'" & _
                                  " and salmali=" & Val(id_salmali) & " " & _
                                  " and Id ='20'  ", ClsFunction.DataType.DataTable)
        End If

        ' Up or Right moves the cursor back to t3. This mirrors the Enter/Left move from t3 to t4.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Then
            t3.Focus()
        End If
    End Sub

End Class
