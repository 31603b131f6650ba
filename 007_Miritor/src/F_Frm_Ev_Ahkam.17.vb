' Builds a spreadsheet from the employees listed in DataGridView1, one sheet row per grid row.
' Each grid row supplies the employee code (cell 2) and five further codes (cells 9 to 13), which
' together form the key in every database lookup made through objDbfunctions. The lookups find the
' employee's top-priority decree and read its details, insurance flags, work totals and benefit
' amounts. The filled table is then passed to ClsFunction.ExportToExcelDt. A toolbar button and a
' menu item share one handler that opens SplashScreen1 modally after setting its noe field.
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one sheet row per grid row: 21 fixed columns, then one Double column per decree-based
    ''' benefit, then their per-employee total, and exports it. Any exception ends the method
    ''' and its message is shown to the user.
    ''' </summary>
    Sub ErsalExcl() ' send excell hoz eslahi
        Try
            Dim dt As New DataTable
            Dim dt1 As New DataTable
            ' Reads the distinct names of benefits whose type is 'حکمی', sorted by name, and each
            ' becomes one column in that order. dt is then reused to hold every later query
            ' result.
            dt = objDbfunctions.FunQry(" select distinct  name_mazaya from p_av_moarefi_mazaya where  noe_mazaya=N'حکمی' order by name_mazaya  ", ClsFunction.DataType.DataTable)

            dt1.Columns.Add("نام دهیاری", GetType(String))
            dt1.Columns.Add("کد پرسنلی", GetType(String))
            dt1.Columns.Add("نام", GetType(String))
            dt1.Columns.Add("نام خانوادگی", GetType(String))
            dt1.Columns.Add("شماره حکم", GetType(String))
            dt1.Columns.Add("نوع حکم", GetType(String))
            dt1.Columns.Add("نوع استخدام", GetType(String))
            dt1.Columns.Add("شغل", GetType(String))
            dt1.Columns.Add("تاریخ استخدام", GetType(String))
            dt1.Columns.Add("تاریخ صدور", GetType(String))
            dt1.Columns.Add("تاریخ اجرا", GetType(String))
            dt1.Columns.Add("تاریخ اعتبار", GetType(String))
            dt1.Columns.Add("داریی", GetType(String))
            dt1.Columns.Add("گروه مالیاتی", GetType(String))
            dt1.Columns.Add("بیمه تامین اجتماعی", GetType(String))
            dt1.Columns.Add("بیمه خدمات درمانی", GetType(String))
            dt1.Columns.Add("بیمه بازنشستگی", GetType(String))
            dt1.Columns.Add("بیمه تکمیلی", GetType(String))
            dt1.Columns.Add("بیمه عمر", GetType(String))
            dt1.Columns.Add("کارکرد موثر براساس روز", GetType(String))
            dt1.Columns.Add("تعداد ماه ثبت شده", GetType(String))
            ' With no such benefits, neither benefit columns nor the total column are added. The
            ' table then has exactly 21 columns, so the check on column count further down skips
            ' all benefit lookups.
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    dt1.Columns.Add(dt.Rows(i).Item(0).ToString.Trim, GetType(Double))
                Next
                dt1.Columns.Add("جمع مزایا", GetType(Double))
            End If
            If DataGridView1.RowCount > 0 Then
                For ss As Integer = 0 To DataGridView1.RowCount - 1
                    ' Exactly one row is added per grid row, so dt1 row ss always matches grid row
                    ' ss, and later steps rely on that to address dt1.Rows(ss). Only the first
                    ' four columns are set here; the others stay DBNull until filled.
                    dt1.Rows.Add(Trim(DataGridView1.GetRow(ss).Cells.Item(0).Value.ToString), Trim(DataGridView1.GetRow(ss).Cells.Item(2).Value.ToString), Trim(DataGridView1.GetRow(ss).Cells.Item(3).Value.ToString), Trim(DataGridView1.GetRow(ss).Cells.Item(4).Value.ToString))
                    ' Single quotes are doubled so the codes can sit inside SQL string literals;
                    ' the same escaping is applied to the employee code in each query.
                    Dim code_aa As String = Trim(DataGridView1.GetRow(ss).Cells.Item(9).Value.ToString).Replace("'", "''")
                    Dim code_shh As String = Trim(DataGridView1.GetRow(ss).Cells.Item(10).Value.ToString).Replace("'", "''")
                    Dim code_bb As String = Trim(DataGridView1.GetRow(ss).Cells.Item(11).Value.ToString).Replace("'", "''")
                    Dim code_daa As String = Trim(DataGridView1.GetRow(ss).Cells.Item(12).Value.ToString).Replace("'", "''")
                    Dim code_dyy As String = Trim(DataGridView1.GetRow(ss).Cells.Item(13).Value.ToString).Replace("'", "''")
                    ' The decree with the highest olaviat wins. If the employee has no decree, the
                    ' whole block is skipped and the row keeps only its first four values, with no
                    ' zeros and no total.
                    dt = objDbfunctions.FunQry("SELECT top(1) sh_hokm from  p_Ev_Ahkam_Moshakhasat  where code_p =N'" & Trim(DataGridView1.GetRow(ss).Cells.Item(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & code_aa & "'  and code_sh='" & code_shh & "' and code_b='" & code_bb & "' and code_da='" & code_daa & "' and code_dy='" & code_dyy & "' ORDER BY olaviat DESC ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        Dim sh_hokm As String = Trim(dt.Rows(0).Item(0).ToString).Replace("'", "''")

                        ' The inner dt.Rows(0) is read while the argument string is built, before
                        ' dt is replaced, so it still holds the selected decree number.
                        dt = objDbfunctions.FunQry("SELECT  name_hokm,sh_hokm,date_sodor,date_ejra,noe_estekhdam,name_shogl,date_estakhdam,date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where sh_hokm=N'" & Trim(dt.Rows(0).Item(0).ToString).Replace("'", "''") & "' and  code_p =N'" & Trim(DataGridView1.GetRow(ss).Cells.Item(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & code_aa & "'  and code_sh='" & code_shh & "' and code_b='" & code_bb & "' and code_da='" & code_daa & "' and code_dy='" & code_dyy & "'    ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            dt1.Rows(ss).Item(4) = dt.Rows(0).Item("sh_hokm").ToString.Trim
                            dt1.Rows(ss).Item(5) = dt.Rows(0).Item("name_hokm").ToString.Trim
                            dt1.Rows(ss).Item(6) = dt.Rows(0).Item("noe_estekhdam").ToString.Trim
                            dt1.Rows(ss).Item(7) = dt.Rows(0).Item("name_shogl").ToString.Trim
                            dt1.Rows(ss).Item(8) = dt.Rows(0).Item("date_estakhdam").ToString.Trim
                            dt1.Rows(ss).Item(9) = dt.Rows(0).Item("date_sodor").ToString.Trim
                            dt1.Rows(ss).Item(10) = dt.Rows(0).Item("date_ejra").ToString.Trim
                            dt1.Rows(ss).Item(11) = dt.Rows(0).Item("date_atabar").ToString.Trim
                        End If
                        ' The flag and tax-group values are copied as trimmed text, unchanged.
                        dt = objDbfunctions.FunQry("SELECT chek_darayi,name_gorohe_maliati,chek_taminejtemai,chek_bimedarmani,chek_bimebazneshastagi,chek_takmili,chek_omr  FROM p_Ev_Ahkam_Sayer_show where sh_hokm=N'" & sh_hokm & "' and  code_p =N'" & Trim(DataGridView1.GetRow(ss).Cells.Item(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & code_aa & "'  and code_sh='" & code_shh & "' and code_b='" & code_bb & "' and code_da='" & code_daa & "' and code_dy='" & code_dyy & "'    ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            dt1.Rows(ss).Item(12) = dt.Rows(0).Item("chek_darayi").ToString.Trim
                            dt1.Rows(ss).Item(13) = dt.Rows(0).Item("name_gorohe_maliati").ToString.Trim
                            dt1.Rows(ss).Item(14) = dt.Rows(0).Item("chek_taminejtemai").ToString.Trim
                            dt1.Rows(ss).Item(15) = dt.Rows(0).Item("chek_bimedarmani").ToString.Trim
                            dt1.Rows(ss).Item(16) = dt.Rows(0).Item("chek_bimebazneshastagi").ToString.Trim
                            dt1.Rows(ss).Item(17) = dt.Rows(0).Item("chek_takmili").ToString.Trim
                            dt1.Rows(ss).Item(18) = dt.Rows(0).Item("chek_omr").ToString.Trim
                        End If
                        ' SUM without GROUP BY always returns one row. When nothing matches it
                        ' returns NULL, which becomes an empty string, and Val of that is 0.
                        dt = objDbfunctions.FunQry("SELECT  sum(magdar)   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'کارکرد موثر'  and  code_p =N'" & Trim(DataGridView1.GetRow(ss).Cells.Item(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & code_aa & "'  and code_sh='" & code_shh & "' and code_b='" & code_bb & "' and code_da='" & code_daa & "' and code_dy='" & code_dyy & "'    ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then dt1.Rows(ss).Item(19) = Val(dt.Rows(0).Item(0).ToString)
                        ' COUNT gives the number of matching work entries, which becomes the value
                        ' for column 20. Like the sum, it always returns one row.
                        dt = objDbfunctions.FunQry("SELECT  count(magdar)   FROM  p_M_Mohasebe_Hogog  where  name_amalkar=N'کارکرد موثر'  and  code_p =N'" & Trim(DataGridView1.GetRow(ss).Cells.Item(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & code_aa & "'  and code_sh='" & code_shh & "' and code_b='" & code_bb & "' and code_da='" & code_daa & "' and code_dy='" & code_dyy & "'    ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then dt1.Rows(ss).Item(20) = Val(dt.Rows(0).Item(0).ToString)

                        If dt1.Columns.Count > 21 Then
                            Dim cnt_co As Double = 0
                            ' The loop stops at Count - 2 so the total column at the end is never
                            ' queried. Example: with three benefits, columns 21 to 23 are benefits
                            ' and column 24 is the total, so csn runs 21, 22, 23.
                            For csn As Integer = 21 To dt1.Columns.Count - 2
                                ' The column name is the benefit name and is used as the lookup
                                ' key; only the first returned row is used.
                                dt = objDbfunctions.FunQry("SELECT mablag  FROM p_Ev_Ahkam_Hogog where name_mazaya=N'" & Trim(dt1.Columns(csn).ColumnName.Trim).Replace("'", "''") & "' and sh_hokm=N'" & sh_hokm & "' and  code_p =N'" & Trim(DataGridView1.GetRow(ss).Cells.Item(2).Value.ToString).Replace("'", "''") & "'      and code_a='" & code_aa & "'  and code_sh='" & code_shh & "' and code_b='" & code_bb & "' and code_da='" & code_daa & "' and code_dy='" & code_dyy & "'    ", ClsFunction.DataType.DataTable)
                                If dt.Rows.Count > 0 Then
                                    ' Val takes the leading numeric part of the text, so "12abc"
                                    ' gives 12 and non-numeric text gives 0.
                                    dt1.Rows(ss).Item(csn) = Val(dt.Rows(0).Item(0).ToString)
                                    cnt_co += Val(dt.Rows(0).Item(0).ToString)
                                Else
                                    ' A benefit missing for this decree shows as 0 and adds
                                    ' nothing to the total.
                                    dt1.Rows(ss).Item(csn) = 0
                                End If
                            Next
                            ' The last column receives the sum of the amounts found, for example
                            ' 100 + 0 + 250 = 350.
                            dt1.Rows(ss).Item(dt1.Columns.Count - 1) = cnt_co
                        End If
                    End If
                Next
                ' The first column is removed only after every row is filled, so the fixed indexes
                ' 4 to 20 used above stay valid during filling.
                If Not set_narmafzar.NoeMali = 3 Then
                    dt1.Columns.RemoveAt(0)
                End If
                ' Export happens only when the grid has rows; with an empty grid nothing is
                ' exported and no message appears.
                ClsFunction.ExportToExcelDt(dt1, "")
            End If
        Catch ex As Exception
            ' Any failure in a query or a cell read aborts the export, and only the exception text
            ' is shown, right-aligned with an OK button.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Both the toolbar button and the menu item run this handler; noe is set before ShowDialog so
    ''' the splash form sees the value when it opens.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click, فرمت1ToolStripMenuItem1.Click
        SplashScreen1.noe = 7
        SplashScreen1.ShowDialog()
    End Sub

End Class
