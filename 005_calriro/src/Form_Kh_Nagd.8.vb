' Fills cheque deposit report templates from the rows already loaded in dt_show_print, then prints
' them or shows one in a preview dialog. Rows are taken in groups of six, with one slip per group.
' The bank account for each slip is looked up from the first row of its group, while the sh_mali
' value, form date and address come from shared form state. Each slip is built on four report
' objects with the same parameter set, so a parameter added to one template has to be set on the
' others in the same way. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports Fensaro
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports calriro.SHAMSI_DATE


Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints or previews slips for every row of dt_show_print, in batches of up to six. With taki
    ''' False, reports 1 to 3 of each batch go straight to the printer. With taki True, the Babat
    ''' text is filled and one report per batch is shown in Form_gozaresh. It reads the form members
    ''' id_shercat, t2, dt_adress, noeprinttaki and set_data, and it replaces the shared dt_bank on
    ''' every batch.
    ''' </summary>
    Private Sub print_form2(Optional ByVal taki As Boolean = False)
        Dim melicode As String = ""
        Dim dt_melish As New DataTable
        ' Single quotes are doubled so that id_shercat stays inside the SQL string literal. If no
        ' row matches, melicode stays empty and every report gets "" as codemeli.
        dt_melish = objDbfunctions.FunQry_sys("select sh_mali from  shercat where id='" & Replace(id_shercat, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt_melish.Rows.Count > 0 Then
            melicode = dt_melish.Rows(0).Item(0).ToString.Trim
        End If
        ' count is the 1-based row number that starts the current batch and moves on by 6 per
        ' slip. With 14 rows, slips start at rows 1, 7 and 13.
        Dim count As Integer = 1
        Dim tedad_satr As Integer = dt_show_print.Rows.Count
        Dim tedad_barg As Integer
        While count <= tedad_satr
            ' One bank account is chosen for the whole slip, from the bank code columns of the
            ' batch's first row (index count - 1). Val turns a blank or non-numeric code into 0,
            ' and only accounts whose format_chap_chek is not '0' match. The lines below read
            ' dt_bank.Rows(0), so this query has to return at least one row.
            dt_bank = objDbfunctions.FunQry("SELECT     shomare_hesab, name_hesab, adress, tel, noe_hasab, format_chap_chek, chek, fax, code_b, code_shobe, code_sh, name, name_b,ShSheba FROM  moshakhasat_bank_show  where salmali=" & Val(set_data.id_salmali) & " and code_g=" & Val(dt_show_print.Rows(count - 1).Item("code_g_bankr").ToString) & " and code_k=" & Val(dt_show_print.Rows(count - 1).Item("code_k_bankr").ToString) & " and code_m=" & Val(dt_show_print.Rows(count - 1).Item("code_m_bankr").ToString) & " and code_t=" & Val(dt_show_print.Rows(count - 1).Item("code_t_bankr").ToString) & " and code_t2=" & Val(dt_show_print.Rows(count - 1).Item("code_t2_bankr").ToString) & " and format_chap_chek<>'0'  and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and Expr1='" & Replace(set_data.code_sh, "'", "''") & "' and Expr2='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
            ' Each batch gets new report objects, so no slot value from the previous batch is
            ' present on them.
            Dim report_chek_melat1 As New vosol_chek_melat1_2
            Dim report_chek_melat2 As New vosol_chek_melat2_2
            Dim report_chek_melat3 As New vosol_chek_melat3_3
            Dim report_chek_melat6 As New vosol_chek_melat6
            ' seting is applied to every report before any of its parameters is set.
            seting(report_chek_melat1)
            seting(report_chek_melat2)
            seting(report_chek_melat3)
            seting(report_chek_melat6)
            Dim Babat, Babat2 As String
            ' Babat is built only in preview mode. It always comes from row 0 of dt_show_print,
            ' not from the current batch, so every slip previewed in one call shows the same text.
            ' Each part is added only when its field is not blank after trimming.
            If taki Then
                Babat = ""
                ' Babat puts each part on its own line, and it is used by report 1.
                If dt_show_print.Rows(0).Item("SharhChek").ToString.Trim <> "" Then
                    Babat = "بابت : " & dt_show_print.Rows(0).Item("SharhChek").ToString.Trim
                End If
                If dt_show_print.Rows(0).Item("namevabaste").ToString.Trim <> "" Then
                    Babat = Babat & Environment.NewLine & " نام شخص : " & dt_show_print.Rows(0).Item("namevabaste").ToString.Trim
                End If
                If dt_show_print.Rows(0).Item("address").ToString.Trim <> "" Then
                    Babat = Babat & Environment.NewLine & " آدرس : " & dt_show_print.Rows(0).Item("address").ToString.Trim
                End If
                If dt_show_print.Rows(0).Item("tel").ToString.Trim <> "" Then
                    Babat = Babat & Environment.NewLine & " تلفن : " & dt_show_print.Rows(0).Item("tel").ToString.Trim
                End If

                ' Babat2 holds the same parts as Babat joined on one line, and it is used by
                ' report 6.
                Babat2 = ""
                If dt_show_print.Rows(0).Item("SharhChek").ToString.Trim <> "" Then
                    Babat2 = "بابت : " & dt_show_print.Rows(0).Item("SharhChek").ToString.Trim
                End If
                If dt_show_print.Rows(0).Item("namevabaste").ToString.Trim <> "" Then
                    Babat2 = Babat2 & " نام شخص : " & dt_show_print.Rows(0).Item("namevabaste").ToString.Trim
                End If
                If dt_show_print.Rows(0).Item("address").ToString.Trim <> "" Then
                    Babat2 = Babat2 & " آدرس : " & dt_show_print.Rows(0).Item("address").ToString.Trim
                End If
                If dt_show_print.Rows(0).Item("tel").ToString.Trim <> "" Then
                    Babat2 = Babat2 & " تلفن : " & dt_show_print.Rows(0).Item("tel").ToString.Trim
                End If


                report_chek_melat6.SetParameterValue("Babat", Babat2)
                report_chek_melat1.SetParameterValue("Babat", Babat)
            Else
                ' In print mode Babat is cleared on reports 1 and 6. Reports 2 and 3 get no Babat
                ' parameter here.
                report_chek_melat1.SetParameterValue("Babat", "")
                report_chek_melat6.SetParameterValue("Babat", "")
            End If
            ' The header values below are the same for reports 1, 2 and 3.
            report_chek_melat1.SetParameterValue("codemeli", melicode)
            report_chek_melat1.SetParameterValue("name_sh", Trim(dt_bank.Rows(0).Item("name").ToString))
            report_chek_melat1.SetParameterValue("date_barge", "تاریخ " & Trim(t2.Text))
            report_chek_melat1.SetParameterValue("shomare_hasab", "شماره حساب / شبا " & Trim(dt_bank.Rows(0).Item("shomare_hesab").ToString) & " نام صاحب حساب " & Trim(dt_bank.Rows(0).Item("name_hesab").ToString))
            ' dt_adress is read at row 0, columns 0 and 1, so it must already hold a row with at
            ' least two columns when this method runs.
            report_chek_melat1.SetParameterValue("telphon", "نشانی صاحب حساب : " & Trim(dt_adress.Rows(0).Item(0).ToString) & " تلفن : " & Trim(dt_adress.Rows(0).Item(1).ToString))

            '--------
            report_chek_melat2.SetParameterValue("codemeli", melicode)
            report_chek_melat2.SetParameterValue("name_sh", Trim(dt_bank.Rows(0).Item("name").ToString))
            report_chek_melat2.SetParameterValue("date_barge", "تاریخ " & Trim(t2.Text))
            report_chek_melat2.SetParameterValue("shomare_hasab", "شماره حساب / شبا " & Trim(dt_bank.Rows(0).Item("shomare_hesab").ToString) & " نام صاحب حساب " & Trim(dt_bank.Rows(0).Item("name_hesab").ToString))
            report_chek_melat2.SetParameterValue("telphon", "نشانی صاحب حساب : " & Trim(dt_adress.Rows(0).Item(0).ToString) & " تلفن : " & Trim(dt_adress.Rows(0).Item(1).ToString))
            '-------

            report_chek_melat3.SetParameterValue("codemeli", melicode)
            report_chek_melat3.SetParameterValue("name_sh", Trim(dt_bank.Rows(0).Item("name").ToString))
            report_chek_melat3.SetParameterValue("date_barge", "تاریخ " & Trim(t2.Text))
            report_chek_melat3.SetParameterValue("shomare_hasab", "شماره حساب / شبا " & Trim(dt_bank.Rows(0).Item("shomare_hesab").ToString) & " نام صاحب حساب " & Trim(dt_bank.Rows(0).Item("name_hesab").ToString))
            report_chek_melat3.SetParameterValue("telphon", "نشانی صاحب حساب : " & Trim(dt_adress.Rows(0).Item(0).ToString) & " تلفن : " & Trim(dt_adress.Rows(0).Item(1).ToString))
            '-------

            report_chek_melat6.SetParameterValue("codemeli", melicode)
            report_chek_melat6.SetParameterValue("name_sh", Trim(dt_bank.Rows(0).Item("name").ToString))
            report_chek_melat6.SetParameterValue("date_barge", "تاریخ " & Trim(t2.Text))
            ' Unlike the other three reports, report 6 shows the account number and the ShSheba
            ' column as two separately labelled parts.
            report_chek_melat6.SetParameterValue("shomare_hasab", "شماره حساب " & Trim(dt_bank.Rows(0).Item("shomare_hesab").ToString) & "شماره شبا " & Trim(dt_bank.Rows(0).Item("ShSheba").ToString) & " نام صاحب حساب " & Trim(dt_bank.Rows(0).Item("name_hesab").ToString))
            report_chek_melat6.SetParameterValue("telphon", "نشانی صاحب حساب : " & Trim(dt_adress.Rows(0).Item(0).ToString) & " تلفن : " & Trim(dt_adress.Rows(0).Item(1).ToString))
            '------------
            Dim y, first_loop, last_loop As Integer

            ' y is the 0-based index of the batch's first row, and last_loop is one past the index
            ' of its last row. With 10 rows, count 1 gives y 0 and last_loop 6, covering rows 0 to
            ' 5. Count 7 gives 13 > 10, so last_loop is 10, covering rows 6 to 9. With 13 rows and
            ' count 7, 13 > 13 is false, so last_loop is 12 and the batch still holds six rows.
            y = count - 1
            If count + 6 > dt_show_print.Rows.Count Then
                last_loop = dt_show_print.Rows.Count
            Else
                last_loop = count + 5
            End If
            first_loop = 0
            ' Masobboghal sums the amounts of the cheques filled on this slip. Val reads each
            ' amount, so a non-numeric value adds 0.
            Dim Masobboghal As Double = 0
            ' first_loop is the slot number minus one. Each report has the numbered parameters
            ' date1 to date6, sh_chek1 and so on, and cheques fill them in row order.
            For i = y To last_loop - 1

                ' If any parameter of a cheque fails, the rest of that cheque is skipped,
                ' first_loop does not advance and its amount is not added, so the next cheque
                ' takes its slot and tedad_barg counts only the cheques that were filled.
                Try

                    report_chek_melat1.SetParameterValue("date" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("date_chek").ToString))
                    report_chek_melat1.SetParameterValue("sh_chek" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("sh_chek").ToString))

                    report_chek_melat1.SetParameterValue("sh_hasab" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("sh_jari").ToString))
                    report_chek_melat1.SetParameterValue("name_bank" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("name_bank_shobe").ToString))
                    report_chek_melat1.SetParameterValue("mab" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("mablag_chek").ToString))

                    '---------------------------
                    report_chek_melat2.SetParameterValue("date" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("date_chek").ToString))
                    report_chek_melat2.SetParameterValue("sh_chek" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("sh_chek").ToString))

                    report_chek_melat2.SetParameterValue("sh_hasab" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("sh_jari").ToString))
                    report_chek_melat2.SetParameterValue("name_bank" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("name_bank_shobe").ToString))
                    report_chek_melat2.SetParameterValue("mab" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("mablag_chek").ToString))


                    '---------------------------
                    report_chek_melat3.SetParameterValue("date" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("date_chek").ToString))
                    report_chek_melat3.SetParameterValue("sh_chek" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("sh_chek").ToString))

                    report_chek_melat3.SetParameterValue("sh_hasab" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("sh_jari").ToString))
                    report_chek_melat3.SetParameterValue("name_bank" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("name_bank_shobe").ToString))
                    report_chek_melat3.SetParameterValue("mab" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("mablag_chek").ToString))

                    '---------------------------
                    report_chek_melat6.SetParameterValue("date" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("date_chek").ToString))
                    report_chek_melat6.SetParameterValue("sh_chek" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("sh_chek").ToString))

                    report_chek_melat6.SetParameterValue("sh_hasab" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("sh_jari").ToString))
                    report_chek_melat6.SetParameterValue("name_bank" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("name_bank_shobe").ToString))
                    report_chek_melat6.SetParameterValue("mab" & (first_loop + 1).ToString, Trim(dt_show_print.Rows(i).Item("mablag_chek").ToString))


                    first_loop = first_loop + 1
                    Masobboghal = Masobboghal + Val(dt_show_print.Rows(i).Item("mablag_chek").ToString)
                Catch ex As Exception

                End Try

            Next
            ' The same total is passed through DateFunction.mablaghorofi and set as mabh on all
            ' four reports.
            report_chek_melat1.SetParameterValue("mabh", DateFunction.mablaghorofi(Trim(Masobboghal.ToString)))
            report_chek_melat2.SetParameterValue("mabh", DateFunction.mablaghorofi(Trim(Masobboghal.ToString)))
            report_chek_melat3.SetParameterValue("mabh", DateFunction.mablaghorofi(Trim(Masobboghal.ToString)))
            report_chek_melat6.SetParameterValue("mabh", DateFunction.mablaghorofi(Trim(Masobboghal.ToString)))
            ' tedad_barg is the number of real cheques on this slip. It is taken before the blank fill
            ' moves first_loop on, and it is the count shown in the tadavagh text.
            tedad_barg = first_loop

            ' When the batch has fewer than six rows, the slots after the last filled one get
            ' empty text and amount 0. last_loop - y is the batch's row count n, and the inner
            ' loop runs 6 - n times. With 4 rows, i goes from 4 to 5, so slots 5 and 6 are
            ' blanked.
            If last_loop - 1 - y < 5 Then
                For i = last_loop - y To 5
                    Try
                        report_chek_melat1.SetParameterValue("date" & (first_loop + 1).ToString, "")
                        report_chek_melat1.SetParameterValue("sh_chek" & (first_loop + 1).ToString, "")
                        report_chek_melat1.SetParameterValue("sh_hasab" & (first_loop + 1).ToString, "")
                        report_chek_melat1.SetParameterValue("name_bank" & (first_loop + 1).ToString, "")
                        report_chek_melat1.SetParameterValue("mab" & (first_loop + 1).ToString, 0)
                        '--------------
                        report_chek_melat2.SetParameterValue("date" & (first_loop + 1).ToString, "")
                        report_chek_melat2.SetParameterValue("sh_chek" & (first_loop + 1).ToString, "")
                        report_chek_melat2.SetParameterValue("sh_hasab" & (first_loop + 1).ToString, "")
                        report_chek_melat2.SetParameterValue("name_bank" & (first_loop + 1).ToString, "")
                        report_chek_melat2.SetParameterValue("mab" & (first_loop + 1).ToString, 0)
                        '---------
                        report_chek_melat3.SetParameterValue("date" & (first_loop + 1).ToString, "")
                        report_chek_melat3.SetParameterValue("sh_chek" & (first_loop + 1).ToString, "")
                        report_chek_melat3.SetParameterValue("sh_hasab" & (first_loop + 1).ToString, "")
                        report_chek_melat3.SetParameterValue("name_bank" & (first_loop + 1).ToString, "")
                        report_chek_melat3.SetParameterValue("mab" & (first_loop + 1).ToString, 0)
                        '----------
                        report_chek_melat6.SetParameterValue("date" & (first_loop + 1).ToString, "")
                        report_chek_melat6.SetParameterValue("sh_chek" & (first_loop + 1).ToString, "")
                        report_chek_melat6.SetParameterValue("sh_hasab" & (first_loop + 1).ToString, "")
                        report_chek_melat6.SetParameterValue("name_bank" & (first_loop + 1).ToString, "")
                        report_chek_melat6.SetParameterValue("mab" & (first_loop + 1).ToString, 0)

                        first_loop = first_loop + 1
                    Catch ex As Exception

                    End Try
                Next
            End If
            ' The tadavagh sentence includes tedad_barg. A failure here is ignored, and the slip
            ' is still shown or printed.
            Try
                report_chek_melat1.SetParameterValue("tadavagh", " : وجه" & tedad_barg.ToString & " برگ چک/چکهای مشروحه زیر را پس از وصول به حساب تعین شده ذیل منظور فرمائید ")
                report_chek_melat2.SetParameterValue("tadavagh", " : وجه" & tedad_barg.ToString & " برگ چک/چکهای مشروحه زیر را پس از وصول به حساب تعین شده ذیل منظور فرمائید ")
                report_chek_melat3.SetParameterValue("tadavagh", " : وجه" & tedad_barg.ToString & " برگ چک/چکهای مشروحه زیر را پس از وصول به حساب تعین شده ذیل منظور فرمائید ")
                report_chek_melat6.SetParameterValue("tadavagh", " : وجه" & tedad_barg.ToString & " برگ چک/چکهای مشروحه زیر را پس از وصول به حساب تعین شده ذیل منظور فرمائید ")

            Catch ex As Exception

            End Try
            ' Preview mode shows one report per batch as a modal dialog, so the next batch is
            ' built only after the dialog is closed.
            If taki Then
                ' A noeprinttaki of 2 selects report 6, which carries the one-line Babat2 and the
                ' separate sheba number. Any other value shows report 1.
                If noeprinttaki = 2 Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report_chek_melat6
                    Form_gozaresh.ShowDialog()
                Else
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report_chek_melat1
                    Form_gozaresh.ShowDialog()
                End If

            Else
                ' In print mode, reports 1, 2 and 3 are printed in that order and report 6 is not
                ' printed. Any print error is swallowed and the loop goes on to the next batch.
                Try
                    ' Prints one collated copy of pages 1 to 1000.
                    report_chek_melat1.PrintToPrinter(1, True, 1, 1000)
                    report_chek_melat2.PrintToPrinter(1, True, 1, 1000)
                    report_chek_melat3.PrintToPrinter(1, True, 1, 1000)
                Catch ex As Exception

                End Try
            End If


            ' The three report references are cleared before the next batch creates new report
            ' objects.
            report_chek_melat1 = Nothing
            report_chek_melat2 = Nothing
            report_chek_melat3 = Nothing

            ' Advancing by 6 matches the six slots per slip. The loop ends once count passes the
            ' row count, so an empty dt_show_print prints nothing.
            count = count + 6
        End While

    End Sub

End Class
