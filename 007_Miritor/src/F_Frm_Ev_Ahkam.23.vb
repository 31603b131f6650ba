' Builds a per-employee report of decree details, benefit amounts and pay totals from the rows
' shown in DataGridView1, then hands it to the Excel export. ErsalExcl3 first lays out a
' DataTable: fixed string columns, one Double column per benefit name read from
' p_av_moarefi_mazaya, and trailing overtime, holiday, welfare and grand-total columns. For each
' grid row it then finds the employee's highest-priority decree and fills the row from several
' views and tables. Every query is keyed by the same code_p, code_a, code_sh, code_b, code_da and
' code_dy values. A running sum collects the money columns into the last column, and any exception
' abandons the export and shows its message.
Imports System.Data.SqlClient
Imports System.Resources
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column positions from 21 onward depend on how many benefit names exist, so the fill loop
    ''' tracks its place with the counter c instead of fixed indices.
    ''' </summary>
    Public Sub ErsalExcl3()
        Try

            Dim dt2 As DataTable = New DataTable()
            Dim dt1 As DataTable = New DataTable
            ' Each distinct benefit name returned here becomes one column, in the order the query
            ' sorts them.
            dt1 = objDbfunctions.FunQry(" select distinct  name_mazaya from p_av_moarefi_mazaya where  noe_mazaya=N'حکمی' order by name_mazaya  ", ClsFunction.DataType.DataTable)
            ' Columns 0–20 are filled by fixed index further down, so inserting or reordering a
            ' column here shifts every Item(n) assignment that follows.
            dt2.Columns.Add("نام دهیاری", GetType(String))
            dt2.Columns.Add("کد پرسنلی", GetType(String))
            dt2.Columns.Add("نام", GetType(String))
            dt2.Columns.Add("نام خانوادگی", GetType(String))
            dt2.Columns.Add("شماره حکم", GetType(String))
            dt2.Columns.Add("نوع حکم", GetType(String))
            dt2.Columns.Add("نوع استخدام", GetType(String))
            dt2.Columns.Add("شغل", GetType(String))
            dt2.Columns.Add("تاریخ استخدام", GetType(String))
            dt2.Columns.Add("تاریخ صدور", GetType(String))
            dt2.Columns.Add("تاریخ اجرا", GetType(String))
            dt2.Columns.Add("تاریخ اعتبار", GetType(String))
            dt2.Columns.Add("داریی", GetType(String))
            dt2.Columns.Add("گروه مالیاتی", GetType(String))
            dt2.Columns.Add("بیمه تامین اجتماعی", GetType(String))
            dt2.Columns.Add("بیمه خدمات درمانی", GetType(String))
            dt2.Columns.Add("بیمه بازنشستگی", GetType(String))
            dt2.Columns.Add("بیمه تکمیلی", GetType(String))
            dt2.Columns.Add("بیمه عمر", GetType(String))
            dt2.Columns.Add("کارکرد موثر براساس روز", GetType(String))
            dt2.Columns.Add("تعداد ماه ثبت شده", GetType(String))
            ' With N benefit names this adds columns 21 to 20+N plus a benefit total at 21+N. With
            ' no names, neither is added and the trailing columns start at 21. Names must stay
            ' unique after trimming: a repeat makes Columns.Add throw, which ends in the Catch
            ' with no export.
            If dt1.Rows.Count > 0 Then
                For ii = 0 To dt1.Rows.Count - 1
                    dt2.Columns.Add(dt1.Rows(ii)(0).ToString.Trim, GetType(Double))
                Next
                dt2.Columns.Add("جمع مزایای حکمی", GetType(Double))
            End If
            ' These five are always the last columns, so Count-7 later marks the last benefit
            ' column. With N=3, Count is 30 and Count-7 is 23.
            dt2.Columns.Add("مبلغ اضافه کار یک ساعت", GetType(Double))
            dt2.Columns.Add("مبلغ پرداختی اضافه کار", GetType(Double))
            dt2.Columns.Add("تعطیل کاری", GetType(Double))
            dt2.Columns.Add("رفاهیات", GetType(Double))
            dt2.Columns.Add("جمع کل حقوق و مزایا", GetType(Double))
            ' An empty grid skips everything, including the export, and shows no message.
            If DataGridView1.RowCount > 0 Then
                For i = 0 To DataGridView1.RowCount - 1
                    ' jam_m adds up the benefit amounts, overtime pay, holiday work and welfare
                    ' for this row. The hourly overtime rate is not included.
                    Dim jam_m As Double = 0
                    ' Only the first four columns get values here, and the rest stay DBNull until
                    ' filled. Exactly one row is added per grid row, so dt2.Rows(i) below always
                    ' addresses this row. A cell whose Value is Nothing makes ToString throw,
                    ' which ends the whole export through the Catch.
                    dt2.Rows.Add(Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString), Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString), Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(3).Value.ToString), Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString))

                    ' Cells 9–13 hold the five codes that, together with code_p from cell 2,
                    ' identify the employee in every query. Doubling single quotes keeps each
                    ' value inside its SQL string literal.
                    Dim ac1 As String = Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(9).Value.ToString).Replace("'", "''")
                    Dim sh1 As String = Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(10).Value.ToString).Replace("'", "''")
                    Dim b1 As String = Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(11).Value.ToString).Replace("'", "''")
                    Dim da1 As String = Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(12).Value.ToString).Replace("'", "''")
                    Dim dy1 As String = Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(13).Value.ToString).Replace("'", "''")
                    ' Picks one decree number, the one with the largest olaviat. If none exists,
                    ' the row keeps only its first four values and all later columns stay DBNull.
                    dt1 = objDbfunctions.FunQry("SELECT top(1) sh_hokm from  p_Ev_Ahkam_Moshakhasat  where code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "' ORDER BY olaviat DESC ", ClsFunction.DataType.DataTable)

                    If dt1.Rows.Count > 0 Then
                        Dim sh_hokm As String = Microsoft.VisualBasic.Trim(dt1.Rows(0).Item(0).ToString).Replace("'", "''")
                        ' The decree number in dt1 is read into the SQL text before dt1 is
                        ' replaced by this call's result, so it matches sh_hokm.
                        dt1 = objDbfunctions.FunQry("SELECT  name_hokm,sh_hokm,date_sodor,date_ejra,noe_estekhdam,name_shogl,date_estakhdam,date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where sh_hokm=N'" & Microsoft.VisualBasic.Trim(dt1.Rows(0).Item(0).ToString).Replace("'", "''") & "' and  code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "'    ", ClsFunction.DataType.DataTable)
                        If dt1.Rows.Count > 0 Then
                            dt2.Rows(i).Item(4) = dt1.Rows(0).Item("sh_hokm").ToString.Trim
                            dt2.Rows(i).Item(5) = dt1.Rows(0).Item("name_hokm").ToString.Trim
                            dt2.Rows(i).Item(6) = dt1.Rows(0).Item("noe_estekhdam").ToString.Trim
                            dt2.Rows(i).Item(7) = dt1.Rows(0).Item("name_shogl").ToString.Trim
                            dt2.Rows(i).Item(8) = dt1.Rows(0).Item("date_estakhdam").ToString.Trim
                            dt2.Rows(i).Item(9) = dt1.Rows(0).Item("date_sodor").ToString.Trim
                            dt2.Rows(i).Item(10) = dt1.Rows(0).Item("date_ejra").ToString.Trim
                            dt2.Rows(i).Item(11) = dt1.Rows(0).Item("date_atabar").ToString.Trim

                        End If
                        ' Flags and the tax group come from the first matching row into columns
                        ' 12–18. With no match they stay DBNull.
                        dt1 = objDbfunctions.FunQry("SELECT chek_darayi,name_gorohe_maliati,chek_taminejtemai,chek_bimedarmani,chek_bimebazneshastagi,chek_takmili,chek_omr  FROM p_Ev_Ahkam_Sayer_show where sh_hokm=N'" & sh_hokm & "' and  code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "'    ", ClsFunction.DataType.DataTable)
                        If dt1.Rows.Count > 0 Then
                            dt2.Rows(i).Item(12) = dt1.Rows(0).Item("chek_darayi").ToString.Trim
                            dt2.Rows(i).Item(13) = dt1.Rows(0).Item("name_gorohe_maliati").ToString.Trim
                            dt2.Rows(i).Item(14) = dt1.Rows(0).Item("chek_taminejtemai").ToString.Trim
                            dt2.Rows(i).Item(15) = dt1.Rows(0).Item("chek_bimedarmani").ToString.Trim
                            dt2.Rows(i).Item(16) = dt1.Rows(0).Item("chek_bimebazneshastagi").ToString.Trim
                            dt2.Rows(i).Item(17) = dt1.Rows(0).Item("chek_takmili").ToString.Trim
                            dt2.Rows(i).Item(18) = dt1.Rows(0).Item("chek_omr").ToString.Trim
                        End If

                        ' An aggregate without GROUP BY returns one row even when nothing matches.
                        ' SUM then yields NULL, which ToString turns into an empty string and Val
                        ' into 0; COUNT yields 0.
                        dt1 = objDbfunctions.FunQry("SELECT  sum(magdar)   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'کارکرد موثر'  and  code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "'    ", ClsFunction.DataType.DataTable)
                        ' Val reads leading numeric characters and returns 0 when there are none.
                        If dt1.Rows.Count > 0 Then dt2.Rows(i).Item(19) = Val(dt1.Rows(0).Item(0).ToString)
                        dt1 = objDbfunctions.FunQry("SELECT  count(magdar)   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'کارکرد موثر'  and  code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "'    ", ClsFunction.DataType.DataTable)
                        If dt1.Rows.Count > 0 Then dt2.Rows(i).Item(20) = Val(dt1.Rows(0).Item(0).ToString)
                        ' At this point dt2 always has at least 26 columns, so this branch runs
                        ' for every row that found a decree.
                        If dt2.Columns.Count > 21 Then
                            Dim kk As Integer = 0
                            Dim c As Integer = 21
                            ' kk covers only the benefit columns, and each column's name is the
                            ' name_mazaya looked up. A missing amount writes 0 and adds nothing to
                            ' jam_m. After the loop, c equals 21+N.
                            For kk = 21 To dt2.Columns.Count - 7
                                dt1 = objDbfunctions.FunQry("SELECT mablag  FROM p_Ev_Ahkam_Hogog where name_mazaya=N'" & Microsoft.VisualBasic.Trim(dt2.Columns(kk).ColumnName.Trim).Replace("'", "''") & "' and sh_hokm=N'" & sh_hokm & "' and  code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "'    ", ClsFunction.DataType.DataTable)
                                If dt1.Rows.Count > 0 Then
                                    dt2.Rows(i).Item(kk) = Val(dt1.Rows(0).Item(0).ToString)
                                    jam_m = jam_m + Val(dt1.Rows(0).Item(0).ToString)
                                Else
                                    dt2.Rows(i).Item(kk) = 0
                                End If
                                c = c + 1
                            Next
                            ' The total column exists only when benefit names were found.
                            ' Otherwise c stays at 21 and the overtime columns start there.
                            If dt2.Columns.Contains("جمع مزایای حکمی") Then
                                dt2.Rows(i).Item(c) = jam_m
                                c = c + 1
                            End If
                            Dim magdar_asl As Double = 0
                            ' Takes the most recent monthly overtime hours, newest year first and
                            ' then newest month.
                            dt1 = objDbfunctions.FunQry("SELECT top(1) magdar  FROM  p_Ev_Etelaate_Mahane  where  name=N'کارکرد اضافه کاری _ ساعت'  and  code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "'  ORDER BY sal_jari DESC, mah_jari DESC  ", ClsFunction.DataType.DataTable)
                            If dt1.Rows.Count > 0 Then magdar_asl = Val(dt1.Rows(0).Item(0).ToString)
                            ' Requiring magdar_asl > 0 keeps the division below from dividing by
                            ' zero. Without hours, both overtime columns get 0 and no overtime pay
                            ' is added to jam_m.
                            If magdar_asl > 0 Then
                                dt1 = objDbfunctions.FunQry("SELECT top(1) magdar   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'اضافه کاری'  and  code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "'  ORDER BY sal_jari DESC, mah_jari DESC  ", ClsFunction.DataType.DataTable)
                                If dt1.Rows.Count > 0 Then
                                    ' The hourly rate is the latest overtime pay divided by the
                                    ' hours, rounded to a whole number with Math.Round's default
                                    ' round-half-to-even. For example, 1,500,000 over 12 hours
                                    ' gives 125,000, and 25 over 2 gives 12.5, which rounds to 12.
                                    dt2.Rows(i).Item(c) = Math.Round(Val(dt1.Rows(0).Item(0).ToString) / magdar_asl)
                                    c = c + 1
                                    dt2.Rows(i).Item(c) = Val(dt1.Rows(0).Item(0).ToString)
                                    c = c + 1
                                    jam_m = jam_m + Val(dt1.Rows(0).Item(0).ToString)
                                Else
                                    dt2.Rows(i).Item(c) = 0
                                    c = c + 1
                                    dt2.Rows(i).Item(c) = 0
                                    c = c + 1
                                End If
                            Else
                                dt2.Rows(i).Item(c) = 0
                                c = c + 1
                                dt2.Rows(i).Item(c) = 0
                                c = c + 1
                            End If
                            ' Holiday work and, next, welfare each take the latest record of their
                            ' kind and add it to jam_m. A missing record writes 0.
                            dt1 = objDbfunctions.FunQry("SELECT top(1) magdar   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'جمعه و تعطیلات'  and  code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "'  ORDER BY sal_jari DESC, mah_jari DESC  ", ClsFunction.DataType.DataTable)
                            If dt1.Rows.Count > 0 Then
                                dt2.Rows(i).Item(c) = Val(dt1.Rows(0).Item(0).ToString)
                                c = c + 1
                                jam_m = jam_m + Val(dt1.Rows(0).Item(0).ToString)
                            Else
                                dt2.Rows(i).Item(c) = 0
                                c = c + 1
                            End If
                            dt1 = objDbfunctions.FunQry("SELECT top(1) magdar   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'رفاهی'  and  code_p =N'" & Microsoft.VisualBasic.Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & ac1 & "'  and code_sh='" & sh1 & "' and code_b='" & b1 & "' and code_da='" & da1 & "' and code_dy='" & dy1 & "'  ORDER BY sal_jari DESC, mah_jari DESC  ", ClsFunction.DataType.DataTable)
                            If dt1.Rows.Count > 0 Then
                                dt2.Rows(i).Item(c) = Val(dt1.Rows(0).Item(0).ToString)
                                c = c + 1
                                jam_m = jam_m + Val(dt1.Rows(0).Item(0).ToString)
                            Else
                                dt2.Rows(i).Item(c) = 0
                                c = c + 1
                            End If
                            ' c now equals Count-1 in both layouts: 29 when N=3 and 25 when there
                            ' are no benefit names.
                            dt2.Rows(i).Item(c) = jam_m
                        End If
                    End If

                Next

                ' Column 0, filled from grid cell 0, is dropped unless NoeMali is 3. This happens
                ' after all rows are filled, so the index-based writes above are unaffected.
                If set_narmafzar.NoeMali <> 3 Then
                    dt2.Columns.RemoveAt(0)
                End If
                ' Runs only after every row is built, so an exception earlier in the loop means
                ' nothing is exported.
                ClsFunction.ExportToExcelDt(dt2, "")

            End If
        Catch ex As Exception
            ' Shows only the exception's message, and the partly built table is discarded.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub خدماتکشوریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles خدماتکشوریToolStripMenuItem.Click

    End Sub

    Private Sub قانونکارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles قانونکارToolStripMenuItem.Click

    End Sub

    Private Sub کارمعینمشخصToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کارمعینمشخصToolStripMenuItem.Click

    End Sub

    Private Sub نظامهماهنگپرداختToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نظامهماهنگپرداختToolStripMenuItem.Click

    End Sub

    Private Sub قانونخاصToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles قانونخاصToolStripMenuItem.Click

    End Sub

End Class
