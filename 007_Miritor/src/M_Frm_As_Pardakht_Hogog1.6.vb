' Builds a printable list of salary payments per employee, with their bank account numbers, for
' one payment record in the chosen year and month, and shows it as a Crystal report. printNorvavex
' reads the payroll lines and their header rows and looks up each employee's current account. It
' fills the list_hogog_bang table of a DataSet1, then sets the signatory, cheque and heading
' parameters and opens the shared report form modally. Every query is limited by the set_data
' organisation codes. The t1, t6, c1, t8, t11 and t12 controls must hold values before the method
' runs.
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    Private Sub printNorvavex()
        Dim dt10 As New DataTable

        dt10 = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        Dim name_bank As String = ""
        If dt10.Rows.Count > 0 Then
            ' Only the first matching row is used, so if several active bank entries match, the
            ' database's row order decides which name is taken.
            name_bank = Trim(dt10.Rows(0).Item(0).ToString)
        End If

        Dim dt As DataTable
        ' The name column is name_p and family_p joined by a space, each read by a subquery that
        ' matches code_p, code_a and code_dy. mablag_k is the sum of the seven payment columns,
        ' for example 5,000,000 overtime plus 1,000,000 mission pay gives 6,000,000. The month
        ' filter is SelectedIndex + 1, so the first combo entry means month 1.
        dt = objDbfunctions.FunQry("SELECT     a.code_p, (select  name_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) + ' ' + (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as name, (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as  family_p, ''code_h,'' name_h,0 code_g, 0code_k,0 code_m,0 code_t, a. azafekari+ a.mamoriat+ a.jime+ a.eidi+ a.mabalg_joze+a.payanKar+a.refahi as mablag_k,0 code_t2, (select   code_mali from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as  code_mali FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code  where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " '" & " and   b.mah='" & Val(c1.SelectedIndex + 1) & " '" & " and  b.salmali='" & set_data.id_salmali & " '" & "       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)

        ' When no payroll line matches, nothing is shown and no message appears.
        If dt.Rows.Count < 1 Then
        Else
            Dim data1 As New DataSet1

            For k As Integer = 0 To dt.Rows.Count - 1
                Dim shcheckhobe As String = ""
                Dim mab As Long = 0
                Dim dtcheckhobe As New DataTable

                ' Val returns a Double, and assigning it to a Long rounds it.
                mab = Val(dt.Rows(k).Item("mablag_k").ToString)

                ' The account chosen is the personal account with the latest tarikh_ejra on or
                ' before the first day of the selected month, built as year/month/01 from t6 and
                ' c1. Entries dated later in the month are ignored.
                dtcheckhobe = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt.Rows(k).Item(0).ToString) & "' and tarikh_ejra <='" & (Trim((t6).Text).Replace("'", "''") & "/" & DateFunction.set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt.Rows(k).Item(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Trim((t6).Text).Replace("'", "''") & "/" & DateFunction.set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)
                If dtcheckhobe.Rows.Count > 0 Then
                    shcheckhobe = Trim(dtcheckhobe.Rows(0).Item(0).ToString)
                End If
                ' A single employee without an account stops the whole method, so no report is
                ' produced and the rows already added are dropped.
                If shcheckhobe = "" Then
                    Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If Not (shcheckhobe = "") Then
                    ' The columns are a running row number starting at 1, personnel code, full
                    ' name, account number, amount, a description naming the month, and code_mali.
                    data1.Tables("list_hogog_bang").Rows.Add(k + 1, Trim(dt.Rows(k).Item(0).ToString), Trim(dt.Rows(k).Item(1).ToString), shcheckhobe, mab, "حقوق " & ClsFunction.set_name_mah(c1.SelectedIndex + 1) & " ماه", Trim(dt.Rows(k).Item("code_mali").ToString))
                Else
                    shcheckhobe = "0"

                End If
            Next



            Dim report1 As New rep_list_hogog_bangBrisario

            ' rep_set.seting runs on the report before the data source and parameters are set.
            rep_set.seting(report1)
            report1.SetDataSource(data1)

            Dim s1, s2, s3 As String
            s1 = ("")
            s2 = ("")
            s3 = ("")
            Dim s11, s22, s33 As String
            s11 = ("")
            s22 = ("")
            s33 = ("")
            Dim d As String
            ' d is overwritten on the next line, so the signatory lookups below use
            ' set_data.date_roze.
            d = Trim((t6).Text) & "/" & DateFunction.set_mah(Val(c1.SelectedIndex) + 1).ToString & "/01"
            d = set_data.date_roze

            ' Only signatories whose date_as to date_ta range contains d qualify. If none match,
            ' the title and name parameters are sent as empty strings. The second and third
            ' lookups below follow the same rule.
            dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & d & "' and date_ta>='" & d & "' and amzakonade=N'اول'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                s1 = Trim(dt.Rows(0).Item(0).ToString)
                s11 = Trim(dt.Rows(0).Item(1).ToString)

            End If
            dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & d & "' and date_ta>='" & d & "' and amzakonade=N'دوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                s2 = Trim(dt.Rows(0).Item(0).ToString)
                s22 = Trim(dt.Rows(0).Item(1).ToString)
            End If

            dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & d & "' and date_ta>='" & d & "' and amzakonade=N'سوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                s3 = Trim(dt.Rows(0).Item(0).ToString)
                s33 = Trim(dt.Rows(0).Item(1).ToString)
            End If
            report1.SetParameterValue("samat1", s1)
            report1.SetParameterValue("name1", s11)
            report1.SetParameterValue("samat2", s2)
            report1.SetParameterValue("name2", s22)
            report1.SetParameterValue("samat3", s3)
            report1.SetParameterValue("name3", s33)

            report1.SetParameterValue("list", "لیست حقوق")
            ' Both Latin and Arabic commas are removed before Val, so "1,250,000" becomes 1250000.
            ' Val stops at the first character that is not numeric.
            report1.SetParameterValue("mab", Val(t8.Text.Replace(",", "").Replace("،", "")))

            report1.SetParameterValue("shchekad", Trim(t11.Text))
            ' t12 is read as yyyy/mm/dd and rearranged to dd/mm/yyyy, so "1402/05/17" prints as
            ' "17/05/1402". The text needs at least ten characters for these Substring calls.
            report1.SetParameterValue("datechek", Trim(t12.Text).Substring(8, 2) & "/" & Trim(t12.Text).Substring(5, 2) & "/" & Trim(t12.Text).Substring(0, 4))
            report1.SetParameterValue("sal", Trim(t6.Text))
            report1.SetParameterValue("pay", Trim(t1.Text))
            report1.SetParameterValue("mah", Trim(DateFunction.set_name_mah(c1.SelectedIndex + 1).ToString))

            report1.SetParameterValue("shercat", Trim(set_data.name_shercat))
            ' The print date is the year, month and day of dRemoteDate passed through
            ' MiladiToShamsi.tabdil, not the selected payroll month.
            report1.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
            Form_gozaresh.CrystalReportViewer1.ReportSource = report1
            Form_gozaresh.ShowDialog()
            ' The viewer on the shared Form_gozaresh is cleared before the report is closed and
            ' disposed, so it no longer points to a disposed report the next time the form opens.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report1.Close()
            report1.Dispose()
        End If

    End Sub

End Class
