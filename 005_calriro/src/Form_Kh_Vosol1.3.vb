' Validates and formats the entry fields of a form and loads a filtered list of cheque rows into a
' grid. Every query here is scoped by the shared keys id_salmali, code_a, code_sh, code_b, code_da
' and code_dy. Pressing Enter or Down in t2 runs date1, which calls max_code when no code is
' typed, and moves focus on only if the date passes. db_show builds its filter from c1 and the
' radio buttons r1 to r3, which t5_TextChanged locks whenever an amount is present. Option Compare
' Text makes the string comparisons in date1 case-insensitive.
Option Compare Text

Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form_Kh_Vosol1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reformats the amount after each edit. Commas are stripped, the text is parsed with Val and
    ''' regrouped in thousands, so typing 1234567 shows 1,234,567.
    ''' </summary>
    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        t5.Text = Format(Val(Replace(t5.Text, ",", "")), "###,###,###,###,###,###")
        ' Rewriting Text resets the caret, so it is moved back to the end to let typing continue.
        t5.SelectionStart = Len(t5.Text)
        ' The radio buttons stay locked while either t5 or t3 holds a positive number. They are
        ' released only when t5 is zero and t3 is not positive. When t5 is zero but t3 is
        ' positive, the first branch runs and the buttons stay disabled.
        If Val(Replace(t5.Text, ",", "")) > 0 Or Val(t3.Text) > 0 Then
            r1.Enabled = False
            r2.Enabled = False
            r3.Enabled = False
        ElseIf Val(Replace(t5.Text, ",", "")) = 0 Then
            r1.Enabled = True
            r2.Enabled = True
            r3.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns the next free code within the current scope as the highest existing code plus one.
    ''' For example, a maximum of 41 gives 42.
    ''' </summary>
    Private Function max_code() As Integer
        Dim dt_test As New DataTable
        dt_test = objDbfunctions.FunQry("SELECT max(code) as [max] FROM  vosol_bargashti1  where salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_test.Rows.Count > 0 Then
            ' MAX returns a single row even when nothing matches, with NULL as its value. NULL
            ' becomes an empty string here, Val of that is 0, and the result is 1, the same as the
            ' Else branch.
            Return Val(dt_test.Rows(0).Item(0).ToString) + 1
        Else
            Return 1
        End If
    End Function
    ''' <summary>
    ''' Returns True when the date in t2 may be used. It returns False only when the date cannot be
    ''' parsed, lies outside the fiscal-period bounds, or the user answers No to the future-date
    ''' prompt. A date out of order with neighbouring records only shows a notice and is still
    ''' accepted.
    ''' </summary>
    Private Function date1() As Boolean
        Dim tarikh_sahih As Boolean
        Dim dif1 As Integer
        Dim dif2 As Integer
        If Not IsDate(tabdil(t2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Leaving here returns the Boolean default, False, so the caller keeps focus on t2.
            Exit Function
        End If
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = setcon()
        da.SelectCommand.CommandText = "SELECT *FROM sal_mali where code=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        da.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        ' @code is added now, with an empty value, so the neighbour queries below can reuse the
        ' same command by setting only its value. The first query does not reference it.
        da.SelectCommand.Parameters.AddWithValue("@code", "")
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sal_mali1")
        Try
            dif1 = DateDiff("d", tabdil(t2.Text), tabdil(ds.Tables("sal_mali1").Rows(0).Item(2).ToString))
            dif2 = DateDiff("d", tabdil(t2.Text), tabdil(ds.Tables("sal_mali1").Rows(0).Item(3).ToString))
        Catch ex As Exception

        End Try
        ' The bounds are columns 2 and 3 of the matched sal_mali row, compared as trimmed strings.
        ' This only orders dates correctly when both sides use the same fixed-width layout.
        If Trim((t2.Text)) >= Trim((ds.Tables("sal_mali1").Rows(0).Item(2).ToString)) And Trim((t2.Text)) <= Trim((ds.Tables("sal_mali1").Rows(0).Item(3).ToString)) Then
            ' With no code typed, the record is new and takes the position of max_code(). The max
            ' query then finds the latest date of existing records, and the min query normally
            ' finds none.
            If Trim(t1.Text) = "" Then
                da.SelectCommand.CommandText = "SELECT max(date)  FROM  vosol_bargashti1  where code<@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                da.SelectCommand.Parameters("@code").Value = CStr(max_code())
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "max")
                da.SelectCommand.CommandText = "SELECT min(date)  FROM  vosol_bargashti1  where code>@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                da.SelectCommand.Parameters("@code").Value = CStr(max_code())
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "min")
            Else
                ' For an existing code, the dates are bounded by the latest earlier record (code
                ' below t1) and the earliest later record (code above t1).
                da.SelectCommand.CommandText = "SELECT max(date)  FROM  vosol_bargashti1  where code<@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                da.SelectCommand.Parameters("@code").Value = CStr(Val(t1.Text))
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "max")
                da.SelectCommand.CommandText = "SELECT min(date)  FROM  vosol_bargashti1  where code>@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                da.SelectCommand.Parameters("@code").Value = CStr(Val(t1.Text))
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "min")
            End If

            ' A NULL result means there is no neighbour on that side, so that bound is skipped.
            ' The four branches below cover both bounds, only the earlier one, only the later one,
            ' or neither.
            If Not IsDBNull(ds.Tables("max").Rows(0).Item(0)) Then
                If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                    If tabdil(t2.Text) >= tabdil(ds.Tables("max").Rows(0).Item(0)) Then
                        If tabdil(t2.Text) <= tabdil(ds.Tables("min").Rows(0).Item(0)) Then
                            ' A date after date_roze is allowed only if the user confirms the
                            ' Yes/No prompt. Otherwise tarikh_sahih stays False.
                            If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                                    tarikh_sahih = True
                                End If
                            Else
                                tarikh_sahih = True
                            End If
                        Else
                            ' The date is after the next record's date. This is reported but still
                            ' accepted.
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            tarikh_sahih = True
                        End If
                    Else
                        ' The date is before the previous record's date. This is reported but
                        ' still accepted.
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        tarikh_sahih = True
                    End If
                Else
                    If tabdil(t2.Text) >= tabdil(ds.Tables("max").Rows(0).Item(0)) Then
                        If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                                tarikh_sahih = True
                            End If
                        Else
                            tarikh_sahih = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        tarikh_sahih = True
                    End If
                End If
            Else
                If Not IsDBNull(ds.Tables("min").Rows(0).Item(0)) Then
                    If tabdil(t2.Text) <= tabdil(ds.Tables("min").Rows(0).Item(0)) Then
                        If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                                tarikh_sahih = True
                            End If
                        Else
                            tarikh_sahih = True
                        End If
                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        tarikh_sahih = True
                    End If
                Else
                    If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                        If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                            tarikh_sahih = True
                        End If
                    Else
                        tarikh_sahih = True
                    End If
                End If
            End If
        Else
            ' The date falls outside the fiscal-period bounds and is rejected.
            tarikh_sahih = False
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Return tarikh_sahih
    End Function
    ''' <summary>
    ''' Enter or Down moves focus from the code field to the date field.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t2.Focus()
        End If
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        ' The date is validated before focus can move on. If it fails, focus is kept on t2 so it
        ' can be corrected.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If date1() = True Then
                Me.ActiveControl = t4
            Else
                Me.ActiveControl = t2
            End If
        End If
    End Sub
    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            t2.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ButtonX1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            ' Clears Form_sanad_ha1a.s3 and opens the account-selection form modally. noe is set
            ' to 0 only after that dialog closes.
            Form_sanad_ha1a.s3 = "" : Form_entakhab_hasab_asli.ShowDialog() : Form_entakhab_hasab_asli.noe = 0
        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid for the code in t1. When t1 is empty or not numeric, it stays cleared.
    ''' </summary>
    Public Sub db_show()
        DataGridView1.DataSource = Nothing

        If Val(t1.Text) = 0 Then
            Exit Sub
        End If
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = setcon()


        Dim where1 As String = ""
        ' Single quotes are doubled because the code is concatenated into the SQL text.
        Dim code_t1 As String = Replace(t1.Text, "'", "''")
        ' Index 1 shows only rows of display type 3 for this code. Indexes 2 and 0 also include
        ' rows whose code is '0'.
        If c1.SelectedIndex = 1 Then
            where1 = " and code='" & code_t1 & "' and   noe_nomayesh='3'"
        End If
        If c1.SelectedIndex = 2 Then
            If r1.Checked = True Then

                ' r1 selects type 1 and anything other than r1 selects type 2, both limited to
                ' cheques dated on or before set_data.date_roze. When r3 is checked, the following
                ' If replaces this with type 4 and no date limit.
                where1 = " and (code='" & code_t1 & "' or code='0') and  noe_nomayesh='1' and date_chek<='" & set_data.date_roze & "' "
            Else
                where1 = " and (code='" & code_t1 & "' or code='0') and  noe_nomayesh='2' and date_chek<='" & set_data.date_roze & "'"
            End If
            If r3.Checked = True Then
                where1 = " and (code='" & code_t1 & "' or code='0') and  noe_nomayesh='4' "
            End If
        End If
        ' Index 0 combines the choice made for index 2 with type 3 rows. Any other index adds no
        ' extra filter.
        If c1.SelectedIndex = 0 Then
            If r1.Checked = True Then

                where1 = " and (code='" & code_t1 & "' or code='0') and  (noe_nomayesh='1' or noe_nomayesh='3') and date_chek<='" & set_data.date_roze & "' "
            Else
                where1 = " and (code='" & code_t1 & "' or code='0') and  (noe_nomayesh='2' or noe_nomayesh='3') and date_chek<='" & set_data.date_roze & "' "
            End If
            If r3.Checked = True Then
                where1 = " and (code='" & code_t1 & "' or code='0') and ( noe_nomayesh='4'  or noe_nomayesh='3')"
            End If
        End If

        ' Form_Kh_Vosol_Filter.shart is concatenated directly before where1, so it must be a
        ' fragment that fits in the WHERE clause. The namehv column takes the first saheb_chek
        ' from daryaft2 with a matching id. Rows are ordered by cheque date.
        Dim s As String = " select *, (select top(1) saheb_chek  from daryaft2  where dg_vosol_bargashti_show.id=id ) as namehv FROM  dg_vosol_bargashti_show where mablag_chek>'0' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " & Form_Kh_Vosol_Filter.shart & where1 & "  order by date_chek"
        dt_show = objDbfunctions.FunQry(s, ClsFunction.DataType.DataTable)
        ' Columns are designer-defined and bound by index, so their order must match these
        ' indexes. Column 0 is left unbound for the row number.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt_show
        DataGridView1.Columns(1).DataPropertyName = "mablag_chek"
        DataGridView1.Columns(2).DataPropertyName = "sh_chek"
        DataGridView1.Columns(3).DataPropertyName = "date_chek"
        DataGridView1.Columns(4).DataPropertyName = "sh_jari"
        DataGridView1.Columns(5).DataPropertyName = "name_bank_shobe"
        ' Failures binding columns 6 to 11 are swallowed, so a missing column there leaves the
        ' rest of the binding intact. Columns from 12 on have no such guard.
        Try
            DataGridView1.Columns(6).DataPropertyName = "entakhab"
        Catch ex As Exception
        End Try
        Try
            DataGridView1.Columns(7).DataPropertyName = "code_h_bank"
        Catch ex As Exception
        End Try
        Try
            DataGridView1.Columns(8).DataPropertyName = "code_h_bad"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(9).DataPropertyName = "code_h_v_bad"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(10).DataPropertyName = "code_h_bas"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(11).DataPropertyName = "code_h_v_bas"
        Catch ex As Exception

        End Try

        DataGridView1.Columns(12).DataPropertyName = "code_g_bank"

        DataGridView1.Columns(13).DataPropertyName = "code_k_bank"
        DataGridView1.Columns(14).DataPropertyName = "code_m_bank"
        DataGridView1.Columns(15).DataPropertyName = "code_t_bank"

        DataGridView1.Columns(16).DataPropertyName = "code_t2_bank"

        DataGridView1.Columns(17).DataPropertyName = "code_g_bad"


        DataGridView1.Columns(18).DataPropertyName = "code_k_bad"
        DataGridView1.Columns(19).DataPropertyName = "code_m_bad"
        DataGridView1.Columns(20).DataPropertyName = "code_t_bad"
        DataGridView1.Columns(21).DataPropertyName = "code_t2_bad"
        DataGridView1.Columns(22).DataPropertyName = "code_gv_bad"
        DataGridView1.Columns(23).DataPropertyName = "code_zv_bad"

        DataGridView1.Columns(24).DataPropertyName = "code_g_bas"
        DataGridView1.Columns(25).DataPropertyName = "code_k_bas"
        DataGridView1.Columns(26).DataPropertyName = "code_m_bas"
        DataGridView1.Columns(27).DataPropertyName = "code_t_bas"
        DataGridView1.Columns(28).DataPropertyName = "code_t2_bas"
        DataGridView1.Columns(29).DataPropertyName = "code_gv_bas"
        DataGridView1.Columns(30).DataPropertyName = "code_zv_bas"

        DataGridView1.Columns(31).DataPropertyName = "id"
        DataGridView1.Columns(32).DataPropertyName = "name_h_bad"
        DataGridView1.Columns(33).DataPropertyName = "name_h_v_bad"
        DataGridView1.Columns(34).DataPropertyName = "name_h_bas"
        DataGridView1.Columns(35).DataPropertyName = "name_h_v_bas"
        DataGridView1.Columns(36).DataPropertyName = "name_h_bank"
        DataGridView1.Columns(37).DataPropertyName = "vaziatgabi"
        DataGridView1.Columns(38).DataPropertyName = "vaziat_farsi"
        DataGridView1.Columns(39).DataPropertyName = "IdNagde"


        ds = Nothing
        If DataGridView1.RowCount > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        If DataGridView1.Rows.Count > 0 Then

            ' Numbers the rows from 1 in column 0. It also blanks columns 9 and 11 when their
            ' value is numerically zero, so a value of "0" shows as an empty cell.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1 Step 1
                DataGridView1.Rows(i).Cells(0).Value = i + 1
                If Val(DataGridView1.Rows(i).Cells(9).Value.ToString) = 0 Then
                    DataGridView1.Rows(i).Cells(9).Value = ""
                End If
                If Val(DataGridView1.Rows(i).Cells(11).Value.ToString) = 0 Then
                    DataGridView1.Rows(i).Cells(11).Value = ""
                End If
            Next
        Else
            ' With no matching rows, t6 is cleared as well.
            t6.Clear()
        End If


    End Sub

End Class
