' Turns the rows of DataGridView1 into an Excel export of each employee's decree, insurance,
' work-day and pay figures, and opens a splash dialog from a toolbar button or a menu item. For
' each grid row, ErsalExcl2 reads key codes from fixed cell positions and finds the
' highest-priority decree number in p_Ev_Ahkam_Moshakhasat. It then fills the matching output row
' from the decree, settings, payroll and monthly tables, using that decree number and the same
' codes. Output columns have a fixed order: 21 text columns, one numeric column per distinct
' benefit name, then six numeric totals. The code writes these columns by index, so adding or
' moving a column shifts every later index.
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one export row per grid row from the employee's highest-priority decree and payroll
    ''' records, then sends the table to Excel. Any exception ends the method with a message and
    ''' without an export.
    ''' </summary>
    Sub ErsalExcl2()
        Try
            ' dtmozaya first holds the benefit-name list that defines the dynamic columns. Each
            ' per-row query then overwrites it, so every result must be read before the next query
            ' runs. After the columns are built, the column names, not this first result, carry
            ' the benefit list into the inner loop.
            Dim dt, dtmozaya As New DataTable
            Dim code_a, code_sh, code_b, code_da, code_dy As String

            ' Returns distinct names in alphabetical order. Each name becomes one Double column
            ' and is later used, trimmed, as the name_mazaya lookup key.
            dtmozaya = objDbfunctions.FunQry(" select distinct  name_mazaya from p_av_moarefi_mazaya where  noe_mazaya=N'حکمی' order by name_mazaya  ", ClsFunction.DataType.DataTable)

            ' Indexes 0 to 20 of these text columns are written by number further down, so the
            ' insertion order here is what those indexes mean.
            dt.Columns.Add("نام دهیاری", GetType(String))
            dt.Columns.Add("کد پرسنلی", GetType(String))
            dt.Columns.Add("نام", GetType(String))
            dt.Columns.Add("نام خانوادگی", GetType(String))
            dt.Columns.Add("شماره حکم", GetType(String))
            dt.Columns.Add("نوع حکم", GetType(String))
            dt.Columns.Add("نوع استخدام", GetType(String))
            dt.Columns.Add("شغل", GetType(String))
            dt.Columns.Add("تاریخ استخدام", GetType(String))
            dt.Columns.Add("تاریخ صدور", GetType(String))
            dt.Columns.Add("تاریخ اجرا", GetType(String))
            dt.Columns.Add("تاریخ اعتبار", GetType(String))
            dt.Columns.Add("داریی", GetType(String))
            dt.Columns.Add("گروه مالیاتی", GetType(String))
            dt.Columns.Add("بیمه تامین اجتماعی", GetType(String))
            dt.Columns.Add("بیمه خدمات درمانی", GetType(String))
            dt.Columns.Add("بیمه بازنشستگی", GetType(String))
            dt.Columns.Add("بیمه تکمیلی", GetType(String))
            dt.Columns.Add("بیمه عمر", GetType(String))
            dt.Columns.Add("کارکرد موثر براساس روز", GetType(String))
            dt.Columns.Add("تعداد ماه ثبت شده", GetType(String))

            If dtmozaya.Rows.Count > 0 Then
                For i = 0 To dtmozaya.Rows.Count - 1
                    ' If two names become equal after trimming, Columns.Add throws and the catch
                    ' ends the export.
                    dt.Columns.Add(dtmozaya.Rows(i)(0).ToString().Trim(), GetType(Double))


                Next


            End If
            ' These are the six trailing columns, and the benefit loop stops at Count - 7 so it
            ' never reaches them. Example: with 3 benefit names the table has 30 columns, the loop
            ' runs from 21 to 23, and the benefit total lands at 24.
            dt.Columns.Add("جمع مزایای حکمی", GetType(Double))

            dt.Columns.Add("مبلغ اضافه کار یک ساعت", GetType(Double))
            dt.Columns.Add("مبلغ پرداختی اضافه کار", GetType(Double))
            dt.Columns.Add("تعطیل کاری", GetType(Double))
            dt.Columns.Add("رفاهیات", GetType(Double))
            dt.Columns.Add("جمع کل حقوق و مزایا", GetType(Double))

            ' An empty grid skips both the loop and the export, and no message is shown.
            If DataGridView1.RowCount > 0 Then
                For i = 0 To DataGridView1.RowCount - 1
                    ' This is the running total for this employee. Decree benefits are added
                    ' first, then overtime, holiday work and welfare amounts.
                    Dim mjm_mzaya As Double = 0

                    ' Row i of dt matches grid row i because exactly one row is added per pass.
                    ' Only the first four columns get values here; the rest stay DBNull until
                    ' filled below. Cell 2 is both the personnel code shown here and the code_p
                    ' key.
                    dt.Rows.Add(Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString()), Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString()), Trim(DataGridView1.GetRow(i).Cells(3).Value.ToString()), Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString()))

                    ' Single quotes are doubled so each value fits inside the quoted literals of
                    ' the SQL strings built below. The same six codes filter every query for this
                    ' row.
                    code_a = Replace(Trim(DataGridView1.GetRow(i).Cells(9).Value.ToString()), "'", "''")
                    code_sh = Replace(Trim(DataGridView1.GetRow(i).Cells(10).Value.ToString()), "'", "''")
                    code_b = Replace(Trim(DataGridView1.GetRow(i).Cells(11).Value.ToString()), "'", "''")
                    code_da = Replace(Trim(DataGridView1.GetRow(i).Cells(12).Value.ToString()), "'", "''")
                    code_dy = Replace(Trim(DataGridView1.GetRow(i).Cells(13).Value.ToString()), "'", "''")
                    Dim code_p As String = Replace(Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString()), "'", "''")

                    ' The highest olaviat wins. With no decree, the row keeps only its four grid
                    ' values and every later column stays empty.
                    dtmozaya = objDbfunctions.FunQry("SELECT top(1) sh_hokm from  p_Ev_Ahkam_Moshakhasat  where code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY olaviat DESC ", ClsFunction.DataType.DataTable)
                    If dtmozaya.Rows.Count > 0 Then

                        ' sh_hokm ties the three decree-detail queries to the chosen decree. The
                        ' payroll and monthly queries below do not filter on it.
                        Dim sh_hokm = Replace(Trim(dtmozaya.Rows(0)(0).ToString()), "'", "''")

                        dtmozaya = objDbfunctions.FunQry("SELECT  name_hokm,sh_hokm,date_sodor,date_ejra,noe_estekhdam,name_shogl,date_estakhdam,date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where sh_hokm=N'" & sh_hokm & "' and  code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
                        If dtmozaya.Rows.Count > 0 Then
                            ' Positions 4 to 11 follow the column order declared above, not the
                            ' order of the SELECT list.
                            dt.Rows(i)(4) = dtmozaya.Rows(0)("sh_hokm").ToString().Trim()
                            dt.Rows(i)(5) = dtmozaya.Rows(0)("name_hokm").ToString().Trim()
                            dt.Rows(i)(6) = dtmozaya.Rows(0)("noe_estekhdam").ToString().Trim()
                            dt.Rows(i)(7) = dtmozaya.Rows(0)("name_shogl").ToString().Trim()
                            dt.Rows(i)(8) = dtmozaya.Rows(0)("date_estakhdam").ToString().Trim()
                            dt.Rows(i)(9) = dtmozaya.Rows(0)("date_sodor").ToString().Trim()
                            dt.Rows(i)(10) = dtmozaya.Rows(0)("date_ejra").ToString().Trim()
                            dt.Rows(i)(11) = dtmozaya.Rows(0)("date_atabar").ToString().Trim()
                        End If
                        dtmozaya = objDbfunctions.FunQry("SELECT chek_darayi,name_gorohe_maliati,chek_taminejtemai,chek_bimedarmani,chek_bimebazneshastagi,chek_takmili,chek_omr  FROM p_Ev_Ahkam_Sayer_show where sh_hokm=N'" & sh_hokm & "' and  code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
                        If dtmozaya.Rows.Count > 0 Then
                            dt.Rows(i)(12) = dtmozaya.Rows(0)("chek_darayi").ToString().Trim()
                            dt.Rows(i)(13) = dtmozaya.Rows(0)("name_gorohe_maliati").ToString().Trim()
                            dt.Rows(i)(14) = dtmozaya.Rows(0)("chek_taminejtemai").ToString().Trim()
                            dt.Rows(i)(15) = dtmozaya.Rows(0)("chek_bimedarmani").ToString().Trim()
                            dt.Rows(i)(16) = dtmozaya.Rows(0)("chek_bimebazneshastagi").ToString().Trim()
                            dt.Rows(i)(17) = dtmozaya.Rows(0)("chek_takmili").ToString().Trim()
                            dt.Rows(i)(18) = dtmozaya.Rows(0)("chek_omr").ToString().Trim()
                        End If
                        ' An aggregate without GROUP BY returns one row even when nothing matches.
                        ' SUM then gives NULL, which ToString makes an empty string and Val turns
                        ' into 0.
                        dtmozaya = objDbfunctions.FunQry("SELECT  sum(magdar)   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'کارکرد موثر'  and  code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
                        If dtmozaya.Rows.Count > 0 Then
                            dt.Rows(i)(19) = Val(dtmozaya.Rows(0)(0).ToString())
                        End If
                        ' COUNT counts non-null magdar records across all periods, and it gives 0
                        ' rather than NULL when nothing matches.
                        dtmozaya = objDbfunctions.FunQry("SELECT  count(magdar)   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'کارکرد موثر'  and  code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
                        If dtmozaya.Rows.Count > 0 Then
                            dt.Rows(i)(20) = Val(dtmozaya.Rows(0)(0).ToString())
                        End If
                        If dt.Columns.Count > 21 Then

                            Dim ddd = 0
                            Dim cc As Integer = 21
                            ' ddd covers just the benefit columns. cc advances in step, so after
                            ' the loop it equals the index of the benefit-total column.
                            For ddd = 21 To dt.Columns.Count - 7

                                ' The column name is the lookup key. A missing amount is written
                                ' as 0 and adds nothing to the total.
                                dtmozaya = objDbfunctions.FunQry("SELECT mablag  FROM p_Ev_Ahkam_Hogog where name_mazaya=N'" & Replace(Trim(dt.Columns(ddd).ColumnName.Trim()), "'", "''") & "' and sh_hokm=N'" & sh_hokm & "' and  code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
                                If dtmozaya.Rows.Count > 0 Then
                                    dt.Rows(i)(ddd) = Val(dtmozaya.Rows(0)(0).ToString())
                                    mjm_mzaya = mjm_mzaya + Val(dtmozaya.Rows(0)(0).ToString())
                                Else
                                    dt.Rows(i)(ddd) = 0
                                End If
                                cc = cc + 1
                            Next
                            ' This is written before overtime, holiday work and welfare are added,
                            ' so this column holds decree benefits only.
                            dt.Rows(i)(cc) = mjm_mzaya
                            cc = cc + 1
                            Dim count_mrkdr2 As Double = 0
                            ' Only the latest month, ordered by sal_jari then mah_jari, is used.
                            ' The hours keep their fractional part.
                            dtmozaya = objDbfunctions.FunQry("SELECT top(1) magdar  FROM  p_Ev_Etelaate_Mahane  where  name=N'کارکرد اضافه کاری _ ساعت'  and  code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ORDER BY sal_jari DESC, mah_jari DESC  ", ClsFunction.DataType.DataTable)
                            If dtmozaya.Rows.Count > 0 Then
                                count_mrkdr2 = Val(dtmozaya.Rows(0)(0).ToString())
                            End If
                            ' This check guards the division. With no hours or zero hours, both
                            ' overtime columns are 0 and the payroll overtime amount is not looked
                            ' up.
                            If count_mrkdr2 > 0 Then

                                dtmozaya = objDbfunctions.FunQry("SELECT top(1) magdar   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'اضافه کاری'  and  code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ORDER BY sal_jari DESC, mah_jari DESC  ", ClsFunction.DataType.DataTable)
                                If dtmozaya.Rows.Count > 0 Then
                                    ' Hourly rate = latest overtime amount / hours. Math.Round
                                    ' without digits rounds to a whole number, with halves going
                                    ' to the even neighbour. Examples: 1,250,000 / 8 gives
                                    ' 156,250, and 1,000,001 / 2 = 500,000.5 becomes 500,000.
                                    dt.Rows(i)(cc) = Math.Round(Val(dtmozaya.Rows(0)(0).ToString()) / count_mrkdr2)
                                    cc = cc + 1
                                    dt.Rows(i)(cc) = Val(dtmozaya.Rows(0)(0).ToString())
                                    cc = cc + 1
                                    mjm_mzaya = mjm_mzaya + Val(dtmozaya.Rows(0)(0).ToString())
                                Else
                                    dt.Rows(i)(cc) = 0
                                    cc = cc + 1
                                    dt.Rows(i)(cc) = 0
                                    cc = cc + 1
                                End If
                            Else

                                dt.Rows(i)(cc) = 0
                                cc = cc + 1
                                dt.Rows(i)(cc) = 0
                                cc = cc + 1
                            End If

                            ' Each of the next two lookups writes exactly one column and advances
                            ' cc once, writing 0 when the record is missing. This keeps the grand
                            ' total in the last column.
                            dtmozaya = objDbfunctions.FunQry("SELECT top(1) magdar   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'جمعه و تعطیلات'  and  code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ORDER BY sal_jari DESC, mah_jari DESC  ", ClsFunction.DataType.DataTable)
                            If dtmozaya.Rows.Count > 0 Then
                                dt.Rows(i)(cc) = Val(dtmozaya.Rows(0)(0).ToString())
                                cc = cc + 1
                                mjm_mzaya = mjm_mzaya + Val(dtmozaya.Rows(0)(0).ToString())
                            Else
                                dt.Rows(i)(cc) = 0
                                cc = cc + 1
                            End If
                            dtmozaya = objDbfunctions.FunQry("SELECT top(1) magdar   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'رفاهی'  and  code_p =N'" & code_p & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ORDER BY sal_jari DESC, mah_jari DESC  ", ClsFunction.DataType.DataTable)
                            If dtmozaya.Rows.Count > 0 Then
                                dt.Rows(i)(cc) = Val(dtmozaya.Rows(0)(0).ToString())
                                cc = cc + 1
                                mjm_mzaya = mjm_mzaya + Val(dtmozaya.Rows(0)(0).ToString())
                            Else
                                dt.Rows(i)(cc) = 0
                                cc = cc + 1
                            End If

                            ' cc now equals Count - 1. The value is decree benefits plus overtime
                            ' paid, holiday work and welfare.
                            dt.Rows(i)(cc) = mjm_mzaya

                        End If

                    End If


                Next
                ' This runs after all rows are filled, because removing column 0 earlier would
                ' shift every index used above. When NoeMali is 3, the column from grid cell 0 is
                ' kept.
                If Not set_narmafzar.NoeMali = 3 Then
                    dt.Columns.RemoveAt(0)
                End If

                ' Any exception thrown during the export also lands in the catch below.
                ClsFunction.ExportToExcelDt(dt, "")

            End If
        Catch ex As Exception
            ' Shows the exception text right-aligned. The partly built table is discarded and
            ' nothing is exported.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' The toolbar button and the menu item share this handler. noe is set before ShowDialog so the
    ''' form already holds 34 when it opens, and the call blocks until the dialog closes.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, فرمت2ToolStripMenuItem.Click
        My.Forms.SplashScreen1.noe = 34
        My.Forms.SplashScreen1.ShowDialog()
    End Sub
End Class
