' Handles the end of a cell edit in the monthly data grid: it normalizes the typed value, enforces
' limits taken from the person's active salary ruling when set_narmafzar.NoeMali is 3, and then
' writes the value to p_Ev_Etelaate_Mahane as an insert or an update. Row cells 3 to 7 and 9
' supply the record key, while t1, t3 and c1 supply code_estakhdam, the year and the month
' (c1.SelectedIndex + 1). The edited column's Tag selects which checks run, and its Name and
' ToolTipText feed noe, olaviat and code_makhfi. If cell 11 of the row is True, the person's
' computed results for that month are removed and the flag is cleared before the save.
Imports Miritor.modPublic
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per committed cell edit and works only through DataGridView1.CurrentCell and
    ''' CurrentRow, so it relies on the current cell still being the one just edited. Every step
    ''' after normalization reads the already rewritten value, not the raw text typed.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Any exception in the body, such as a missing cell value reaching ToString or a failed
        ' query, ends the handler silently; the cell keeps whatever value it had at that moment,
        ' nothing is saved and db_show and edit_mode are left as they were.
        Try

            ' Hides TextboxX_fensaro2 at the end of every edit, before any check runs.
            TextboxX_fensaro2.Visible = False

            ' Non-numeric input is blanked and numeric input is rewritten through Val, so " 12 "
            ' becomes 12. A blanked cell later reads as Val("") = 0, so the magdar saved for
            ' non-numeric input is 0.
            If IsNumeric(DataGridView1.CurrentCell.Value) = False Then
                DataGridView1.CurrentCell.Value = ""
            Else
                DataGridView1.CurrentCell.Value = Val(DataGridView1.CurrentCell.Value.ToString)
            End If

            ' Chooses the selection color by row parity: odd indexes such as 3 get White, even
            ' ones such as 4 get WhiteSmoke. Because this sets RowsDefaultCellStyle, it changes
            ' the selection color of every row, not only the edited one.
            If DataGridView1.CurrentCell.RowIndex Mod 2 <> 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Drawing.Color.White
            Else
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Drawing.Color.WhiteSmoke
            End If

            ' insel, rdif and soton are shared fields; rdif and soton record the edited row and
            ' column indexes, and a failure while reading them is ignored so the save still goes
            ' ahead.
            insel = 1

            Try
                rdif = DataGridView1.CurrentCell.RowIndex
                soton = DataGridView1.CurrentCell.ColumnIndex
            Catch ex As Exception
            End Try


            ' The trimmed Tag of the edited column is compared with exact texts to pick the rule
            ' blocks below; a Tag that matches none of them is saved with no checks.
            If Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag) = "علی الحساب" Then
                Dim dt31 As New DataTable
                ' Sums the positive mabalg_joze of the row's person (cell 9) for the chosen year
                ' and month, keyed by the set_data codes rather than the row's cells 3 to 7; the
                ' HAVING clause returns no row when nothing matches or when the sum is zero.
                dt31 = objDbfunctions.FunQry("select sum(mabalg_joze) from p_As_Pardakht_alalhasab where mabalg_joze >0 and code_p='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ((sal='" & Val(t3.Text) & "' and  mah ='" & Val(c1.SelectedIndex + 1).ToString & "') ) having sum(mabalg_joze)<>0 ", ClsFunction.DataType.DataTable)
                If dt31.Rows.Count > 0 Then
                End If
            End If
            '-----------------ساعت اضافه کار پاره وقت
            If Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag) = "کارکرد اضافه  کاری کارکنان پاره وقت _ ساعت" And set_narmafzar.NoeMali = 3 Then
                Dim dtas As New DataTable
                ' Loads the person's salary rulings in force for the month: @p0 and @p1 are the
                ' month's day 31 and @p2 its day 1, built from t3 and set_mah of c1.SelectedIndex
                ' + 1, so a ruling counts when executed and issued by the 31st and not ended
                ' before the 1st, with an empty or null date_atabar treated as open. Ordering by
                ' olaviat descending puts the highest-priority ruling in row 0, and only row 0 is
                ' examined.
                dtas = FillTable(" select NoeKar,Shagel,Shagelkh,Troz from p_Ev_Ahkam_Moshakhasat   where     name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  and    code_estakhdam='" & Val(t1.Text) & "'  and  date_ejra<=@p0  and date_sodor <=@p1 and (  date_atabar >=@p2 or date_atabar='' or date_atabar is null )     and  code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and  code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and   code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and  code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and  code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'    and code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "'     and  code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and  code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and   code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and  code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and  code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'  ORDER BY olaviat DESC  ", t3.Text & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/31", t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1).ToString) & "/31", t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/01")
                ' A NoeKar of 0 on the top ruling blocks part-time overtime: the user is told and
                ' the cell is reset to 0, which is then the value saved. With no ruling row the
                ' entry passes unchanged.
                If dtas.Rows.Count > 0 AndAlso Val(dtas.Rows(0).Item(0).ToString) = 0 Then
                    Pmsgbox.ShowMessage(1, "برای پرسنل تمام وقت نمی توان اضافه کاری پاره وقت ثبت کرد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Writes through CurrentRow.Cells with the current column index, which is the
                    ' same cell as CurrentCell.
                    DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value = 0

                End If

            End If


            '-----------------ساعت اضافه کار
            If Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag) = "کارکرد اضافه کاری _ ساعت" And set_narmafzar.NoeMali = 3 Then
                Dim dtas As New DataTable
                ' Same ruling lookup as the part-time block, here also returning Shagel and
                ' Shagelkh: Item(0) is NoeKar, Item(1) Shagel, Item(2) Shagelkh and Item(3) Troz.
                dtas = FillTable(" select NoeKar,Shagel,Shagelkh,Troz from p_Ev_Ahkam_Moshakhasat   where     name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  and    code_estakhdam='" & Val(t1.Text) & "'  and  date_ejra<=@p0  and date_sodor <=@p1 and (  date_atabar >=@p2 or date_atabar='' or date_atabar is null )     and  code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and  code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and   code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and  code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and  code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'    and code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "'     and  code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and  code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and   code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and  code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and  code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'  ORDER BY olaviat DESC  ", t3.Text & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/31", t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1).ToString) & "/31", t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/01")
                Dim moaf As Double = 7.33
                If dtas.Rows.Count > 0 Then


                    ' When Shagelkh is True and set_data.code_a is not 19, the message is shown
                    ' and the cell is zeroed, but the checks below still run, now on the zeroed
                    ' value.
                    If dtas.Rows(0).Item(2) = True And Not set_data.code_a = 19 Then
                        Pmsgbox.ShowMessage(1, "برای پرسنل شاغل در سایر دستگاهای خصوصی نمی توان اضافه کاری ثبت کرد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value = 0

                    End If
                    If Val(dtas.Rows(0).Item(0).ToString) > 0 Then


                    End If

                    '--------------------------

                    If dtas.Rows(0).Item(1) = True And Not set_data.code_a = 19 Then
                        ' Maps the top ruling's NoeKar to the multiplier mom: 1 to 8 step down
                        ' from 4 by 0.5 each (1 gives 4, 8 gives 0.5), 9 to 11 give 3.66, 1.16 and
                        ' 1.66, 13 takes Troz, and any other value keeps 7.33. The If statements
                        ' are independent, but at most one matches because all test the same
                        ' value.
                        Dim mom As Double = 7.33
                        If Val(dtas.Rows(0).Item(0).ToString) = 1 Then
                            mom = 4
                        End If

                        If Val(dtas.Rows(0).Item(0).ToString) = 2 Then
                            mom = 3.5
                        End If

                        If Val(dtas.Rows(0).Item(0).ToString) = 3 Then
                            mom = 3
                        End If
                        If Val(dtas.Rows(0).Item(0).ToString) = 4 Then
                            mom = 2.5
                        End If
                        If Val(dtas.Rows(0).Item(0).ToString) = 5 Then
                            mom = 2
                        End If
                        If Val(dtas.Rows(0).Item(0).ToString) = 6 Then
                            mom = 1.5
                        End If
                        If Val(dtas.Rows(0).Item(0).ToString) = 7 Then
                            mom = 1
                        End If
                        If Val(dtas.Rows(0).Item(0).ToString) = 8 Then
                            mom = 0.5
                        End If

                        '-----------------برای پرستاران در اینجا شیوه محاسبه متفاوت است
                        If Val(dtas.Rows(0).Item(0).ToString) = 9 Then
                            mom = 3.66
                        End If
                        If Val(dtas.Rows(0).Item(0).ToString) = 10 Then
                            mom = 1.16
                        End If
                        If Val(dtas.Rows(0).Item(0).ToString) = 11 Then
                            mom = 1.66
                        End If

                        '-----------------برای آموزش وپرورش
                        If Val(dtas.Rows(0).Item(0).ToString) = 13 Then
                            ' For NoeKar 13 the multiplier is Troz, read through Val so a null
                            ' Troz gives 0.
                            mom = Val(dtas.Rows(0).Item(3).ToString)
                        End If
                        If Val(dtas.Rows(0).Item(0).ToString) = 12 Then
                            If Val(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value.ToString) > Val(dtas.Rows(0).Item(3).ToString) Then
                            End If
                        Else
                            If Val(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value.ToString) > Math.Round(Val(DataGridView1.CurrentRow.Cells(12).Value) * mom, 0) Then
                            End If
                        End If
                    End If
                    ' Whatever the ruling flags, when t1 is 1 or 3 the hours are capped at 120, so
                    ' 135 becomes 120; this cap runs only when a ruling row was found.
                    If Val(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value.ToString) > 120 And (Val(t1.Text) = 1 Or Val(t1.Text) = 3) Then
                        DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value = 120
                    End If
                End If


            End If

            If Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag) = "کارکرد عادی _ روز" And set_narmafzar.NoeMali = 3 Then
                Dim dtas As New DataTable
                ' Same ruling lookup for the normal-days column, but returning only NoeKar and
                ' Troz, so Item(1) is Troz in this block.
                dtas = FillTable(" select NoeKar,Troz from p_Ev_Ahkam_Moshakhasat   where     name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  and    code_estakhdam='" & Val(t1.Text) & "'  and  date_ejra<=@p0  and date_sodor <=@p1 and (  date_atabar >=@p2 or date_atabar='' or date_atabar is null )     and  code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and  code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and   code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and  code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and  code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'    and code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "'     and  code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and  code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and   code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and  code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and  code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'  ORDER BY olaviat DESC  ", t3.Text & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/31", t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1).ToString) & "/31", t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/01")
                ' moaf is the divisor of the cap formula below; when mom keeps its default 7.33
                ' the ratio mom / moaf is exactly 1.
                Dim moaf As Double = 7.33
                If dtas.Rows.Count > 0 Then
                    ' Same NoeKar-to-multiplier mapping as the overtime block, except that NoeKar
                    ' 13 reads Troz from Item(1).
                    Dim mom As Double = 7.33
                    If Val(dtas.Rows(0).Item(0).ToString) = 1 Then
                        mom = 4
                    End If

                    If Val(dtas.Rows(0).Item(0).ToString) = 2 Then
                        mom = 3.5
                    End If

                    If Val(dtas.Rows(0).Item(0).ToString) = 3 Then
                        mom = 3
                    End If
                    If Val(dtas.Rows(0).Item(0).ToString) = 4 Then
                        mom = 2.5
                    End If
                    If Val(dtas.Rows(0).Item(0).ToString) = 5 Then
                        mom = 2
                    End If
                    If Val(dtas.Rows(0).Item(0).ToString) = 6 Then
                        mom = 1.5
                    End If
                    If Val(dtas.Rows(0).Item(0).ToString) = 7 Then
                        mom = 1
                    End If
                    If Val(dtas.Rows(0).Item(0).ToString) = 8 Then
                        mom = 0.5
                    End If

                    '-------------------------------
                    If Val(dtas.Rows(0).Item(0).ToString) = 9 Then
                        mom = 3.66
                    End If
                    If Val(dtas.Rows(0).Item(0).ToString) = 10 Then
                        mom = 1.16
                    End If
                    If Val(dtas.Rows(0).Item(0).ToString) = 11 Then
                        mom = 1.66
                    End If
                    '-------------------------------
                    If Val(dtas.Rows(0).Item(0).ToString) = 13 Then
                        mom = Val(dtas.Rows(0).Item(1).ToString)
                    End If
                    ' NoeKar 0 applies no cap at all. NoeKar 12 caps the days at Troz directly, so
                    ' 28 entered against a Troz of 26 becomes 26.
                    If Not Val(dtas.Rows(0).Item(0).ToString) = 0 Then

                        If Val(dtas.Rows(0).Item(0).ToString) = 12 Then
                            If Val(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value.ToString) > Val(dtas.Rows(0).Item(1).ToString) Then
                                DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value = Val(dtas.Rows(0).Item(1).ToString)
                            End If

                        Else
                            ' Other NoeKar values cap the entry at round(mom × cell(col−2) / moaf,
                            ' 2) − cell(col−1), so this rule depends on the two columns left of
                            ' the edited one. Example: NoeKar 2 gives mom 3.5; with 30 two columns
                            ' left and 4 one column left, 3.5 × 30 / 7.33 = 14.3247, rounded to
                            ' 14.32, minus 4 gives 10.32, so an entry of 12 becomes 10.32 while 10
                            ' is kept. With the default mom the cap is simply cell(col−2) −
                            ' cell(col−1).
                            If Val(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value.ToString) > Math.Round((mom * Val(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex - 2).Value)) / moaf, 2) - Val(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex - 1).Value) Then

                                ' The cap is written back into the cell, so the grid shows exactly
                                ' the magdar that is saved.
                                DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex).Value = Math.Round((mom * Val(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex - 2).Value)) / moaf, 2) - Val(DataGridView1.CurrentRow.Cells(DataGridView1.CurrentCell.ColumnIndex - 1).Value)
                            End If
                        End If
                    End If

                End If
            End If

            ' Changing an input for a flagged row invalidates its stored month results: sabt is
            ' reset to 0 on the person's monthly records, and the matching rows in the three
            ' calculation tables and P_Mashmol are deleted for the same key, year and month.
            If DataGridView1.CurrentRow.Cells(11).Value = True Then '------- در حاًل که گزارش آماده شده است

                objDbfunctions.FunQry(" update p_Ev_Etelaate_Mahane set  sabt='0' where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_estakhdam=" & Val(t1.Text) & " and code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
                ' p_M_Mohasebe_Hogog_Mohasebe, p_M_Mohasebe_Moavage and P_Mashmol are matched on
                ' sal_moaser and mah_moaser, while p_Ev_Etelaate_Mahane and p_M_Mohasebe_Hogog use
                ' sal_jari and mah_jari; this first deletion also matches without code_estakhdam.
                objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog_Mohasebe where    code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'    and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_estakhdam=" & Val(t1.Text) & " and code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'    and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_estakhdam=" & Val(t1.Text) & " and code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'    and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from P_Mashmol where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and code_estakhdam=" & Val(t1.Text) & " and code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'    and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & " and code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'    ", ClsFunction.DataType.DataTable)
                ' Clears the flag in the grid so that later edits of the same row skip this
                ' cleanup until the flag is set again.
                DataGridView1.CurrentRow.Cells(11).Value = False
            End If


            Dim Etelaate_Mahanej As New DataTable
            ' Looks for an existing record for this row, month and column: the column matches when
            ' the first character of its Name equals the first character of noe and its Tag equals
            ' name. Whether a row comes back decides between insert and update.
            Etelaate_Mahanej = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "'  and code_sh='" & Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) & "' and code_b='" & Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and code_da='" & Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) & "' and code_dy='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'    and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and substring(noe,1,1)  ='" & Trim(Mid(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name.ToString, 1, 1)) & "' and  name=N'" & Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag) & "'", ClsFunction.DataType.DataTable)

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon()
            cmd.CommandType = CommandType.Text
            If Etelaate_Mahanej.Rows.Count < 1 Then
                ' A new record stores the full column Name as noe and starts with sabt and flag at
                ' 0. magdar, moavage, olaviat, sh_hokm and code_makhfi are added after the branch
                ' because both statements need them, and SqlClient binds parameters by name, not
                ' by position.
                cmd.CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy) values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                cmd.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
                cmd.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                cmd.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                cmd.Parameters.AddWithValue("@code_p", Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                cmd.Parameters.AddWithValue("@noe", DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name.ToString)
                cmd.Parameters.AddWithValue("@name", Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag))
                cmd.Parameters.AddWithValue("@sabt", 0)
                cmd.Parameters.AddWithValue("@flag", 0)
                cmd.Parameters.AddWithValue("@code_a", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                cmd.Parameters.AddWithValue("@code_sh", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                cmd.Parameters.AddWithValue("@code_b", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cmd.Parameters.AddWithValue("@code_da", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                cmd.Parameters.AddWithValue("@code_dy", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
            Else
                ' The update matches noe only on its first character through @noe1, the same test
                ' the lookup used, so it rewrites the rows the lookup found and leaves noe, sabt
                ' and flag untouched.
                cmd.CommandText = "update  p_Ev_Etelaate_Mahane set  magdar=@magdar,moavage=@moavage,code_makhfi=@code_makhfi,olaviat=@olaviat,sh_hokm=@sh_hokm where code_estakhdam=@code_estakhdam and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and substring(noe,1,1)  =@noe1 and  name=@name"
                cmd.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
                cmd.Parameters.AddWithValue("@code_a", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                cmd.Parameters.AddWithValue("@code_sh", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                cmd.Parameters.AddWithValue("@code_b", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cmd.Parameters.AddWithValue("@code_da", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                cmd.Parameters.AddWithValue("@code_dy", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                cmd.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                cmd.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                cmd.Parameters.AddWithValue("@code_p", Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                cmd.Parameters.AddWithValue("@noe1", Trim(Mid(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name.ToString, 1, 1)))
                cmd.Parameters.AddWithValue("@name", Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Tag))
            End If

            ' magdar is the normalized cell value, so a cell blanked for non-numeric input saves
            ' 0; moavage comes from cell 0 of the row.
            cmd.Parameters.AddWithValue("@magdar", Val(DataGridView1.CurrentCell.Value.ToString))
            cmd.Parameters.AddWithValue("@moavage", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))

            ' For columns after index 11, olaviat is the column's ToolTipText, so it gets the same
            ' text as code_makhfi; for columns 0 to 11 it is the number in cell 1 of the row.
            If DataGridView1.CurrentCell.ColumnIndex > 11 Then
                cmd.Parameters.AddWithValue("@olaviat", DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).ToolTipText.ToString.Trim)
            Else
                cmd.Parameters.AddWithValue("@olaviat", Val(DataGridView1.CurrentRow.Cells(1).Value.ToString))
            End If

            ' sh_hokm comes from cell 2 through Val, so non-numeric text there saves 0.
            cmd.Parameters.AddWithValue("@sh_hokm", Val(DataGridView1.CurrentRow.Cells(2).Value.ToString))
            cmd.Parameters.AddWithValue("@code_makhfi", Trim(DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).ToolTipText))


            ' A failed insert or update is ignored, so the flags below are still set even when
            ' nothing was written.
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' Both flags change only when the handler gets this far; an exception earlier in the
            ' body leaves them as they were.
            db_show = False
            edit_mode = True
        Catch ex As Exception
        End Try

    End Sub

End Class
