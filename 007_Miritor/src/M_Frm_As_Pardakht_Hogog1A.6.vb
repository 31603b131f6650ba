' Builds and shows a bank payment list for one payroll payment: it reads the payroll rows for the
' payment code in t1 and the fiscal year, finds each person's bank account, and fills the
' list_hogog_bang table of a DataSet1. That dataset feeds a Crystal report. Up to three signers
' and the cheque, amount and date fields are passed as report parameters. The report is shown
' modally in Form_gozaresh and then released.
Imports fensaro
Imports calriro
Partial Public Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form

    Private Sub printSharf()
        Dim dtab As New DataTable
        ' Only the first matching row is used; if nothing matches, name_sazmanbank stays empty.
        dtab = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim name_sazmanbank As String = ""

        If dtab.Rows.Count > 0 Then name_sazmanbank = Trim(dtab.Rows(0).Item(0).ToString())

        ' mablag_k adds up all the pay components in SQL, and the GROUP BY folds repeated view
        ' rows for the same person and amounts into one.
        dtab = objDbfunctions.FunQry("SELECT     code_p, name_p + ' ' + family_p as name, family_p, code_h, name_h, code_g, code_k, code_m, code_t, azafekari+ mamoriat+ jime+ eidi+ mabalg_joze+PayanKar+  refahi  as mablag_k, code_t2,code_mali FROM   p_As_Pardakht_Hogog_show  where     code='" & Val(t1.Text) & " ' and   salmali='" & set_data.id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    GROUP BY code_p,name_p,family_p,code_h,name_h,code_g,code_k,code_m,code_t,azafekari,mamoriat,jime,eidi,mabalg_joze,code_t2,code_mali,PayanKar ,refahi", ClsFunction.DataType.DataTable)

        ' With no payroll rows for this payment code, the method returns without a message and no
        ' report opens.
        If dtab.Rows.Count < 1 Then Exit Sub
        Dim i As Integer, sum As Long
        Dim codehesab As String
        Dim hesabBank As New DataTable
        Dim hogog As New DataSet1
        For i = 0 To dtab.Rows.Count - 1
            codehesab = ""
            sum = 0
            hesabBank = New DataTable
            ' Val reads the leading numeric part of the text, so "1500000" becomes 1500000 and
            ' text that is not a number becomes 0.
            sum = Val(dtab.Rows(i).Item("mablag_k").ToString)

            ' The cutoff is t6 & "/" & set_mah(c1.SelectedIndex + 1) & "/01", the first day of the
            ' chosen month. The subquery takes the greatest tarikh_ejra on or before that cutoff,
            ' so the account in force at that month is used. Single quotes in code_p and t6 are
            ' doubled before they go into the SQL.
            hesabBank = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dtab.Rows(i).Item(0).ToString()).Replace("'", "''") & "' and tarikh_ejra <='" & (Trim(t6.Text).Replace("'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dtab.Rows(i).Item(0).ToString()).Replace("'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Trim(t6.Text).Replace("'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)
            If hesabBank.Rows.Count > 0 Then codehesab = Trim(hesabBank.Rows(0).Item(0).ToString())
            ' The first person without an account stops the whole report, and the rows already
            ' added to hogog are not shown.
            If codehesab = "" Then
                Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            ElseIf codehesab <> "" Then
                ' Row numbers are i + 1, so the list starts at 1. The description joins the month
                ' name for c1.SelectedIndex + 1.
                hogog.Tables("list_hogog_bang").Rows.Add(i + 1, Trim(dtab.Rows(i).Item(0).ToString()), Trim(dtab.Rows(i).Item(1).ToString()), codehesab, sum, "حقوق " & ClsFunction.set_name_mah(c1.SelectedIndex + 1) & " ماه", Trim(dtab.Rows(i).Item("code_mali").ToString()))
            Else
                codehesab = "0"
            End If
        Next
        Dim rptdoc As New rep_list_hogog_bangBrisario
        ' rep_set.seting is applied to the document before the data source is attached.
        rep_set.seting(rptdoc)
        rptdoc.SetDataSource(hogog)

        Dim samat1, samat2, samat3 As String
        Dim name1, name2, name3 As String
        samat1 = ""
        samat2 = ""
        samat3 = ""
        name1 = ""
        name2 = ""
        name3 = ""
        Dim tarikh As String
        tarikh = ((Trim(t6.Text)) & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01"
        ' The signers are looked up by set_data.date_roze, which replaces the month-start value
        ' built on the line above.
        tarikh = set_data.date_roze
        ' The three signer queries differ only in the amzakonade ordinal. Each takes the first
        ' record whose date_as..date_ta range covers tarikh. If none matches, that title and name
        ' stay empty strings.
        dtab = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'اول'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            samat1 = Trim(dtab.Rows(0).Item(0).ToString())
            name1 = Trim(dtab.Rows(0).Item(1).ToString())
        End If
        dtab = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            samat2 = Trim(dtab.Rows(0).Item(0).ToString())
            name2 = Trim(dtab.Rows(0).Item(1).ToString())
        End If
        dtab = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            samat3 = Trim(dtab.Rows(0).Item(0).ToString())
            name3 = Trim(dtab.Rows(0).Item(1).ToString())
        End If

        rptdoc.SetParameterValue("samat1", samat1)
        rptdoc.SetParameterValue("name1", name1)
        rptdoc.SetParameterValue("samat2", samat2)
        rptdoc.SetParameterValue("name2", name2)
        rptdoc.SetParameterValue("samat3", samat3)
        rptdoc.SetParameterValue("name3", name3)

        rptdoc.SetParameterValue("list", "لیست حقوق")
        ' Both the Latin comma and the Arabic comma are removed before Val, so "1,250,000" becomes
        ' 1250000.
        rptdoc.SetParameterValue("mab", Val(t8.Text.Replace(",", "").Replace("،", "")))
        rptdoc.SetParameterValue("shchekad", Trim(t11.Text))
        ' t12 is read as yyyy/mm/dd and rearranged to dd/mm/yyyy, so "1402/05/09" becomes
        ' "09/05/1402". Text shorter than ten characters makes Substring throw.
        rptdoc.SetParameterValue("datechek", Trim(t12.Text).Substring(8, 2) & "/" & Trim(t12.Text).Substring(5, 2) & "/" & Trim(t12.Text).Substring(0, 4))
        rptdoc.SetParameterValue("sal", Trim(t6.Text))
        rptdoc.SetParameterValue("pay", Trim(t1.Text))
        rptdoc.SetParameterValue("mah", Trim(set_name_mah(c1.SelectedIndex + 1).ToString))
        rptdoc.SetParameterValue("shercat", Trim(set_data.name_shercat))
        ' The print date comes from dRemoteDate, converted by MiladiToShamsi.tabdil.
        rptdoc.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        Form_gozaresh.CrystalReportViewer1.ReportSource = rptdoc
        ' ShowDialog blocks until the viewer closes. Only then is the source detached, so the
        ' viewer no longer refers to the document when it is closed and disposed.
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rptdoc.Close()
        rptdoc.Dispose()
    End Sub


End Class
