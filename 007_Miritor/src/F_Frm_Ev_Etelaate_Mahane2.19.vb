' Lets a user pull one month's work figures for staff from an Excel sheet into the rows already
' shown in DataGridView1. The import button first checks that an employment code, a year and a
' month are given, that the month's salary has not already been saved, and that no other user has
' the same record open. It then has the user pick an Excel file and shows SplashScreen1 modally.
' ImportExcellData reads that file through OLE DB and writes matched values into the grid, passing
' each changed cell to sabt2. A second button exports a blank Excel template whose column
' positions match the ones the Sheet1 import reads.
Imports System.Data
Imports System.Data.OleDb
Imports fensaro.modPublic
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' The whole import is ignored while ToolStripButton5 is disabled.
        If ToolStripButton5.Enabled = False Then
            Exit Sub
        End If

        If Val(t1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(t3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Looks for a saved (sabt='1') salary run for this employment code in year t3 and month
        ' c1.SelectedIndex + 1, so the first list item is month 1, all within the current set_data
        ' scope codes.
        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_estakhdam='" & Val(t1.Text) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  sabt='1' and ((sal_jari='" & Val(t3.Text) & "' and mah_jari='" & Val(c1.SelectedIndex + 1).ToString & "')) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' A saved run blocks the import unless set_data.BSH is True.
        If dt.Rows.Count > 0 And Fensaro.set_data.BSH = False Then
            Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Records in FrmFlagShow are keyed by the form name and a code built as
        ' "employment/year/month" (for example 12/1402/3). A row held by any user other than the
        ' current one blocks the import and shows that user's name.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & CStr(Val(t1.Text)) & "/" & CStr(Val(t3.Text)) & "/" & Trim(c1.SelectedIndex + 1).ToString & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " + Trim(dt.Rows(0)("NameKarbar").ToString) + " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        Try
            OpenFileDialog1.FileName = ""
        Catch ex As Exception

        End Try


        With OpenFileDialog1
            .Filter = "Microsoft Excel(*.xls,*.xlsx)| *.xls;*.xlsx; "
            .FilterIndex = 1
        End With

        ' FileInfo is built from the chosen path, and mode 33 is set on SplashScreen1 before it is
        ' shown modally. Cancelling the dialog skips both.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim Fi As New System.IO.FileInfo(OpenFileDialog1.FileName)

            SplashScreen1.noe = 33
            SplashScreen1.ShowDialog()

        End If

    End Sub
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim dt As New DataTable

        ' A one-row query serves as the template. Column positions matter: ImportExcellData reads
        ' Sheet1 by ordinal, with 3 for normal work, 4 for hourly overtime, 5 for entitled leave,
        ' 7 for hourly night work, 8 for hourly holiday work, 9 for daily shifts and 10 for the
        ' food amount. The codemelli column is the key it matches on.
        dt = objDbfunctions.FunQry("select 1 as [ردیف] , '' as codemelli ,'' as [نام و نام خانوادگی ], '' as [کارکرد عادی], '' as [اضافه کاری- ساعتی],'' as [مرخصی استحقاقی], '' as [مرخصی استعلاجی]  ,'' as [شب کاری-ساعتی] ,'' as [تعطیل کاری ساعتی] ,'' as [شیفت کاری روزانه],'' as [مبلغ غذا] ,'' as [ماموریت روزانه],'' as [ماموریت شبانه ]  ", ClsFunction.DataType.DataTable)
        ClsFunction.ExportToExcelDt(dt, "")
    End Sub

    Public Sub ImportExcellData()


        Dim Row As Integer = 1
        If set_narmafzar.NoeMali <> 3 Then

            Row = 1
        End If
        ' The provider string is ".xlsx" aware: Excel 12.0 Xml for .xlsx files and Excel 8.0
        ' otherwise. IMEX=1 makes mixed columns read as text, and HDR=YES takes the first row as
        ' column names.
        Dim ExcellConnectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + OpenFileDialog1.FileName + "; Extended Properties='" + If(OpenFileDialog1.FileName.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase), "Excel 12.0 Xml", "Excel 8.0") + "; IMEX=1; HDR=YES'"


        Dim dt4 As New DataTable
        Dim dt5 As New DataTable
        ' The template layout (Sheet1) is tried first. A failed read is swallowed and simply
        ' leaves dt4 empty.
        Dim da As OleDbDataAdapter = New OleDbDataAdapter("Select * From [Sheet1$]", ExcellConnectionString)
        Try
            da.Fill(dt4)
        Catch ex As Exception

        End Try

        ' Only when Sheet1 gives no rows is the second layout, the sheet named کارکرد ماهانه, read
        ' into dt5. If that is empty too, the import stops.
        If dt4.Rows.Count < 1 Then

            Dim da2 As OleDbDataAdapter = New OleDbDataAdapter("Select * From [کارکرد ماهانه$]", ExcellConnectionString)
            Try

                da2.Fill(dt5)
            Catch ex As Exception

            End Try

            If dt5.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا فایل اکسل مناسب را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

        End If


        If DataGridView1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فرم خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim Dt22 As New DataTable
        Try

            ' Sheet1 path. Grid rows start at index 1, so row 0 is never filled. Each row's cell 9
            ' (code_p) is looked up in p_etlate_persnel, and its code_mali is matched against the
            ' sheet's codemelli column.
            If dt4.Rows.Count > 0 Then


                For k As Integer = 1 To DataGridView1.Rows.Count - 1

                    code_p = Trim(DataGridView1.Rows(k).Cells(9).Value.ToString)

                    Dt22 = objDbfunctions.FunQry("select code_mali  from p_etlate_persnel where code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' and code_p='" + Replace(code_p, "'", "''") + "'   ", ClsFunction.DataType.DataTable)
                    If Dt22.Rows.Count > 0 Then


                        Dim dt7 As New DataTable
                        ' dt7 refers to the same table as dt4, so this RowFilter is reset and
                        ' replaced on dt4's own view for every grid row.
                        dt7 = dt4
                        dt7.DefaultView.RowFilter = ""
                        dt7.DefaultView.RowFilter = " codemelli='" + Dt22.Rows(0)(0).ToString.Trim + "' "
                        If dt7.DefaultView.Count > 0 Then
                            Try


                                ' Columns from index 14 onward are matched by header text. Each
                                ' value written is passed with its row and column to sabt2. An
                                ' exception skips the rest of this row's columns without stopping
                                ' the other rows.
                                For J As Integer = 14 To DataGridView1.Columns.Count - 1

                                    If DataGridView1.Columns(J).HeaderText = "عادی _ روز" Then
                                        ' kasr is the sheet's normal-work figure minus grid cell
                                        ' 13. For example, 30 and 4 write 26 and leave cell 13 as
                                        ' it is. For 3 and 4, kasr is -1, so cell 13 is zeroed and
                                        ' the raw 3 is written instead.
                                        Dim kasr As Integer = Val(dt7.DefaultView(0)(3).ToString) - Val(DataGridView1.Rows(k).Cells(13).Value.ToString)
                                        If kasr > 0 Then

                                            DataGridView1.Rows(k).Cells(J).Value = kasr
                                        Else

                                            DataGridView1.Rows(k).Cells(13).Value = 0

                                            DataGridView1.Rows(k).Cells(J).Value = Val(dt7.DefaultView(0)(3).ToString)
                                        End If
                                        sabt2(k, J)

                                    End If


                                    If DataGridView1.Columns(J).HeaderText = "اضافه کاری _ ساعت" Then

                                        DataGridView1.Rows(k).Cells(J).Value = Val(dt7.DefaultView(0)(4).ToString)
                                        sabt2(k, J)

                                    End If
                                    ' Leave days are not imported when set_data.name_shercat
                                    ' equals one specific value.
                                    If DataGridView1.Columns(J).HeaderText = "مرخصی استحقاقی _ روز" And Fensaro.set_data.name_shercat <> "شهرداری ملکان" Then

                                        DataGridView1.Rows(k).Cells(J).Value = Val(dt7.DefaultView(0)(5).ToString)
                                        sabt2(k, J)

                                    End If


                                    If DataGridView1.Columns(J).HeaderText = "کارکرد شب کاری _ ساعت" Or DataGridView1.Columns(J).HeaderText = "شب کاری _ ساعت" Then

                                        DataGridView1.Rows(k).Cells(J).Value = Val(dt7.DefaultView(0)(7).ToString)
                                        sabt2(k, J)

                                    End If

                                    If DataGridView1.Columns(J).HeaderText = "جمعه کاری _ روز" Then

                                        ' Hours are turned into days by dividing by 7.33 and
                                        ' rounding to two places. For example, 22 hours gives 3.
                                        DataGridView1.Rows(k).Cells(J).Value = Math.Round(Val(dt7.DefaultView(0)(8).ToString) / 7.33, 2)
                                        sabt2(k, J)

                                    End If
                                    If DataGridView1.Columns(J).HeaderText = "جمعه کاری _ ساعت" Then

                                        DataGridView1.Rows(k).Cells(J).Value = Val(dt7.DefaultView(0)(8).ToString)
                                        sabt2(k, J)

                                    End If

                                    If DataGridView1.Columns(J).HeaderText = "شیفت کاری _ روز" Then

                                        DataGridView1.Rows(k).Cells(J).Value = Val(dt7.DefaultView(0)(9).ToString)
                                        sabt2(k, J)
                                    End If

                                    If DataGridView1.Columns(J).HeaderText = "پول غذا و بن کارمندی" Then

                                        DataGridView1.Rows(k).Cells(J).Value = Val(dt7.DefaultView(0)(10).ToString)
                                        sabt2(k, J)
                                    End If


                                Next
                            Catch ex As Exception

                            End Try

                        End If
                    End If


                Next

                Pmsgbox.ShowMessage(1, "بارگذاری انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            ' Second-sheet path. Rows are matched on the provider's column name f2 against
            ' code_mali, with the same k-from-1 loop and lookup as above.
            If dt5.Rows.Count > 0 Then


                For k As Integer = 1 To DataGridView1.Rows.Count - 1

                    code_p = Trim(DataGridView1.Rows(k).Cells(9).Value.ToString)

                    Dt22 = objDbfunctions.FunQry("select code_mali  from p_etlate_persnel where code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' and code_p='" + Replace(code_p, "'", "''") + "'   ", ClsFunction.DataType.DataTable)
                    If Dt22.Rows.Count > 0 Then


                        Dim dt7 As New DataTable
                        dt7 = dt5
                        dt7.DefaultView.RowFilter = ""
                        dt7.DefaultView.RowFilter = " f2='" + Dt22.Rows(0)(0).ToString.Trim + "' "
                        If dt7.DefaultView.Count > 0 Then
                            ' hour and minut start at 0 for each grid row. The overtime columns
                            ' below receive whatever these hold when they are reached, and they
                            ' are set only when the normal-day column is handled in the same pass.
                            ' An overtime column visited before it therefore gets 0.
                            Dim hour As Integer = 0
                            Dim minut As Integer = 0
                            Try

                                For J As Integer = 14 To DataGridView1.Columns.Count - 1

                                    If DataGridView1.Columns(J).HeaderText = "اضافه کاری _ ساعت" Then
                                        DataGridView1.Rows(k).Cells(J).Value = hour
                                        sabt2(k, J)

                                    End If

                                    If DataGridView1.Columns(J).HeaderText = "اضافه کاری _ دقیقه" Then
                                        DataGridView1.Rows(k).Cells(J).Value = minut
                                        sabt2(k, J)

                                    End If


                                    If DataGridView1.Columns(J).HeaderText = "عادی _ روز" Then


                                        Dim saat As Double = 0

                                        ' Sheet column 5 holds time as "hours:minutes". Characters
                                        ' before the first colon build saat_str, and the non-colon
                                        ' characters after it build minut_str.
                                        Dim st As String = dt7.DefaultView(0)(5).ToString
                                        Dim saat_str As String = ""

                                        Dim minut_str As String = ""
                                        If st.Length > 0 Then
                                            Dim eof As Boolean = False
                                            For i As Integer = 0 To st.Length - 1


                                                If st.Chars(i) = ":" Then
                                                    eof = True
                                                End If
                                                If eof = False Then
                                                    saat_str &= st.Chars(i)
                                                ElseIf st.Chars(i) <> ":" Then
                                                    minut_str &= st.Chars(i)

                                                End If
                                            Next

                                        End If
                                        ' For example, "200:30" gives 200 + 30/60 = 200.5 hours. A
                                        ' blank or zero time leaves the row's normal-day cell
                                        ' untouched.
                                        saat = CDbl(Val(saat_str)) + Val(minut_str) / 60

                                        If saat > 0 Then
                                            ' Days are hours / 8 rounded to two places, compared
                                            ' with grid cell 12 as the limit. Any excess days
                                            ' become overtime. For example, 196:00 against a limit
                                            ' of 22 gives 24.5 days, so hour = (24.5 - 22) * 8 =
                                            ' 20 and minut = 0.
                                            If Math.Round(saat / 8, 2) > Val(DataGridView1.Rows(k).Cells(12).Value.ToString) Then
                                                hour = (Int((Math.Round(saat / 8, 2) - Val(DataGridView1.Rows(k).Cells(12).Value.ToString)) * 8))
                                                ' A fractional hour is kept as hundredths and then
                                                ' turned into minutes. For example, 177:00 is 22.12
                                                ' days against 22, which is 0.96 hours, so hour = 0
                                                ' and minut = Int(96 * 60 / 100) = 57.
                                                If ((Math.Round(saat / 8, 2) - Val(DataGridView1.Rows(k).Cells(12).Value.ToString)) * 8) - Int((Math.Round(saat / 8, 2) - Val(DataGridView1.Rows(k).Cells(12).Value.ToString)) * 8) > 0 Then
                                                    minut = (Int(Math.Round(((Math.Round(saat / 8, 2) - Val(DataGridView1.Rows(k).Cells(12).Value.ToString)) * 8) - Int((Math.Round(saat / 8, 2) - Val(DataGridView1.Rows(k).Cells(12).Value.ToString)) * 8), 2) * 100))
                                                    minut = (Int(minut * 60 / 100))
                                                End If

                                                ' The days cell is capped at cell 12 when there is
                                                ' excess, and otherwise gets the computed days. In
                                                ' both cases cell 13 is zeroed and both cells go to
                                                ' sabt2.
                                                DataGridView1.Rows(k).Cells(J).Value = (Val(DataGridView1.Rows(k).Cells(12).Value.ToString))

                                                DataGridView1.Rows(k).Cells(13).Value = 0
                                            Else

                                                DataGridView1.Rows(k).Cells(J).Value = Math.Round(saat / 8, 2)
                                                DataGridView1.Rows(k).Cells(13).Value = 0
                                            End If
                                            sabt2(k, J)
                                            sabt2(k, 13)

                                        End If

                                    End If


                                Next
                            Catch ex As Exception

                            End Try

                        End If
                    End If


                Next
                Pmsgbox.ShowMessage(1, "بارگذاری انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextboxX_fensaro2_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro2.TextChanged
        ' Commas are removed before the numeric check, so text that is already grouped still
        ' passes. Anything non-numeric is left as typed.
        If Not IsNumeric(Replace(TextboxX_fensaro2.Text, ",", "")) Then Exit Sub
        ' The value is regrouped with thousands separators, so 1234567 becomes 1,234,567. The
        ' format has no decimal places, so fractions are rounded away, and 0 formats to an empty
        ' string. The caret then moves to the end.
        TextboxX_fensaro2.Text = Format(CDec(Replace(TextboxX_fensaro2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro2.SelectionStart = Len(TextboxX_fensaro2.Text)
    End Sub
End Class
