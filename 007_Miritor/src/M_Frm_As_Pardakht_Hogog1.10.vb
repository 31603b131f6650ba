' Two menu handlers turn the stored payment rows for the code in t1 and fiscal year id_salmali
' into output: one fills an Excel template, the other feeds a Crystal report. Both build their SQL
' by concatenating the shared set_data codes and form control values, and run it through
' objDbfunctions.FunQry. For each person code, both resolve the account number the same way: the
' newest p_ep_Bank row of type 'حساب شخص' whose tarikh_ejra falls on or before the first day of
' the chosen year (t6) and month (c1). The index c1.SelectedIndex + 1 also selects the month name
' written into the output.
Option Strict Off


Imports System.Data
Imports System.Math
Imports System.Globalization
Imports System.Threading
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the Excel list with one row per person, paid the sum of seven amount columns, plus
    ''' header rows carrying the count and grand total. A single person without an account aborts
    ''' the whole export before Excel is started, so no partial sheet is produced.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim dtsh As New DataTable
        ' Reads the active (geyre_faal='0') organization row of type 'بانک' for the current code_g
        ' through code_t2 and set_data codes. Only the first row is used, and an empty result
        ' leaves shhshbank as an empty string.
        dtsh = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim shhshbank As String = ""
        If dtsh.Rows.Count > 0 Then shhshbank = Trim(dtsh.Rows(0).Item(0).ToString)
        Dim dt As New DataTable

        ' The name column joins name_p and family_p with a space, and mablag_k adds azafekari,
        ' mamoriat, jime, eidi, mabalg_joze, payanKar and refahi. The sarbarg table is joined on
        ' code_dy, code_da, salmali and code, and supplies the sal, mah and salmali filters.
        dt = objDbfunctions.FunQry("SELECT     a.code_p, (select  name_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) + ' ' + (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as name, (select   family_p from p_etlate_persnel where a.code_p=code_p and a.code_a=code_a and a.code_dy=code_dy) as  family_p, ''code_h,'' name_h,0 code_g, 0code_k,0 code_m,0 code_t, a. azafekari+ a.mamoriat+ a.jime+ a.eidi+ a.mabalg_joze+a.payanKar+a.refahi as mablag_k,0 code_t2 FROM   p_As_Pardakht_HogogMazya as a INNER JOIN  p_As_Pardakht_HogogMazya_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code  where        a.code='" & Val(t1.Text) & "' and    b.sal='" & Val(t6.Text) & " ' and   b.mah='" & Val(c1.SelectedIndex + 1) & " ' and  b.salmali='" & id_salmali & " '       and b.code_a='" & set_data.code_a & "'  and b.code_sh='" & set_data.code_sh & "' and b.code_b='" & set_data.code_b & "' and b.code_da='" & set_data.code_da & "' and b.code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' With no payment rows there is nothing to export, so the handler returns before any
        ' account lookup or Excel work.
        If dt.Rows.Count < 1 Then Exit Sub
        Dim ds As New DataSet1
        Dim j As Double = 0
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1

            Dim shhshbank2 As String = ""
            Dim dtsh2 As New DataTable
            Dim mk As Long = 0
            ' Val returns a Double, and the implicit conversion to Long rounds to the nearest
            ' integer with ties to even: 1500.6 becomes 1501 and 1500.5 becomes 1500. Because j
            ' adds these rounded values, the header total equals the sum of the person rows.
            mk = Val(dt.Rows(i)("mablag_k").ToString)

            ' The inner query finds the latest tarikh_ejra not after the cutoff string t6 + '/' +
            ' set_mah(month) + '/01'. The outer query returns the account numbers stored on that
            ' date, and when several rows share that date only the first is taken. Single quotes
            ' in t6 are doubled in this string.
            dtsh2 = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'" & "حساب شخص" & "'  and  code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "' and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'" & "حساب شخص" & "'  and  code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)
            If dtsh2.Rows.Count > 0 Then shhshbank2 = Trim(dtsh2.Rows(0).Item(0).ToString)
            ' One missing account ends the handler immediately; rows already added to ds are
            ' dropped with it and no workbook is opened.
            If shhshbank2 = "" Then
                ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return

            ElseIf shhshbank2 <> "" Then

                ' Row layout is: sequence i + 1, person code, full name, account number, rounded
                ' amount. The sheet loop below reads items 3 and 4.
                ds.Tables("list_hogog_bang").Rows.Add(i + 1, Trim(dt.Rows(i).Item(0).ToString), Trim(dt.Rows(i).Item(1).ToString), shhshbank2, mk)
                j = j + mk
            Else
                shhshbank2 = "0"
            End If

        Next

        If ds.Tables("list_hogog_bang").Rows.Count > 0 Then


            Dim dtshh As New DataTable
            ' The organization's own account number, read with the same filter as the bank name
            ' above, goes into the first cell of row 3. It stays empty if no row matches.
            dtshh = objDbfunctions.FunQry("SELECT Shomarehesab from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            Dim shhesab As String = ""
            If dtshh.Rows.Count > 0 Then shhesab = Trim(dtshh.Rows(0).Item(0).ToString)
            Dim oldCI As Globalization.CultureInfo
            oldCI = System.Threading.Thread.CurrentThread.CurrentCulture
            ' The thread culture is switched to en-US while Excel is automated, and the Finally
            ' block restores the saved culture even if opening the template or writing a cell
            ' throws.
            System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            Try
            Dim AppExl As New Microsoft.Office.Interop.Excel.ApplicationClass()
            Dim wbkExl As Microsoft.Office.Interop.Excel.Workbook

            Dim Sheets As Object
            ' Opens PostBank.xlt from the set_data.buffer folder. A missing template throws out of
            ' the handler, after the culture has been restored.
            wbkExl = AppExl.Workbooks.Open(set_data.buffer & "\PostBank.xlt") 'فایل اکسل خواندنی

            AppExl.UserControl = True

            Sheets = AppExl.Sheets(1)

            ' Row 2 holds "1", the number of person rows and the total j. Row 3 holds the
            ' organization account, j again, the marker "D" and a description.
            Sheets.cells(2, 1) = ("1")
            Sheets.cells(2, 3) = ds.Tables("list_hogog_bang").Rows.Count
            Sheets.cells(2, 5) = (j)
            Sheets.cells(3, 1) = shhesab
            Sheets.cells(3, 3) = (j)
            Sheets.cells(3, 5) = ("D")
            ' NoeMali = 3 selects the description ending in 'دهیاری'; any other value uses
            ' 'شهرداری'.
            If NoeMali = 3 Then
                Sheets.cells(3, 7) = "حقوق " & Trim(set_name_mah(c1.SelectedIndex + 1).ToString) & " دهیاری"
            Else
                Sheets.cells(3, 7) = "حقوق " & Trim(set_name_mah(c1.SelectedIndex + 1).ToString) & " شهرداری"
            End If
            ' Person rows start at sheet row 4, so list index 0 lands on row 4 and index n on row
            ' n + 4. Each row gets the account, the amount, the marker "C" and a description.
            For i = 0 To ds.Tables("list_hogog_bang").Rows.Count - 1

                Sheets.cells(i + 4, 1) = ds.Tables("list_hogog_bang").Rows(i).Item(3).ToString.Trim
                Sheets.cells(i + 4, 3) = ds.Tables("list_hogog_bang").Rows(i).Item(4).ToString.Trim
                Sheets.cells(i + 4, 5) = "C"
                ' The description ends with characters 3 and 4 of t12.Text; for a text such as
                ' 1402, Mid yields 02.
                Sheets.cells(i + 4, 7) = "حقوق " & Trim(set_name_mah(c1.SelectedIndex + 1).ToString) & " " & Mid(t12.Text, 3, 2)

            Next
            Sheets = Nothing

            AppExl.Columns.AutoFit()
            AppExl.Rows.AutoFit()
            ' Excel is left open and visible for the user. The workbook is neither saved nor
            ' closed here.
            AppExl.Visible = True
            Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = oldCI
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prints a report with one row per non-zero amount column of each stored record, each labelled
    ''' with a caption, and fills in the person's account number when one exists.
    ''' </summary>
    Private Sub فرمت1ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت1ToolStripMenuItem1.Click
        Dim ds As New DataSetFishPay
        Dim sqlr As String = "" 'p_As_Pardakht_HogogMazya
        Dim dt_k As DataTable
        Dim dt As New DataTable
        Dim dt_temp As New DataTable

        dt_temp.Columns.Add("code_p")
        dt_temp.Columns.Add("name_p")
        dt_temp.Columns.Add("codemeli")
        dt_temp.Columns.Add("shheshab")
        dt_temp.Columns.Add("mazaya")
        dt_temp.Columns.Add("mab", GetType(Decimal))
        dt_temp.Columns.Add("shhesab")


        ' Each SELECT in the union adds one row per record whose column is above zero, with mazaya
        ' holding that column's caption and mab its amount. The seven columns are mabalg_joze,
        ' azafekari, mamoriat, jime, eidi, sepordeBarhogog and refahi. Rows are filtered by the t1
        ' code and id_salmali, not by t6 or c1. Because UNION removes duplicates, identical rows
        ' from the same column collapse into one.
        sqlr = sqlr & " SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'سایر مزایا' as mazaya,mabalg_joze as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where mabalg_joze>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "

        sqlr = sqlr & " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'اضافه کاری' as mazaya,azafekari as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where azafekari>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        sqlr = sqlr & " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'حق ماموریت' as mazaya,mamoriat as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where mamoriat>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        sqlr = sqlr & " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'جمعه و تعطیلات' as mazaya,jime as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where jime>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        sqlr = sqlr & " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'عیدی و پاداش' as mazaya,eidi as mab, code_a, code_sh, code_b, code_da, code_dy ,'' as shhesab from    p_As_Pardakht_HogogMazya  where eidi>0  and    code='" & Val(t1.Text) & " ' and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        sqlr = sqlr & " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'سپرده بر حقوق' as mazaya,sepordeBarhogog as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab  from    p_As_Pardakht_HogogMazya  where sepordeBarhogog>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        sqlr = sqlr & " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'رفاهی' as mazaya,refahi as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab  from    p_As_Pardakht_HogogMazya  where refahi>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        dt = objDbfunctions.FunQry(sqlr, ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' Unlike the Excel export, a person without an account is not rejected here; their
            ' shhesab just keeps the empty string returned by the query.
            For i As Integer = 0 To dt.Rows.Count - 1

                dt_k = New DataTable
                ' Uses the same latest-on-or-before account lookup as the Excel export, with the
                ' cutoff built from t6 and c1.
                dt_k = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'" & "حساب شخص" & "'  and  code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "' and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'" & "حساب شخص" & "'  and  code_p='" & Trim(dt.Rows(i).Item(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)
                If dt_k.Rows.Count > 0 Then
                    dt.Rows(i).Item("shhesab") = Trim(dt_k.Rows(0).Item(0).ToString)
                End If
            Next

        End If


        ' seting is applied before the data source and parameters are set. dt is passed directly,
        ' so an empty query still opens a report with no rows.
        Dim rpt As New rep_fish_hogogPay
        seting(rpt)
        rpt.SetDataSource(dt)
        rpt.SetParameterValue("sal", Trim(t6.Text))
        rpt.SetParameterValue("mah", Trim(set_name_mah(c1.SelectedIndex + 1)))
        If NoeMali = 3 Then
            ' When NoeMali = 3, the shercat parameter is taken from the TDeh text box on form
            ' G_Frm_M_gozaresh_Hogog01a; otherwise it comes from name_shercat.
            rpt.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rpt.SetParameterValue("shercat", Trim(name_shercat))
        End If
        ' tarikh is built by tabdil from the year, month and day of dRemoteDate.
        rpt.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))


        ' The viewer is shown modally. Its report source is cleared after the dialog closes, so
        ' the viewer no longer refers to the report that is closed and disposed next.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rpt.Close()
        rpt.Dispose()

    End Sub
End Class
