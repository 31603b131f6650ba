' Builds the monthly entry grids for the person whose code is typed in t1, for the year in t3 and
' the month picked in c1. When earlier payroll rows exist for that person, add_avamel_toDG first
' requires a sanad_kol document for the previous month, unless SabtHogogBadonSanadMAhGAbl or
' SabtHogogBadonSanadMAhGAblEstekhdam is set. It then calls personel_motabar and reads dt_p. If
' dt_p has rows, DataGridView1 becomes the entry grid and DataGridView2 a header strip whose group
' widths track the DataGridView1 columns under each group. Columns come from four stored
' procedures filtered to this person and the code_a..code_dy keys; each is also logged in DtA with
' its position, then one row per dt_p entry is added and load_data runs.
Imports Fensaro

Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

#Region "  ادخال  اطلاعات ماهانه برای تعدادی از  پرسنل"
    ''' <summary>
    ''' Rebuilds both grids from scratch on every call. row_sh is the running position used to name
    ''' the dynamic columns and is written into DtA, so every column added below must advance it
    ''' exactly once.
    ''' </summary>
    Public Sub add_avamel_toDG()
        Dim row_sh As Integer
        '----------------اول ستون های دگ را پاک می کنیم ،
        Try
            ' Any exception from clearing columns is swallowed, so a grid that cannot be cleared
            ' does not stop the rebuild.
            DataGridView1.Columns.Clear()
            DataGridView2.Columns.Clear()
        Catch ex As Exception

        End Try
        ' DataGridView1 gets a tall header (100) for its many narrow, multi-word captions, while
        ' DataGridView2 keeps a single-line header (23) because it only shows group titles.
        DataGridView1.ColumnHeadersHeight = 100
        DataGridView2.ColumnHeadersHeight = 23

        '---------------------------
        dt_p.Rows.Clear()
        ' Any exception while resetting the checkbox or removing rows is ignored, as in the block
        ' above.
        Try
            CheckBox1.Checked = True
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try

        '-------------------------{
        Dim tarikh_alavi As New Date
        Dim sanad_mande_dtb As New DataTable
        '-------------------------}
        Dim dt_Avamel_Madadmaash_Nobat_dar_mah_gabl As New DataTable
        ' Loads payroll rows for this person and these keys that fall strictly before the chosen
        ' month. With year 1402 and c1 index 2 (month 3), it matches sal_jari=1402 with
        ' mah_jari<3, or any sal_jari below 1402. An empty result means the previous-month
        ' document check below is skipped entirely.
        dt_Avamel_Madadmaash_Nobat_dar_mah_gabl = objDbfunctions.FunQry(" select * from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ((sal_jari=" & Val(t3.Text) & " and mah_jari<" & Val(c1.SelectedIndex) + 1 & " )or sal_jari<" & Val(t3.Text) & ")  ", ClsFunction.DataType.DataTable)

        '[ساخت تاریخ ماه قبل]
        tarikh_alavi = DateAdd(DateInterval.Month, -1, CDate(shamsi_to_miliadi.tabdil(Trim(t3.Text) & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "/" & "10")))

        ' Only the year and month of tarikh_alavi matter, because just those parts are cut from
        ' tarikh_z to build the key below. The fixed day 10 in the date built above is therefore
        ' not carried into the key.
        Dim tarikh_z As String
        tarikh_z = MiladiToShamsi.tabdil(tarikh_alavi.Year, tarikh_alavi.Month, tarikh_alavi.Day)

        If dt_Avamel_Madadmaash_Nobat_dar_mah_gabl.Rows.Count > 0 Then
            Dim r As String
            ' The key takes characters 1–4 and 6–7 of tarikh_z, so it relies on a yyyy?mm?dd
            ' layout. For tarikh_z "1401/12/10" and t1 " 25", r becomes "shr_1401_12_25". This
            ' value is matched against noe_atf below.
            r = Trim("shr_" & Mid(tarikh_z, 1, 4) & "_" & Mid(tarikh_z, 6, 2) & "_" & Trim(t1.Text))
            '-----------------------------[خواندن سند مانده پرسنل از ماه قبل]-----------------------------
            sanad_mande_dtb = objDbfunctions.FunQry("select code_s,date_s,sharh_articl,code_h,name_t as name_h ,mab_bad as bad,mab_bas as bas,code_g,code_k,code_m,code_t from sanad_kol where noe_atf='" & r.Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by r ", ClsFunction.DataType.DataTable)

            ' The method stops only when all three conditions hold: no document lines were found,
            ' and both flags are False. Setting either flag lets entry continue without the
            ' previous month's document. Exit Sub leaves the grids already cleared above.
            If sanad_mande_dtb.Rows.Count < 1 And SabtHogogBadonSanadMAhGAbl = False And SabtHogogBadonSanadMAhGAblEstekhdam = False Then
                Pmsgbox.ShowMessage(1, "برای ماه قبل سند ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
        End If


        ' dt_p is cleared again just before personel_motabar. This keeps the emptiness test
        ' further down tied to this call, since nothing else in this method adds rows to dt_p.
        dt_p.Rows.Clear()

        '-----------------------------[خواندن نوع استخدام پرسنل]-----------------------------
        Dim dtt As DataTable
        ' Reads the person's noe_estekhdam from p_estekhdam. The code is compared here as a quoted
        ' string, while the payroll query above compares it unquoted.
        dtt = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(t1.Text) & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' Gives DtA the four columns entekhab, Noe, name_amalkar and Id. Every column added below
        ' appends a row of (True, group caption, column caption, row_sh) to it. Because DtA is
        ' replaced here, entries from a previous call are dropped.
        My.Forms.F1_Frm_AvamelHogog.DtA = objDbfunctions.FunQry(" SELECT distinct 'False' as entekhab, ''     as Noe, '' as  name_amalkar,'0' as Id from p_estekhdam  where code_estekhdam ='-1000' ", ClsFunction.DataType.DataTable)

        ' Without a p_estekhdam row, personel_motabar is not called and dt_p stays empty, so the
        ' branch further down builds no grid columns at all.
        If dtt.Rows.Count > 0 Then
            t2.Text = Trim(dtt.Rows(0).Item(0).ToString)
            personel_motabar(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
        Else
            dt_p.Rows.Clear()
            t2.Clear()
        End If

        '================================[ دخول افزودن ستون های دیتاگریو 1  گرید فرم کارکرد ]========================== 
        Try
            ' Unbinds any data source before removing rows, because Rows.Clear throws on a bound
            ' grid; any exception is swallowed.
            CheckBox1.Checked = True
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try

        ' Nothing is built when there is no one to show or the code in t1 is below 1, for example
        ' blank or "0". In that case both grids keep no columns.
        If dt_p.Rows.Count < 1 Or Val(t1.Text) < 1 Then
        Else
            ' The twelve fixed columns take positions 0 to 11: three hidden values, five hidden
            ' code_* keys, then AColumnDeh (8), AColumn2 (9), AColumn3 (10) and the checkbox
            ' column (11). Later code addresses them by these positions.
            With DataGridView1

                .Columns.Add("AColumn0", "معوقه")
                .Columns("AColumn0").Visible = False
                .Columns.Add("AColumn1", "اولویت")
                .Columns("AColumn1").Visible = False
                .Columns.Add("AColumn22", "شماره حکم")
                .Columns("AColumn22").Visible = False

                .Columns.Add("code_a", "code_a")
                .Columns("code_a").Visible = False
                .Columns.Add("code_sh", "code_sh")
                .Columns("code_sh").Visible = False
                .Columns.Add("code_b", "code_b")
                .Columns("code_b").Visible = False
                .Columns.Add("code_da", "code_da")
                .Columns("code_da").Visible = False
                .Columns.Add("code_dy", "code_dy")
                .Columns("code_dy").Visible = False

                .Columns.Add("AColumnDeh", "دهیای")
                .Columns(8).Width = 120
                .Columns.Add("AColumn2", "کد پرسنلی")
                .Columns(9).Width = 70
                .Columns.Add("AColumn3", "نام و نام خانوادگی")
                .Columns(10).Width = 250
                ' This unnamed checkbox column is reached only by index 11.
                .Columns.Add(New DataGridViewCheckBoxColumn())
                .Columns(11).HeaderText = "محاسبه شده ها"
                .Columns(11).Width = 40
                ' Freezing column 11 also freezes every column to its left, so the identity
                ' columns stay visible while the dynamic columns scroll.
                .Columns(11).Frozen = True

                .Columns("AColumn2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns(9).DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .Columns("AColumn0").SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns("AColumn1").SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns("AColumn2").SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns("AColumn3").SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(11).SortMode = DataGridViewColumnSortMode.NotSortable

                ' Row 0 is a hidden carrier row. Under each dynamic column, its cell receives the
                ' item's value from the source table (Item(0)), while the personnel rows added
                ' later start at index 1.
                .Rows.Add("0")
                .Rows(0).Visible = False
                ' AColumnDeh is shown only when NoeMali is 3. The DataGridView2 header below
                ' narrows by the same 120 when it is hidden.
                If NoeMali <> 3 Then
                    .Columns(8).Visible = False
                End If
            End With

            '============================[افزودن ستون های دیتاگریو 2 فرم کارکرد]==========================
            With DataGridView2
                ' This column is referred to only by index 0 below.
                .Columns.Add("َAColumn0", "معوقه")
                .Columns(0).Visible = False
                .Columns.Add("AColumn1", "اولویت")
                .Columns("AColumn1").Visible = False
                .Columns.Add("AColumn22", "شماره حکم")
                .Columns("AColumn22").Visible = False
                .Columns.Add("AColumn2", " ")
                .Columns("AColumn2").Visible = False
                .Columns.Add("AColumn3", "مشخصات پرسنل")
                ' 480 equals the visible fixed columns of DataGridView1: 120 + 70 + 250 + 40. With
                ' NoeMali other than 3, column 8 is hidden, so 360 covers only 70 + 250 + 40.
                .Columns(4).Width = 480
                If NoeMali <> 3 Then
                    .Columns(4).Width = 360
                End If
                ' Frozen to stay in line with the frozen identity columns of DataGridView1 when
                ' both grids scroll.
                .Columns("AColumn3").Frozen = True

                .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns("AColumn1").SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns("AColumn2").SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns("AColumn3").SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            name_karkarde_addi_rooz = ""
            ' Dynamic column names continue from 6: the first three fixed work columns below
            ' become k6, k7 and k8. row_sh then reaches 9 before the stored-procedure columns
            ' begin.
            row_sh = 6

            ' The "کارکرد" group header starts at 120, the width of the three 40-wide columns k6,
            ' k7 and k8. Each work column added later widens it by that column's width.
            DataGridView2.Columns.Add("k" & 1, ("کارکرد"))
            DataGridView2.Columns("k" & 1).Width = 120
            DataGridView2.Columns("k" & 1).SortMode = DataGridViewColumnSortMode.NotSortable

            ' k6 lands at position 12. It is made read-only below and, unlike k7 and k8, gets no
            ' DtA entry.
            DataGridView1.Columns.Add("k" & row_sh, ("روز"))
            DataGridView1.Columns("k" & row_sh).Width = 40
            DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable

            '-----------------------
            row_sh = row_sh + 1
            ' k7 is added at position 13. Its DtA row records row_sh 7, and its input is limited
            ' to 2 characters.
            DataGridView1.Columns.Add("k" & row_sh, ("تعطیلات _ روز"))
            DataGridView1.Columns("k" & row_sh).Tag = ("تعطیلات _ روز")
            DataGridView1.Columns("k" & row_sh).Width = 40
            DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
            '-----------------------
            My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کارکرد", ("تعطیلات _ روز"), row_sh)
            ' The cast works because Columns.Add with a name and header creates a text-box column.
            CType(DataGridView1.Columns("k" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 2
            '-----------------------
            row_sh = row_sh + 1
            ' k8 is at position 14. Its Tag holds the full "کارکرد عادی _ روز" text while the
            ' header is shortened. It receives the code_makhfi of the "کارکرد عادی" row in the
            ' loop below, and its DtA row records row_sh 8.
            DataGridView1.Columns.Add("k" & row_sh, ("عادی _ روز"))
            DataGridView1.Columns("k" & row_sh).Tag = ("کارکرد عادی _ روز")
            DataGridView1.Columns("k" & row_sh).Width = 40
            DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
            '-----------------------
            My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کارکرد", ("عادی _ روز"), row_sh)
            '-----------------------

            row_sh = row_sh + 1


            ' Positions 0–2 and 8–12 are locked, leaving k7, k8 and all later dynamic columns
            ' editable in DataGridView1.
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(8).ReadOnly = True
            DataGridView1.Columns(9).ReadOnly = True
            DataGridView1.Columns(10).ReadOnly = True
            DataGridView1.Columns(11).ReadOnly = True
            DataGridView1.Columns(12).ReadOnly = True


            ' Positions 12, 13 and 14 are k6, k7 and k8.
            DataGridView1.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            '************[ اضافه کردن جدول کارکرد ماهانه در دیتا گرید ]*********************
            '---------{ کارکرد ماهیانه }-------------- 

            Dim DT5 As New DataTable
            ' Loads the work items for the chosen month. Year and month are passed as strings, for
            ' example c1 index 2 becomes "3". Fill opens and closes the connection itself if it is
            ' closed.
            Dim da5 As SqlClient.SqlDataAdapter
            da5 = New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", con)
            da5.SelectCommand.CommandType = CommandType.StoredProcedure
            da5.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
            da5.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)
            da5.Fill(DT5)

            ' NoeMali 3 from year 1402 on keeps every work item. NoeMali 3 in 1398, 1399, or
            ' months 1–11 of 1400 drops 'کارکرد مأموریت'. All other cases keep every item. For
            ' 1400 month 12, the middle test fails, because 1400<1400 and 12<12 are both false, so
            ' the last branch applies.
            If NoeMali = 3 And Val(t3.Text) >= 1402 Then
                DT5.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
            ElseIf NoeMali = 3 And Val(t3.Text) > 1397 And (Val(t3.Text) < 1400 Or Val(t3.Text) = 1400 And Val(c1.SelectedIndex + 1) < 12) Then
                DT5.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "' and  name_karkard<>'کارکرد مأموریت' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
            Else
                DT5.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
            End If

            ' c2 selects which groups are shown: index 0 work, 1 benefits, 2 deductions, 3
            ' obligations, 4 all four. Each of the four sections tests its own index or 4.
            If DT5.DefaultView.Count > 0 And (c2.SelectedIndex = 0 Or c2.SelectedIndex = 4) Then

                Dim jj As Integer
                For jj = 0 To CInt(DT5.DefaultView.Count - 1)
                    '==================================================================================
                    '---------{ کارکرد عادی _ روز }------------------------
                    '==================================================================================


                    If Trim(DT5.DefaultView(jj).Item(9).ToString) = "کارکرد عادی" Then
                        DataGridView1.Columns("k" & 8).ToolTipText = Val(DT5.DefaultView(jj)("code_makhfi").ToString)

                    End If
                    ' For every other item, the unit in Item(13) decides how many columns it gets:
                    ' "روز" gives 1, "روز/ساعت/دقیقه" gives 3, "ساعت / دقیقه" gives 2, and "ساعت"
                    ' gives 1. Any other unit adds nothing and leaves row_sh unchanged.
                    If Trim(DT5.DefaultView(jj).Item(9).ToString) <> "کارکرد عادی" Then
                        Dim meghyas_karkard As String
                        meghyas_karkard = Trim(DT5.DefaultView(jj).Item(13).ToString)
                        Select Case meghyas_karkard
                            Case "روز"
                                ' The header drops the "کارکرد " prefix and also the same word
                                ' written with Arabic kaf and yeh, which carries no trailing
                                ' space. The Tag keeps the full name plus the unit suffix.
                                DataGridView1.Columns.Add("k" & row_sh, Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "").Replace("كاركرد", "") & " _ روز")
                                DataGridView1.Columns("k" & row_sh).Tag = (Trim(DT5.DefaultView(jj).Item(9).ToString) & " _ روز")
                                If Trim(DT5.DefaultView(jj).Item(9).ToString) = "کارکرد عادی" Then name_karkarde_addi_rooz = "k" & row_sh
                                ' Each dynamic column carries the item's code_makhfi as text in
                                ' ToolTipText. For example, a code_makhfi of "012" becomes "12"
                                ' through Val.
                                DataGridView1.Columns("k" & row_sh).ToolTipText = Val(DT5.DefaultView(jj)("code_makhfi").ToString)

                                DataGridView1.Columns("k" & row_sh).Width = 40
                                ' Keeps the "کارکرد" header as wide as the work columns under it.
                                ' For example, one "روز" item and one "ساعت / دقیقه" item take it
                                ' from 120 to 120 + 40 + 80 = 240.
                                DataGridView2.Columns("k" & 1).Width = DataGridView2.Columns("k" & 1).Width + 40
                                '-----------------------
                                CType(DataGridView1.Columns("k" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 5
                                DataGridView1.Columns("k" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT5.DefaultView(jj).Item(0).ToString)
                                DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                                '-----------------------
                                My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کارکرد", Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "").Replace("كاركرد", "") & " _ روز", row_sh)
                                '-----------------------
                                row_sh = row_sh + 1
                            ' One item spawns three consecutive columns for day, hour and minute,
                            ' each logged in DtA with its own row_sh. The header widens once by
                            ' 120 for all three, at the end of the day column's block.
                            Case "روز/ساعت/دقیقه"
                                '-----------------------------------
                                DataGridView1.Columns.Add("k" & row_sh, Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ روز")
                                '-----------------------------------
                                DataGridView1.Columns("k" & row_sh).Tag = (Trim(DT5.DefaultView(jj).Item(9).ToString) & " _ روز")
                                DataGridView1.Columns("k" & row_sh).ToolTipText = Val(DT5.DefaultView(jj)("code_makhfi").ToString)
                                DataGridView1.Columns("k" & row_sh).Width = 40
                                ' Day and minute parts accept 2 characters while hour parts accept
                                ' 5. In the single-column "روز" case, the day column accepts 5.
                                CType(DataGridView1.Columns("k" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 2
                                DataGridView1.Columns("k" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT5.DefaultView(jj).Item(0).ToString)
                                DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                                DataGridView2.Columns("k" & 1).Width = DataGridView2.Columns("k" & 1).Width + 120
                                '--------------------------------
                                My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کارکرد", Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ روز", row_sh)
                                '--------------------------------
                                row_sh = row_sh + 1


                                '-----------------------------------
                                DataGridView1.Columns.Add("k" & row_sh, Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ ساعت")
                                '-----------------------------------
                                DataGridView1.Columns("k" & row_sh).Tag = (Trim(DT5.DefaultView(jj).Item(9).ToString) & " _ ساعت")
                                DataGridView1.Columns("k" & row_sh).ToolTipText = Val(DT5.DefaultView(jj)("code_makhfi").ToString)
                                DataGridView1.Columns("k" & row_sh).Width = 40
                                CType(DataGridView1.Columns("k" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 5
                                DataGridView1.Columns("k" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT5.DefaultView(jj).Item(0).ToString)
                                DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                                '--------------------------------
                                My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کارکرد", Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ ساعت", row_sh)
                                '--------------------------------
                                row_sh = row_sh + 1

                                '-----------------------------------
                                DataGridView1.Columns.Add("k" & row_sh, Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ دقیقه")
                                '-----------------------------------
                                DataGridView1.Columns("k" & row_sh).Tag = (Trim(DT5.DefaultView(jj).Item(9).ToString) & " _ دقیقه")
                                DataGridView1.Columns("k" & row_sh).Width = 40
                                CType(DataGridView1.Columns("k" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 2
                                DataGridView1.Columns("k" & row_sh).ToolTipText = Val(DT5.DefaultView(jj)("code_makhfi").ToString)
                                DataGridView1.Columns("k" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT5.DefaultView(jj).Item(0).ToString)
                                DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                                '--------------------------------
                                My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کارکرد", Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ دقیقه", row_sh)
                                '--------------------------------
                                row_sh = row_sh + 1
                            ' Two columns, hour then minute, with the header widened once by 80.
                            Case "ساعت / دقیقه"
                                '-----------------------------------
                                DataGridView1.Columns.Add("k" & row_sh, Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ ساعت")
                                '-----------------------------------
                                DataGridView1.Columns("k" & row_sh).Tag = (Trim(DT5.DefaultView(jj).Item(9).ToString) & " _ ساعت")
                                DataGridView1.Columns("k" & row_sh).ToolTipText = Val(DT5.DefaultView(jj)("code_makhfi").ToString)
                                DataGridView1.Columns("k" & row_sh).Width = 40
                                CType(DataGridView1.Columns("k" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 5
                                DataGridView1.Columns("k" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT5.DefaultView(jj).Item(0).ToString)
                                DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                                DataGridView2.Columns("k" & 1).Width = DataGridView2.Columns("k" & 1).Width + 80
                                '--------------------------------
                                My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کارکرد", Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ ساعت", row_sh)
                                '--------------------------------
                                row_sh = row_sh + 1

                                '-----------------------------------
                                DataGridView1.Columns.Add("k" & row_sh, Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ دقیقه")
                                '-----------------------------------
                                DataGridView1.Columns("k" & row_sh).Tag = (Trim(DT5.DefaultView(jj).Item(9).ToString) & " _ دقیقه")
                                DataGridView1.Columns("k" & row_sh).ToolTipText = Val(DT5.DefaultView(jj)("code_makhfi").ToString)
                                DataGridView1.Columns("k" & row_sh).Width = 40
                                CType(DataGridView1.Columns("k" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 2
                                DataGridView1.Columns("k" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT5.DefaultView(jj).Item(0).ToString)
                                DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                                '--------------------------------
                                My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کارکرد", Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ دقیقه", row_sh)
                                '--------------------------------
                                row_sh = row_sh + 1

                            ' A single hour column, widened by 40, accepting up to 5 characters.
                            Case "ساعت"
                                '-----------------------------------
                                DataGridView1.Columns.Add("k" & row_sh, Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ ساعت")
                                '-----------------------------------
                                DataGridView1.Columns("k" & row_sh).Tag = (Trim(DT5.DefaultView(jj).Item(9).ToString) & " _ ساعت")
                                DataGridView1.Columns("k" & row_sh).ToolTipText = Val(DT5.DefaultView(jj)("code_makhfi").ToString)
                                DataGridView1.Columns("k" & row_sh).Width = 40
                                CType(DataGridView1.Columns("k" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 5
                                DataGridView1.Columns("k" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT5.DefaultView(jj).Item(0).ToString)
                                DataGridView1.Columns("k" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                                DataGridView2.Columns("k" & 1).Width = DataGridView2.Columns("k" & 1).Width + 40
                                '--------------------------------
                                My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کارکرد", Trim(DT5.DefaultView(jj).Item(9).ToString).Replace("کارکرد ", "") & " _ ساعت", row_sh)
                                '--------------------------------

                                row_sh = row_sh + 1
                        End Select
                    End If

                Next
            End If
            '----------------  مزایا ---------------
            Dim DT_mazaya_sabet As New DataTable
            Dim da As SqlClient.SqlDataAdapter
            ' Benefits use the same year and month for both the day and issue parameters of the
            ' procedure.
            da = New SqlClient.SqlDataAdapter("mazaya_motabar_Ev_Etelaate_Mahane", con)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
            da.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)
            da.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(t3.Text))
            da.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(c1.SelectedIndex + 1).ToString)
            da.Fill(DT_mazaya_sabet)

            ' Only items whose noe_mazaya is 'ورودی' get an entry column, and only for this person
            ' and these keys.
            DT_mazaya_sabet.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "' and   noe_mazaya = 'ورودی' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "

            If DT_mazaya_sabet.DefaultView.Count > 0 And (c2.SelectedIndex = 1 Or c2.SelectedIndex = 4) Then
                Dim jj As Integer = 0
                ' The benefits header is 90 per item, matching the width of each column added in
                ' the loop. For 3 items, it is 270.
                DataGridView2.Columns.Add("M" & 2, ("مزایا"))
                DataGridView2.Columns("M" & 2).SortMode = DataGridViewColumnSortMode.NotSortable
                DataGridView2.Columns("M" & 2).Width = DT_mazaya_sabet.DefaultView.Count * 90

                For jj = 0 To CInt(DT_mazaya_sabet.DefaultView.Count - 1)

                    ' Benefit columns are named "M" plus row_sh, so their names share the
                    ' numbering of the work columns. Item(11) supplies the header and Tag, and
                    ' Item(0) supplies the ToolTipText and the row 0 value.
                    DataGridView1.Columns.Add("M" & row_sh, Trim(DT_mazaya_sabet.DefaultView(jj).Item(11).ToString))
                    DataGridView1.Columns("M" & row_sh).ToolTipText = Val(DT_mazaya_sabet.DefaultView(jj).Item(0).ToString) 'Id
                    DataGridView1.Columns("M" & row_sh).Tag = Trim(DT_mazaya_sabet.DefaultView(jj).Item(11).ToString)
                    DataGridView1.Columns("M" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    CType(DataGridView1.Columns("M" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 10
                    ' N0 shows entered amounts with group separators and no decimals. Input is
                    ' capped at 10 characters.
                    DataGridView1.Columns("M" & row_sh).DefaultCellStyle.Format = "N0"
                    DataGridView1.Columns("M" & row_sh).Width = 90
                    '------------------
                    DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT_mazaya_sabet.DefaultView(jj).Item(0).ToString)
                    DataGridView1.Columns("M" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                    My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "مزایا", Trim(DT_mazaya_sabet.DefaultView(jj).Item(11).ToString), row_sh)
                    row_sh = row_sh + 1
                Next
            End If

            '----------------   کسور  ---------------
            Dim DT_k_sabet As New DataTable
            Dim da3 As SqlClient.SqlDataAdapter
            ' Deductions follow the benefits pattern, with columns prefixed "C" and filtered on
            ' noe_kosorat.
            da3 = New SqlClient.SqlDataAdapter("kosorat_motabar_Ev_Etelaate_Mahane", con)
            da3.SelectCommand.CommandType = CommandType.StoredProcedure
            da3.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
            da3.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)
            da3.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(t3.Text))
            da3.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(c1.SelectedIndex + 1).ToString)
            da3.Fill(DT_k_sabet)

            DT_k_sabet.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "' and noe_kosorat = 'ورودی'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "

            If DT_k_sabet.DefaultView.Count > 0 And (c2.SelectedIndex = 2 Or c2.SelectedIndex = 4) Then
                Dim jj As Integer = 0
                DataGridView2.Columns.Add("C" & 3, ("کسورات"))
                DataGridView2.Columns("C" & 3).SortMode = DataGridViewColumnSortMode.NotSortable
                ' The header is 90 per filtered item, the width of each deduction column.
                DataGridView2.Columns("C" & 3).Width = DT_k_sabet.DefaultView.Count * 90
                For jj = 0 To CInt(DT_k_sabet.DefaultView.Count - 1)

                    DataGridView1.Columns.Add("C" & row_sh, Trim(DT_k_sabet.DefaultView(jj).Item(11).ToString))
                    DataGridView1.Columns("C" & row_sh).Tag = Trim(DT_k_sabet.DefaultView(jj).Item(11).ToString)
                    DataGridView1.Columns("C" & row_sh).ToolTipText = Val(DT_k_sabet.DefaultView(jj).Item(0).ToString) 'Id
                    DataGridView1.Columns("C" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    CType(DataGridView1.Columns("C" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 10
                    DataGridView1.Columns("C" & row_sh).DefaultCellStyle.Format = "N0"
                    DataGridView1.Columns("C" & row_sh).Width = 90
                    '------------------
                    DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT_k_sabet.DefaultView(jj).Item(0).ToString)
                    DataGridView1.Columns("C" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                    My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "کسورات", Trim(DT_k_sabet.DefaultView(jj).Item(11).ToString), row_sh)
                    row_sh = row_sh + 1
                Next
            End If

            '----------------   تعهدات  ---------------
            Dim DT_t_sabet As New DataTable
            Dim da2 As SqlClient.SqlDataAdapter
            ' Obligations follow the same pattern again, with columns prefixed "t" and filtered on
            ' noe_taahodat.
            da2 = New SqlClient.SqlDataAdapter("taahodat_Ev_Etelaate_Mahane", con)
            da2.SelectCommand.CommandType = CommandType.StoredProcedure
            da2.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(t3.Text))
            da2.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(c1.SelectedIndex + 1).ToString)
            da2.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(t3.Text))
            da2.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(c1.SelectedIndex + 1).ToString)
            da2.Fill(DT_t_sabet)

            DT_t_sabet.DefaultView.RowFilter = " code_estekhdam='" & Val(t1.Text) & "'  and noe_taahodat = 'ورودی' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "

            If DT_t_sabet.DefaultView.Count > 0 And (c2.SelectedIndex = 3 Or c2.SelectedIndex = 4) Then
                Dim jj As Integer = 0
                DataGridView2.Columns.Add("t" & 4, ("تعهدات"))
                DataGridView2.Columns("t" & 4).SortMode = DataGridViewColumnSortMode.NotSortable
                ' The header is 90 per filtered item, matching the obligation columns below.
                DataGridView2.Columns("t" & 4).Width = DT_t_sabet.DefaultView.Count * 90
                For jj = 0 To CInt(DT_t_sabet.DefaultView.Count - 1)

                    DataGridView1.Columns.Add("t" & row_sh, Trim(DT_t_sabet.DefaultView(jj).Item(11).ToString))
                    DataGridView1.Columns("t" & row_sh).Tag = Trim(DT_t_sabet.DefaultView(jj).Item(11).ToString)
                    DataGridView1.Columns("t" & row_sh).ToolTipText = Val(DT_t_sabet.DefaultView(jj).Item(0).ToString) 'Id
                    DataGridView1.Columns("t" & row_sh).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    CType(DataGridView1.Columns("t" & row_sh), DataGridViewTextBoxColumn).MaxInputLength = 10
                    DataGridView1.Columns("t" & row_sh).DefaultCellStyle.Format = "N0"
                    DataGridView1.Columns("t" & row_sh).Width = 90
                    '------------------
                    DataGridView1.Rows(0).Cells(row_sh).Value = Val(DT_t_sabet.DefaultView(jj).Item(0).ToString)
                    DataGridView1.Columns("t" & row_sh).SortMode = DataGridViewColumnSortMode.NotSortable
                    My.Forms.F1_Frm_AvamelHogog.DtA.Rows.Add(True, "تعهدات", Trim(DT_t_sabet.DefaultView(jj).Item(11).ToString), row_sh)
                    row_sh = row_sh + 1
                Next
            End If

            If dt_p.Rows.Count > 0 Then
                ' Adds one visible row per dt_p entry after row 0. The twelve values fill
                ' positions 0–11 in order: "0"; Item(2) and Item(4) as numbers; Items 8–12 into
                ' the five code_* columns; Item(7) into AColumnDeh; Items 0 and 1 into the code
                ' and name columns; and Item(2) into the checkbox column. All dynamic cells start
                ' empty.
                For i = 0 To CInt(dt_p.Rows.Count - 1)


                    If DateFunction.controle_tarikh_rooz(Val(t3.Text), c1.SelectedIndex + 1, "", ">=now") Then
                        DataGridView1.Rows.Add("0", Val(dt_p.Rows(i).Item(2).ToString), Val(dt_p.Rows(i).Item(4).ToString), Trim(dt_p.Rows(i).Item(8).ToString), _
                        Trim(dt_p.Rows(i).Item(9).ToString), Trim(dt_p.Rows(i).Item(10).ToString), Trim(dt_p.Rows(i).Item(11).ToString), Trim(dt_p.Rows(i).Item(12).ToString), Trim(dt_p.Rows(i).Item(7).ToString), Trim(dt_p.Rows(i).Item(0).ToString), Trim(dt_p.Rows(i).Item(1).ToString), Trim(dt_p.Rows(i).Item(2).ToString))
                        noe = "A"
                    Else
                        DataGridView1.Rows.Add("0", Val(dt_p.Rows(i).Item(2).ToString), Val(dt_p.Rows(i).Item(4).ToString), Trim(dt_p.Rows(i).Item(8).ToString), _
                        Trim(dt_p.Rows(i).Item(9).ToString), Trim(dt_p.Rows(i).Item(10).ToString), Trim(dt_p.Rows(i).Item(11).ToString), Trim(dt_p.Rows(i).Item(12).ToString), Trim(dt_p.Rows(i).Item(7).ToString), Trim(dt_p.Rows(i).Item(0).ToString), Trim(dt_p.Rows(i).Item(1).ToString), Trim(dt_p.Rows(i).Item(2).ToString))
                        noe = "A"
                    End If
                    ' The row's first cell keeps dt_p's "Noe" value in its Tag, out of sight of
                    ' the user.
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0).Tag = dt_p.Rows(i).Item("Noe").ToString
                Next
            End If

            ' Runs only after every column and personnel row exists, so it works against the final
            ' layout and the positions recorded in DtA.
            load_data()
            ' A hidden 17-wide closing column is added to the header strip.
            DataGridView2.Columns.Add("end", " ")
            DataGridView2.Columns("end").Width = 17
            DataGridView2.Columns("end").Visible = False
            DataGridView2.Columns("end").HeaderCell.Style.BackColor = Color.WhiteSmoke
            Try
                ' Clearing the current cell leaves no cell selected after the rebuild; any
                ' exception from doing so is ignored.
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try

        End If

    End Sub
#End Region

End Class
