' Builds a Crystal Reports deposit slip for one check row of dt_show_print and prints it three
' times, or previews it once. It reads form-level state that must already be loaded: dt_bank,
' dt_adress, dt_show_print, the codes code_a, code_sh, code_b, code_da and code_dy, and the
' textboxes t1 and t2. Header fields come from the bank and address tables. The check itself fills
' slot 1 of the report, and the income items for the given bank-account codes fill slot 2 onward.
' Slots left over are blanked up to a limit set by the print format.
Option Compare Text
Imports DevComponents.DotNetBar
Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

#Region "chap taki"


    ''' <summary>
    ''' r is 1-based and is read as row r - 1 of dt_show_print. The five code_*_bankr values choose
    ''' which account's income items are listed. When taki is True the report is shown instead of
    ''' printed.
    ''' </summary>
    Private Sub print_form_badoncharchob_takimeli(ByVal format_chap_chek As Integer, _
                                                  ByVal code_g_bankr As Integer, _
                                   ByVal code_k_bankr As Integer, ByVal code_m_bankr As Integer, ByVal code_t_bankr As Integer, _
                                   ByVal code_t2_bankr As Integer, Optional ByVal taki As Boolean = False, Optional ByVal r As Integer = 1)


        Dim i1 As Integer = 1
        ' Each of the three passes rebuilds the report and runs the queries again, then sends one
        ' printed copy.
        For i1 = 1 To 3

            Dim myRpt As New vosol_chek_meli_badonsarbarg_taki
            rep_set.seting(myRpt)
            myRpt.SetParameterValue("name_sh", Trim(dt_bank.Rows(0).Item("name").ToString))
            ' Only the first 10 characters of t2.Text are used as the slip date.
            myRpt.SetParameterValue("date_barge", Trim(Mid(t2.Text, 1, 10)))
            myRpt.SetParameterValue("shomare_hasab", Trim(dt_bank.Rows(0).Item("shomare_hesab").ToString))
            myRpt.SetParameterValue("name_hasab", Trim(dt_bank.Rows(0).Item("name_hesab").ToString))
            myRpt.SetParameterValue("telphon", Trim(dt_adress.Rows(0).Item(1).ToString))
            myRpt.SetParameterValue("adress", Trim(dt_adress.Rows(0).Item(0).ToString))


            Dim dtbadonsarbarg As New DataTable
            ' Collects the distinct bank-account code combinations stored for this check. More
            ' than one combination means the check is split across accounts.
            dtbadonsarbarg = objDbfunctions.FunQry(" select DISTINCT code_g_bankr, code_k_bankr, code_m_bankr, code_t_bankr, code_t2_bankr from  nagde_vagozari_bank " & _
                                          " where  id='" & CDec(dt_show_print.Rows(r - 1).Item("id").ToString) & "' and salmali=" & id_salmali & "  and code='" & Val(t1.Text) & "' " & _
                                            " and code_a='" & code_a & "' " & _
                                           " and code_sh='" & code_sh & "' " & _
                                           "and code_b='" & code_b & "' " & _
                                           "and code_da='" & code_da & "' " & _
                                           "and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' With several account combinations the slip gets the "part of one" wording. Otherwise
            ' it gets the plain "one" wording.
            If dtbadonsarbarg.Rows.Count > 1 Then
                myRpt.SetParameterValue("tadavagh", "قسمتی از یک")
            Else : myRpt.SetParameterValue("tadavagh", "یک")
            End If

            myRpt.SetParameterValue("name_sh_payin", Trim(dt_bank.Rows(0).Item("name").ToString))

            Dim dt2 As New DataTable
            dt2 = objDbfunctions.FunQry("select shomare_parvand from  daryaft2  where id='" & CDec(dt_show_print.Rows(r - 1).Item("id").ToString) & "' and salmali=" & id_salmali & "  and code_a='" & code_a & "' " & _
                                           " and code_sh='" & code_sh & "' " & _
                                           "and code_b='" & code_b & "' " & _
                                           "and code_da='" & code_da & "' " & _
                                           "and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' A non-blank file number is shown behind the registered-plate label, and a blank one
            ' gives an empty field. When no daryaft2 row matches, "palak" is not set in this pass.
            If dt2.Rows.Count > 0 Then
                If Trim(dt2.Rows(0).Item(0).ToString) <> "" Then
                    myRpt.SetParameterValue("palak", "پلاک ثبتی : " & Trim(dt2.Rows(0).Item(0).ToString))
                Else : myRpt.SetParameterValue("palak", "")
                End If
            End If


            ' The check's own date, number, account, bank, amount and name go into slot 1. Any
            ' exception here is swallowed, and the rest of this block is skipped.
            Try

                myRpt.SetParameterValue("date" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("date_chek").ToString))
                myRpt.SetParameterValue("sh_chek" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("sh_chek").ToString))
                myRpt.SetParameterValue("sh_hasab" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("sh_jari").ToString))
                myRpt.SetParameterValue("name_bank" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("name_bank_shobe").ToString))
                myRpt.SetParameterValue("mab" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("mablag_chek").ToString))
                myRpt.SetParameterValue("namevabaste", Trim(dt_show_print.Rows(r - 1).Item("namevabaste").ToString))
                myRpt.SetParameterValue("mabh", mablaghorofi(Trim(dt_show_print.Rows(r - 1).Item("mablag_chek").ToString)))

            Catch ex As Exception
            End Try


            Dim dt_taki As New DataTable
            ' Income-item rows are filtered by the five bank-account codes passed in, as well as
            ' by the record, fiscal year and form codes. CDec(t1.Text) is evaluated outside any
            ' Try.
            dt_taki = objDbfunctions.FunQry("SELECT        code_h_daramd, name_h_daramad, mablag_chek    FROM            nagde_vagozari_bank_show " & _
                                      " where  id='" & CDec(dt_show_print.Rows(r - 1).Item("id").ToString) & "' and  salmali=" & id_salmali & "  and code='" & CDec(t1.Text) & "'" & _
                                      " and code_g_bankr='" & code_g_bankr & "'" & _
                                            " and code_k_bankr='" & code_k_bankr & "'" & _
                                           " and code_m_bankr='" & code_m_bankr & "'" & _
                                           " and code_t_bankr='" & code_t_bankr & "'" & _
                                           " and code_t2_bankr='" & code_t2_bankr & "' " & _
                                              " and code_a='" & code_a & "' " & _
                                           " and code_sh='" & code_sh & "' " & _
                                           "and code_b='" & code_b & "' " & _
                                           "and code_da='" & code_da & "' " & _
                                           "and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt_taki.Rows.Count > 0 Then

                Try
                    ' Item i goes into slot i + 2, so three items fill slots 2, 3 and 4. A
                    ' conversion error stops filling the remaining items.
                    For i As Integer = 0 To dt_taki.Rows.Count - 1 Step 1

                        myRpt.SetParameterValue("sh_chek" & (i + 2).ToString, Trim(dt_taki.Rows(i).Item("code_h_daramd").ToString))
                        myRpt.SetParameterValue("mab" & (i + 2).ToString, CDec(dt_taki.Rows(i).Item("mablag_chek").ToString))
                        myRpt.SetParameterValue("name_bank" & (i + 2).ToString, Trim(dt_taki.Rows(i).Item("name_h_daramad").ToString))
                    Next
                Catch ex As Exception

                End Try

            End If


            ' n is 6, or 5 when format_chap_chek is 3. Blanking starts at the first unused slot,
            ' count + 2. For example, with 2 items and n = 6, k runs from 2 to 6, so slots 4
            ' through 8 get empty text and a zero amount. With n or more items nothing is blanked.
            Dim n As Integer = 6
            If format_chap_chek = 3 Then n = 5
            If dt_taki.Rows.Count < n Then
                For k As Integer = 0 + dt_taki.Rows.Count To n Step 1
                    Try
                        myRpt.SetParameterValue("sh_chek" & (k + 2).ToString, "")
                        myRpt.SetParameterValue("mab" & (k + 2).ToString, 0)
                        myRpt.SetParameterValue("name_bank" & (k + 2).ToString, "")

                    Catch ex As Exception

                    End Try
                Next
            End If

            ' Preview mode shows the first copy modally in Form_gozaresh, releases the report and
            ' leaves. The other two passes never run.
            If taki = True Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = myRpt
                Form_gozaresh.ShowDialog()
                myRpt.Close()
                myRpt.Dispose()
                Exit Sub
            End If

            Try
                ' Prints one collated copy of pages 1 to 1000 on the report's printer. A print
                ' failure is shown in a message box, and the loop still moves on to the next copy.
                myRpt.PrintToPrinter(1, True, 1, 1000)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

            ' The report is closed and disposed on every pass, so each copy uses its own report
            ' object.
            myRpt.Close()
            myRpt.Dispose()
            myRpt = Nothing
        Next

    End Sub

#End Region


End Class
