' Validates the payment date typed into t2 and loads the payments grid for the operation code in
' t1 on a keyboard-driven entry form. date1 checks the date against the current fiscal year's
' start and end, then against the latest date of lower-coded records and the earliest date of
' higher-coded records, and against set_data.date_roze. Every query is scoped by the same set_data
' identifiers. The KeyDown handlers move focus t1 → t2 → t4 → ButtonX1, and leaving t2 forward is
' allowed only when date1 returns True. db_show rebuilds the grid from PardakhtAmaliyat_show into
' the form-level dt_show, using the filter chosen by c1 and r1–r3 plus Form_Kh_Vosol_Filter.shart.
Option Compare Text
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Partial Public Class Form_Kh_PardakhtAmaliyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the date in t2 may be accepted. Paths that leave without assigning date1
    ''' return the Boolean default False: an unparseable date, or answering No to the future-date
    ''' question. The messages about earlier or later records still set True, so they warn without
    ''' blocking.
    ''' </summary>
    Private Function date1() As Boolean
        If (IsDate(shamsi_to_miliadi.tabdil(t2.Text)) = False) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If


        Dim date_moghayese As Integer
        Dim date_moghayese1 As Integer
        Dim da5 As New SqlDataAdapter
        Dim ds_v5 As New DataSet
        da5.SelectCommand = New SqlClient.SqlCommand
        da5.SelectCommand.Connection = ClsFunction.setcon()

        ' Fetches the fiscal-year row matching every set_data key. Columns 2 and 3 of that row are
        ' read later as the year's start and end dates.
        da5.SelectCommand.CommandText = "SELECT *FROM sal_mali where code='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        da5.SelectCommand.CommandType = CommandType.Text
        da5.Fill(ds_v5, "sal_mali1")

        Try
            ' Any conversion exception is swallowed here, so both differences stay zero if either
            ' date is bad. Nothing below reads these two values.
            date_moghayese = DateDiff("d", shamsi_to_miliadi.tabdil(t2.Text), shamsi_to_miliadi.tabdil(ds_v5.Tables("sal_mali1").Rows(0)(2).ToString))
            date_moghayese1 = DateDiff("d", shamsi_to_miliadi.tabdil(t2.Text), shamsi_to_miliadi.tabdil(ds_v5.Tables("sal_mali1").Rows(0)(3).ToString))
        Catch ex As Exception

        End Try

        ' Under Option Compare Text these are string comparisons, not date comparisons, so the
        ' test follows chronology only when both texts share one fixed-width layout. For example,
        ' with bounds "1402/01/01" and "1402/12/29", "1402/05/10" passes and "1403/01/05" fails.
        ' The test also needs at least one fiscal-year row, since Rows(0) raises on an empty
        ' table.
        If (Trim(t2.Text) >= Trim(ds_v5.Tables("sal_mali1").Rows(0)(2).ToString)) And (Trim(t2.Text) <= Trim(ds_v5.Tables("sal_mali1").Rows(0)(3).ToString)) Then
            ' An empty t1 means a new record, so the neighbours are found around the value from
            ' max_code(). Otherwise t1's numeric value is the boundary, and the record itself is
            ' excluded by the strict < and >.
            If Trim(t1.Text) = "" Then

                ' MAX and MIN with no GROUP BY always return exactly one row, so the Rows(0) reads
                ' below are safe. The cell is DBNull when no record lies on that side.
                da5.SelectCommand.CommandText = "SELECT max(date)  FROM  PardakhtAmaliyat1  where code<'" & max_code() & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                da5.SelectCommand.CommandType = CommandType.Text
                da5.Fill(ds_v5, "max")

                da5.SelectCommand.CommandText = "SELECT min(date)  FROM  PardakhtAmaliyat1  where code>'" & max_code() & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                da5.SelectCommand.CommandType = CommandType.Text
                da5.Fill(ds_v5, "min")
            Else

                da5.SelectCommand.CommandText = "SELECT max(date)  FROM  PardakhtAmaliyat1  where code<'" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                da5.SelectCommand.CommandType = CommandType.Text
                da5.Fill(ds_v5, "max")

                da5.SelectCommand.CommandText = "SELECT min(date)  FROM  PardakhtAmaliyat1  where code>'" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                da5.SelectCommand.CommandType = CommandType.Text
                da5.Fill(ds_v5, "min")
            End If
            ' Four cases follow, depending on whether earlier and later records exist. The date
            ' must be on or after the latest earlier date and on or before the earliest later
            ' date. Each bound is checked only when it exists.
            If Not IsDBNull(ds_v5.Tables("max").Rows(0)(0)) Then
                If Not IsDBNull(ds_v5.Tables("min").Rows(0)(0)) Then
                    If shamsi_to_miliadi.tabdil(t2.Text) >= shamsi_to_miliadi.tabdil(ds_v5.Tables("max").Rows(0)(0)) Then
                        If shamsi_to_miliadi.tabdil(t2.Text) <= shamsi_to_miliadi.tabdil(ds_v5.Tables("min").Rows(0)(0)) Then
                            ' A date after the stored current date asks a Yes/No question. Yes
                            ' accepts, and No falls through to End Function and returns False.
                            If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(Microsoft.VisualBasic.RTrim(set_data.date_roze)) Then
                                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                    date1 = True
                                    Exit Function
                                End If
                            Else
                                date1 = True
                                Exit Function
                            End If


                        Else
                            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date1 = True
                            Exit Function
                        End If

                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                        Exit Function
                    End If
                Else
                    ' Only earlier records exist, so only the lower bound applies before the
                    ' future-date check.
                    If shamsi_to_miliadi.tabdil(t2.Text) >= shamsi_to_miliadi.tabdil(ds_v5.Tables("max").Rows(0)(0)) Then
                        If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(Microsoft.VisualBasic.RTrim(set_data.date_roze)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                date1 = True
                                Exit Function
                            End If
                        Else
                            date1 = True
                            Exit Function
                        End If


                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                        Exit Function
                    End If
                End If
                
            Else

                ' Only later records exist, so only the upper bound is checked.
                If Not IsDBNull(ds_v5.Tables("min").Rows(0)(0)) Then
                    If shamsi_to_miliadi.tabdil(t2.Text) <= shamsi_to_miliadi.tabdil(ds_v5.Tables("min").Rows(0)(0)) Then
                        If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(Microsoft.VisualBasic.RTrim(set_data.date_roze)) Then
                            If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                                date1 = True
                                Exit Function
                            End If


                        Else
                            date1 = True
                            Exit Function
                        End If

                    Else
                        Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        date1 = True
                        Exit Function
                    End If

                Else
                    ' No other record in this fiscal year, so the only remaining check is the
                    ' future-date confirmation.
                    If shamsi_to_miliadi.tabdil(t2.Text) > shamsi_to_miliadi.tabdil(Microsoft.VisualBasic.RTrim(set_data.date_roze)) Then
                        If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                            date1 = True
                            Exit Function
                        End If


                    Else
                        date1 = True
                        Exit Function

                    End If


                End If

            End If
        Else
            ' The date lies outside the fiscal year's start–end text range, so it is rejected with
            ' an error message.
            date1 = False
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

    End Function
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown

        ' Enter or Down moves from the code box to the date box without validating the code.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t2.Focus()
        End If

    End Sub
 
    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Focus advances to t4 only when date1 accepts the date. Otherwise focus is put back
            ' on t2 so the user can correct it.
            If date1() Then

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

        ' F1 clears s3 on Form_sanad_ha1a and opens the account-selection form modally. noe is
        ' assigned only after ShowDialog returns, so it affects the next opening of that form, not
        ' this one.
        If e.KeyCode = Keys.F1 Then
            My.Forms.Form_sanad_ha1a.s3 = ""
            My.Forms.Form_entakhab_hasab_asli.ShowDialog()
            My.Forms.Form_entakhab_hasab_asli.noe = 0
            Exit Sub

        End If

    End Sub
    Sub db_show()
        Try

        Catch ex As Exception

            Exit Sub
        End Try
        ' The grid is unbound first, so an early exit below leaves it empty rather than showing
        ' stale rows.
        DataGridView1.DataSource = Nothing

        ' Val returns 0 for an empty, non-numeric or zero code, and 0 equals False. In that case
        ' no query runs.
        If Val(t1.Text) = False Then
            Exit Sub
        End If
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()

        Dim str As String = ""
        Dim shart_c As String = ""
        ' c1 index 1 shows only this code's rows. Index 2 shows rows with a null code or vaziat
        ' 'nazdesandog'. Index 0 shows this code's rows plus all 'nazdesandog' rows.
        If c1.SelectedIndex = 1 Then
            shart_c = " and (code='" & Replace(t1.Text, "'", "''") & "'  )"
        End If
        If c1.SelectedIndex = 2 Then
            ' r1, r2 and r3 produce the same text within each c1 branch. If none is checked, or c1
            ' is outside 0–2, no extra filter is added.
            If r1.Checked = True Then
                shart_c = " and (code is null  or   vaziat='nazdesandog' )"

            End If
            If r2.Checked = True Then
                shart_c = " and (code is null or   vaziat='nazdesandog' )"
            End If
           
            If r3.Checked = True Then
                shart_c = " and (code is null or   vaziat='nazdesandog'  )"

            End If
            
        End If
        If c1.SelectedIndex = 0 Then
            If r1.Checked = True Then
                shart_c = " and (code='" & Replace(t1.Text, "'", "''") & "' or  vaziat='nazdesandog'  )"
            End If
            If r2.Checked = True Then
                shart_c = " and (code='" & Replace(t1.Text, "'", "''") & "' or   vaziat='nazdesandog' )"
            End If
           
            If r3.Checked = True Then
                shart_c = " and (code='" & Replace(t1.Text, "'", "''") & "' or   vaziat='nazdesandog'  )"
            End If
        End If
        ' The user-built filter from Form_Kh_Vosol_Filter.shart is appended verbatim before
        ' shart_c. It must therefore be empty or start with its own " and ". Rows are ordered by
        ' cheque date, and mablag_chek>'0' keeps only rows with a positive cheque amount.
        str = " select * FROM PardakhtAmaliyat_show where mablag_chek>'0' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & My.Forms.Form_Kh_Vosol_Filter.shart & shart_c & "  order by date_chek"

        dt_show = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)

        ' With auto-generation off, the designer's columns are bound by position. Reordering grid
        ' columns therefore changes which field each column shows. Column 5 is never bound.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt_show
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "mablag_chek"
        DataGridView1.Columns(2).DataPropertyName = "sh_chek"
        DataGridView1.Columns(3).DataPropertyName = "date_chek"
        DataGridView1.Columns(4).DataPropertyName = "Darvach"
        ' Each binding has its own Try, so a grid with fewer columns simply skips the missing
        ' indexes.
        Try
            DataGridView1.Columns(6).DataPropertyName = "entakhab"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(7).DataPropertyName = "code_hpardakhtkonade"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(8).DataPropertyName = "code_hdaryaftkonande"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(9).DataPropertyName = "code_hvdaryaftkonande"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(10).DataPropertyName = "id_chek"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(11).DataPropertyName = "vaziat"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(12).DataPropertyName = "vaziatgabli"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(13).DataPropertyName = "vaziat_farsi"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(14).DataPropertyName = "vaziatgabliF"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(15).DataPropertyName = "name_hpardakhtkonade"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(16).DataPropertyName = "name_hdaryaftkonande"
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns(17).DataPropertyName = "name_vhdaryaftkonande"
        Catch ex As Exception

        End Try
        ' These ten bindings share one Try. The first missing column stops all the ones after it.
        Try
            DataGridView1.Columns(18).DataPropertyName = "code_g_t_a"
            DataGridView1.Columns(19).DataPropertyName = "code_k_t_a"
            DataGridView1.Columns(20).DataPropertyName = "code_m_t_a"
            DataGridView1.Columns(21).DataPropertyName = "code_t_t_a"
            DataGridView1.Columns(22).DataPropertyName = "code_t2_t_a"
            DataGridView1.Columns(23).DataPropertyName = "code_gv_t_a"
            DataGridView1.Columns(24).DataPropertyName = "code_zv_t_a"
            DataGridView1.Columns(25).DataPropertyName = "code_m1_t_a"
            DataGridView1.Columns(26).DataPropertyName = "code_m2_t_a"
            DataGridView1.Columns(27).DataPropertyName = "code_m3_t_a"
        Catch ex As Exception

        End Try
        
        ds = Nothing
        ' Clears the automatic selection of the first cell so no row looks chosen right after
        ' loading.
        If DataGridView1.RowCount > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If


    End Sub

End Class
