' Builds a per-person bank payment list for one payment and either prints it as a Crystal report
' or exports it to Excel. Both paths read the payment detail rows joined to their header for the
' payment number in t1, the year in t6, the month picked in c1 and the current fiscal year. They
' then look up each person's account that is in effect on the first of that month. The print path
' narrows accounts to the bank found for the current org codes and refuses to print if any account
' is missing, while the export stops at the first missing one. Every query is scoped by the
' set_data codes.
Imports Janus.Windows.GridEX
Imports Fensaro
Imports Fensaro.modPublic
Imports System.Data.SqlClient
Imports System.Data.Sql
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shared by the toolbar click and any other caller. ToolStripButton7 being disabled blocks
    ''' printing even when called directly, and one company name is sent to printSharf instead of
    ''' this list.
    ''' </summary>
    Private Sub print()
        If ToolStripButton7.Enabled = False Then
            Exit Sub

        ElseIf name_shercat = "شهرداری بندر شرفخانه" Then
            Me.printSharf()

        Else
            Dim dt9 As New DataTable
            ' Takes the first active bank organisation linked to the current
            ' code_g/code_k/code_m/code_t/code_t2 values. Only its first column is read, the name,
            ' even though the variable is called code_sazeman.
            dt9 = objDbfunctions.FunQry("SELECT name_sazeman,code_sazeman from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            Dim code_sazeman As String = ""
            Dim semat As String = ""
            Dim strshartsemat As String = ""
            ' When no bank row exists, strshartsemat stays empty, so the account lookup below is
            ' not limited to any bank.
            If dt9.Rows.Count > 0 Then
                code_sazeman = Trim(dt9.Rows(0)(0).ToString)
                ' These checks run in order and each match overwrites semat, so the last keyword
                ' found wins. A name containing "توسعه صادرات" also contains "صادرات", so the
                ' "صادرات" test skips such names. Keep this order when adding banks.
                If InStr(code_sazeman, "انصار") > 0 Then
                    semat = "انصار"
                End If
                If InStr(code_sazeman, "توسعه تعاون") > 0 Then
                    semat = "توسعه تعاون"
                End If
                ' This clears semat rather than setting a keyword, so a name that matches only
                ' this test leaves the filter as LIKE N'%%'. That pattern accepts any non-null
                ' bank name.
                If InStr(code_sazeman, "مرکزی") > 0 Then
                    semat = ""
                End If
                If InStr(code_sazeman, "شهر") > 0 Then
                    semat = "شهر"
                End If
                If InStr(code_sazeman, "دی") > 0 Then
                    semat = "دی"
                End If
                If InStr(code_sazeman, "توسعه صادرات") > 0 Then
                    semat = "توسعه صادرات"
                End If
                If InStr(code_sazeman, "اقتصاد") > 0 Then
                    semat = "اقتصاد"
                End If
                If InStr(code_sazeman, "مهر") > 0 Then
                    semat = "مهر"
                End If
                If InStr(code_sazeman, "حکمت") > 0 Then
                    semat = "حکمت"
                End If
                If InStr(code_sazeman, "صنعت") > 0 Then
                    semat = "صنعت"
                End If
                If InStr(code_sazeman, "کار") > 0 Then
                    semat = "کار"
                End If
                If InStr(code_sazeman, "کشاورزی") > 0 Then
                    semat = "کشاورزی"
                End If
                If InStr(code_sazeman, "مسکن") > 0 Then
                    semat = "مسکن"
                End If
                If InStr(code_sazeman, "ملت") > 0 Then
                    semat = "ملت"
                End If
                If InStr(code_sazeman, "ملی") > 0 Then
                    semat = "ملی"
                End If
                If InStr(code_sazeman, "پارسیان") > 0 Then
                    semat = "پارسیان"
                End If
                If InStr(code_sazeman, "پاسارگاد") > 0 Then
                    semat = "پاسارگاد"
                End If
                If InStr(code_sazeman, "پست") > 0 Then
                    semat = "پست"
                End If
                If InStr(code_sazeman, "رفاه") > 0 Then
                    semat = "رفاه"
                End If
                If InStr(code_sazeman, "صادرات") > 0 AndAlso InStr(code_sazeman, "توسعه صادرات") = 0 Then
                    semat = "صادرات"
                End If
                If InStr(code_sazeman, "سامان") > 0 Then
                    semat = "سامان"
                End If
                If InStr(code_sazeman, "سرمایه") > 0 Then
                    semat = "سرمایه"
                End If
                If InStr(code_sazeman, "سپه") > 0 Then
                    semat = "سپه"
                End If
                If InStr(code_sazeman, "سینا") > 0 Then
                    semat = "سینا"
                End If
                If InStr(code_sazeman, "تات") > 0 Then
                    semat = "تات"
                End If
                If InStr(code_sazeman, "تجارت") > 0 Then
                    semat = "تجارت"
                End If
                If InStr(code_sazeman, "گردشگری") > 0 Then
                    semat = "گردشگری"
                End If
                If InStr(code_sazeman, "رسالت") > 0 Then
                    semat = "رسالت"
                End If

                ' With NoeMali equal to 3, accounts from every bank are accepted. Otherwise the
                ' bank keyword is spliced into both the outer and inner account query.
                If NoeMali <> 3 Then
                    strshartsemat = " and name_sazeman like N'%" & semat & "%' "
                End If

            End If
            Dim dt As DataTable

            ' Returns one row per person. mablag_k is the sum of seven amount columns, and name is
            ' first name plus a space plus family name from the personnel table. Column 0 is
            ' code_p, column 1 is the name, and the zero and empty columns are not read later.
            dt = objDbfunctions.FunQry("SELECT     a.code_p, (select  name_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) + ' ' + (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as name, (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as  family_p, ''code_h,'' name_h,0 code_g, 0code_k,0 code_m,0 code_t, a. azafekari+ a.mamoriat+ a.jime+ a.eidi+ a.mabalg_joze+a.payanKar+a.refahi as mablag_k,0 code_t2 FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code  where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " ' and   b.mah='" & Val(c1.SelectedIndex + 1) & " ' and  b.salmali='" & id_salmali & " '       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
            ' An empty payment produces no report and no message.
            If dt.Rows.Count < 1 Then

            Else
                Dim ds As New DataSet1
                Dim shershomarehesab As String = ""

                ' Each person gets a sequential row number i+1 in the report table, in the order
                ' the query returned them.
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim shomareh_hesab As String = ""
                    ' Val returns a Double, and storing it in a Long rounds it. An amount
                    ' beyond the Long range throws instead of printing.
                    Dim mablag_as As Long = 0
                    Dim dtrep As New DataTable
                    mablag_as = Val(dt.Rows(i)("mablag_k").ToString)

                    ' Picks the account whose tarikh_ejra equals the latest tarikh_ejra on or
                    ' before year/month/01. For example, t6 "1402" with c1.SelectedIndex 3
                    ' compares against "1402/" & set_mah(4) & "/01". The comparison is between
                    ' strings, so stored dates must use the same text format. Only the first
                    ' returned row is used.
                    dtrep = objDbfunctions.FunQry(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'   " & strshartsemat & "  and  code_p='" & Trim(dt.Rows(i)(0).ToString) & "' and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_bank_show where   NoeHesab=N'حساب شخص'   " & strshartsemat & "  and  code_p='" & Trim(dt.Rows(i)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)
                    If dtrep.Rows.Count > 0 Then
                        shomareh_hesab = Trim(dtrep.Rows(0)(0).ToString)
                    End If
                    ' People without an account are collected as a comma-separated code_p list for
                    ' the error message. Their account becomes "0", so the row is still added, but
                    ' the report is not shown in that case.
                    If shomareh_hesab = "" Then
                        If shershomarehesab = "" Then
                            shershomarehesab = Trim(dt.Rows(i)(0).ToString)
                        Else
                            shershomarehesab = shershomarehesab & "," & Trim(dt.Rows(i)(0).ToString)
                        End If
                        shomareh_hesab = 0
                    End If


                    If shomareh_hesab <> "" Then
                        ds.Tables("list_hogog_bang").Rows.Add(i + 1, Trim(dt.Rows(i)(0).ToString), Trim(dt.Rows(i)(1).ToString), shomareh_hesab, mablag_as)
                    Else
                        shomareh_hesab = "0"
                    End If

                Next

                ' Printing is all-or-nothing: one missing account shows the list of codes and no
                ' report.
                If shershomarehesab <> "" Then
                    Pmsgbox.ShowMessage(1, " شماره حساب پرسنل " & shershomarehesab & " ثبت نشده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else
                    Dim rpt As New rep_list_hogog_bang
                    ' rep_set.seting runs before the data source is attached, so whatever it
                    ' configures applies to the report before any rows are bound.
                    rep_set.seting(rpt)
                    rpt.SetDataSource(ds)
                    Dim samat1 As String = ""
                    Dim samat2 As String = ""
                    Dim samat3 As String = ""
                    Dim name1 As String = ""
                    Dim name2 As String = ""
                    Dim name3 As String = ""
                    Dim f As String
                    f = Trim(t6.Text) & "/" & set_mah(Val(c1.SelectedIndex) + 1).ToString & "/01"
                    ' The signatory date actually used is date_roze, not the first day of the
                    ' selected month built on the line above.
                    f = date_roze
                    ' Signatories one, two and three are looked up separately. A signatory counts
                    ' only if date_as..date_ta covers f, and if several rows overlap, the first
                    ' one returned wins. Missing ones print as empty strings.
                    dt = objDbfunctions.FunQry("Select semat, Name from amzakonadegan where date_as<='" & f & "' and date_ta>='" & f & "' and amzakonade=N'اول'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        samat1 = Trim(dt.Rows(0)(0).ToString)
                        name1 = Trim(dt.Rows(0)(1).ToString)
                    End If
                    dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & f & "' and date_ta>='" & f & "' and amzakonade=N'دوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        samat2 = Trim(dt.Rows(0)(0).ToString)
                        name2 = Trim(dt.Rows(0)(1).ToString)
                    End If
                    dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & f & "' and date_ta>='" & f & "' and amzakonade=N'سوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        samat3 = Trim(dt.Rows(0)(0).ToString)
                        name3 = Trim(dt.Rows(0)(1).ToString)
                    End If
                    rpt.SetParameterValue("samat1", samat1)
                    rpt.SetParameterValue("name1", name1)
                    rpt.SetParameterValue("samat2", samat2)
                    rpt.SetParameterValue("name2", name2)
                    rpt.SetParameterValue("samat3", samat3)
                    rpt.SetParameterValue("name3", name3)

                    ' With c2 index 0, the title includes the bank name read earlier, which is
                    ' empty if no bank row was found.
                    If c2.SelectedIndex = 0 Then
                        rpt.SetParameterValue("list", "لیست حقوق بانک " & code_sazeman)
                    Else
                        rpt.SetParameterValue("list", "لیست حقوق")
                    End If
                    rpt.SetParameterValue("sal", Trim(t6.Text))
                    rpt.SetParameterValue("pay", Trim(t1.Text))
                    rpt.SetParameterValue("mah", Trim(set_name_mah(c1.SelectedIndex + 1).ToString))
                    rpt.SetParameterValue("shercat", Trim(name_shercat))
                    ' The printed date comes from dRemoteDate converted to the Shamsi calendar,
                    ' independent of the selected year and month.
                    rpt.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                    ' ShowDialog blocks until the viewer closes. Detaching the source before Close
                    ' and Dispose keeps the shared Form_gozaresh viewer from holding the disposed
                    ' report on its next use.
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    rpt.Close()
                    rpt.Dispose()
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        print()
    End Sub

    ''' <summary>
    ''' Shares the print guard, so the bank list form opens only while ToolStripButton7 is enabled.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If ToolStripButton7.Enabled = False Then
            Exit Sub
        End If

        G_Frm_M_ListBankMelli2Asli.ShowDialog()
    End Sub


    ''' <summary>
    ''' Exports the same person/amount list to Excel. Unlike print, it reads accounts from p_ep_Bank
    ''' with no bank-name filter, so any personal account counts. The bank name read here does not
    ''' affect the export.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim dt9 As New DataTable
        dt9 = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim name_sazeman As String = ""
        If dt9.Rows.Count > 0 Then
            name_sazeman = Trim(dt9.Rows(0)(0).ToString)

        End If
        Dim dt As DataTable

        ' Same payment query as in print, so the two outputs list the same people and amounts when
        ' every account is found.
        dt = objDbfunctions.FunQry("SELECT     a.code_p, (select  name_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) + ' ' + (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as name, (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as  family_p, ''code_h,'' name_h,0 code_g, 0code_k,0 code_m,0 code_t, a. azafekari+ a.mamoriat+ a.jime+ a.eidi+ a.mabalg_joze+a.payanKar+a.refahi as mablag_k,0 code_t2 FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code  where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " ' and   b.mah='" & Val(c1.SelectedIndex + 1) & " ' and  b.salmali='" & id_salmali & " '       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' No rows means nothing is exported and no message appears.
        If dt.Rows.Count < 1 Then

        Else
            Dim ds As New DataSet1

            For i As Integer = 0 To dt.Rows.Count - 1
                Dim shomareh_hesab As String = ""
                Dim mablag_as As Long = 0
                Dim dtrep As New DataTable
                mablag_as = Val(dt.Rows(i)("mablag_k").ToString)

                ' Same latest-account-on-or-before-the-first-of-month rule as in print, but
                ' against p_ep_Bank.
                dtrep = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt.Rows(i)(0).ToString) & "' and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt.Rows(i)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)
                If dtrep.Rows.Count > 0 Then
                    shomareh_hesab = Trim(dtrep.Rows(0)(0).ToString)
                End If
                ' Stops at the first person with no account, with a message that does not name
                ' anyone. Nothing is exported, even for the rows already collected.
                If shomareh_hesab = "" Then
                    Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If


                If shomareh_hesab <> "" Then
                    ds.Tables("list_hogog_bang").Rows.Add(i + 1, Trim(dt.Rows(i)(0).ToString), Trim(dt.Rows(i)(1).ToString), shomareh_hesab, mablag_as)
                Else
                    shomareh_hesab = "0"
                End If

            Next

            ' Only runs when every person had an account, so each exported row carries a real
            ' account number and the summed amount as a Long.
            ClsFunction.ExportToExcelDt(ds.Tables("list_hogog_bang"), "")

        End If
    End Sub
End Class
