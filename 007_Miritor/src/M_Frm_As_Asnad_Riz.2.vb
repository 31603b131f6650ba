' Generates documents in bulk for every unit the current user may access, then reports completion.
' sabtk works only when NoeMali is 3. It narrows the dehyari rows by the user's highest Sath
' level. For each row it points the shared set_data codes at that unit and calls setSalmali. It
' then fills DataGridView2 through db_show or db_showmamoriyat and passes balanced column sums to
' M_Frm_As_Asnad_Riz_Sabt.insert_sanad1. The original codes, the fiscal context and t4 are
' restored afterwards.
Partial Public Class M_Frm_As_Asnad_Riz
    Inherits System.Windows.Forms.Form

    Public Function sabtk() As Boolean

        Dim saved_tarikh As String = ""
        sabtk = False

        ' The date is captured once so that every unit's document, and the form after the run, use
        ' the date entered before the loop.
        saved_tarikh = t4.Text

        If NoeMali = 3 Then '  IF MlAhazI mOOsesE MoNaseBati

            ' testsabtk stays True for the whole batch and is cleared at both exits.
            testsabtk = True
            Dim tms_mjr As String = c2.SelectedIndex + 1
            Dim tms_mjr2 As String
            Dim tms_mjr3 As String
            Dim sl As String = t3.Text.Replace("'", "''")

            ' The month is padded to two digits, so index 7 gives month 8, written as "08".
            If Val(tms_mjr) < 10 Then tms_mjr = "0" & tms_mjr

            tms_mjr2 = Trim(Trim(sl.ToString) + "/" + Trim(tms_mjr.ToString) + "/01")
            ' The last day is 31 for months 1 to 6, 29 for month 12 and 30 otherwise. With t3 =
            ' 1400 and month 08 the range is "1400/08/01" to "1400/08/30".
            Select Case Val(tms_mjr)
                Case Is < 7
                    tms_mjr3 = Trim(Trim(sl.ToString) + "/" + Trim(tms_mjr.ToString) + "/31")
                Case 12
                    tms_mjr3 = Trim(Trim(sl.ToString) + "/" + Trim(tms_mjr.ToString) + "/29")
                Case Else
                    tms_mjr3 = Trim(Trim(sl.ToString) + "/" + Trim(tms_mjr.ToString) + "/30")
            End Select

            Dim dt_d As New DataTable
            Dim shart_karbar As String = ""
            Dim dtUser As New DataTable
            ' The user's highest Sath value above zero chooses how many code columns must match
            ' one of the user's UserD rows. Level 1 matches code_a only and level 5 matches code_a
            ' through code_dy. Any other value, or a null maximum, adds no filter.
            dtUser = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & code_karbar & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
            If dtUser.Rows.Count > 0 Then
                If Val(dtUser.Rows(0).Item(0).ToString) = 5 Then
                    shart_karbar = " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy  ) "
                End If
                If Val(dtUser.Rows(0).Item(0).ToString) = 4 Then
                    shart_karbar = " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da   ) "
                End If
                If Val(dtUser.Rows(0).Item(0).ToString) = 3 Then
                    shart_karbar = " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b    ) "
                End If
                If Val(dtUser.Rows(0).Item(0).ToString) = 2 Then
                    shart_karbar = " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a and a.code_sh=code_sh   ) "
                End If
                If Val(dtUser.Rows(0).Item(0).ToString) = 1 Then
                    shart_karbar = " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & code_karbar & "' and  a.code_a=code_a   ) "
                End If

            End If


            ' Each returned row carries the five codes that identify one unit to process.
            dt_d = objDbfunctions.FunQry("SELECT        code_a, code_sh, code_b, code_da, code_dy FROM            dehyari  as a  WHERE        (sabt = 1) " & shart_karbar, ClsFunction.DataType.DataTable)

            If dt_d.Rows.Count > 0 Then
                Dim ij As Integer = 0
                ' The caller's current unit codes are kept so the shared set_data can be put back
                ' after the loop changes it.
                Dim tmp_a As String = set_data.code_a
                Dim tmp_sh As String = set_data.code_sh
                Dim tmp_b As String = set_data.code_b
                Dim tmp_da As String = set_data.code_da
                Dim tmp_dy As String = set_data.code_dy
                For ij = 0 To dt_d.Rows.Count - 1
                    Try

                        ' The grid is emptied before each unit so that the sums come only from
                        ' that unit's rows. A failure while clearing is ignored.
                        DataGridView2.Rows.Clear()
                    Catch ex As Exception
                    End Try
                    set_data.code_a = dt_d.Rows(ij).Item(0).ToString.Trim
                    set_data.code_sh = dt_d.Rows(ij).Item(1).ToString.Trim
                    set_data.code_b = dt_d.Rows(ij).Item(2).ToString.Trim
                    set_data.code_da = dt_d.Rows(ij).Item(3).ToString.Trim
                    set_data.code_dy = dt_d.Rows(ij).Item(4).ToString.Trim
                    ' setSalmali is re-run after every change of set_data codes so that the
                    ' fiscal-year context follows the unit being processed.
                    Call setSalmali(DateSalentekhabi)
                    ' In mode 0, a unit is skipped when the union returns anyone. That means a
                    ' person with a monthly record not marked sabt='1' for this year and month, or
                    ' a person valid in the month's date range who has no monthly record at all.
                    ' Inactive persons (g_fal='1') are excluded from both halves.
                    If c1.SelectedIndex = 0 Then
                        '--------------------------ok
                        dt_r = objDbfunctions.FunQry(" SELECT distinct p_Ev_Etelaate_Mahane.code_p,p_etlate_persnel_show.name_p+ ' ' + p_etlate_persnel_show.family_p  as name_p from p_Ev_Etelaate_Mahane,p_etlate_persnel_show where p_Ev_Etelaate_Mahane.sabt<>'1' and  " _
                                                & "p_Ev_Etelaate_Mahane.code_estakhdam=" & Val(t1.Text) & "   and p_Ev_Etelaate_Mahane.code_a='" & set_data.code_a & "'  and p_Ev_Etelaate_Mahane.code_sh='" & set_data.code_sh & "' and p_Ev_Etelaate_Mahane.code_b='" & set_data.code_b & "' and p_Ev_Etelaate_Mahane.code_da='" & set_data.code_da & "' and p_Ev_Etelaate_Mahane.code_dy='" & set_data.code_dy & "'  and p_etlate_persnel_show.code_a='" & set_data.code_a & "'  and p_etlate_persnel_show.code_sh='" & set_data.code_sh & "' and p_etlate_persnel_show.code_b='" & set_data.code_b & "' and p_etlate_persnel_show.code_da='" & set_data.code_da & "' and p_etlate_persnel_show.code_dy='" & set_data.code_dy & "' " _
                                                & "   and p_Ev_Etelaate_Mahane.sal_jari=" & Val(t3.Text) & " and p_Ev_Etelaate_Mahane.mah_jari=" & Val(c2.SelectedIndex) + 1 & " and p_Ev_Etelaate_Mahane.code_p=p_etlate_persnel_show.code_p" _
                                                & " and p_Ev_Etelaate_Mahane.code_p in( " _
                                                & " SELECT code_p  from personel_motabar_mahane('" & tms_mjr2 & "','" & tms_mjr3 & "') where code_estekhdam=" & Val(t1.Text) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')  and  p_Ev_Etelaate_Mahane.code_p in (select code_p from p_etlate_persnel_show as ep where    g_fal<>'1')  " _
                                                & " union   SELECT code_p,name_k  from personel_motabar_mahane('" & tms_mjr2 & "','" & tms_mjr3 & "') where code_estekhdam=" & Val(t1.Text) & " and code_p not in( SELECT code_p from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c2.SelectedIndex) + 1 & " ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_p in (select code_p from p_etlate_persnel_show as ep where    g_fal<>'1')    order by code_p  ", ClsFunction.DataType.DataTable)
                        '------end ok
                        If dt_r.Rows.Count > 0 Then
                            ' The original codes and fiscal context are restored before skipping.
                            ' The next iteration sets its own codes anyway, and the end of the
                            ' loop restores them again.
                            set_data.code_a = tmp_a
                            set_data.code_sh = tmp_sh
                            set_data.code_b = tmp_b
                            set_data.code_da = tmp_da
                            set_data.code_dy = tmp_dy
                            Call setSalmali(DateSalentekhabi)
                            Continue For
                        End If

                    End If


                    Dim tarikh1 As String = Trim(t3.Text) & "/" & set_mah(c2.SelectedIndex + 1).ToString & "/01"
                    ' If the first day of the chosen month falls outside the unit's fiscal year,
                    ' nothing is done for this unit.
                    If (Not test_date_in_salmali.test(Trim(tarikh1))) Then

                    Else


                        ' A document date outside the unit's fiscal year also skips the unit.
                        If (Not test_date_in_salmali.test(Trim(t4.Text))) Then

                            Continue For
                        End If
                        ' Modes 0 and 1 fill the grid with db_show, and mode 2 uses
                        ' db_showmamoriyat.
                        If c1.SelectedIndex < 2 Then
                            Call db_show()
                        End If
                        If c1.SelectedIndex = 2 Then
                            Call db_showmamoriyat()
                        End If

                        t4.Text = saved_tarikh
                        ' Column 2 holds the debit side and column 3 the credit side.
                        If DataGridView2.Rows.Count > 1 Then
                            Dim i As Integer
                            Dim sumd As Double = 0
                            Dim sumc As Double = 0
                            For i = 0 To DataGridView2.Rows.Count - 1
                                sumd = sumd + Val(DataGridView2.Rows(i).Cells(2).Value.ToString)
                                sumc = sumc + Val(DataGridView2.Rows(i).Cells(3).Value.ToString)
                            Next

                            ' A document is inserted only when both totals match and are positive.
                            ' For example, rows (500, 0) and (0, 500) give 500 = 500. All-zero or
                            ' unequal totals insert nothing.
                            If sumd = sumc And sumd > 0 Then
                                Call M_Frm_As_Asnad_Riz_Sabt.insert_sanad1(Trim(t4.Text), CDec(sumd), CDec(sumc), Trim(t6.Text))
                            End If
                        End If
                    End If

                Next

                ' After all units are processed, set_data and the fiscal context return to the
                ' unit that was active on entry.
                set_data.code_a = tmp_a
                set_data.code_sh = tmp_sh
                set_data.code_b = tmp_b
                set_data.code_da = tmp_da
                set_data.code_dy = tmp_dy
                Call setSalmali(DateSalentekhabi)
            End If
            testsabtk = False
            sabtk = True
            ' The grid is refilled for the original unit so the form shows its data again rather
            ' than the last processed unit.
            If c1.SelectedIndex < 2 Then
                Call db_show()
            End If
            If c1.SelectedIndex = 2 Then
                Call db_showmamoriyat()
            End If

        End If

        ' These final steps run for every NoeMali value. They put the entry date back and report
        ' success.
        t4.Text = saved_tarikh
        testsabtk = False
        sabtk = True

    End Function


End Class
