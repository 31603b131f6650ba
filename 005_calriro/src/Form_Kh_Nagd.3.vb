' Validates and navigates the entry fields of a cash/cheque form and loads its cheque lines into a
' grid. date1 checks the date typed in t2 against the fiscal year row in sal_mali, then against
' the dates of the records just before and after the current code in nagde_vagozari_daryafty1, and
' against date_roze. The KeyDown handlers move focus t1 → t2 → TSal → TMah → t4 → t6, and t2 only
' passes focus on once date1 accepts. db_show rebuilds DataGridView1 from
' dg_nagde_vagozari_daryafty_bank_show, filtered by c1 and r1, and stores the result in the shared
' dt_show. Option Compare Text makes every string comparison here textual and case-insensitive.
Option Compare Text

Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    Private Function date1() As Boolean
        'sabt tarikh
        Dim tarikh_sahih As Boolean
        Dim dif1, dif2 As Integer

        ' The text is first passed through tabdil and then tested with IsDate. The error branch
        ' leaves tarikh_sahih False.
        If Not IsDate(tabdil(t2.Text)) Then
            ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim DA As New SqlClient.SqlDataAdapter
            Dim DS As New DataSet
            DA.SelectCommand = New SqlClient.SqlCommand
            DA.SelectCommand.Connection = setcon()
            ' Reads the fiscal-year row for id_salmali and the current scope keys. Item(2) and
            ' Item(3) of the first row are then used as the start and end of the allowed range.
            DA.SelectCommand.CommandText = "SELECT *FROM sal_mali where code='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            DA.SelectCommand.CommandType = CommandType.Text
            DA.Fill(DS, "sal_mali1")

            Try
                ' Any exception from converting or differencing these values is caught and
                ' ignored, so processing goes on to the range check.
                dif1 = DateDiff("d", tabdil(t2.Text), tabdil(DS.Tables("sal_mali1").Rows(0).Item(2).ToString))
                dif2 = DateDiff("d", tabdil(t2.Text), tabdil(DS.Tables("sal_mali1").Rows(0).Item(3).ToString))
            Catch ex As Exception
            End Try


            ' Compares the trimmed raw texts, not converted dates. The ordering therefore depends
            ' on both strings sharing the same fixed-width layout.
            If Trim(t2.Text) >= Trim(DS.Tables("sal_mali1").Rows(0).Item(2).ToString) And Trim(t2.Text) <= Trim(DS.Tables("sal_mali1").Rows(0).Item(3).ToString) Then
                ' With no code in t1, the record's position is taken from max_code(). Otherwise
                ' Val(t1.Text) is used, so neighbours are found relative to the code being edited.
                If Trim(t1.Text) = "" Then

                    ' Gives the latest date among records with a lower code, in the same fiscal
                    ' year and scope. MAX always returns one row, and it holds DBNull when there
                    ' is no earlier record.
                    DA.SelectCommand.CommandText = "SELECT max(date)  FROM  nagde_vagozari_daryafty1  where " _
                                                  & "code<'" & max_code() & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    DA.SelectCommand.CommandType = CommandType.Text
                    DA.Fill(DS, "max")

                    ' Gives the earliest date among records with a higher code. MIN likewise
                    ' returns DBNull when no later record exists.
                    DA.SelectCommand.CommandText = "SELECT min(date)  FROM  nagde_vagozari_daryafty1  where code>'" & max_code() & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    DA.SelectCommand.CommandType = CommandType.Text
                    DA.Fill(DS, "min")
                Else

                    DA.SelectCommand.CommandText = "SELECT max(date)  FROM  nagde_vagozari_daryafty1  where " _
                                                  & "code<'" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    DA.SelectCommand.CommandType = CommandType.Text
                    DA.Fill(DS, "max")

                    DA.SelectCommand.CommandText = "SELECT min(date)  FROM  nagde_vagozari_daryafty1  where code>'" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    DA.SelectCommand.CommandType = CommandType.Text
                    DA.Fill(DS, "min")

                End If
                ' There are four cases: both neighbours exist, only the earlier one exists, only
                ' the later one exists, or neither exists. Each case applies just the bounds it
                ' has.
                If Not IsDBNull(DS.Tables("max").Rows(0).Item(0)) Then
                    If Not IsDBNull(DS.Tables("min").Rows(0).Item(0)) Then
                        ' Example: the earlier record's latest date is day 10 and the later
                        ' record's earliest date is day 20. Day 15 passes both checks. Day 25
                        ' shows the notice in the else branch. Day 5 shows the notice at the outer
                        ' else.
                        If tabdil(t2.Text) >= tabdil(DS.Tables("max").Rows(0).Item(0)) Then

                            If tabdil(t2.Text) <= tabdil(DS.Tables("min").Rows(0).Item(0)) Then
                                ' A date after date_roze needs a Yes answer to be accepted. If the
                                ' answer is No, tarikh_sahih stays False.
                                If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                                    If ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then tarikh_sahih = True

                                Else
                                    tarikh_sahih = True

                                End If

                            Else
                                ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                ' Falling outside the neighbour dates only produces a notice. The
                                ' date is still accepted.
                                tarikh_sahih = True
                            End If


                        Else
                            ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            ' An earlier date than the previous record is reported in the same
                            ' way, and the date is still accepted.
                            tarikh_sahih = True
                        End If
                    Else
                        ' Only the earlier neighbour exists, so the new date just has to be no
                        ' earlier than its latest date.
                        If tabdil(t2.Text) >= tabdil(DS.Tables("max").Rows(0).Item(0)) Then
                            If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                                If ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then tarikh_sahih = True

                            Else
                                tarikh_sahih = True

                            End If
                        Else
                            ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            tarikh_sahih = True

                        End If

                    End If

                Else
                    ' Only the later neighbour exists, so the new date just has to be no later
                    ' than its earliest date.
                    If Not IsDBNull(DS.Tables("min").Rows(0).Item(0)) Then
                        If tabdil(t2.Text) <= tabdil(DS.Tables("min").Rows(0).Item(0)) Then
                            If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                                If ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then tarikh_sahih = True

                            Else
                                tarikh_sahih = True
                            End If

                        Else
                            ShowMessage(1, "تاریخ مورد نظر از تاریخ فرم های بعدی بزرگتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            tarikh_sahih = True

                        End If
                    Else
                        ' With no neighbouring records at all, only the future-date question
                        ' against date_roze applies.
                        If tabdil(t2.Text) > tabdil(RTrim(date_roze)) Then
                            If ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then tarikh_sahih = True

                        Else
                            tarikh_sahih = True
                        End If
                    End If

                End If


            Else
                ' This is the one branch that rejects explicitly, used when the date falls outside
                ' the fiscal year range read above.
                tarikh_sahih = False
                ShowMessage(1, "تاریخ مورد نظر در محدوده زمانی سال مالی نیست", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
        Return tarikh_sahih
    End Function

    ''' <summary>
    ''' Return or Down moves from the code field to the date field.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t2.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Up jumps back to t1 and skips the rest through label 1. Return or Down runs date1 and moves
    ''' on only when it returns True; otherwise focus stays on t2 for correction.
    ''' </summary>
    Private Sub t2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
            GoTo 1
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If date1() = True Then
                Me.ActiveControl = TSal
            Else
                Me.ActiveControl = t2
            End If

        End If
1:
    End Sub
    ''' <summary>
    ''' VB names are case-insensitive, so tsal and TSal name the same control. Up returns to t2, and
    ''' Return or Down moves to TMah.
    ''' </summary>
    Private Sub tsal_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tsal.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Up Then
            t2.Focus()
            GoTo 1
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Return Or e.KeyCode = System.Windows.Forms.Keys.Down Then
            TMah.Focus()

        End If
1:
    End Sub
    Private Sub tmah_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tmah.KeyDown
        ' Up goes to t1 here, not to TSal.
        If e.KeyCode = System.Windows.Forms.Keys.Up Then
            t1.Focus()
            GoTo 1
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Return Or e.KeyCode = System.Windows.Forms.Keys.Down Then
            t4.Focus()

        End If
1:
    End Sub

    Private Sub t4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            TMah.Focus()
            GoTo 1
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then

            ' Return or Down moves on to t6.
            t6.Focus()

        End If

        ' F1 opens Form_entakhab_hasab_asli as a modal dialog with noe set to 1000, after clearing
        ' Form_sanad_ha1a.s3. noe is set back to 0 only after the dialog closes, so the mode lasts
        ' just for this one opening.
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_asli.noe = 1000
            Form_sanad_ha1a.s3 = ""

            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.noe = 0

        End If
1:
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the code in t1. str_show depends on c1.SelectedIndex: 0 allows
    ''' noe_nomayesh 3 plus 1 or 2, 1 allows only 3 for this code, and 2 allows 1 or 2. Any other
    ''' index adds no filter. Any exception is caught and ignored, which can leave the grid empty or
    ''' only partly bound.
    ''' </summary>
    Sub db_show()
        Dim str_show, str4 As String
        Try
            ' The grid is unbound first, so an early exit or a failure leaves it empty rather than
            ' showing stale rows.
            DataGridView1.DataSource = Nothing
            ' A zero or non-numeric code means there is no current record to show.
            If Val(t1.Text) = 0 Then

                Exit Sub

            End If

            Dim DA As New SqlClient.SqlDataAdapter
            Dim DS As New DataSet
            DA.SelectCommand = New SqlClient.SqlCommand
            DA.SelectCommand.Connection = setcon()

            str_show = ""

            If c1.SelectedIndex = 1 Then
                ' Quotes in t1 are doubled so the code stays inside its SQL string literal.
                str_show = " and code='" & t1.Text.Replace("'", "''") & "' and   noe_nomayesh='3'"
            End If

            If c1.SelectedIndex = 2 Then
                If r1.Checked = True Then

                    ' With r1 checked, type 1 rows are limited to cheques dated on or before
                    ' date_roze. The code '0' alternative also brings in rows stored under code 0.
                    str_show = " and (code='" & t1.Text.Replace("'", "''") & "' or code='0') and (noe_nomayesh='1')and date_chek<='" & date_roze & "' "
                Else
                    str_show = " and (code='" & t1.Text.Replace("'", "''") & "' or code='0') and (noe_nomayesh='2')"


                End If
            End If




            If c1.SelectedIndex = 0 Then
                If r1.Checked = True Then

                    str_show = " and (code='" & t1.Text.Replace("'", "''") & "' or code='0') and (noe_nomayesh='3' or noe_nomayesh='1') and date_chek<='" & date_roze & "'"
                Else
                    str_show = " and (code='" & t1.Text.Replace("'", "''") & "' or code='0') and (noe_nomayesh='3' or noe_nomayesh='2')"


                End If
            End If

            ' Form_Kh_Nagd_Filter.shart is appended right after the fixed conditions. It must
            ' therefore be empty or begin with a connective such as and. Rows are sorted by code_d
            ' and then r_d.
            str4 = " SELECT * " _
                & " FROM  dg_nagde_vagozari_daryafty_bank_show where " _
                  & " mablag_chek>'0' and " _
                  & "  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " _
                  & Form_Kh_Nagd_Filter.shart & str_show _
                  & "  order by code_d,r_d "
            ' The result goes into the shared dt_show, which is also the grid's data source.
            dt_show = objDbfunctions.FunQry(str4, DataType.DataTable)
            ' Column generation is off, so the designer columns are bound by index. Columns 0 and
            ' 42 are left unbound and are filled in the loop below.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = dt_show
            DataGridView1.Columns(1).DataPropertyName = "mablag_chek"
            DataGridView1.Columns(2).DataPropertyName = "sh_chek"
            DataGridView1.Columns(3).DataPropertyName = "date_chek"
            DataGridView1.Columns(4).DataPropertyName = "sh_jari"
            DataGridView1.Columns(5).DataPropertyName = "name_bank_shobe"

            DataGridView1.Columns(6).DataPropertyName = "code_h_bankr"
            DataGridView1.Columns(7).DataPropertyName = "name_h_bankr"
            ' A failure to bind column 8 is ignored, and binding of the other columns continues.
            Try
                DataGridView1.Columns(8).DataPropertyName = "entakhab"
            Catch ex As Exception

            End Try

            DataGridView1.Columns(9).DataPropertyName = "code_h_bad"
            DataGridView1.Columns(11).DataPropertyName = "code_h_bas"
            DataGridView1.Columns(10).DataPropertyName = "code_h_v_bad"
            DataGridView1.Columns(12).DataPropertyName = "code_h_v_bas"

            DataGridView1.Columns(18).DataPropertyName = "code_gv_bad"
            DataGridView1.Columns(19).DataPropertyName = "code_zv_bad"
            DataGridView1.Columns(25).DataPropertyName = "code_gv_bas"
            DataGridView1.Columns(26).DataPropertyName = "code_zv_bas"

            DataGridView1.Columns(13).DataPropertyName = "code_g_bad"
            DataGridView1.Columns(14).DataPropertyName = "code_k_bad"
            DataGridView1.Columns(15).DataPropertyName = "code_m_bad"
            DataGridView1.Columns(16).DataPropertyName = "code_t_bad"
            DataGridView1.Columns(17).DataPropertyName = "code_t2_bad"
            DataGridView1.Columns(20).DataPropertyName = "code_g_bas"
            DataGridView1.Columns(21).DataPropertyName = "code_k_bas"
            DataGridView1.Columns(22).DataPropertyName = "code_m_bas"
            DataGridView1.Columns(23).DataPropertyName = "code_t_bas"
            DataGridView1.Columns(24).DataPropertyName = "code_t2_bas"
            DataGridView1.Columns(27).DataPropertyName = "id"
            DataGridView1.Columns(28).DataPropertyName = "code_g_daramad_r"
            DataGridView1.Columns(29).DataPropertyName = "code_k_daramad_r"
            DataGridView1.Columns(30).DataPropertyName = "code_m_daramad_r"
            DataGridView1.Columns(31).DataPropertyName = "code_t_daramad_r"
            DataGridView1.Columns(32).DataPropertyName = "code_t2_daramad_r"
            DataGridView1.Columns(33).DataPropertyName = "name_h_bad"
            DataGridView1.Columns(34).DataPropertyName = "name_h_v_bad"
            DataGridView1.Columns(35).DataPropertyName = "name_h_bas"
            DataGridView1.Columns(36).DataPropertyName = "name_h_v_bas"

            DataGridView1.Columns(37).DataPropertyName = "code_g_bankr"
            DataGridView1.Columns(38).DataPropertyName = "code_k_bankr"
            DataGridView1.Columns(39).DataPropertyName = "code_m_bankr"
            DataGridView1.Columns(40).DataPropertyName = "code_t_bankr"
            DataGridView1.Columns(41).DataPropertyName = "code_t2_bankr"
            DataGridView1.Columns(43).DataPropertyName = "vaziatgabi"
            DataGridView1.Columns(44).DataPropertyName = "vaziat_farsi"
            DataGridView1.Columns(45).DataPropertyName = "id_r"
            DS = Nothing
            If DataGridView1.RowCount > 0 Then
                ' Removes the default selection from the first cell after binding.
                DataGridView1.Rows(0).Cells(0).Selected = False
            End If
            If DataGridView1.Rows.Count() > 0 Then
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    If DataGridView1.Rows(i).IsNewRow Then Continue For
                    ' Val treats empty or non-numeric text as 0, so missing codes in columns 10
                    ' and 12 show as blank cells. For example, "0" and "" both become blank, and
                    ' "12" is left as is.
                    If Val(Convert.ToString(DataGridView1.Rows(i).Cells(10).Value)) = 0 Then
                        DataGridView1.Rows(i).Cells(10).Value = ""
                    End If
                    If Val(Convert.ToString(DataGridView1.Rows(i).Cells(12).Value)) = 0 Then
                        DataGridView1.Rows(i).Cells(12).Value = ""
                    End If






                    ' A row with no bank account code takes the form's account: t4 and t5 plus the
                    ' code_gb to code_t2b fields. Column 42 records the source, 0 when defaulted
                    ' from the form and 1 when the value came from the query.
                    If Trim(Convert.ToString(DataGridView1.Rows(i).Cells(6).Value)) = "" Then
                        DataGridView1.Rows(i).Cells(6).Value = Trim(t4.Text)
                        DataGridView1.Rows(i).Cells(7).Value = Trim(t5.Text)
                        DataGridView1.Rows(i).Cells(37).Value = code_gb
                        DataGridView1.Rows(i).Cells(38).Value = code_kb
                        DataGridView1.Rows(i).Cells(39).Value = code_mb
                        DataGridView1.Rows(i).Cells(40).Value = code_tb
                        DataGridView1.Rows(i).Cells(41).Value = code_t2b
                        DataGridView1.Rows(i).Cells(42).Value = 0


                    Else
                        DataGridView1.Rows(i).Cells(42).Value = 1

                    End If

                    ' Column 0 shows a 1-based row number.
                    DataGridView1.Rows(i).Cells(0).Value = i + 1
                Next
            Else
                ' With no rows, t8 is cleared.
                t8.Clear()


            End If


        Catch ex As Exception

        End Try

    End Sub


End Class
