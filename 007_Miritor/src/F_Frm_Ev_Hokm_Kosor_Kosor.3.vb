' Validates and saves cell edits in two parallel grids: DataGridView1 against table
' p_Ev_kosorat_hokm_kosor and DataGridView2 against p_Ev_taahodat_hokm_kosor. Each CellEndEdit
' handler first checks the row's name in column 0 against the rows returned by a stored procedure
' for the personnel code in t1 and the year and month of date_sodor. It then validates an edited
' date in column 2, and only after that calls the matching sabt routine. The sabt routines update
' or insert the current row, keyed by sh_hokm, the olaviat held in column 3 and the shared code_a
' through code_dy fields, and then refresh the total shown in t4 or t6. Column 3 carries state
' between edits: a positive value means the row is already stored, and -1 marks a row whose amount
' is zero.
Imports System.Data.SqlClient

Partial Public Class F_Frm_Ev_Hokm_Kosor_Kosor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inclusive upper bound for the execution date in column 2 of both grids, and the value a
    ''' too-late date is reset to. It is compared as a string, so it must use the same yyyy/mm/dd
    ''' layout the handlers produce.
    ''' </summary>
    Public data_etebar As String
    ''' <summary>
    ''' Persists the current DataGridView1 row, then recomputes the total in t4. A positive olaviat
    ''' in column 3 means the row already exists and is updated. Otherwise a positive amount in
    ''' column 1 inserts a new row. When neither holds, nothing is written, but the total is still
    ''' refreshed.
    ''' </summary>
    Private Sub sabt_dg1()
        Try

            ' Val turns an empty or non-numeric cell into 0, so a new row (empty column 3) or one
            ' marked -1 falls through to the insert branch.
            If Val(DataGridView1.CurrentRow.Cells(3).Value.ToString) > 0 Then
                Dim updCommand As New SqlClient.SqlCommand
                updCommand.Connection = ClsFunction.setcon
                ' Only mablag and date_ejra change on update. The name, code_estekhdam and
                ' code_makhfi columns keep the values they had when the row was inserted.
                updCommand.CommandText = "update p_Ev_kosorat_hokm_kosor set mablag=@mablag,date_ejra=@date_ejra where  shomare=@shomare and  olaviat=@olaviat  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy     "
                ' Val keeps only the leading number, so "12abc" is stored as "12".
                updCommand.Parameters.AddWithValue("@mablag", CStr(Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)))
                updCommand.Parameters.AddWithValue("@date_ejra", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                updCommand.Parameters.AddWithValue("@shomare", CStr(sh_hokm))
                updCommand.Parameters.AddWithValue("@olaviat", CStr(Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)))
                updCommand.Parameters.AddWithValue("@code_a", code_a)
                updCommand.Parameters.AddWithValue("@code_sh", code_sh)
                updCommand.Parameters.AddWithValue("@code_b", code_b)
                updCommand.Parameters.AddWithValue("@code_da", code_da)
                updCommand.Parameters.AddWithValue("@code_dy", code_dy)
                updCommand.ExecuteNonQuery()
            ElseIf Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) > 0 Then
                Dim olaviat As Integer

                ' The new row's priority comes from max_code_kosor. It reaches column 3 only after
                ' the insert succeeds (see below).
                olaviat = max_code_kosor()
                Dim command As New SqlClient.SqlCommand
                command.Connection = ClsFunction.setcon
                command.CommandText = "insert into p_Ev_kosorat_hokm_kosor  (code_p,shomare,name_kosorat,mablag,date_ejra,olaviat,sabt,flag,code_estekhdam,code_makhfi,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p,@shomare,@name_kosorat,@mablag,@date_ejra,@olaviat,@sabt,@flag,@code_estekhdam,@code_makhfi,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                command.Parameters.AddWithValue("@code_p", Trim(t1.Text))
                command.Parameters.AddWithValue("@shomare", sh_hokm)
                command.Parameters.AddWithValue("@name_kosorat", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                command.Parameters.AddWithValue("@mablag", Val(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                command.Parameters.AddWithValue("@date_ejra", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                command.Parameters.AddWithValue("@olaviat", olaviat)
                ' New rows always start with sabt and flag set to 0.
                command.Parameters.AddWithValue("@sabt", 0)
                command.Parameters.AddWithValue("@flag", 0)
                command.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                command.Parameters.AddWithValue("@code_makhfi", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                command.Parameters.AddWithValue("@code_a", code_a)
                command.Parameters.AddWithValue("@code_sh", code_sh)
                command.Parameters.AddWithValue("@code_b", code_b)
                command.Parameters.AddWithValue("@code_da", code_da)
                command.Parameters.AddWithValue("@code_dy", code_dy)

                ' If the insert fails, column 3 stays unchanged, so the next edit of the row tries
                ' the insert again rather than an update.
                Try
                    command.ExecuteNonQuery()
                    ' Writing olaviat back switches later edits of this row to the update branch
                    ' above.
                    DataGridView1.CurrentRow.Cells(3).Value = olaviat
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا")
                End Try
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا")
        End Try
        ' The total is recomputed even when the save above failed or was skipped, so t4 always
        ' reflects what the table holds.
        Try
            Dim sumCommand As New SqlClient.SqlCommand
            sumCommand.Connection = ClsFunction.setcon
            ' The contents of s are appended to the fixed WHERE conditions as raw SQL text.
            sumCommand.CommandText = "select sum(mablag) from p_Ev_kosorat_hokm_kosor  where  shomare=@shomare and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy     " & s & ""
            sumCommand.Parameters.AddWithValue("@shomare", CStr(sh_hokm))
            sumCommand.Parameters.AddWithValue("@code_p", Trim(t1.Text))
            sumCommand.Parameters.AddWithValue("@code_a", code_a)
            sumCommand.Parameters.AddWithValue("@code_sh", code_sh)
            sumCommand.Parameters.AddWithValue("@code_b", code_b)
            sumCommand.Parameters.AddWithValue("@code_da", code_da)
            sumCommand.Parameters.AddWithValue("@code_dy", code_dy)
            ' SUM over no matching rows returns NULL. CInt then throws on DBNull, and the catch
            ' shows 0 instead.
            t4.Text = CInt(sumCommand.ExecuteScalar())
        Catch ex As Exception
            t4.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as sabt_dg1 for DataGridView2, using p_Ev_taahodat_hokm_kosor, max_code_taahodat
    ''' and the total in t6.
    ''' </summary>
    Private Sub sabt_dg2()
        Try

            ' A positive column 3 means the row is stored and is updated; otherwise a positive
            ' amount in column 1 inserts it.
            If Val(DataGridView2.CurrentRow.Cells(3).Value.ToString) > 0 Then
                Dim updCommand As New SqlClient.SqlCommand
                updCommand.Connection = ClsFunction.setcon
                updCommand.CommandText = "update p_Ev_taahodat_hokm_kosor set mablag=@mablag,date_ejra=@date_ejra where  shomare=@shomare and  olaviat=@olaviat  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy     "
                updCommand.Parameters.AddWithValue("@mablag", CStr(Val(DataGridView2.CurrentRow.Cells(1).Value.ToString)))
                updCommand.Parameters.AddWithValue("@date_ejra", Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                updCommand.Parameters.AddWithValue("@shomare", CStr(sh_hokm))
                updCommand.Parameters.AddWithValue("@olaviat", CStr(Val(DataGridView2.CurrentRow.Cells(3).Value.ToString)))
                updCommand.Parameters.AddWithValue("@code_a", code_a)
                updCommand.Parameters.AddWithValue("@code_sh", code_sh)
                updCommand.Parameters.AddWithValue("@code_b", code_b)
                updCommand.Parameters.AddWithValue("@code_da", code_da)
                updCommand.Parameters.AddWithValue("@code_dy", code_dy)
                updCommand.ExecuteNonQuery()
            ElseIf Val(DataGridView2.CurrentRow.Cells(1).Value.ToString) > 0 Then
                Dim olaviat As Integer

                ' The new priority reaches column 3 only after the insert below succeeds.
                olaviat = max_code_taahodat()

                Dim command As New SqlClient.SqlCommand
                command.Connection = ClsFunction.setcon
                command.CommandText = "insert into p_Ev_taahodat_hokm_kosor(code_p,shomare,name_taahodat,mablag,date_ejra,olaviat,sabt,flag,code_estekhdam,code_makhfi,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p,@shomare,@name_taahodat,@mablag,@date_ejra,@olaviat,@sabt,@flag,@code_estekhdam,@code_makhfi,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                command.Parameters.AddWithValue("@code_p", Trim(t1.Text))
                command.Parameters.AddWithValue("@shomare", sh_hokm)
                command.Parameters.AddWithValue("@name_taahodat", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                command.Parameters.AddWithValue("@mablag", Val(DataGridView2.CurrentRow.Cells(1).Value.ToString))
                command.Parameters.AddWithValue("@date_ejra", Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))
                command.Parameters.AddWithValue("@olaviat", olaviat)
                command.Parameters.AddWithValue("@sabt", 0)
                command.Parameters.AddWithValue("@flag", 0)
                command.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView2.CurrentRow.Cells(4).Value.ToString))
                command.Parameters.AddWithValue("@code_makhfi", Val(DataGridView2.CurrentRow.Cells(5).Value.ToString))
                command.Parameters.AddWithValue("@code_a", code_a)
                command.Parameters.AddWithValue("@code_sh", code_sh)
                command.Parameters.AddWithValue("@code_b", code_b)
                command.Parameters.AddWithValue("@code_da", code_da)
                command.Parameters.AddWithValue("@code_dy", code_dy)

                Try
                    command.ExecuteNonQuery()
                    ' From here on, edits to this row take the update branch.
                    DataGridView2.CurrentRow.Cells(3).Value = olaviat


                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا")
                End Try
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا")
        End Try
        Try
            Dim sumCommand As New SqlClient.SqlCommand
            sumCommand.Connection = ClsFunction.setcon
            sumCommand.CommandText = "select sum(mablag) from p_Ev_taahodat_hokm_kosor  where  shomare=@shomare and code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy     " & s & ""
            sumCommand.Parameters.AddWithValue("@shomare", CStr(sh_hokm))
            sumCommand.Parameters.AddWithValue("@code_p", Trim(t1.Text))
            sumCommand.Parameters.AddWithValue("@code_a", code_a)
            sumCommand.Parameters.AddWithValue("@code_sh", code_sh)
            sumCommand.Parameters.AddWithValue("@code_b", code_b)
            sumCommand.Parameters.AddWithValue("@code_da", code_da)
            sumCommand.Parameters.AddWithValue("@code_dy", code_dy)
            ' If no rows match, SUM gives NULL, CInt throws, and the catch sets t6 to 0.
            t6.Text = CInt(sumCommand.ExecuteScalar())
        Catch ex As Exception
            t6.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Runs after any cell edit in DataGridView1. The row is saved only when its name passes the
    ''' stored-procedure lookup and any edited date passes every check. Each rejection restores a
    ''' fallback value, records the cell in i and j, and returns before sabt_dg1.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit


        ' Normalises the amount to a number before the checks and the save read it, e.g. "250x"
        ' becomes 250.
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            DataGridView1.CurrentCell.Value = Val(DataGridView1.CurrentCell.Value.ToString)
        End If

        ' Odd row indexes get a white selection colour and even ones WhiteSmoke.
        If DataGridView1.CurrentCell.RowIndex Mod 2 <> 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        Else
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
        End If
        Dim t As New DataTable
        ' Year and month come from fixed positions in date_sodor: "1402/05/10" gives 1402 and 5.
        t = objDbfunctions.Exec_SP(3, "kosorat_motabar_Hokm_Kosor_test", "@sal_rooz", Val(Mid(date_sodor, 1, 4)), "@mah_rooz", Val(Mid(date_sodor, 6, 2)), "@code_personel", Trim(t1.Text), "", "")
        ' Column 0 text is matched literally with LIKE. The entry is valid only when some item row
        ' matches every condition here.
        t.DefaultView.RowFilter = " code_estekhdam='" & code_estakhdam & "' and noe_kosorat='حکمی' and name_kosorat  like '" & escape_like(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     "
        ' With no matching item the row is never saved. Column 1 is reset to "0", and any other
        ' column is cleared, which empties the name when column 0 was edited.
        If t.DefaultView.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کسورات فوق نامعتبر می باشد", "خطا")
            ' The position of the rejected cell is kept in i and j.
            i = DataGridView1.CurrentCell.RowIndex
            j = DataGridView1.CurrentCell.ColumnIndex
            Try
                ' For any column other than the amount, j is forced to 2 even if a different
                ' column was edited.
                If j = 1 Then
                    DataGridView1.CurrentCell.Value = "0"
                Else
                    j = 2
                    DataGridView1.CurrentCell.Value = ""
                End If
            Catch ex As Exception
            End Try
        Else

            Try
                If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                    ' Slashes are stripped and the digits reformatted, so "1402/5/10" becomes
                    ' 1402510 and then "140/25/10". A full entry such as "14020510" becomes
                    ' "1402/05/10".
                    DataGridView1.CurrentCell.Value() = Format(Val(Replace(Trim(DataGridView1.CurrentCell.Value.ToString), "/", "")), "####/##/##")
                    Try
                        ' A date whose conversion is not a valid calendar date, or whose
                        ' conversion throws, is replaced by date_ejra_aval without saving.
                        If IsDate(shamsi_to_miliadi.tabdil(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))) = False Then

                            Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را صحیح وارد نمائید", "خطا")
                            DataGridView1.CurrentRow.Cells(2).Value = date_ejra_aval
                            i = DataGridView1.CurrentCell.RowIndex
                            j = DataGridView1.CurrentCell.ColumnIndex
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را صحیح وارد نمائید", "خطا")
                        DataGridView1.CurrentRow.Cells(2).Value = date_ejra_aval
                        i = DataGridView1.CurrentCell.RowIndex
                        j = DataGridView1.CurrentCell.ColumnIndex
                        Exit Sub
                    End Try
                    ' This is a plain string comparison. It orders dates correctly only because
                    ' both sides share the fixed yyyy/mm/dd layout. A date before data_ejra is
                    ' reset to data_ejra.
                    If Trim(DataGridView1.CurrentCell.Value.ToString) < data_ejra Then
                        i = DataGridView1.CurrentCell.RowIndex
                        j = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اجرای حکم کوچکتر باشد", "خطا")
                        DataGridView1.CurrentRow.Cells(2).Value = data_ejra
                        Exit Sub
                    End If

                    ' Dates equal to data_etebar pass, and later ones are reset to it.
                    If Trim(DataGridView1.CurrentCell.Value.ToString) > Trim(data_etebar.ToString) Then
                        i = DataGridView1.CurrentCell.RowIndex
                        j = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اعتبار حکم بزرگتر باشد", "خطا")
                        DataGridView1.CurrentRow.Cells(2).Value = data_etebar
                        Exit Sub
                    End If
                    ' A date rejected by controle_tarikh_system is silently replaced by
                    ' DateFunction.tarikh_system, with no message and no save.
                    If DateFunction.controle_tarikh_system(Trim(DataGridView1.CurrentCell.Value.ToString)) = False Then
                        i = DataGridView1.CurrentCell.RowIndex
                        j = DataGridView1.CurrentCell.ColumnIndex
                        DataGridView1.CurrentCell.Value() = DateFunction.tarikh_system
                        Exit Sub
                    End If
                End If

            Catch ex As Exception
            End Try

            ' Any exception raised in the date block above is swallowed, and execution still
            ' reaches this save.
            sabt_dg1()
            ' A zero amount marks the row with -1 after saving. A stored row whose amount was just
            ' set to 0 is first updated to 0, and a later positive amount then inserts a new row
            ' with a fresh priority.
            If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) = 0 Then
                DataGridView1.CurrentRow.Cells(3).Value = -1
            End If

        End If
    End Sub

    ''' <summary>
    ''' Mirror of DataGridView1_CellEndEdit for DataGridView2. It validates against
    ''' taahodat_motabar_Hokm_Kosor_test and its noe_taahodat and name_taahodat columns, then saves
    ''' through sabt_dg2.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit


        ' Normalises the amount cell to its numeric value before the checks and the save.
        If DataGridView2.CurrentCell.ColumnIndex = 1 Then
            DataGridView2.CurrentCell.Value = Val(DataGridView2.CurrentCell.Value.ToString)
        End If

        If DataGridView2.CurrentCell.RowIndex Mod 2 <> 0 Then
            DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.White
        Else
            DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
        End If
        Dim t As New DataTable
        ' The year and month again come from characters 1–4 and 6–7 of date_sodor.
        t = objDbfunctions.Exec_SP(3, "taahodat_motabar_Hokm_Kosor_test", "@sal_rooz", Val(Mid(date_sodor, 1, 4)), "@mah_rooz", Val(Mid(date_sodor, 6, 2)), "@code_personel", Trim(t1.Text), "", "")
        ' The name in column 0 is escaped and matched literally. The row is valid only if some
        ' returned row matches every condition, including the shared code fields.
        t.DefaultView.RowFilter = " code_estekhdam='" & code_estakhdam & "' and noe_taahodat='حکمی' and name_taahodat  like '" & escape_like(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     "
        ' With no matching item, column 1 becomes "0", any other column is cleared, and nothing is
        ' saved.
        If t.DefaultView.Count < 1 Then
            Pmsgbox.ShowMessage(1, "تعهدات فوق نامعتبر می باشد", "خطا")
            i = DataGridView2.CurrentCell.RowIndex
            j = DataGridView2.CurrentCell.ColumnIndex
            Try
                If j = 1 Then
                    DataGridView2.CurrentCell.Value = "0"
                Else
                    j = 2
                    DataGridView2.CurrentCell.Value = ""
                End If
            Catch ex As Exception
            End Try
        Else

            Try
                If DataGridView2.CurrentCell.ColumnIndex = 2 Then
                    ' Digits are reformatted to yyyy/mm/dd, e.g. "14020510" becomes "1402/05/10".
                    DataGridView2.CurrentCell.Value() = Format(Val(Replace(Trim(DataGridView2.CurrentCell.Value.ToString), "/", "")), "####/##/##")
                    Try
                        ' An unconvertible or invalid date, or an exception during conversion,
                        ' restores date_ejra_aval and skips the save.
                        If IsDate(shamsi_to_miliadi.tabdil(Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString))) = False Then

                            Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را صحیح وارد نمائید", "خطا")
                            DataGridView2.CurrentRow.Cells(2).Value = date_ejra_aval
                            i = DataGridView2.CurrentCell.RowIndex
                            j = DataGridView2.CurrentCell.ColumnIndex
                            Exit Sub
                        End If
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را صحیح وارد نمائید", "خطا")
                        DataGridView2.CurrentRow.Cells(2).Value = date_ejra_aval
                        i = DataGridView2.CurrentCell.RowIndex
                        j = DataGridView2.CurrentCell.ColumnIndex

                        Exit Sub
                    End Try
                    ' A string comparison that is valid because both sides use the fixed
                    ' yyyy/mm/dd layout. Earlier dates are reset to data_ejra.
                    If Trim(DataGridView2.CurrentCell.Value.ToString) < data_ejra Then
                        i = DataGridView2.CurrentCell.RowIndex
                        j = DataGridView2.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اجرای حکم کوچکتر باشد", "خطا")
                        DataGridView2.CurrentRow.Cells(2).Value = data_ejra
                        Exit Sub
                    End If

                    ' Unlike the DataGridView1 handler, data_etebar is compared here without
                    ' trimming.
                    If Trim(DataGridView2.CurrentCell.Value.ToString) > data_etebar Then
                        i = DataGridView2.CurrentCell.RowIndex
                        j = DataGridView2.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اعتبار حکم بزرگتر باشد", "خطا")
                        DataGridView2.CurrentRow.Cells(2).Value = data_etebar
                        Exit Sub
                    End If
                    ' A date failing controle_tarikh_system is replaced by
                    ' DateFunction.tarikh_system without a message or a save.
                    If DateFunction.controle_tarikh_system(Trim(DataGridView2.CurrentCell.Value.ToString)) = False Then
                        i = DataGridView2.CurrentCell.RowIndex
                        j = DataGridView2.CurrentCell.ColumnIndex
                        DataGridView2.CurrentCell.Value() = DateFunction.tarikh_system
                        Exit Sub
                    End If
                End If

            Catch ex As Exception
            End Try


            ' Exceptions in the date block are ignored, and the row is still saved here.
            sabt_dg2()
            ' Marks a zero-amount row with -1, so a later positive amount inserts a new row.
            If Val(DataGridView2.CurrentRow.Cells(1).Value.ToString) = 0 Then
                DataGridView2.CurrentRow.Cells(3).Value = -1
            End If


        End If
    End Sub
    ''' <summary>
    ''' The grid raises DataError when typed text cannot be stored in a cell's value type. The
    ''' handler shows a message asking for numeric input and cancels the edit, so the cell keeps its
    ''' previous value.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "خطا")
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same handling for DataGridView2: show the numeric-input message and cancel the edit.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "خطا")
            DataGridView2.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Quotes text for a literal match in a RowFilter LIKE clause.
    ''' </summary>
    Private Function escape_like(ByVal matn As String) As String
        ' Each character is copied through unchanged unless it needs escaping for the LIKE clause.
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In matn
            Select Case c
                ' Wildcard and bracket characters are wrapped in brackets so they match literally,
                ' e.g. "50%" becomes "50[%]". A single quote is doubled so it cannot end the
                ' quoted filter value, e.g. "a'b" becomes "a''b".
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function

End Class
