' Saves one edited cell of the monthly-information grid as a record in p_Ev_Etelaate_Mahane. sabt2
' takes the person keys from the row (cells 3 to 7 and 9), the employment code from t1, the year
' from t3 and the month from the c1 index. It then normalises and caps the value against the
' person's current salary ruling, optionally clears the month's stored calculations, and inserts
' or updates the record. QueryTable runs every database call except the final write and binds its
' arguments by position as @p0, @p1 and so on; the final write builds its own command with named
' parameters. The form fields insel, rdif, soton, db_show and edit_mode are updated as side
' effects along the way.
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves grid cell (i, j) as one monthly record for the row's person, year t3 and month c1. The
    ''' cell is normalised, capped by the person's rules, and cleared calculations are removed when
    ''' column 11 is set. Any exception is shown to the user, and everything after the failed
    ''' step, including the save, is skipped.
    ''' </summary>
    Friend Sub sabt2(ByVal i As Integer, ByVal j As Integer)
        Try

            'check if colomns.cells have no numeric value then set it to empty
            If IsNumeric(DataGridView1.Rows(i).Cells(j).Value) = False Then
                DataGridView1.Rows(i).Cells(j).Value = ""
            Else
                ' CDbl reads the text with the same culture rules that IsNumeric accepted, so
                ' "1,000" is stored as 1000. A non-numeric cell becomes "" and is later
                ' saved as magdar 0.
                DataGridView1.Rows(i).Cells(j).Value = CDbl(DataGridView1.Rows(i).Cells(j).Value)
            End If

            ' insel is set before any of the checks below, so it is already 1 even when a later
            ' step throws and the save never happens.
            insel = 1
            'Return indexes of changed cell that have just altered in Edit mode
            Try
                ' rdif takes the grid's current row, which can differ from i when sabt2 is called
                ' for another row. If CurrentCell is Nothing, the exception is swallowed and
                ' neither rdif nor soton changes, because soton is assigned after the line that
                ' throws.
                rdif = DataGridView1.CurrentCell.RowIndex
                soton = j
            Catch ex As Exception

            End Try

            If Trim(DataGridView1.Columns(j).Tag) = "علی الحساب" Then
                Dim dt4 As New DataTable
                dt4 = QueryTable("select sum(mabalg_joze) from p_As_Pardakht_alalhasab where mabalg_joze >0 and code_p=@p0 and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5" _
                                               & "   and ((sal=@p6 and  mah =@p7) ) having sum(mabalg_joze)<>0 ", _
                                               Trim(DataGridView1.Rows(i).Cells(9).Value.ToString), CStr(code_a), CStr(code_sh), CStr(code_b), CStr(code_da), CStr(code_dy), _
                                               Val(t3.Text).ToString, Val(c1.SelectedIndex + 1).ToString)
                If dt4.Rows.Count > 0 Then

                End If
            End If

            ' Overtime hours are checked only when NoeMali is 3. Only row 0 of the person's salary
            ' rulings is used, with the highest olaviat first. A ruling counts for the month when
            ' its date_ejra and date_sodor are on or before day 31 and its date_atabar is on or
            ' after day 01 or blank. These dates are built as text from t3, the month formatted by
            ' set_mah, and the day.
            If Trim(DataGridView1.Columns(j).Tag) = "کارکرد اضافه کاری _ ساعت" And NoeMali = 3 Then
                Dim dt_s As New DataTable
                dt_s = QueryTable(" select NoeKar,Shagel,Shagelkh,Troz from p_Ev_Ahkam_Moshakhasat   " & _
                                           "where     name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  and    code_estakhdam=@p0  and  date_ejra<=@p1 " & _
                                           " and date_sodor <=@p2 " & _
                                           "and (  date_atabar >=@p3 or date_atabar='' or date_atabar is null ) " & _
                                           "    and  code_a=@p4  and  code_sh=@p5 and   code_b=@p6 and  code_da=@p7" & _
                                           " and  code_dy=@p8    and code_p=@p9" & _
                                           "     and  code_a=@p4  and  code_sh=@p5 and   code_b=@p6 and  code_da=@p7" & _
                                           " and  code_dy=@p8  ORDER BY olaviat DESC  ", _
                                           Val(t1.Text).ToString, _
                                           t3.Text & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/31", _
                                           t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1).ToString) & "/31", _
                                           t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/01", _
                                           Trim(DataGridView1.Rows(i).Cells(3).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(4).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(5).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(6).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(7).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(9).Value.ToString))
                Dim tir As Double = 7.33
                ' Without a matching ruling, none of the overtime rules below apply, including the
                ' 120-hour cap.
                If dt_s.Rows.Count > 0 Then


                    ' When Shagelkh (column 2) is set on the ruling and the form's code_a is not
                    ' 19, the user is warned and the cell is reset to 0, which is then the value
                    ' that gets saved.
                    If dt_s.Rows(0).Item(2) = True And code_a <> 19 Then
                        Pmsgbox.ShowMessage(1, "برای پرسنل شاغل در سایر دستگاهای خصوصی نمی توان اضافه کاری ثبت کرد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        DataGridView1.Rows(i).Cells(j).Value = 0
                    End If

                    If dt_s.Rows(0).Item(1) = True And code_a <> 19 Then
                        Dim shagel As Double = 7.33
                        If Val(dt_s.Rows(0).Item(0).ToString) = 1 Then
                            shagel = 4
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 2 Then
                            shagel = 3.5
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 3 Then
                            shagel = 3
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 4 Then
                            shagel = 2.5
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 5 Then
                            shagel = 2
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 6 Then
                            shagel = 1.5
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 7 Then
                            shagel = 1
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 8 Then
                            shagel = 0.5
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 9 Then
                            shagel = 3.66
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 10 Then
                            shagel = 1.16
                        End If
                        If Val(dt_s.Rows(0).Item(0).ToString) = 11 Then
                            shagel = 1.66
                        End If


                        If Val(dt_s.Rows(0).Item(0).ToString) = 13 Then
                            shagel = Val(dt_s.Rows(0).Item(3).ToString)
                        End If

                        If Val(dt_s.Rows(0).Item(0).ToString) = 12 Then


                            If Val(DataGridView1.Rows(i).Cells(j).Value.ToString) > Val(dt_s.Rows(0).Item(3).ToString) Then


                            End If

                        Else
                            If Val(DataGridView1.Rows(i).Cells(j).Value.ToString) > Math.Round(Val(DataGridView1.Rows(i).Cells(12).Value) * shagel, 0) Then

                            End If
                        End If
                    End If

                    ' Overtime is capped at 120 for employment codes 1 and 3 in t1, whatever the
                    ' ruling type. For example, 150 is saved as 120 under code 1, while 150 under
                    ' code 2 is kept.
                    If Val(DataGridView1.Rows(i).Cells(j).Value.ToString) > 120 And (Val(t1.Text) = 1 Or Val(t1.Text) = 3) Then
                        DataGridView1.Rows(i).Cells(j).Value = 120
                    End If

                End If
            End If

            ' Normal working days are capped using the ruling's NoeKar and Troz, again only when
            ' NoeMali is 3 and a ruling row is found.
            If Trim(DataGridView1.Columns(j).Tag) = "کارکرد عادی _ روز" And NoeMali = 3 Then
                Dim dt_s As New DataTable
                dt_s = QueryTable(" select NoeKar,Troz from p_Ev_Ahkam_Moshakhasat   " & _
                                           "where     name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  and    code_estakhdam=@p0  and  date_ejra<=@p1 " & _
                                           " and date_sodor <=@p2 " & _
                                           "and (  date_atabar >=@p3 or date_atabar='' or date_atabar is null ) " & _
                                           "    and  code_a=@p4  and  code_sh=@p5 and   code_b=@p6 and  code_da=@p7" & _
                                           " and  code_dy=@p8    and code_p=@p9" & _
                                           "     and  code_a=@p4  and  code_sh=@p5 and   code_b=@p6 and  code_da=@p7" & _
                                           " and  code_dy=@p8  ORDER BY olaviat DESC  ", _
                                           Val(t1.Text).ToString, _
                                           t3.Text & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/31", _
                                           t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1).ToString) & "/31", _
                                           t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/01", _
                                           Trim(DataGridView1.Rows(i).Cells(3).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(4).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(5).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(6).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(7).Value.ToString), _
                                           Trim(DataGridView1.Rows(i).Cells(9).Value.ToString))
                ' tir is the divisor that scales the factor against the column two places to the
                ' left; with the default factor of 7.33 the ratio is exactly 1.
                Dim tir As Double = 7.33
                If dt_s.Rows.Count > 0 Then
                    ' shagel maps NoeKar 1 to 11 to fixed factors (1 gives 4, 8 gives 0.5, 11
                    ' gives 1.66), 13 takes the ruling's Troz, and any other value keeps the
                    ' default of 7.33.
                    Dim shagel As Double = 7.33
                    If Val(dt_s.Rows(0).Item(0).ToString) = 1 Then
                        shagel = 4
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 2 Then
                        shagel = 3.5
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 3 Then
                        shagel = 3
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 4 Then
                        shagel = 2.5
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 5 Then
                        shagel = 2
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 6 Then
                        shagel = 1.5
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 7 Then
                        shagel = 1
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 8 Then
                        shagel = 0.5
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 9 Then
                        shagel = 3.66
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 10 Then
                        shagel = 1.16
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 11 Then
                        shagel = 1.66
                    End If
                    If Val(dt_s.Rows(0).Item(0).ToString) = 13 Then
                        shagel = Val(dt_s.Rows(0).Item(1).ToString)
                    End If
                    ' A NoeKar of 0, or a blank one that Val reads as 0, leaves the entered days
                    ' uncapped.
                    If Val(dt_s.Rows(0).Item(0).ToString) <> 0 Then
                        If Val(dt_s.Rows(0).Item(0).ToString) = 12 Then
                            ' Type 12 caps the entry directly at Troz; for example, Troz 15 turns
                            ' an entry of 20 into 15.
                            If Val(DataGridView1.Rows(i).Cells(j).Value.ToString) > Val(dt_s.Rows(0).Item(1).ToString) Then
                                DataGridView1.Rows(i).Cells(j).Value = Val(dt_s.Rows(0).Item(1).ToString)
                            End If
                        Else
                            ' Other types cap the entry at round(shagel × cell j−2 ÷ 7.33, 2)
                            ' minus cell j−1, so the grid's layout must keep those inputs at j−2
                            ' and j−1. When j is under 2 the lookup throws, and the outer handler
                            ' stops the save. Example: NoeKar 1, cell j−2 = 30 and cell j−1 = 2
                            ' give round(120 ÷ 7.33, 2) = 16.37, minus 2 = 14.37, so 20 becomes
                            ' 14.37. With the default factor, 30 and 2 give a cap of 28.
                            If Val(DataGridView1.Rows(i).Cells(j).Value.ToString) > Math.Round((shagel * Val(DataGridView1.Rows(i).Cells(j - 2).Value) / tir), 2) - Val(DataGridView1.Rows(i).Cells(j - 1).Value) Then
                                DataGridView1.Rows(i).Cells(j).Value = Math.Round((shagel * Val(DataGridView1.Rows(i).Cells(j - 2).Value) / tir), 2) - Val(DataGridView1.Rows(i).Cells(j - 1).Value)
                            End If
                        End If

                    End If
                End If
            End If


            ' Ticking column 11 resets the month before the current cell is written. Every
            ' p_Ev_Etelaate_Mahane row of this person and month gets sabt '0', and the same
            ' month's rows in four calculation tables are deleted. The tick is then cleared, so
            ' the next save of this row skips the reset.
            If DataGridView1.Rows(i).Cells(11).Value = True Then
                ' QueryTable runs this update through a data adapter; the table it returns is
                ' empty and is discarded.
                QueryTable(" update p_Ev_Etelaate_Mahane set  sabt='0' where   code_p=@p0 and code_estakhdam=@p1 and code_a=@p2  and code_sh=@p3 and code_b=@p4 and code_da=@p5 and code_dy=@p6   and sal_jari=@p7 and mah_jari=@p8 ", _
                           Trim(DataGridView1.Rows(i).Cells(9).Value.ToString), Val(t1.Text), Trim(DataGridView1.Rows(i).Cells(3).Value.ToString), Trim(DataGridView1.Rows(i).Cells(4).Value.ToString), Trim(DataGridView1.Rows(i).Cells(5).Value.ToString), Trim(DataGridView1.Rows(i).Cells(6).Value.ToString), Trim(DataGridView1.Rows(i).Cells(7).Value.ToString), Val(t3.Text), Val(c1.SelectedIndex) + 1)


                ' This delete filters by the row's keys and the month but not by code_estakhdam,
                ' so it removes matching rows for every employment code.
                QueryTable(" delete from p_M_Mohasebe_Hogog_Mohasebe where    code_p=@p0 and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5    and sal_moaser=@p6 and mah_moaser=@p7  ", _
                           Trim(DataGridView1.Rows(i).Cells(9).Value.ToString), Trim(DataGridView1.Rows(i).Cells(3).Value.ToString), Trim(DataGridView1.Rows(i).Cells(4).Value.ToString), Trim(DataGridView1.Rows(i).Cells(5).Value.ToString), Trim(DataGridView1.Rows(i).Cells(6).Value.ToString), Trim(DataGridView1.Rows(i).Cells(7).Value.ToString), Val(t3.Text), Val(c1.SelectedIndex) + 1)

                QueryTable(" delete from p_M_Mohasebe_Hogog where   code_p=@p0 and code_estakhdam=@p1 and code_a=@p2  and code_sh=@p3 and code_b=@p4 and code_da=@p5 and code_dy=@p6    and sal_jari=@p7 and mah_jari=@p8  ", _
                           Trim(DataGridView1.Rows(i).Cells(9).Value.ToString), Val(t1.Text), Trim(DataGridView1.Rows(i).Cells(3).Value.ToString), Trim(DataGridView1.Rows(i).Cells(4).Value.ToString), Trim(DataGridView1.Rows(i).Cells(5).Value.ToString), Trim(DataGridView1.Rows(i).Cells(6).Value.ToString), Trim(DataGridView1.Rows(i).Cells(7).Value.ToString), Val(t3.Text), Val(c1.SelectedIndex) + 1)
                QueryTable(" delete from p_M_Mohasebe_Moavage where   code_p=@p0 and code_estakhdam=@p1 and code_a=@p2  and code_sh=@p3 and code_b=@p4 and code_da=@p5 and code_dy=@p6    and sal_moaser=@p7 and mah_moaser=@p8 ", _
                           Trim(DataGridView1.Rows(i).Cells(9).Value.ToString), Val(t1.Text), Trim(DataGridView1.Rows(i).Cells(3).Value.ToString), Trim(DataGridView1.Rows(i).Cells(4).Value.ToString), Trim(DataGridView1.Rows(i).Cells(5).Value.ToString), Trim(DataGridView1.Rows(i).Cells(6).Value.ToString), Trim(DataGridView1.Rows(i).Cells(7).Value.ToString), Val(t3.Text), Val(c1.SelectedIndex) + 1)
                QueryTable(" delete from P_Mashmol where   code_p=@p0 and code_estakhdam=@p1 and code_a=@p2  and code_sh=@p3 and code_b=@p4 and code_da=@p5 and code_dy=@p6    and sal_moaser=@p7 and mah_moaser=@p8 and code_a=@p2  and code_sh=@p3 and code_b=@p4 and code_da=@p5 and code_dy=@p6    ", _
                           Trim(DataGridView1.Rows(i).Cells(9).Value.ToString), Val(t1.Text), Trim(DataGridView1.Rows(i).Cells(3).Value.ToString), Trim(DataGridView1.Rows(i).Cells(4).Value.ToString), Trim(DataGridView1.Rows(i).Cells(5).Value.ToString), Trim(DataGridView1.Rows(i).Cells(6).Value.ToString), Trim(DataGridView1.Rows(i).Cells(7).Value.ToString), Val(t3.Text), Val(c1.SelectedIndex) + 1)
                DataGridView1.Rows(i).Cells(11).Value = False
            End If


            Dim dt As New DataTable
            ' The existing record is matched on only the first character of the column's Name
            ' (stored in noe) plus its Tag (stored in name), so two columns sharing a first
            ' character and a tag resolve to the same record.
            dt = QueryTable(" SELECT magdar from p_Ev_Etelaate_Mahane where code_estakhdam=@p0 and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5    and sal_jari=@p6 and mah_jari=@p7 and code_p=@p8 and substring(noe,1,1)  =@p9 and  name=@p10", _
                            Val(t1.Text), Trim(DataGridView1.Rows(i).Cells(3).Value.ToString), Trim(DataGridView1.Rows(i).Cells(4).Value.ToString), Trim(DataGridView1.Rows(i).Cells(5).Value.ToString), Trim(DataGridView1.Rows(i).Cells(6).Value.ToString), Trim(DataGridView1.Rows(i).Cells(7).Value.ToString), _
                            Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(i).Cells(9).Value.ToString), Trim(Mid(DataGridView1.Columns(j).Name.ToString, 1, 1)), CType(Trim(DataGridView1.Columns(j).Tag), String))
            Dim cmd As New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            cmd.CommandType = CommandType.Text
            ' With no match, a new row is inserted with the full column Name as noe and with sabt
            ' and flag at 0. With a match, only the value fields are updated, leaving noe, sabt
            ' and flag as they were.
            If dt.Rows.Count < 1 Then
                cmd.CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy) values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                cmd.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
                cmd.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                ' The stored month number is the c1 index plus one, so c1's items must stay in
                ' month order, starting at the first month.
                cmd.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                cmd.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(i).Cells(9).Value.ToString))
                cmd.Parameters.AddWithValue("@noe", DataGridView1.Columns(j).Name.ToString)
                cmd.Parameters.AddWithValue("@name", CType(Trim(DataGridView1.Columns(j).Tag), String))
                cmd.Parameters.AddWithValue("@sabt", 0)
                cmd.Parameters.AddWithValue("@flag", 0)
                cmd.Parameters.AddWithValue("@code_a", CType(Trim(DataGridView1.Rows(i).Cells(3).Value.ToString), String))
                cmd.Parameters.AddWithValue("@code_sh", CType(Trim(DataGridView1.Rows(i).Cells(4).Value.ToString), String))
                cmd.Parameters.AddWithValue("@code_b", CType(Trim(DataGridView1.Rows(i).Cells(5).Value.ToString), String))
                cmd.Parameters.AddWithValue("@code_da", CType(Trim(DataGridView1.Rows(i).Cells(6).Value.ToString), String))
                cmd.Parameters.AddWithValue("@code_dy", CType(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString), String))
            Else
                cmd.CommandText = "update  p_Ev_Etelaate_Mahane set  magdar=@magdar,moavage=@moavage,code_makhfi=@code_makhfi,olaviat=@olaviat,sh_hokm=@sh_hokm where code_estakhdam=@code_estakhdam and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and sal_jari=@sal_jari and mah_jari=@mah_jari and code_p=@code_p and substring(noe,1,1)  =@noe1 and  name=@name"
                cmd.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
                cmd.Parameters.AddWithValue("@code_a", Trim(DataGridView1.Rows(i).Cells(3).Value.ToString))
                cmd.Parameters.AddWithValue("@code_sh", Trim(DataGridView1.Rows(i).Cells(4).Value.ToString))
                cmd.Parameters.AddWithValue("@code_b", Trim(DataGridView1.Rows(i).Cells(5).Value.ToString))
                cmd.Parameters.AddWithValue("@code_da", Trim(DataGridView1.Rows(i).Cells(6).Value.ToString))
                cmd.Parameters.AddWithValue("@code_dy", Trim(DataGridView1.Rows(i).Cells(7).Value.ToString))
                cmd.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                cmd.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                cmd.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(i).Cells(9).Value.ToString))
                cmd.Parameters.AddWithValue("@noe1", Trim(Mid(DataGridView1.Columns(j).Name.ToString, 1, 1)))
                cmd.Parameters.AddWithValue("@name", CType(Trim(DataGridView1.Columns(j).Tag), String))
            End If
            ' Parameters added from here on are shared by the insert and the update; moavage comes
            ' from row cell 0 and sh_hokm from row cell 2.
            cmd.Parameters.AddWithValue("@magdar", Val(DataGridView1.Rows(i).Cells(j).Value.ToString))
            cmd.Parameters.AddWithValue("@moavage", Val(DataGridView1.Rows(i).Cells(0).Value.ToString))
            ' For columns past index 11, olaviat comes from the column's ToolTipText, which also
            ' supplies code_makhfi in every case; the lower columns use the row's cell 1 instead.
            If j > 11 Then
                cmd.Parameters.AddWithValue("@olaviat", CType(DataGridView1.Columns(j).ToolTipText.ToString.Trim, String))
            Else
                cmd.Parameters.AddWithValue("@olaviat", Val(DataGridView1.Rows(i).Cells(1).Value.ToString))
            End If

            cmd.Parameters.AddWithValue("@sh_hokm", Val(DataGridView1.Rows(i).Cells(2).Value.ToString))
            cmd.Parameters.AddWithValue("@code_makhfi", CType(Trim(DataGridView1.Columns(j).ToolTipText), String))
            ' A failed insert or update is passed to the outer handler, so db_show and
            ' edit_mode are not set.
            cmd.ExecuteNonQuery()
            db_show = False
            edit_mode = True
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Function QueryTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using qcmd As New SqlCommand(sql, ClsFunction.setcon())
            For k As Integer = 0 To values.Length - 1
                qcmd.Parameters.AddWithValue("@p" & k, values(k))
            Next
            Using da As New SqlDataAdapter(qcmd)
                ' Fill also executes statements that return no rows, so updates and deletes work
                ' through this function and simply yield an empty table.
                da.Fill(table)
            End Using
        End Using
        Return table
    End Function
End Class
