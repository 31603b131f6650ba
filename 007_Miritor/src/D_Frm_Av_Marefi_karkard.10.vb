' Copies the latest p_av_karkard_khososiat settings of the karkard named in NamekarkardKoliCopy
' onto each karkard ticked in DataGridView2. It also locks column 3 of that grid for one fixed row
' name. The paste handler first collects the ticked names and loads one source row per
' code_estekhdam within the current set_data scope. It then asks the user to confirm, with a
' stronger warning when payroll or later settings already exist. Next it builds a single batch of
' INSERT ... SELECT statements, one per ticked name and source row, and runs the batch in one
' funNonQry call. NamekarkardKoliCopy must be non-empty before a paste, and it and NoekarkardCopy
' are cleared only after a paste succeeds.
Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' An empty copy buffer means nothing has been chosen to paste, so the handler stops with
        ' an error before touching the grid or the database.
        If NamekarkardKoliCopy = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کارکرد مورد نظر را کپی نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Try
                ' Commits a checkbox edit still in progress, so that column 2 reflects the user's
                ' last click before it is read. A failure here is ignored, and the loop then reads
                ' whatever values are already committed.
                DataGridView2.EndEdit()
            Catch ex As Exception

            End Try
            Try
                Dim cmd As String = ""
                Dim list_name_karkard As String = ""
                Dim tedad_entekhab As Integer = 0
                ' Column 2 holds the tick and column 0 the karkard name. Each ticked name has its
                ' single quotes doubled and is wrapped as N'...', building a list such as
                ' N'a',N'b' for the IN clause of the later-settings warning.
                For i = 0 To DataGridView2.Rows.Count - 1
                    If DataGridView2.Rows(i).Cells(2).Value = True Then
                        If list_name_karkard = "" Then
                            list_name_karkard = "N" & "'" & DataGridView2.Rows(i).Cells(0).Value.ToString.Trim.Replace("'", "''") & "'"
                        Else
                            list_name_karkard = list_name_karkard & "," & "N" & "'" & DataGridView2.Rows(i).Cells(0).Value.ToString.Trim.Replace("'", "''") & "'"
                        End If
                        tedad_entekhab = tedad_entekhab + 1
                    End If
                Next
                ' With nothing ticked, the handler returns before running any query.
                If tedad_entekhab = 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا کارکرد مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return

                End If

                Dim sahih As Boolean = False
                Dim dts_kararkard_copy As New DataTable
                ' The correlated subquery keeps only one row for each code_estekhdam: the one with
                ' the highest code_makhfi under the copied name within the current
                ' code_a/code_sh/code_b/code_da/code_dy scope. These rows feed the warnings below
                ' and are also the source keys for every insert.
                dts_kararkard_copy = objDbfunctions.FunQry("select code_makhfi,code_estekhdam,sale_sodor,mahe_sodor from p_av_karkard_khososiat as a " & _
                                                  " where name_karkard=N'" & NamekarkardKoliCopy.Replace("'", "''") & "' and " & _
                                                  " a.code_a='" & set_data.code_a & "' and a.code_sh='" & set_data.code_sh & "' and a.code_b='" & set_data.code_b & "' and a.code_da='" & set_data.code_da & "' and a.code_dy='" & set_data.code_dy & "' and " & _
                                                  " code_makhfi in (select max(code_makhfi) from p_av_karkard_khososiat where " & _
                                                  " code_a='" & set_data.code_a & "' and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and " & _
                                                  " name_karkard=N'" & NamekarkardKoliCopy.Replace("'", "''") & "' and a.code_estekhdam=code_estekhdam  ) ", ClsFunction.DataType.DataTable)
                If dts_kararkard_copy.Rows.Count > 0 Then
                    If sahih = False Then
                        For j = 0 To dts_kararkard_copy.Rows.Count - 1
                            Dim sal_jari_copy As Double
                            ' Val turns an empty or non-numeric sale_sodor into 0, so such source
                            ' rows skip both checks below.
                            sal_jari_copy = Val(dts_kararkard_copy.Rows(j).Item("sale_sodor"))
                            If sal_jari_copy.ToString.Trim > 0 Then
                                Dim dts_kararkard_jari As New DataTable
                                ' A payroll row counts as existing at or after the source issue
                                ' period when it is in the same year with a month that is not
                                ' earlier, or in any later year. For example, issue 1400/5 matches
                                ' 1400/5, 1400/12 and 1401/1 but not 1400/4.
                                dts_kararkard_jari = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where  " & _
                                                                    "    code_estakhdam = '" & Val(dts_kararkard_copy.Rows(j).Item("code_estekhdam")).ToString.Trim & "'" & _
                                                                " and ((sal_jari='" & Val(dts_kararkard_copy.Rows(j).Item("sale_sodor")).ToString.Trim & "' and mah_jari>='" & Val(dts_kararkard_copy.Rows(j).Item("mahe_sodor")).ToString.Trim & "')" & _
                                                                    "or sal_jari>'" & Val(dts_kararkard_copy.Rows(j).Item("sale_sodor")).ToString.Trim & "')  " & _
                                                                    " ", ClsFunction.DataType.DataTable)
                                If dts_kararkard_jari.Rows.Count > 0 Then
                                    ' Yes jumps straight to goto1, skipping the checks for the
                                    ' remaining source rows and the plain confirmation below. No
                                    ' abandons the paste before anything is written.
                                    If Pmsgbox.ShowMessage(1, "برای کارکرد انتخابی حقوق ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                                        Return
                                    Else
                                        sahih = False
                                        GoTo goto1
                                    End If
                                Else

                                    Dim dts_kararkard_possond As New DataTable
                                        ' Reached only when this employee has no such payroll. It
                                        ' looks for settings under any ticked target karkard for
                                        ' the same employee, dated at or after the source period,
                                        ' using the same year/month rule.
                                        dts_kararkard_possond = objDbfunctions.FunQry("select code_estekhdam from p_av_karkard_khososiat where  " & _
                                                                         " name_karkard in (" & list_name_karkard & ") and " & _
                                                                         " code_estekhdam ='" & Val(dts_kararkard_copy.Rows(j).Item("code_estekhdam")).ToString.Trim & "'" & _
                                                                         " and ((sale_sodor='" & Val(dts_kararkard_copy.Rows(j).Item("sale_sodor")).ToString.Trim & "' and mahe_sodor>='" & Val(dts_kararkard_copy.Rows(j).Item("mahe_sodor")).ToString.Trim & "')" & _
                                                                         "or sale_sodor>'" & Val(dts_kararkard_copy.Rows(j).Item("sale_sodor")).ToString.Trim & "')  " & _
                                                                         " ", ClsFunction.DataType.DataTable)
                                    If dts_kararkard_possond.Rows.Count > 0 Then
                                        If Pmsgbox.ShowMessage(1, "برای نوع کارکرد انتخابی خصوصیات ثبت شده است آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                                            Return
                                        Else
                                            sahih = False
                                            GoTo goto1
                                        End If

                                    End If
                                End If
                            End If
                        Next
                    End If
                Else
                    ' With no source rows there is nothing to copy, so the paste stops here.
                    Pmsgbox.ShowMessage(1, "برای کارکرد انتخابی خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return
                End If


                ' Reached only when no source row raised a warning, and the user still confirms
                ' once before any insert is built.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید جایگذاری انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Return
                End If
' Both warning paths land here. sahih is recomputed for each row below, so the value set before the
' jump does not matter.
goto1:


                cmd = ""

                ' Builds one INSERT for each pair of ticked target and source row. For example,
                ' two ticked names and three source employees give six statements in cmd.
                For i = 0 To DataGridView2.Rows.Count - 1
                    If DataGridView2.Rows(i).Cells(2).Value = True Then
                        For j = 0 To dts_kararkard_copy.Rows.Count - 1
                            Dim dts_kararkard_jari As New DataTable
                            Dim dts_kararkard_possond As New DataTable
                            ' sahih stays True only when no later salary and no later settings
                            ' exist for this target. In that case the source periods and sabt are
                            ' kept. Otherwise the copy is written with zero periods and sabt 0.
                            sahih = True

                            ' The checks run again for every pair, whatever the user answered
                            ' above, because that answer only decides whether to proceed. This is
                            ' the same payroll query for the source employee and period.
                            dts_kararkard_jari = objDbfunctions.FunQry("select code_estakhdam from p_M_Mohasebe_Hogog where  " & _
                                                                    "    code_estakhdam = '" & Val(dts_kararkard_copy.Rows(j).Item("code_estekhdam")).ToString.Trim & "'" & _
                                                                " and ((sal_jari='" & Val(dts_kararkard_copy.Rows(j).Item("sale_sodor")).ToString.Trim & "' and mah_jari>='" & Val(dts_kararkard_copy.Rows(j).Item("mahe_sodor")).ToString.Trim & "')" & _
                                                                    "or sal_jari>'" & Val(dts_kararkard_copy.Rows(j).Item("sale_sodor")).ToString.Trim & "')  " & _
                                                                    " ", ClsFunction.DataType.DataTable)
                            If dts_kararkard_jari.Rows.Count > 0 Then
                                sahih = False
                            End If

                            ' Unlike the warning query, this looks only at the current target
                            ' name, so later settings under another ticked name do not change how
                            ' this target is copied.
                            dts_kararkard_possond = objDbfunctions.FunQry("select code_estekhdam from p_av_karkard_khososiat where  " & _
                                                                    " name_karkard = N'" & Trim(DataGridView2.Rows(i).Cells(0).Value.ToString).Replace("'", "''") & "' and " & _
                                                                    " code_estekhdam ='" & Val(dts_kararkard_copy.Rows(j).Item("code_estekhdam")).ToString.Trim & "'" & _
                                                                    " and ((sale_sodor='" & Val(dts_kararkard_copy.Rows(j).Item("sale_sodor")).ToString.Trim & "' and mahe_sodor>='" & Val(dts_kararkard_copy.Rows(j).Item("mahe_sodor")).ToString.Trim & "')" & _
                                                                    "or sale_sodor>'" & Val(dts_kararkard_copy.Rows(j).Item("sale_sodor")).ToString.Trim & "')  " & _
                                                                    " ", ClsFunction.DataType.DataTable)
                            If dts_kararkard_possond.Rows.Count > 0 Then
                                sahih = False
                            End If

                            Dim code_makhfi As String = ""


                            Dim dataKarkardKhosososyMAx As New DataTable
                            ' The new code_makhfi for this target name, employee and scope is the
                            ' current maximum plus one. MAX over no rows still returns one row
                            ' holding NULL, which reads as an empty string and so Val gives 0, and
                            ' the first copy therefore gets 1. An existing maximum of 41 gives 42.
                            dataKarkardKhosososyMAx = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_karkard_khososiat" & _
                                                                              " where name_karkard = N'" & Trim(DataGridView2.Rows(i).Cells(0).Value.ToString).Replace("'", "''") & "'" & _
                                                                              " and code_estekhdam = '" & Val(dts_kararkard_copy.Rows(j)("code_estekhdam").ToString) & "' " & _
                                                                              "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " _
                                                                              , ClsFunction.DataType.DataTable)

                            If dataKarkardKhosososyMAx.Rows.Count > 0 Then
                                code_makhfi = Val(dataKarkardKhosososyMAx.Rows(0).Item(0).ToString) + 1
                            Else
                                code_makhfi = 1
                            End If


                            ' Values above nine digits wrap to 0 instead of growing further.
                            If Val(code_makhfi) > 999999999 Then
                                code_makhfi = 0
                            End If

                            ' The insert copies the source row picked by its own code_makhfi and
                            ' replaces name_karkard and code_makhfi. In this branch the issue and
                            ' execution year/month and sabt are also forced to 0, so the copy does
                            ' not claim a period that already has payroll or newer settings.
                            If sahih = False Then
                                cmd = cmd & " insert into p_av_karkard_khososiat" & _
                                            " select N'" & Trim(DataGridView2.Rows(i).Cells(0).Value.ToString).Replace("'", "''") & "'  " & _
                                            " as name_karkard, '" & code_makhfi & "' as  code_makhfi, " & _
                                            " code_estekhdam, '0' as sale_sodor,'0' as mahe_sodor,'0' as sale_ejra, '0' as  mahe_ejra, " & _
                                            " noe_karkard, estegrar, entegal, anbashtgar, moavage, '0' as sabt, geyre_faal, code_a, code_sh, code_b, code_da, code_dy" & _
                                            " from p_av_karkard_khososiat" & _
                                            " where name_karkard=N'" & NamekarkardKoliCopy.Replace("'", "''") & "' and code_estekhdam = '" & Val(dts_kararkard_copy.Rows(j)("code_estekhdam").ToString) & "'  " & _
                                            "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_makhfi='" & Val(dts_kararkard_copy.Rows(j).Item("code_makhfi").ToString) & "'  " & _
                                            " "

                            Else
                                ' Here the source periods, sabt and all other columns carry over
                                ' unchanged. Because no column list is given, the SELECT order
                                ' must match the table's column order, in both branches.
                                cmd = cmd & " insert into p_av_karkard_khososiat" & _
                                            " select N'" & Trim(DataGridView2.Rows(i).Cells(0).Value.ToString).Replace("'", "''") & "'  " & _
                                            " asname_karkard, '" & code_makhfi & "' as  code_makhfi, " & _
                                            " code_estekhdam, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, " & _
                                            " noe_karkard, estegrar, entegal, anbashtgar, moavage, sabt, geyre_faal, code_a, code_sh, code_b, code_da, code_dy" & _
                                            " from p_av_karkard_khososiat" & _
                                            " where name_karkard=N'" & NamekarkardKoliCopy.Replace("'", "''") & "' and code_estekhdam = '" & Val(dts_kararkard_copy.Rows(j)("code_estekhdam").ToString) & "'  " & _
                                            "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  code_makhfi='" & Val(dts_kararkard_copy.Rows(j).Item("code_makhfi").ToString) & "'  " & _
                                            " "
                            End If
                        Next
                    End If
                Next

                ' All statements go to the database in one call. On failure, strerr becomes the
                ' exception text shown by the Catch below, and the copy buffers keep their values
                ' so the paste can be retried.
                If cmd <> "" Then
                    If Not objDbfunctions.funNonQry(cmd) Then Throw New Exception(objDbfunctions.strerr)
                End If

                ' Reloads the grid and then empties both copy buffers, so a second paste needs a
                ' new copy first.
                dg_show_karkard()
                NamekarkardKoliCopy = ""
                NoekarkardCopy = ""
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' On every cell entry, column 3 becomes read-only when the current row's column 0 holds the
    ''' fixed name in the code, and editable for every other row. The flag applies to the whole
    ''' column, so it is recomputed each time the user moves to another row.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        ' A missing current row or an empty name cell raises an error that the empty Catch
        ' ignores, which leaves column 3 as it was set on the previous entry.
        Try
            If DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "تعطیلات" Then
                DataGridView2.Columns(3).ReadOnly = True

            Else
                DataGridView2.Columns(3).ReadOnly = False

            End If

        Catch ex As Exception

        End Try

    End Sub
End Class
