' Builds a bank payroll list for the payment number in t1, then either shows it as a Crystal
' report or exports it to Excel. Both paths first read the active bank organisation for the form's
' code_g, code_k, code_m, code_t and code_t2. They then read one payroll total per person from
' p_As_Pardakht_Hogog_show. Next they look up each person's latest account number dated no later
' than the first day of the chosen year (t6) and month (c1), and fill the list_hogog_bang table of
' a new DataSet1. Every query is also limited to the code_a, code_sh, code_b, code_da and code_dy
' values held in set_data.
Partial Public Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Finds every person with a missing account number before deciding anything, so one message
    ''' can name all of them; the report is shown only when none is missing. For one particular
    ''' set_data.name_shercat value the whole job goes to printSharf instead. Nothing happens while
    ''' ToolStripButton7 is disabled.
    ''' </summary>
    Private Sub print()
        If Me.ToolStripButton7.Enabled = False Then Exit Sub
        If set_data.name_shercat = "شهرداری بندر شرفخانه" Then
            Me.printSharf()
            Exit Sub

        End If
        Dim dt_sazman As New DataTable, title_list As String = ""
        ' Only the first active bank row is used below; its code_sazeman column is read but not
        ' used.
        dt_sazman = objDbfunctions.FunQry("SELECT name_sazeman,code_sazeman from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & Me.code_t & "' and code_t2='" & Me.code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' where_name stays empty when no bank row is found, so account lookups are then not
        ' limited by bank name.
        Dim title_sazman = "", title_name = "", where_name As String = ""

        If dt_sazman.Rows.Count > 0 Then
            title_sazman = Trim(dt_sazman.Rows(0)(0).ToString())

            ' Each keyword is tested in turn and a later match overwrites an earlier one, so the
            ' order of these blocks decides the result. For example, a name containing "توسعه
            ' صادرات" also contains "صادرات", so the "صادرات" test skips such names.
            If InStr(title_sazman, "انصار") > 0 Then

                title_name = "انصار"

            End If
            If InStr(title_sazman, "توسعه تعاون") > 0 Then

                title_name = "توسعه تعاون"

            End If

            If InStr(title_sazman, "مرکزی") > 0 Then

                title_name = ""

            End If
            If InStr(title_sazman, "شهر") > 0 Then

                title_name = "شهر"

            End If
            If InStr(title_sazman, "دی") > 0 Then

                title_name = "دی"

            End If

            If InStr(title_sazman, "توسعه صادرات") > 0 Then

                title_name = "توسعه صادرات"

            End If
            If InStr(title_sazman, "اقتصاد") > 0 Then

                title_name = "اقتصاد"

            End If
            If InStr(title_sazman, "مهر") > 0 Then

                title_name = "مهر"

            End If
            If InStr(title_sazman, "حکمت") > 0 Then

                title_name = "حکمت"

            End If
            If InStr(title_sazman, "صنعت") > 0 Then

                title_name = "صنعت"

            End If
            If InStr(title_sazman, "کار") > 0 Then

                title_name = "کار"

            End If
            If InStr(title_sazman, "کشاورزی") > 0 Then

                title_name = "کشاورزی"

            End If
            If InStr(title_sazman, "مسکن") > 0 Then

                title_name = "مسکن"

            End If
            If InStr(title_sazman, "ملت") > 0 Then

                title_name = "ملت"
            End If
            If InStr(title_sazman, "ملی") > 0 Then

                title_name = "ملی"

            End If
            If InStr(title_sazman, "پارسیان") > 0 Then

                title_name = "پارسیان"

            End If
            If InStr(title_sazman, "پاسارگاد") > 0 Then

                title_name = "پاسارگاد"
            End If
            If InStr(title_sazman, "پست") > 0 Then

                title_name = "پست"
            End If
            If InStr(title_sazman, "رفاه") > 0 Then

                title_name = "رفاه"
            End If
            If InStr(title_sazman, "صادرات") > 0 AndAlso InStr(title_sazman, "توسعه صادرات") = 0 Then

                title_name = "صادرات"

            End If
            If InStr(title_sazman, "سامان") > 0 Then

                title_name = "سامان"
            End If

            If InStr(title_sazman, "سرمایه") > 0 Then

                title_name = "سرمایه"

            End If
            If InStr(title_sazman, "سپه") > 0 Then

                title_name = "سپه"
            End If
            If InStr(title_sazman, "سینا") > 0 Then

                title_name = "سینا"
            End If
            If InStr(title_sazman, "تات") > 0 Then

                title_name = "تات"
            End If
            If InStr(title_sazman, "تجارت") > 0 Then

                title_name = "تجارت"
            End If
            If InStr(title_sazman, "گردشگری") > 0 Then

                title_name = "گردشگری"
            End If
            If InStr(title_sazman, "رسالت") > 0 Then

                title_name = "رسالت"
            End If


            ' When NoeMali is 3 no bank-name filter is applied, so accounts at any bank qualify.
            ' Otherwise the keyword becomes a LIKE pattern. An empty keyword, left by 'مرکزی' or
            ' by no match at all, gives '%%', which matches any non-null name.
            If Not NoeMali = 3 Then
                where_name = " and name_sazeman like N'%" & title_name & "%' "
            End If
        End If
        Dim dt As New DataTable

        ' This query filters on payment code and financial year only, not on sal and mah as the
        ' Excel export does. GROUP BY over every selected column merges identical rows. mablag_k
        ' adds seven amount columns in SQL, so a NULL in any one of them makes the total NULL,
        ' which Val then reads as 0.
        dt = objDbfunctions.FunQry("SELECT     code_p, name_p + ' ' + family_p as name, family_p, code_h, name_h, code_g, code_k, code_m, code_t, azafekari+ mamoriat+ jime+ eidi+ mabalg_joze+PayanKar+refahi as mablag_k, code_t2 FROM   p_As_Pardakht_Hogog_show  where     code='" & Val(Me.t1.Text) & " ' and   salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   GROUP BY code_p,name_p,family_p,code_h,name_h,code_g,code_k,code_m,code_t,azafekari,mamoriat,jime,eidi,mabalg_joze,code_t2,PayanKar,refahi ", ClsFunction.DataType.DataTable)

        ' With no payroll rows the method ends without showing any message.
        If dt.Rows.Count < 1 Then Exit Sub
        Dim ds As DataSet1 = New DataSet1
        Dim list_shomare_hesab As String = ""

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim shomare_hesab As String = ""
            Dim mablag_pardakhti As Long = 0
            Dim dt_bank As New DataTable


            ' Val reads only the leading numeric part of the text. CLng rounds half to even (2.5
            ' becomes 2).
            mablag_pardakhti = CLng(Val(dt.Rows(i)("mablag_k").ToString()))



            ' The inner query finds the latest tarikh_ejra on or before the first of the selected
            ' month. That date is built from t6, set_mah of the selected index plus one, and '01'.
            ' The outer query returns the accounts dated exactly then, and only the first is used.
            ' Both parts apply where_name, so a person whose only accounts are at another bank
            ' counts as missing.
            dt_bank = objDbfunctions.FunQry(" select shomare_hesab from p_ep_bank_show where   NoeHesab=N'حساب شخص'   " & where_name & "  and  code_p='" & Trim(dt.Rows(i)(0).ToString()) & "' and tarikh_ejra <='" & (Trim(Me.t6.Text).Replace("'", "''") & "/" & set_mah(Val(Me.c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_bank_show where   NoeHesab=N'حساب شخص'   " & where_name & "  and  code_p='" & Trim(dt.Rows(i)(0).ToString()) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Trim(Me.t6.Text).Replace("'", "''") & "/" & set_mah(Val(Me.c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)

            If dt_bank.Rows.Count > 0 Then
                shomare_hesab = Trim(dt_bank.Rows(0)(0).ToString())


            End If
            If shomare_hesab = "" Then

                ' Missing people are collected as a comma-separated list of code_p values; for
                ' example, codes 12 and then 40 give "12,40".
                If list_shomare_hesab = "" Then
                    list_shomare_hesab = Trim(dt.Rows(i)(0).ToString())

                Else
                    list_shomare_hesab = list_shomare_hesab & "," & Trim(dt.Rows(i)(0).ToString())
                End If
                ' The integer 0 becomes the string "0", so the row is still added below with
                ' account "0", but the non-empty list then blocks the report.
                shomare_hesab = 0

            End If

            If Not shomare_hesab = "" Then


                ' Values are added by position (row number from the loop index, code_p, full name,
                ' account number, amount), so their order must match the columns of
                ' list_hogog_bang.
                ds.Tables("list_hogog_bang").Rows.Add(i + 1, Trim(dt.Rows(i)(0).ToString()), Trim(dt.Rows(i)(1).ToString()), shomare_hesab, mablag_pardakhti)
            Else
                shomare_hesab = "0"
            End If


        Next

        ' A non-empty list means at least one account was missing; the data set built above is
        ' then dropped without being shown.
        If Not list_shomare_hesab = "" Then

            Pmsgbox.ShowMessage(1, " شماره حساب پرسنل " & list_shomare_hesab & " ثبت نشده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        Else
            Dim rep As New rep_list_hogog_bang

            ' rep_set.seting is applied before the data source and the parameters are set.
            rep_set.seting(rep)
            rep.SetDataSource(ds)


            Dim samat1 As String = ""
            Dim samat2 As String = ""
            Dim samat3 As String = ""
            Dim name1 As String = ""
            Dim name2 As String = ""
            Dim name3 As String = ""

            Dim maeh As String = (Trim(Me.t6.Text) & "/" & set_mah(Val(Me.c1.SelectedIndex) + 1)).ToString & "/01"
            ' The signatory lookups below compare against date_roze.
            maeh = date_roze

            Dim dt1 As New DataTable

            ' Each of the three signatory slots is read for rows whose date_as to date_ta range
            ' covers that date. A slot with no match leaves its title and name empty, and if
            ' several rows match only the first is used.
            dt1 = objDbfunctions.FunQry("Select semat, Name from amzakonadegan where date_as<='" & maeh & "' and date_ta>='" & maeh & "' and amzakonade=N'اول'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then
                samat1 = Trim(dt1.Rows(0)(0).ToString())
                name1 = Trim(dt1.Rows(0)(1).ToString())

            End If

            dt1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & maeh & "' and date_ta>='" & maeh & "' and amzakonade=N'دوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then
                samat2 = Trim(dt1.Rows(0)(0).ToString())
                name2 = Trim(dt1.Rows(0)(1).ToString())

            End If
            dt1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & maeh & "' and date_ta>='" & maeh & "' and amzakonade=N'سوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then
                samat3 = Trim(dt1.Rows(0)(0).ToString())
                name3 = Trim(dt1.Rows(0)(1).ToString())

            End If
            rep.SetParameterValue("samat1", samat1)
            rep.SetParameterValue("name1", name1)
            rep.SetParameterValue("samat2", samat2)
            rep.SetParameterValue("name2", name2)
            rep.SetParameterValue("samat3", samat3)
            rep.SetParameterValue("name3", name3)

            ' Index 0 of c2 puts the bank organisation's full name into the list title; any other
            ' choice uses the plain title.
            If Me.c2.SelectedIndex = 0 Then
                rep.SetParameterValue("list", "لیست حقوق بانک " & title_sazman)
            Else
                rep.SetParameterValue("list", "لیست حقوق")
            End If

            rep.SetParameterValue("sal", Trim(t6.Text))
            rep.SetParameterValue("pay", Trim(Me.t1.Text))
            ' set_name_mah gets the same one-based month number that set_mah receives in the
            ' account lookups.
            rep.SetParameterValue("mah", Trim(set_name_mah(Me.c1.SelectedIndex + 1)).ToString)
            rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
            ' The print date comes from modPublic.dRemoteDate, not the local clock, and its year,
            ' month and day are passed to Fensaro.MiladiToShamsi.tabdil.
            rep.SetParameterValue("tarikh", Fensaro.MiladiToShamsi.tabdil(modPublic.dRemoteDate.Year, modPublic.dRemoteDate.Month, modPublic.dRemoteDate.Day))
            My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            ' ShowDialog blocks until the viewer closes. The shared Form_gozaresh viewer has its
            ' ReportSource cleared before the report is closed and disposed, so it holds no
            ' reference to a disposed report.
            My.Forms.Form_gozaresh.ShowDialog()
            My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()
        End If


    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.print()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If Me.ToolStripButton7.Enabled = False Then Exit Sub
        ' Opens G_Frm_M_ListBankMelli1Asli modally, under the same enabled check as printing.
        G_Frm_M_ListBankMelli1Asli.ShowDialog()

    End Sub

    ''' <summary>
    ''' Exports the payroll list to Excel under different rules from print. The payroll query also
    ''' requires sal and mah to match t6 and the selected month, accounts come from p_ep_Bank with
    ''' no bank-name filter, and the first missing account ends the export.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click



        Dim dt_sazman As New DataTable()

        dt_sazman = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & Me.code_t & "' and code_t2='" & Me.code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        Dim title_sazman = ""
        If dt_sazman.Rows.Count > 0 Then
            title_sazman = Trim(dt_sazman.Rows(0)(0).ToString())
        End If

        ' Same grouping and NULL handling of the seven-column total as in print; a NULL total
        ' becomes 0 through Val.
        Dim dt As DataTable = objDbfunctions.FunQry("SELECT     code_p, name_p + ' ' + family_p as name, family_p, code_h, name_h, code_g, code_k, code_m, code_t, azafekari+ mamoriat+ jime+ eidi+ mabalg_joze+PayanKar+refahi as mablag_k, code_t2 FROM   p_As_Pardakht_Hogog_show  where     code='" & Val(Me.t1.Text) & "' and    sal='" & Val(Me.t6.Text) & " ' and   mah='" & Val(Me.c1.SelectedIndex + 1) & " ' and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    GROUP BY code_p,name_p,family_p,code_h,name_h,code_g,code_k,code_m,code_t,azafekari,mamoriat,jime,eidi,mabalg_joze,code_t2,PayanKar,refahi ", ClsFunction.DataType.DataTable)

        ' An empty result ends the export silently, so no file is produced.
        If dt.Rows.Count < 1 Then Exit Sub
        Dim ds As DataSet1 = New DataSet1

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim shomare_hesab As String = ""
            Dim mablag_pardakhti As Long = 0
            Dim dt_bank As New DataTable

            mablag_pardakhti = CLng(Val(dt.Rows(i)("mablag_k").ToString()))



            ' Takes the account dated at the latest tarikh_ejra not after the first of the
            ' selected month, read from p_ep_Bank; if several share that date, only the first row
            ' is used.
            dt_bank = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt.Rows(i)(0).ToString()) & "' and tarikh_ejra <='" & (Trim(Me.t6.Text).Replace("'", "''") & "/" & set_mah(Val(Me.c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt.Rows(i)(0).ToString()) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Trim(Me.t6.Text).Replace("'", "''") & "/" & set_mah(Val(Me.c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)

            If dt_bank.Rows.Count > 0 Then
                shomare_hesab = Trim(dt_bank.Rows(0)(0).ToString())
            End If
            ' The first person without an account stops the export with a general message that
            ' names nobody; rows already added are discarded and nothing is exported.
            If shomare_hesab = "" Then Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
            If Not shomare_hesab = "" Then
                ' Row numbers follow the loop index, so they match the order of the payroll query.
                ds.Tables("list_hogog_bang").Rows.Add(i + 1, Trim(dt.Rows(i)(0).ToString()), Trim(dt.Rows(i)(1).ToString()), shomare_hesab, mablag_pardakhti)
            Else
                shomare_hesab = "0"
            End If


        Next


        ' Only the list_hogog_bang table is passed to the export, with an empty string as the
        ' second argument.
        ClsFunction.ExportToExcelDt(ds.Tables("list_hogog_bang"), "")


    End Sub


End Class
