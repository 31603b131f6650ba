' Two menu and toolbar handlers on the payroll payment form. The first builds a bank transfer text
' file for one payment run: it validates the bank and every person's account, then writes a header
' line and one line per person into a folder named after the year and month. The second loads one
' row per person and month for a whole year from several payroll tables. It binds those rows to an
' annual pay-slip report and shows it modally. Both read the year from t6 and the company filters
' from set_data, so those must be filled before either runs.
Imports Fensaro.Function_data
Imports Fensaro.fensaro_change_date
Imports System.Math
Imports System.Data
Imports System.IO
Imports System.Drawing.Printing


Partial Public Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every person before any file is touched. If the bank organisation or any account is
    ''' missing, the export folder is left as it was.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Try
            Dim dt1, dt2, dt3 As New DataTable
            Dim fi As System.Windows.Forms.FolderBrowserDialog


            ' Finds an active bank organisation whose name matches the pattern, for the current
            ' company codes. Its first column is used as code_sazeman in the account lookups, and
            ' its second column is the organisation account number written in the file header.
            dt2 = objDbfunctions.FunQry("SELECT code_sazeman,Shomarehesab  from p_sazeman_show where name_sazeman like  N'%مهر%' and noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
            Else
                Pmsgbox.ShowMessage(1, "بانک مهر تعریف نشده است", "خطا ", , Windows.Forms.MessageBoxIcon.Error)
                Exit Sub
            End If
            ' One row per person for the run selected by t1, year t6, month c1 and the fiscal
            ' year. mablag_k adds the seven payment components, for example 100 + 50 + 0 + 0 + 0 +
            ' 0 + 0 = 150. Grouping on every selected column merges identical view rows into one.
            dt1 = objDbfunctions.FunQry("SELECT     code_p, name_p + ' ' + family_p as name, family_p, code_h, name_h, code_g, code_k, code_m, code_t, azafekari+ mamoriat+ jime+ eidi+ mabalg_joze+PayanKar+refahi as mablag_k, code_t2 FROM   p_As_Pardakht_Hogog_show  where     code='" & Val(t1.Text) & "' and    sal='" & Val(t6.Text) & " ' and   mah='" & Val(c1.SelectedIndex + 1) & " ' and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    GROUP BY code_p,name_p,family_p,code_h,name_h,code_g,code_k,code_m,code_t,azafekari,mamoriat,jime,eidi,mabalg_joze,code_t2,PayanKar,refahi ", ClsFunction.DataType.DataTable)
            ' An empty run ends quietly with no message and no file.
            If dt1.Rows.Count < 1 Then
                Exit Sub
            End If
            For i As Integer = 0 To dt1.Rows.Count - 1

                Dim shh As String = ""
                Dim mab As Long = 0
                Dim dt5 As New DataTable
                ' Val parses the text, and assigning to a Long rounds it to a whole number.
                mab = Val(dt1.Rows(i)("mablag_k").ToString)

                ' Gets the person's personal account at that bank, taking the row with the latest
                ' tarikh_ejra that is not after the first day of the selected month. The date is
                ' built as year/month/01, so a change that takes effect later in the month is not
                ' picked up until the next month.
                dt5 = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where  code_sazeman='" & Trim(dt2.Rows(0)(0).ToString) & "' and   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt1.Rows(i)(0).ToString) & "' and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where  code_sazeman='" & Trim(dt2.Rows(0)(0).ToString) & "' and    NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt1.Rows(i)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1) & "/01' )", ClsFunction.DataType.DataTable)
                If dt5.Rows.Count > 0 Then
                    shh = Trim(dt5.Rows(0)(0).ToString)
                End If
                ' Stopping at the first person with no account means the export runs only when all
                ' accounts are present.
                If shh = "" Then
                    Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", , Windows.Forms.MessageBoxIcon.Error)
                    Exit Sub
                End If

            Next





            ' The header count and total come from this query over the view rows, grouped the
            ' same way as the rows in dt1.
            dt3 = objDbfunctions.FunQry("SELECT    count( code_p), sum( mablag_k) as mablag_k FROM (SELECT code_p, azafekari+ mamoriat+ jime+ eidi+ mabalg_joze+PayanKar+refahi as mablag_k FROM   p_As_Pardakht_Hogog_show  where     code='" & Val(t1.Text) & "' and    sal='" & Val(t6.Text) & " ' and   mah='" & Val(c1.SelectedIndex + 1) & " ' and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    GROUP BY code_p,name_p,family_p,code_h,name_h,code_g,code_k,code_m,code_t,azafekari,mamoriat,jime,eidi,mabalg_joze,code_t2,PayanKar,refahi ) as g ", ClsFunction.DataType.DataTable)
            ' The output folder is the chosen path plus the trimmed year text followed by set_mah
            ' of the month. c1 is zero-based, so index 0 means month 1.
            fi = New FolderBrowserDialog
            If fi.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Try
                    ' Creating the folder and clearing it each swallow their own exception, so an
                    ' existing folder or an empty one does not stop the export.
                    System.IO.Directory.CreateDirectory(fi.SelectedPath + "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString)
                Catch ex As Exception
                End Try
                Try
                    File.Delete(fi.SelectedPath + "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")
                Catch ex As Exception

                End Try
                Try
                    ' Kill accepts the *.* wildcard and removes the files from an earlier export.
                    ' This matters because the writer below appends.
                    Kill(fi.SelectedPath + "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\*.*")
                Catch ex As Exception

                End Try

                Dim L As Double
                Dim DL As New DataSet1
                L = 0
                ' This loop repeats the account lookup from the first loop, and it uses that row
                ' again when writing the line.
                For i As Integer = 0 To dt1.Rows.Count - 1
                    Dim shh As String = ""
                    Dim mab As Long = 0
                    Dim dt5 As New DataTable
                    mab = Val(dt1.Rows(i)("mablag_k").ToString)
                    dt5 = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where  code_sazeman='" & Trim(dt2.Rows(0)(0).ToString) & "' and   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt1.Rows(i)(0).ToString) & "' and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where  code_sazeman='" & Trim(dt2.Rows(0)(0).ToString) & "' and    NoeHesab=N'حساب شخص'  and  code_p='" & Trim(dt1.Rows(i)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1) & "/01' )", ClsFunction.DataType.DataTable)
                    If dt5.Rows.Count > 0 Then
                        shh = Trim(dt5.Rows(0)(0).ToString)
                    End If
                    If shh = "" Then
                        Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", , Windows.Forms.MessageBoxIcon.Error)
                        Exit Sub
                    End If

                    ' The file is opened in append mode with UTF-16 encoding on each pass. Lines
                    ' therefore build up across iterations, but only because the folder was
                    ' cleared above.
                    Dim strFile5 As New StreamWriter(fi.SelectedPath + "\" & t6.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\ListBankMehr.TXT", True, System.Text.Encoding.Unicode)
                    ' The header is written once, before the first person: N, the person count,
                    ' the bank organisation account and the total. For example, three people paid
                    ' 450 in all give "N 3 <account> 450". The count and total come from dt3,
                    ' which groups rows the same way as dt1, so they match the lines that follow.
                    If i = 0 Then
                        strFile5.WriteLine("N " + dt3.Rows(0)(0).ToString.Trim + " " + dt2.Rows(0)(1).ToString.Trim + " " + dt3.Rows(0)(1).ToString.Trim)
                    End If
                    ' Each line is the account number, a space, then the amount. An error here
                    ' ends the run in the outer Catch, which shows it.
                    strFile5.WriteLine(dt5.Rows(0)(0).ToString.Trim + " " + mab.ToString.Trim + "")
                    strFile5.Flush()
                    ' Closing on each pass releases the file before the next append opens it
                    ' again.
                    strFile5.Close()
                Next
                Pmsgbox.ShowMessage(1, "تهیه دیسکت بانک انجام شد", "پیغام ", , Windows.Forms.MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", , Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the whole-year pay-slip report for the year in t6 and the current company codes.
    ''' </summary>
    Private Sub چاپفیشپرداختیفرمت3کلسالToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپفیشپرداختیفرمت3کلسالToolStripMenuItem.Click

        Dim title As New DataTable


        Dim dt As New DataTable
        title.Columns.Add("code_p")
        title.Columns.Add("name_p")
        title.Columns.Add("codemeli")
        title.Columns.Add("shheshab")
        title.Columns.Add("mazaya")
        title.Columns.Add("mab", GetType(Decimal))
        title.Columns.Add("shhesab")
        Dim ds As New DataSetFishPay
        Dim rep As rep_fish_hogogKol
        Dim str As String = ""

        ' The base rows are the net-pay lines of p_M_Mohasebe_Hogog. mab adds that row's magdar,
        ' the person's mission costs for the same year and month, and the KhalasPay of any
        ' matching holiday-bonus calculation. Each subquery is wrapped in isnull(...,0), so a
        ' missing part counts as zero instead of making the total null.
        str = " select code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,mah_jari as Mah,magdar+"
        str = str & " isnull((select sum(HazineSafar+MabBaBeytote+MabBedonBeytote)  from p_M_Mamoriyat where code_p=a.code_p     and  sal_jari=a.sal_jari and   mah_jari=a.mah_jari),0)  +isnull((SELECT        sum(p_M_Mohasebe_Eydi.KhalasPay)"
        str = str & " FROM            p_M_Mohasebe_EydiSarbarg INNER JOIN"
        str = str & "                          p_M_Mohasebe_Eydi ON p_M_Mohasebe_EydiSarbarg.Id = p_M_Mohasebe_Eydi.Id AND p_M_Mohasebe_EydiSarbarg.code_dy = p_M_Mohasebe_Eydi.code_dy AND "
        str = str & "                          p_M_Mohasebe_EydiSarbarg.code_da = p_M_Mohasebe_Eydi.code_da  where  a.sal_jari=p_M_Mohasebe_EydiSarbarg.sal_jari and p_M_Mohasebe_EydiSarbarg.mah_jari=a.mah_jari and p_M_Mohasebe_Eydi.code_p=a.code_p and p_M_Mohasebe_Eydi.code_dy=a.code_dy and p_M_Mohasebe_Eydi.code_da=a.code_da),0) as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab"
        str = str & " "
        ' MabM is the net-pay total that the function p_M_Mohasebe_Moavage_showFu returns for the
        ' person's employment type, year and month. It is zero when there is none.
        str = str & " ,isnull((select sum(magdar) from p_M_Mohasebe_Moavage_showFu('0','0' ,a.code_estakhdam,a.sal_jari ,a.mah_jari ) where  name_amalkar=N'خالص پرداختی'  and code_p=a.code_p   ),0) as MabM "
        ' MabD sums the payments recorded in p_As_Pardakht_Hogog_show for the same person, year
        ' and month. Mandeh is always returned as 0.
        str = str & " ,isnull((select sum(azafekari) + sum(mamoriat) + sum(jime) + sum(PayanKar) + sum(mabalg_joze)+ sum(refahi)+ sum(eidi)  from p_As_Pardakht_Hogog_show where  code_p=a.code_p and code_dy =a.code_dy    and sal=a.sal_jari  and mah=a.mah_jari),0) as MabD,0 as Mandeh "
        ' Sorting by code_p and then mah_jari keeps each person's months together and in order for
        ' the report.
        str = str & " from p_M_Mohasebe_Hogog as a where   name_amalkar=N'خالص پرداختی'  and sal_jari=" & Val(t6.Text.Trim) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by code_p,mah_jari "
        dt = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)

        rep = New rep_fish_hogogKol
        rep_set.seting(rep)
        rep.SetDataSource(dt)
        rep.SetParameterValue("sal", Trim(t6.Text))
        ' When NoeMali is 3, the company parameter is a fixed prefix followed by the TDeh text
        ' from the report form. Otherwise it is the stored company name.
        If set_narmafzar.NoeMali = 3 Then
            rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If
        ' The print date is today's date from dRemoteDate, converted to the Shamsi calendar.
        rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))


        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
        ' The report is detached from the viewer only after the modal dialog closes. It is then
        ' closed and disposed so it is not reused on the next call.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()
    End Sub

End Class
