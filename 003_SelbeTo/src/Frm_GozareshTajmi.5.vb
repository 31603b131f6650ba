' Builds and shows a report of net balances per village for the chosen account over a date range,
' with an optional amount range. PrintBank checks the inputs, then builds one grouped SQL query
' from the form's text boxes and the code_ga through code_t2a values. It runs the query through
' objDbfunctions and binds the rows to a BankDeh report. It then shows the report modally in
' Form_gozaresh and frees it when the dialog closes.
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    Private Sub PrintBank()
        Dim Dt As DataTable
        Dim crp As BankDeh
        Dim sql As String
        Dim mn, bank, str As String
        ' The account text must be filled in, or the method stops before any query runs.
        If TextboxX_chekadAll2.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If
        ' Both dates are first passed through tabdil and then checked with IsDate. If either
        ' fails, the method stops with that box focused. The SQL below still compares the raw text
        ' of tb1 and tb2.
        If Not IsDate(tabdil(tb1.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد  نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tb1.Focus()
            Exit Sub
        End If
        If Not IsDate(tabdil(tb2.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد  نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tb2.Focus()
            Exit Sub
        End If
        sql = ""
        mn = ""
        bank = ""
        str = ""

        ' The amount range applies only when both bounds are above zero. Either bound at zero
        ' turns the filter off. Commas are stripped first, and empty or non-numeric text also
        ' turns the filter off. The bounds are compared with the absolute net, so the code_g 5 sign flip does not
        ' change which rows pass.
        If IsNumeric(Replace(Trim(tb3.Text), ",", "")) AndAlso IsNumeric(Replace(Trim(tb4.Text), ",", "")) AndAlso CDec(Replace(Trim(tb3.Text), ",", "")) > 0 AndAlso CDec(Replace(Trim(tb4.Text), ",", "")) > 0 Then
            str = " and  abs(SUM(dbo.sanad2.mab_bad - dbo.sanad2.mab_bas)) >= " & CDec(Replace(Trim(tb3.Text), ",", "")) & " and abs(SUM(dbo.sanad2.mab_bad - dbo.sanad2.mab_bas)) <= " & CDec(Replace(Trim(tb4.Text), ",", "")) & ""
        Else
            str = ""
        End If
        ' The most specific nonzero account level decides how many codes are matched. For example,
        ' code_ta = 3 with code_t2a = 0 matches code_g, code_k, code_m and code_t. Each branch
        ' ends in "and" so it joins the next WHERE condition.
        If code_t2a > 0 Then
            bank = "   dbo.sanad2.code_g='" & code_ga & "' and   dbo.sanad2.code_k='" & code_ka & "' and   dbo.sanad2.code_m='" & code_ma & "' and   dbo.sanad2.code_t='" & code_ta & "' and   dbo.sanad2.code_t2='" & code_t2a & "' and  "

        ElseIf code_ta > 0 Then
            bank = "   dbo.sanad2.code_g='" & code_ga & "' and   dbo.sanad2.code_k='" & code_ka & "' and   dbo.sanad2.code_m='" & code_ma & "' and   dbo.sanad2.code_t='" & code_ta & "'  and  "
        ElseIf code_ma > 0 Then
            bank = "   dbo.sanad2.code_g='" & code_ga & "' and   dbo.sanad2.code_k='" & code_ka & "' and   dbo.sanad2.code_m='" & code_ma & "' and     "
        Else
            bank = "   dbo.sanad2.code_g='" & code_ga & "' and   dbo.sanad2.code_k='" & code_ka & "' and     "
        End If
        ' For each village and code_g, the net is debit minus credit, or credit minus debit when
        ' code_g is 5. Only documents of fiscal year id_salmali count, with a date between the two
        ' text values and Noe that is not '1' or '2' or is null. The village must also be listed
        ' in dehyariShow under IdDeh. mn is empty here, so it adds nothing after GROUP BY. HAVING
        ' drops villages whose net is zero, and str then adds the amount range.
        sql = " SELECT        CalriRoRADSys.dbo.shahrastan.name_sh, CalriRoRADSys.dbo.bakhsh.name_b, CalriRoRADSys.dbo.dehyari.name_dy, case when  dbo.sanad2.code_g<>5 then SUM(dbo.sanad2.mab_bad - dbo.sanad2.mab_bas) else SUM(dbo.sanad2.mab_bas - dbo.sanad2.mab_bad) end   AS Mab " & _
                " FROM            " & _
                "dbo.sanad1 INNER JOIN    dbo.sanad2 ON dbo.sanad1.salmali = dbo.sanad2.salmali " & _
                " and dbo.sanad2.salmali='" & set_data.id_salmali & "' " & _
                " AND " & _
                "dbo.sanad1.code_s = dbo.sanad2.code_s AND " & _
                "dbo.sanad1.code_a = dbo.sanad2.code_a AND dbo.sanad1.code_sh = dbo.sanad2.code_sh AND   " & _
                "dbo.sanad1.code_b = dbo.sanad2.code_b AND " & _
                "dbo.sanad1.code_da = dbo.sanad2.code_da AND " & _
                "dbo.sanad1.code_dy = dbo.sanad2.code_dy INNER JOIN   " & _
                "CalriRoRADSys.dbo.bakhsh ON dbo.sanad2.code_a = CalriRoRADSys.dbo.bakhsh.code_a AND " & _
                "dbo.sanad2.code_sh = CalriRoRADSys.dbo.bakhsh.code_sh AND    dbo.sanad2.code_b = CalriRoRADSys.dbo.bakhsh.code_b INNER JOIN   " & _
                "CalriRoRADSys.dbo.shahrastan ON dbo.sanad2.code_a = CalriRoRADSys.dbo.shahrastan.code_a AND " & _
                "dbo.sanad2.code_sh = CalriRoRADSys.dbo.shahrastan.code_sh INNER JOIN   " & _
                "CalriRoRADSys.dbo.dehyari ON dbo.sanad2.code_a = CalriRoRADSys.dbo.dehyari.code_a AND " & _
                "dbo.sanad2.code_sh = CalriRoRADSys.dbo.dehyari.code_sh AND    dbo.sanad2.code_b = CalriRoRADSys.dbo.dehyari.code_b And dbo.sanad2.code_da = CalriRoRADSys.dbo.dehyari.code_da And dbo.sanad2.code_dy = CalriRoRADSys.dbo.dehyari.code_dy " & _
                " WHERE     " & bank & _
               "  ((dbo.sanad1.Noe<>'1' and  dbo.sanad1.Noe<>'2') or  dbo.sanad1.Noe is null)  and dbo.sanad2.salmali='" & set_data.id_salmali & "' and   sanad1.date_s between '" & Replace(tb1.Text, "'", "''") & "' and '" & Replace(tb2.Text, "'", "''") & "'   and     sanad1.code_dy in(select code_dy from  dehyariShow where sanad1.code_dy=code_dy and Id='" & IdDeh & "')   GROUP BY dbo.sanad2.code_g,dbo.sanad2.code_dy,CalriRoRADSys.dbo.shahrastan.name_sh, CalriRoRADSys.dbo.bakhsh.name_b, CalriRoRADSys.dbo.dehyari.name_dy " & mn & "  having  abs(SUM(dbo.sanad2.mab_bad - dbo.sanad2.mab_bas)) <>'0' " & str

        Dt = New DataTable
        Dt = CType(objDbfunctions.FunQry((sql), ClsFunction.DataType.DataTable), DataTable)
        crp = New BankDeh
        ' chap_samat is true only while seting runs on the new report and is reset to false right
        ' after it.
        chap_samat = True
        crp.SetDataSource(Dt)

        seting(crp)
        chap_samat = False
        ' The report parameters take the trimmed box text as typed. The amount bounds are shown
        ' even when the range filter was turned off.
        crp.SetParameterValue("AmzakonandeTaraz", 1)
        crp.SetParameterValue("tarikh", Trim(set_data.date_roze))
        crp.SetParameterValue("mablag_az", Trim(tb3.Text))
        crp.SetParameterValue("mablag_ta", Trim(tb4.Text))
        crp.SetParameterValue("date_s_min", Trim(tb1.Text))
        crp.SetParameterValue("date_s_max", Trim(tb2.Text))

        ' The report title joins both account text boxes with " - ".
        crp.SetParameterValue("nameh", Trim(TextboxX_chekadAll1.Text) & " - " & Trim(TextboxX_chekadAll2.Text))


        crp.SetParameterValue("sal", set_data.id_salmali)

        Form_gozaresh.CrystalReportViewer1.ReportSource = crp
        ' ShowDialog blocks until the viewer closes. Only then are the report closed and disposed,
        ' so the viewer never shows a disposed report.
        Form_gozaresh.ShowDialog()
        crp.Close()
        crp.Dispose()


    End Sub
End Class
