' Turns the rows of DataGridView1 into a Crystal Reports salary and arrears list and shows it in
' Form_gozaresh. The toolbar click handler first reads the month's non-normal work items through a
' stored procedure. It then walks each employee row, finding the governing salary decree and the
' work counts, and for each visible amount column it reads what was paid earlier in the year and
' what arrears are recorded for the report month. Amounts are spread over three benefit slots,
' three deduction slots and two commitment slots. They are written as newline-joined text into the
' hogogMoavage table of DataSet1, while the last grid row feeds the totals parameters. Every query
' goes through FillTable, and the selection form G_Frm_M_gozaresh_Hogog01a supplies the year,
' month, employment code and print options.
Imports System.Data.SqlClient
Imports Calriro
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the report in three passes: month-level work labels, then one dataset row per
    ''' employee with per-column amount lists, then signatories and header parameters before the
    ''' viewer opens. The organisation codes code_a, code_sh, code_b, code_da and code_dy, together
    ''' with sal and mah, are read throughout and must already hold the current selection when the
    ''' button is clicked.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' The mazaya, kosorat and taahodat strings hold column captions for the three benefit,
        ' three deduction and two commitment slots. They are filled only while processing the
        ' first exported employee row, so every employee's value lines sit under the same captions
        ' in the report.
        Dim str_tarikh As String, mazaya1 As String = "", mazaya2 As String = "", mazaya3 As String = ""
        Dim kosorat1 As String = "", kosorat2 As String = "", kosorat3 As String = ""
        Dim taahodat1 As String = "", taahodat2 As String = ""
        ' Bime_bznshstg is sent to the report as the bimebazneshategi parameter at the end of the
        ' handler.
        Dim add_mazaya As Boolean = False, Bime_bznshstg As Boolean = False, add_kosorat As Boolean = False
        ' Round-robin slot counters: j cycles 1 to 3 for benefits, z cycles 1 to 3 for deductions
        ' and k cycles 1 to 2 for commitments. They are reset for every employee, so the n-th
        ' visible column of a kind always lands in the same slot.
        Dim j As Integer = 1, z As Integer = 1, k As Integer = 1
        Dim Hokm As String
        ' Shared scratch value for every sum read back from the database; it is overwritten before
        ' each N0 formatting and carries no meaning between uses.
        Dim dec_magdar_y As Double
        ' mod_karkard collects the labels of the month's extra work items, one per line, and
        ' becomes the karkard report parameter that heads the work column.
        Dim mod_karkard As String = ""
        ' Typed dataset whose p_etlate_persnel and hogogMoavage tables are filled below and then
        ' bound to the report as its data source.
        Dim dst1 As New DataSet1
        ' dt keeps each extra work item's name and type, in the same order as the mod_karkard
        ' lines. It drives the per-employee work count lookup, so the n-th label lines up with the
        ' n-th count.
        Dim dt As New DataTable
        dt.Columns.Add("name")
        dt.Columns.Add("noe")

        If DataGridView1.Rows.Count > 0 Then
            Dim dt_karkard_etelaat_Ev As New DataTable
            ' The stored procedure receives the report year from the year text box and a one-based
            ' month taken from the month combo box.
            Dim adp_karkard_etelaat_Ev As New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)
            adp_karkard_etelaat_Ev.SelectCommand.CommandType = CommandType.StoredProcedure
            adp_karkard_etelaat_Ev.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' SelectedIndex is zero-based, so the first entry becomes month 1 and the twelfth
            ' becomes month 12.
            adp_karkard_etelaat_Ev.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
            adp_karkard_etelaat_Ev.Fill(dt_karkard_etelaat_Ev)
            ' The view keeps only items other than normal work ('کارکرد عادی') whose olaviat is
            ' not 10, for the selected employment code and the current organisation codes. Val
            ' turns the employment code text into a number before it is written into the filter
            ' string, so leading spaces or trailing text are dropped.
            dt_karkard_etelaat_Ev.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If dt_karkard_etelaat_Ev.DefaultView.Count > 0 Then
                ' Each remaining item adds one label line and one row to dt; when nothing passes
                ' the filter, both stay empty.
                For xxi As Integer = 0 To dt_karkard_etelaat_Ev.DefaultView.Count - 1
                    If mod_karkard = "" Then
                        ' Column 9 of the procedure result is read as the item name. Lines are
                        ' joined with CRLF so the report shows one label per line.
                        mod_karkard = Trim(dt_karkard_etelaat_Ev.DefaultView(xxi)(9).ToString)
                    Else
                        mod_karkard = mod_karkard & vbCrLf & Trim(dt_karkard_etelaat_Ev.DefaultView(xxi)(9).ToString)
                    End If
                    ' Column 13 is stored as the item type; only the name column of dt is
                    ' consulted later.
                    dt.Rows.Add(New Object() {Trim(dt_karkard_etelaat_Ev.DefaultView(xxi)(9).ToString), Trim(dt_karkard_etelaat_Ev.DefaultView(xxi)(13).ToString)})
                Next
            End If
        End If
        ' The effective work label always closes the list. For example, two extra items give three
        ' lines: item one, item two, then 'کارکرد موثر'. With no extra items the parameter is just
        ' that single label.
        If mod_karkard = "" Then
            mod_karkard = "کارکرد موثر"
        Else
            mod_karkard = mod_karkard & vbCrLf & "کارکرد موثر"
        End If
        Dim rep As New rep_mohasebe_hogogmoavage
        rep_set.seting(rep)

        Dim jam_mazaya1 As String = "", jam_mazaya2 As String = "", jam_mazaya3 As String = "", _
        jam_kosorat1 As String = "", jam_kosorat2 As String = "", jam_kosorat3 As String = "", _
        jam_taahodat1 As String = "", jam_taahodat2 As String = "", gozaresh_kol As String = ""
        ' Column 0 holds the employee code and column 1 the name, so amounts start at column 2. At
        ' least one row beyond the first is needed before anything is exported.
        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then
            ' Row 0 is never exported, row 1 supplies the slot captions, and the last row is
            ' treated as the totals row rather than an employee.
            For i As Integer = 1 To DataGridView1.Rows.Count - 1
                ' Reads the employee's picture and code for the p_etlate_persnel table of
                ' DataSet1. Fill appends, so after the loop that table holds the rows of every
                ' employee processed.
                Dim adp_karkard_HokmM As New SqlClient.SqlDataAdapter("select pic,code_p from " & _
   "   p_etlate_persnel where code_p=@code_p" & _
   "    and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", Fensaro.set_data.con)
                ' The employee code is the trimmed text of the first grid cell; a null cell would
                ' throw at ToString.
                adp_karkard_HokmM.SelectCommand.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                adp_karkard_HokmM.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                adp_karkard_HokmM.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                adp_karkard_HokmM.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                adp_karkard_HokmM.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                adp_karkard_HokmM.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)

                Dim dt_karkard_hokm111 As New DataTable
                Try
                    adp_karkard_HokmM.Fill(dst1.Tables("p_etlate_persnel"))
                Catch : End Try
                ' Collects the employee's salary-type decrees, meaning those whose name is listed
                ' under noe 'حقوق'. Each must have been executed and issued by the month's end,
                ' and its validity date must be on or after the first of the month or be blank.
                ' Dates are compared as text, so a /31 upper bound covers months of any length;
                ' for example, year 1402 with month 07 gives the range 1402/07/01 to 1402/07/31.
                ' The highest olaviat comes first.
                dt_HM = FillTable(" select sh_hokm,NoeKar,date_ejra,Shagel,Troz " & _
                               " from p_Ev_Ahkam_Moshakhasat " & _
                               "  where    name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق') " & _
                               "  and  date_ejra<=@date_payan " & _
                               " and date_sodor <=@date_payan" & _
                               " and (  date_atabar >=@date_aval or date_atabar='' or date_atabar is null )   " & _
                               " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy" & _
                               "    and code_p=@code_p" & _
                               "    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY olaviat DESC  ", _
                               "@date_payan", sal.ToString.Trim & "/" & set_mah(Val(mah)) & "/31", _
                               "@date_aval", sal.ToString.Trim & "/" & set_mah(Val(mah)) & "/01", _
                               "@code_p", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), _
                               "@code_a", CStr(code_a), "@code_sh", CStr(code_sh), "@code_b", CStr(code_b), "@code_da", CStr(code_da), "@code_dy", CStr(code_dy))

                ' An employee without a matching decree ends the whole employee loop, so no later
                ' grid rows, including the totals row, are processed.
                If dt_HM.Rows.Count < 1 Then
                    Exit For
                End If
                ' date_ejra is expected as yyyy/mm/dd: for 1402/03/15 the year is 1402 and the
                ' month is 3. These two values set the lower bound of the earlier-this-year sums
                ' below, and a shorter string makes Substring throw.
                Dim date_Ejra_year_p As Integer = Val(dt_HM.Rows(0)("date_ejra").ToString.Substring(0, 4))

                Dim date_loan_mon_p As Integer = Val(dt_HM.Rows(0)("date_ejra").ToString.Substring(5, 2))
                ' Math.Min picks the second decree when there are two or more, and the only one
                ' otherwise. For example, three rows give index 1 and a single row gives index 0.
                Hokm = dt_HM.Rows(Math.Min(1, dt_HM.Rows.Count - 1))("sh_hokm").ToString
                Dim NoKar As String = dt_HM.Rows(0)("sh_hokm").ToString
                ' Execution date of the top-priority decree, shown as the third line of the
                ' employee's work cell.
                Dim date_ejra As String = dt_HM.Rows(0)("date_ejra").ToString
                ' First day of the report month, shown as the last line of the employee's work
                ' cell.
                Dim date_roz As String = sal.ToString & "/" & set_mah(Val(mah)) & "/01"
                Dim kod_p As String = "", nw_name As String = "", karkard As String = ""
                ' magdar names hold benefits, k_magdar deductions and t_magdar commitments. The
                ' plain names hold this month's grid value, the _k names the sum paid earlier this
                ' year, and the _m names the arrears recorded for the report month. Each grows by
                ' one CRLF-separated line per column assigned to its slot.
                Dim magdar1 As String = "", magdar2 As String = "", magdar3 As String = "", magdar_k1 As String = "", magdar_k2 As String = "", magdar_k3 As String = "", magdar_m1 As String = "", magdar_m2 As String = "", magdar_m3 As String = ""
                Dim k_magdar1 As String = "", k_magdar2 As String = "", k_magdar3 As String = "", k_magdar_k1 As String = "", k_magdar_k2 As String = "", k_magdar_k3 As String = "", k_magdar_m1 As String = "", k_magdar_m2 As String = "", k_magdar_m3 As String = ""
                Dim t_magdar1 As String = "", t_magdar2 As String = "", t_magdar_k1 As String = "", t_magdar_k2 As String = "", t_magdar_m1 As String = "", t_magdar_m2 As String = ""
                ' The _dar strings collect the four summary columns in the same three forms: grid
                ' value, earlier-this-year sum and report-month arrears.
                Dim magdar_dar As String = "", magdar_k_dar As String = "", magdar_m_dar As String = ""
                ' Code and name come from the first two grid cells and are the first two values of
                ' the dataset row.
                kod_p = Trim(DataGridView1.Rows(i).Cells(0).Value.ToString)
                nw_name = Trim(DataGridView1.Rows(i).Cells(1).Value.ToString)
                ' Slots restart at 1 for every employee, so the captions gathered from row 1 match
                ' each later row's values line for line.
                j = 1
                z = 1
                k = 1
                ' For each extra work item, the employee's recorded counts for the month are read
                ' and formatted as one text line.
                If dt.Rows.Count > 0 Then
                    Dim dt_karkard As New DataTable
                    For x_r As Integer = 0 To dt.Rows.Count - 1
                        ' Day, hour and minute counts start at zero for each item, so an item with
                        ' no records yields '0'.
                        Dim sh_roz As Integer = 0, sh_saat As Integer = 0, sh_matn As Integer = 0
                        Dim str_karkard As String = "0"
                        ' The Eid work item is matched by exact name. Any other item matches every
                        ' monthly record whose name contains it, so several records (days, hours,
                        ' minutes) can come back for one item.
                        If Trim(dt.Rows(x_r)(0).ToString) = "کارکرد عیدی" Then
                            ' Year, month and employment code are written into the SQL as numbers
                            ' after Val. Employee, item name and organisation codes are bound as
                            ' parameters, and only records whose noe contains k are read.
                            dt_karkard = FillTable(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex)) + 1 & " and code_p=@code_p and name = @name and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", _
                                "@code_p", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), "@name", Trim(dt.Rows(x_r)(0).ToString), _
                                "@code_a", CStr(code_a), "@code_sh", CStr(code_sh), "@code_b", CStr(code_b), "@code_da", CStr(code_da), "@code_dy", CStr(code_dy))
                        Else
                            dt_karkard = FillTable(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val((G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex)) + 1 & " and code_p=@code_p and name like N'%' + @name + N'%' and noe like N'%k%'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", _
                                "@code_p", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), "@name", Trim(dt.Rows(x_r)(0).ToString), _
                                "@code_a", CStr(code_a), "@code_sh", CStr(code_sh), "@code_b", CStr(code_b), "@code_da", CStr(code_da), "@code_dy", CStr(code_dy))
                        End If


                        If dt_karkard.Rows.Count > 0 Then
                            For iij As Integer = 0 To dt_karkard.Rows.Count - 1
                                ' Record names are classified by the unit word they contain: 'روز'
                                ' (day) and 'مورد' (case) both fill the day count, 'ساعت' the
                                ' hours and 'دقیقه' the minutes. If several records share a unit,
                                ' the last one read wins.
                                If InStr(dt_karkard.Rows(iij)(0).ToString, "روز") Then
                                    sh_roz = Val(dt_karkard.Rows(iij)(1).ToString)
                                End If

                                If InStr(dt_karkard.Rows(iij)(0).ToString, "مورد") Then

                                    sh_roz = Val(dt_karkard.Rows(iij)(1).ToString)
                                End If
                                If InStr(dt_karkard.Rows(iij)(0).ToString, "ساعت") Then
                                    sh_saat = Val(dt_karkard.Rows(iij)(1).ToString)
                                End If
                                If InStr(dt_karkard.Rows(iij)(0).ToString, "دقیقه") Then
                                    sh_matn = Val(dt_karkard.Rows(iij)(1).ToString)
                                End If
                            Next
                        End If
                        ' Formatting rules: 3 days, 2 hours and 30 minutes give '3 _ 2 : 30'; no
                        ' days with 4 hours give '4 : 0'; 5 days alone give '5'; when everything
                        ' is zero the default '0' stays.
                        If sh_roz > 0 And (sh_saat > 0 Or sh_matn > 0) Then
                            str_karkard = sh_roz.ToString & " _ " & sh_saat.ToString & " : " & sh_matn.ToString
                        End If
                        If sh_roz = 0 And (sh_saat > 0 Or sh_matn > 0) Then
                            str_karkard = sh_saat.ToString & " : " & sh_matn.ToString
                        End If
                        If sh_roz > 0 And sh_saat = 0 And sh_matn = 0 Then
                            str_karkard = sh_roz.ToString
                        End If
                        If karkard = "0" Then
                            karkard = str_karkard
                        Else
                            karkard = karkard & vbCrLf & str_karkard
                        End If
                    Next
                Else
                    Dim str_karkard As String = "0"
                    If karkard = "0" Then
                        karkard = str_karkard
                    Else
                        karkard = karkard & vbCrLf & str_karkard
                    End If
                End If

                ' dt_hogog and dt_moav are reused by every column lookup below and always hold the
                ' result of the latest query.
                Dim dt_hogog As New DataTable
                Dim dt_moav As New DataTable
                Dim dt_shnse As New DataTable
                ' Finds the employee's arrears periods strictly before the report month, newest
                ' first. For month 7 of 1402 this means any month of 1401 or months 1 to 6 of
                ' 1402, so row 0 is the latest such period.
                dt_shnse = FillTable(" select sal_moaser,mah_moaser " & _
                       " from p_M_Mohasebe_Moavage " & _
                       "  where  code_p=@code_p " & _
                       " and   ((sal_moaser=@sal " & _
                       " and   mah_moaser<@mah) or sal_moaser<@sal )    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY sal_moaser DESC, mah_moaser DESC   ", _
                       "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), _
                       "@code_a", CStr(code_a), "@code_sh", CStr(code_sh), "@code_b", CStr(code_b), "@code_da", CStr(code_da), "@code_dy", CStr(code_dy))
                Dim mah_moaser As String = "", sal_moaser As String = ""
                If dt_shnse.Rows.Count > 0 Then

                    mah_moaser = Trim(dt_shnse.Rows(0)(0).ToString)
                    sal_moaser = Trim(dt_shnse.Rows(0)(1).ToString)
                End If

                ' Walks every amount column. The first letter of the column's Name decides whether
                ' its value is a benefit, a deduction or a commitment.
                For x1 As Integer = 2 To DataGridView1.Columns.Count - 1

                    Dim str_ragam As String = ""
                    Try

                        ' Normalises the cell text: '1,234,567' loses its commas, is parsed, and
                        ' is formatted again as '1,234,567'. A zero value formats to an empty
                        ' string with this all-# pattern, and an unparsable or null cell raises.
                        ' Both cases end up as '0' through the catch and the check below.
                        str_ragam = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(i).Cells(x1).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        str_ragam = "0"
                    End Try
                    ' Val of the empty string from a zero value is 0, so this turns it into a
                    ' visible '0' rather than a blank line.
                    If Val(str_ragam) = 0 Then
                        str_ragam = "0"
                    End If
                    ' Hidden columns are left out of the slots, but the summary-column check
                    ' further down runs whether the column is visible or not.
                    If DataGridView1.Columns(x1).Visible = True Then
                        ' Names starting with 'M', plus sum_moavage, are benefits. Other names
                        ' starting with 's' jump to the deduction branch through t1, where only
                        ' the listed names are used.
                        Select Case Mid(Trim(DataGridView1.Columns(x1).Name), 1, 1)
                            Case "M", "s"
                                If Mid(Trim(DataGridView1.Columns(x1).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(x1).Name) = "sum_moavage" Then

                                    ' The effective work column is not a benefit slot; its value
                                    ' is appended to the employee's work lines instead.
                                    If Trim(DataGridView1.Columns(x1).HeaderText) <> "کارکرد موثر" Then
                                        ' Sums what was paid under this caption earlier in the
                                        ' year. The year filter must equal both the decree year
                                        ' and the report year, and the months run from the decree
                                        ' month up to, but not including, the report month. For
                                        ' example, a decree of 1402/03 with report month 7 of 1402
                                        ' covers months 3 to 6, while a decree from another year
                                        ' matches nothing.
                                        dt_hogog = FillTable("select  sum(magdar) from p_M_Mohasebe_Hogog " & _
                                         " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   name_amalkar=@name_amalkar  and ( noe_amalkar like N'm%'  or  noe_amalkar like N's%')    ", _
                                         "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", Trim(DataGridView1.Columns(x1).HeaderText))
                                        Dim magdar_dar_y As Decimal = 0
                                        ' An aggregate with no matching rows still returns one row
                                        ' holding NULL; ToString turns it into an empty string and
                                        ' Val into 0.
                                        If dt_hogog.Rows.Count > 0 Then
                                            magdar_dar_y = Val(dt_hogog.Rows(0)(0).ToString)
                                        End If
                                        Dim st_magda_y As String = "0"
                                        dec_magdar_y = Val(magdar_dar_y)
                                        ' N0 adds group separators and drops decimals, so
                                        ' 1234567.4 shows as 1,234,567.
                                        st_magda_y = dec_magdar_y.ToString("N0")

                                        ' Arrears recorded for exactly the report month, under the
                                        ' same caption and the same benefit types.
                                        dt_moav = FillTable("select  sum(magdar) from p_M_Mohasebe_Moavage " & _
                                           " where  code_p=@code_p  and   sal_moaser=@sal  and   mah_moaser=@mah     and   name_amalkar=@name_amalkar  and ( noe_amalkar like N'm%'  or  noe_amalkar like N's%')  ", _
                                           "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", Trim(DataGridView1.Columns(x1).HeaderText))
                                        ' When no arrears row comes back this stays '0', so each
                                        ' slot still gets one line per column.
                                        Dim magdar_moav As String = "0"
                                        If dt_moav.Rows.Count > 0 Then
                                            dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                                            magdar_moav = dec_magdar_y.ToString("N0")
                                        End If
                                        ' Round robin over three benefit slots: the 1st, 4th and
                                        ' 7th benefit columns go to slot 1, the 2nd and 5th to
                                        ' slot 2, and the 3rd and 6th to slot 3. Exit Select ends
                                        ' the column after one slot, so the next If does not also
                                        ' fire.
                                        If j = 1 Then
                                            ' Captions are collected only from the first exported
                                            ' employee row; later rows add values only.
                                            If i = 1 Then
                                                If mazaya1 = "" Then
                                                    mazaya1 = Trim(DataGridView1.Columns(x1).HeaderText)
                                                Else

                                                    mazaya1 = mazaya1 & vbCrLf & Trim(DataGridView1.Columns(x1).HeaderText)
                                                End If
                                            End If
                                            ' Each value list grows in step with the caption list,
                                            ' one line per column in the slot.
                                            If magdar1 = "" Then
                                                magdar1 = str_ragam
                                            Else

                                                magdar1 = magdar1 & vbCrLf & str_ragam
                                            End If
                                            If magdar_k1 = "" Then
                                                magdar_k1 = st_magda_y
                                            Else

                                                magdar_k1 = magdar_k1 & vbCrLf & st_magda_y
                                            End If
                                            If magdar_m1 = "" Then
                                                magdar_m1 = magdar_moav
                                            Else

                                                magdar_m1 = magdar_m1 & vbCrLf & magdar_moav
                                            End If
                                            j = 2
                                            Exit Select
                                        End If
                                        ' Second benefit slot, reached when the previous benefit
                                        ' column went to slot 1.
                                        If j = 2 Then
                                            If i = 1 Then
                                                If mazaya2 = "" Then
                                                    mazaya2 = Trim(DataGridView1.Columns(x1).HeaderText)
                                                Else

                                                    mazaya2 = mazaya2 & vbCrLf & Trim(DataGridView1.Columns(x1).HeaderText)
                                                End If
                                            End If
                                            If magdar2 = "" Then
                                                magdar2 = str_ragam
                                            Else

                                                magdar2 = magdar2 & vbCrLf & str_ragam
                                            End If
                                            If magdar_k2 = "" Then
                                                magdar_k2 = st_magda_y
                                            Else

                                                magdar_k2 = magdar_k2 & vbCrLf & st_magda_y
                                            End If
                                            If magdar_m2 = "" Then
                                                magdar_m2 = magdar_moav
                                            Else

                                                magdar_m2 = magdar_m2 & vbCrLf & magdar_moav
                                            End If
                                            j = 3

                                            Exit Select

                                        End If
                                        ' Third benefit slot; afterwards the cycle returns to slot
                                        ' 1.
                                        If j = 3 Then
                                            If i = 1 Then
                                                If mazaya3 = "" Then
                                                    mazaya3 = Trim(DataGridView1.Columns(x1).HeaderText)
                                                Else

                                                    mazaya3 = mazaya3 & vbCrLf & Trim(DataGridView1.Columns(x1).HeaderText)
                                                End If
                                            End If
                                            If magdar3 = "" Then
                                                magdar3 = str_ragam
                                            Else

                                                magdar3 = magdar3 & vbCrLf & str_ragam
                                            End If
                                            If magdar_k3 = "" Then
                                                magdar_k3 = st_magda_y
                                            Else

                                                magdar_k3 = magdar_k3 & vbCrLf & st_magda_y
                                            End If
                                            If magdar_m3 = "" Then
                                                magdar_m3 = magdar_moav
                                            Else

                                                magdar_m3 = magdar_m3 & vbCrLf & magdar_moav
                                            End If
                                            j = 1
                                            Exit Select
                                        End If

                                    Else
                                        ' Appends the effective work amount as another line.
                                        If karkard = "" Then
                                            karkard = str_ragam
                                        Else

                                            karkard = karkard & vbCrLf & str_ragam
                                        End If
                                    End If
                                Else
                                    GoTo t1
                                End If
                            Case "o", "v", "m", "s"
t1:
                                ' myha_k is the caption used to match stored payroll records for
                                ' this column.
                                Dim myha_k As String = ""
                                myha_k = DataGridView1.Columns(x1).HeaderText
                                ' The social insurance column is looked up under the longer name
                                ' that includes the worker's share, and both sums below match on
                                ' that name.
                                If DataGridView1.Columns(x1).HeaderText = "بیمه تامین اجتماعی" Then
                                    myha_k = "بیمه تامین اجتماعی سهم کارگر"
                                End If
                                ' Only deduction-style names qualify: any name starting with 'o'
                                ' or 'v', plus mablag_maliat, sum_mablag_maliat_gamli,
                                ' mogarrymahaval and sum_moavage_k. Other 'm' or 's' names
                                ' reaching here add nothing.
                                If Mid(Trim(DataGridView1.Columns(x1).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(x1).Name), 1, 1) = "v" Or Trim(DataGridView1.Columns(x1).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(x1).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(x1).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(x1).Name) = "sum_moavage_k" Then
                                    ' Three-slot round robin for deductions, following the benefit
                                    ' pattern. Slot 1's caption is the raw header text, while
                                    ' slots 2 and 3 store myha_k, so the longer insurance caption
                                    ' appears only in those two.
                                    If z = 1 Then
                                        If i = 1 Then
                                            If kosorat1 = "" Then
                                                kosorat1 = Trim(DataGridView1.Columns(x1).HeaderText)
                                            Else

                                                kosorat1 = kosorat1 & vbCrLf & Trim(DataGridView1.Columns(x1).HeaderText)
                                            End If
                                        End If
                                        If k_magdar1 = "" Then
                                            k_magdar1 = str_ragam
                                        Else

                                            k_magdar1 = k_magdar1 & vbCrLf & str_ragam
                                        End If

                                        ' Earlier-this-year sum for this deduction. It uses the
                                        ' same deduction types as the name filter above and the
                                        ' same year and month bounds as the benefit sums.
                                        dt_hogog = FillTable("select  sum(magdar)  from  p_M_Mohasebe_Hogog " & _
                                                " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   name_amalkar=@name_amalkar  and ( noe_amalkar like N'o%'  or  noe_amalkar like N'v%' or  noe_amalkar=N'mablag_maliat'  or  noe_amalkar=N'sum_mablag_maliat_gamli'  or  noe_amalkar=N'mogarrymahaval'  or  noe_amalkar=N'sum_moavage_k')  ", _
                                                "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", myha_k)
                                        Dim m_y As String = "0"
                                        If dt_hogog.Rows.Count > 0 Then
                                            dec_magdar_y = Val(dt_hogog.Rows(0)(0).ToString)
                                            m_y = dec_magdar_y.ToString("N0")
                                        End If
                                        If k_magdar_k1 = "" Then
                                            k_magdar_k1 = m_y
                                        Else

                                            k_magdar_k1 = k_magdar_k1 & vbCrLf & m_y
                                        End If

                                        ' Arrears recorded for the report month under the same
                                        ' caption and deduction types.
                                        dt_moav = FillTable("select  sum(magdar)  from p_M_Mohasebe_Moavage " & _
                                             " where  code_p=@code_p  and   sal_moaser=@sal  and   mah_moaser=@mah     and   name_amalkar=@name_amalkar   and ( noe_amalkar like N'o%'  or  noe_amalkar like N'v%' or  noe_amalkar=N'mablag_maliat'  or  noe_amalkar=N'sum_mablag_maliat_gamli'  or  noe_amalkar=N'mogarrymahaval'  or  noe_amalkar=N'sum_moavage_k')  ", _
                                             "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", myha_k)

                                        Dim sh1 As String = "0"
                                        If dt_moav.Rows.Count > 0 Then
                                            dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                                            sh1 = dec_magdar_y.ToString("N0")
                                        End If
                                        If k_magdar_m1 = "" Then
                                            k_magdar_m1 = sh1
                                        Else

                                            k_magdar_m1 = k_magdar_m1 & vbCrLf & sh1
                                        End If
                                        ' The next deduction column moves on to slot 2.
                                        z = 2
                                        Exit Select
                                    End If
                                    ' Second deduction slot, following the same pattern as slot 1.
                                    If z = 2 Then
                                        If i = 1 Then
                                            If kosorat2 = "" Then
                                                kosorat2 = myha_k
                                            Else

                                                kosorat2 = kosorat2 & vbCrLf & myha_k
                                            End If
                                        End If
                                        If k_magdar2 = "" Then
                                            k_magdar2 = str_ragam
                                        Else

                                            k_magdar2 = k_magdar2 & vbCrLf & str_ragam
                                        End If

                                        dt_hogog = FillTable("select  sum(magdar)  from  p_M_Mohasebe_Hogog " & _
                                                " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   name_amalkar=@name_amalkar  and ( noe_amalkar like N'o%'  or  noe_amalkar like N'v%' or  noe_amalkar=N'mablag_maliat'  or  noe_amalkar=N'sum_mablag_maliat_gamli'  or  noe_amalkar=N'mogarrymahaval'  or  noe_amalkar=N'sum_moavage_k')  ", _
                                                "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", myha_k)
                                        Dim m_y As String = "0"
                                        If dt_hogog.Rows.Count > 0 Then
                                            dec_magdar_y = Val(dt_hogog.Rows(0)(0).ToString)
                                            m_y = dec_magdar_y.ToString("N0")
                                        End If
                                        If k_magdar_k2 = "" Then
                                            k_magdar_k2 = m_y
                                        Else

                                            k_magdar_k2 = k_magdar_k2 & vbCrLf & m_y
                                        End If

                                        dt_moav = FillTable("select  sum(magdar)  from p_M_Mohasebe_Moavage " & _
                                             " where  code_p=@code_p  and   sal_moaser=@sal  and   mah_moaser=@mah     and   name_amalkar=@name_amalkar   and ( noe_amalkar like N'o%'  or  noe_amalkar like N'v%' or  noe_amalkar=N'mablag_maliat'  or  noe_amalkar=N'sum_mablag_maliat_gamli'  or  noe_amalkar=N'mogarrymahaval'  or  noe_amalkar=N'sum_moavage_k')  ", _
                                             "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", myha_k)

                                        Dim sh1 As String = "0"
                                        If dt_moav.Rows.Count > 0 Then
                                            dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                                            sh1 = dec_magdar_y.ToString("N0")
                                        End If
                                        If k_magdar_m2 = "" Then
                                            k_magdar_m2 = sh1
                                        Else

                                            k_magdar_m2 = k_magdar_m2 & vbCrLf & sh1
                                        End If
                                        z = 3
                                        Exit Select
                                    End If
                                    ' Third deduction slot; z then returns to 1.
                                    If z = 3 Then
                                        If i = 1 Then
                                            If kosorat3 = "" Then
                                                kosorat3 = myha_k
                                            Else

                                                kosorat3 = kosorat3 & vbCrLf & myha_k
                                            End If
                                        End If
                                        If k_magdar3 = "" Then
                                            k_magdar3 = str_ragam
                                        Else

                                            k_magdar3 = k_magdar3 & vbCrLf & str_ragam
                                        End If

                                        dt_hogog = FillTable("select  sum(magdar)  from  p_M_Mohasebe_Hogog " & _
                                                " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   name_amalkar=@name_amalkar  and ( noe_amalkar like N'o%'  or  noe_amalkar like N'v%' or  noe_amalkar=N'mablag_maliat'  or  noe_amalkar=N'sum_mablag_maliat_gamli'  or  noe_amalkar=N'mogarrymahaval'  or  noe_amalkar=N'sum_moavage_k')  ", _
                                                "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", myha_k)
                                        Dim m_y As String = "0"
                                        If dt_hogog.Rows.Count > 0 Then
                                            dec_magdar_y = Val(dt_hogog.Rows(0)(0).ToString)
                                            m_y = dec_magdar_y.ToString("N0")
                                        End If
                                        If k_magdar_k3 = "" Then
                                            k_magdar_k3 = m_y
                                        Else

                                            k_magdar_k3 = k_magdar_k3 & vbCrLf & m_y
                                        End If

                                        dt_moav = FillTable("select  sum(magdar)  from p_M_Mohasebe_Moavage " & _
                                             " where  code_p=@code_p  and   sal_moaser=@sal  and   mah_moaser=@mah     and   name_amalkar=@name_amalkar   and ( noe_amalkar like N'o%'  or  noe_amalkar like N'v%' or  noe_amalkar=N'mablag_maliat'  or  noe_amalkar=N'sum_mablag_maliat_gamli'  or  noe_amalkar=N'mogarrymahaval'  or  noe_amalkar=N'sum_moavage_k')  ", _
                                             "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", myha_k)

                                        Dim sh1 As String = "0"
                                        If dt_moav.Rows.Count > 0 Then
                                            dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                                            sh1 = dec_magdar_y.ToString("N0")
                                        End If
                                        If k_magdar_m3 = "" Then
                                            k_magdar_m3 = sh1
                                        Else

                                            k_magdar_m3 = k_magdar_m3 & vbCrLf & sh1
                                        End If
                                        z = 1
                                        Exit Select
                                    End If
                                End If
                            ' Commitment columns alternate between two slots: the 1st, 3rd and 5th
                            ' go to slot 1, and the 2nd and 4th go to slot 2.
                            Case "t"
                                If k = 1 Then
                                    If i = 1 Then
                                        If taahodat1 = "" Then
                                            taahodat1 = Trim(DataGridView1.Columns(x1).HeaderText)
                                        Else

                                            taahodat1 = taahodat1 & vbCrLf & Trim(DataGridView1.Columns(x1).HeaderText)
                                        End If
                                    End If
                                    If t_magdar1 = "" Then
                                        t_magdar1 = str_ragam
                                    Else

                                        t_magdar1 = t_magdar1 & vbCrLf & str_ragam
                                    End If

                                    ' Same earlier-this-year window as the other sums, limited to
                                    ' record types starting with 't'.
                                    dt_hogog = FillTable("select  sum(magdar)  from  p_M_Mohasebe_Hogog " & _
                                            " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   name_amalkar=@name_amalkar  and ( noe_amalkar like N't%'  )  ", _
                                            "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", Trim(DataGridView1.Columns(x1).HeaderText))
                                    Dim m_t As String = "0"
                                    If dt_hogog.Rows.Count > 0 Then
                                        dec_magdar_y = Val(dt_hogog.Rows(0)(0).ToString)
                                        m_t = dec_magdar_y.ToString("N0")
                                    End If
                                    If t_magdar_k1 = "" Then
                                        t_magdar_k1 = m_t
                                    Else

                                        t_magdar_k1 = t_magdar_k1 & vbCrLf & m_t
                                    End If

                                    ' Commitment arrears for the report month under the same
                                    ' caption.
                                    dt_moav = FillTable("select  sum(magdar)  from p_M_Mohasebe_Moavage " & _
                                         " where  code_p=@code_p     and   sal_moaser=@sal  and   mah_moaser=@mah    and   name_amalkar=@name_amalkar   and ( noe_amalkar like N't%'  )   ", _
                                         "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", Trim(DataGridView1.Columns(x1).HeaderText))
                                    Dim s_t As String = "0"
                                    If dt_moav.Rows.Count > 0 Then
                                        dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                                        s_t = dec_magdar_y.ToString("N0")
                                    End If
                                    If t_magdar_m1 = "" Then
                                        t_magdar_m1 = s_t
                                    Else

                                        t_magdar_m1 = t_magdar_m1 & vbCrLf & s_t
                                    End If
                                    k = 2
                                    Exit Select
                                End If
                                ' Second commitment slot; k goes back to 1 so the next commitment
                                ' column uses slot 1.
                                If k = 2 Then
                                    If i = 1 Then
                                        If taahodat2 = "" Then
                                            taahodat2 = Trim(DataGridView1.Columns(x1).HeaderText)
                                        Else

                                            taahodat2 = taahodat2 & vbCrLf & Trim(DataGridView1.Columns(x1).HeaderText)
                                        End If
                                    End If
                                    If t_magdar2 = "" Then
                                        t_magdar2 = str_ragam
                                    Else

                                        t_magdar2 = t_magdar2 & vbCrLf & str_ragam
                                    End If

                                    dt_hogog = FillTable("select  sum(magdar)  from  p_M_Mohasebe_Hogog " & _
                                            " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   name_amalkar=@name_amalkar  and ( noe_amalkar like N't%'  )  ", _
                                            "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", Trim(DataGridView1.Columns(x1).HeaderText))
                                    Dim m_t As String = "0"
                                    If dt_hogog.Rows.Count > 0 Then
                                        dec_magdar_y = Val(dt_hogog.Rows(0)(0).ToString)
                                        m_t = dec_magdar_y.ToString("N0")
                                    End If
                                    If t_magdar_k2 = "" Then
                                        t_magdar_k2 = m_t
                                    Else

                                        t_magdar_k2 = t_magdar_k2 & vbCrLf & m_t
                                    End If

                                    dt_moav = FillTable("select  sum(magdar)  from p_M_Mohasebe_Moavage " & _
                                         " where  code_p=@code_p  and   sal_moaser=@sal  and   mah_moaser=@mah     and   name_amalkar=@name_amalkar   and ( noe_amalkar like N't%'  )   ", _
                                         "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@name_amalkar", Trim(DataGridView1.Columns(x1).HeaderText))
                                    Dim s_t As String = "0"
                                    If dt_moav.Rows.Count > 0 Then
                                        dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                                        s_t = dec_magdar_y.ToString("N0")
                                    End If
                                    If t_magdar_m2 = "" Then
                                        t_magdar_m2 = s_t
                                    Else

                                        t_magdar_m2 = t_magdar_m2 & vbCrLf & s_t
                                    End If
                                    k = 1
                                    Exit Select
                                End If

                        End Select
                    End If

                    ' The four summary columns are collected for every employee whether visible or
                    ' not. Their sums are matched by noe_amalkar equal to the column Name, not by
                    ' the caption.
                    If Trim(DataGridView1.Columns(x1).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(x1).Name) = "sum_kosorat" Or Trim(DataGridView1.Columns(x1).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(x1).Name) = "sum_daryafti" Then
                        If magdar_dar = "" Then
                            magdar_dar = str_ragam
                        Else

                            magdar_dar = magdar_dar & vbCrLf & str_ragam
                        End If
                        ' Earlier-this-year total for this summary type, using the same decree
                        ' year and month window.
                        dt_hogog = FillTable("select  sum(magdar)  from  p_M_Mohasebe_Hogog " & _
                           " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   noe_amalkar=@noe_amalkar    ", _
                           "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@noe_amalkar", Trim(DataGridView1.Columns(x1).Name))

                        Dim mz1 As String = "0"
                        If dt_hogog.Rows.Count > 0 Then
                            dec_magdar_y = Val(dt_hogog.Rows(0)(0).ToString)
                            mz1 = dec_magdar_y.ToString("N0")
                        End If
                        If magdar_k_dar = "" Then
                            magdar_k_dar = mz1
                        Else

                            magdar_k_dar = magdar_k_dar & vbCrLf & mz1
                        End If
                        ' Report-month arrears total for the same summary type.
                        dt_moav = FillTable("select  sum(magdar)  from p_M_Mohasebe_Moavage " & _
                             " where  code_p=@code_p     and   sal_moaser=@sal  and   mah_moaser=@mah    and   noe_amalkar=@noe_amalkar      ", _
                             "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@noe_amalkar", Trim(DataGridView1.Columns(x1).Name))

                        Dim mk1 As String = "0"
                        If dt_moav.Rows.Count > 0 Then
                            dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                            mk1 = dec_magdar_y.ToString("N0")
                        End If
                        If magdar_m_dar = "" Then
                            magdar_m_dar = mk1
                        Else

                            magdar_m_dar = magdar_m_dar & vbCrLf & mk1
                        End If
                    End If
                Next

                For x1 As Integer = 2 To DataGridView1.Columns.Count - 1

                    Dim str_ragam As String = ""
                    Try

                        str_ragam = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(i).Cells(x1).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        str_ragam = "0"
                    End Try
                    If Val(str_ragam) = 0 Then
                        str_ragam = "0"
                    End If
                    If DataGridView1.Columns(x1).Visible = True Then
                        If (Trim(DataGridView1.Columns(x1).Name) = "bime_mashmol" And False) Then
                            If magdar_dar = "" Then
                                magdar_dar = str_ragam
                            Else

                                magdar_dar = magdar_dar & vbCrLf & str_ragam
                            End If
                            add_mazaya = True
                            dt_hogog = FillTable("select  sum(magdar)  from  p_M_Mohasebe_Hogog " & _
                               " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   noe_amalkar=@noe_amalkar    ", _
                               "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@noe_amalkar", Trim(DataGridView1.Columns(x1).Name))
                            Dim mzk As String = "0"
                            If dt_hogog.Rows.Count > 0 Then
                                dec_magdar_y = Val(dt_hogog.Rows(0)(0).ToString)
                                mzk = dec_magdar_y.ToString("N0")
                            End If
                            If magdar_k_dar = "" Then
                                magdar_k_dar = str_ragam
                            Else

                                magdar_k_dar = magdar_k_dar & vbCrLf & str_ragam
                            End If
                            dt_moav = FillTable("select  sum(magdar)  from p_M_Mohasebe_Moavage " & _
                                 " where  code_p=@code_p     and   sal_moaser=@sal  and   mah_moaser=@mah    and   noe_amalkar=@noe_amalkar      ", _
                                 "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@noe_amalkar", Trim(DataGridView1.Columns(x1).Name))

                            Dim sk1 As String = "0"
                            If dt_moav.Rows.Count > 0 Then
                                dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                                sk1 = dec_magdar_y.ToString("N0")
                            End If
                            If magdar_m_dar = "" Then
                                magdar_m_dar = sk1
                            Else

                                magdar_m_dar = magdar_m_dar & vbCrLf & sk1
                            End If
                        End If
                        If ((Trim(DataGridView1.Columns(x1).Name) = "maliat_mashmol") And False) Then
                            If magdar_dar = "" Then
                                magdar_dar = str_ragam
                            Else

                                magdar_dar = magdar_dar & vbCrLf & str_ragam
                            End If
                            add_kosorat = True
                            dt_hogog = FillTable("select  sum(magdar)  from  p_M_Mohasebe_Hogog " & _
                               " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   noe_amalkar=@noe_amalkar    ", _
                               "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@noe_amalkar", Trim(DataGridView1.Columns(x1).Name))
                            Dim mz1k As String = "0"
                            If dt_hogog.Rows.Count > 0 Then
                                dec_magdar_y = Val(dt_hogog.Rows(0)(0).ToString)
                                mz1k = dec_magdar_y.ToString("N0")
                            End If
                            If magdar_k_dar = "" Then
                                magdar_k_dar = str_ragam
                            Else

                                magdar_k_dar = magdar_k_dar & vbCrLf & str_ragam
                            End If
                            dt_moav = FillTable("select  sum(magdar)  from p_M_Mohasebe_Moavage " & _
                                 " where  code_p=@code_p     and   sal_moaser=@sal  and   mah_moaser=@mah    and   noe_amalkar=@noe_amalkar      ", _
                                 "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@noe_amalkar", Trim(DataGridView1.Columns(x1).Name))

                            Dim s1k As String = "0"
                            If dt_moav.Rows.Count > 0 Then
                                dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                                s1k = dec_magdar_y.ToString("N0")
                            End If
                            If magdar_m_dar = "" Then
                                magdar_m_dar = s1k
                            Else

                                magdar_m_dar = magdar_m_dar & vbCrLf & s1k
                            End If
                        End If
                        If ((Trim(DataGridView1.Columns(x1).Name) = "bime_mashmol_baznashastagi") And False) Then
                            If magdar_dar = "" Then
                                magdar_dar = str_ragam
                            Else

                                magdar_dar = magdar_dar & vbCrLf & str_ragam
                            End If
                            Bime_bznshstg = True
                            dt_hogog = FillTable("select  sum(magdar)  from  p_M_Mohasebe_Hogog " & _
                               " where  code_p=@code_p  and   sal_jari=@sal_ejra  and   mah_jari>=@mah_ejra and    sal_jari=@sal  and   mah_jari<@mah   and   noe_amalkar=@noe_amalkar    ", _
                               "@code_p", kod_p, "@sal_ejra", CStr(date_Ejra_year_p), "@mah_ejra", CStr(date_loan_mon_p), "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@noe_amalkar", Trim(DataGridView1.Columns(x1).Name))
                            Dim mz1k As String = "0"
                            If dt_hogog.Rows.Count > 0 Then
                                dec_magdar_y = Val(dt_hogog.Rows(0)(0).ToString)
                                mz1k = dec_magdar_y.ToString("N0")
                            End If
                            If magdar_k_dar = "" Then
                                magdar_k_dar = str_ragam
                            Else

                                magdar_k_dar = magdar_k_dar & vbCrLf & str_ragam
                            End If
                            dt_moav = FillTable("select  sum(magdar)  from p_M_Mohasebe_Moavage " & _
                                 " where  code_p=@code_p     and   sal_moaser=@sal  and   mah_moaser=@mah    and   noe_amalkar=@noe_amalkar      ", _
                                 "@code_p", kod_p, "@sal", CStr(sal), "@mah", CStr(Val(mah)), "@noe_amalkar", Trim(DataGridView1.Columns(x1).Name))

                            Dim s1k As String = "0"
                            If dt_moav.Rows.Count > 0 Then
                                dec_magdar_y = Val(dt_moav.Rows(0)(0).ToString)
                                s1k = dec_magdar_y.ToString("N0")
                            End If
                            If magdar_m_dar = "" Then
                                magdar_m_dar = s1k
                            Else

                                magdar_m_dar = magdar_m_dar & vbCrLf & s1k
                            End If
                        End If
                    End If

                Next
                ' The work lines built above are replaced by four lines: the chosen decree number,
                ' the top decree's number, its execution date and the first day of the report
                ' month.
                karkard = ""
                karkard = Hokm
                karkard = karkard & vbCrLf & NoKar
                karkard = karkard & vbCrLf & date_ejra
                karkard = karkard & vbCrLf & date_roz

                ' Every employee row except the last goes into hogogMoavage. The 31 values are
                ' matched to the table's columns by position, so their order must follow the
                ' DataSet1 definition, and i is stored last as the row number.
                If i <> DataGridView1.Rows.Count - 1 Then
                    dst1.Tables("hogogMoavage").Rows.Add(New Object() {kod_p, nw_name, karkard, _
                                                        magdar1, magdar2, magdar3, k_magdar1, _
                                                        k_magdar2, k_magdar3, t_magdar1, t_magdar2, _
                                                        magdar_dar, magdar_k1, magdar_k2, magdar_k3, _
                                                        k_magdar_k1, k_magdar_k2, k_magdar_k3, t_magdar_k1, _
                                                        t_magdar_k2, magdar_m1, magdar_m2, magdar_m3, _
                                                        k_magdar_m1, k_magdar_m2, k_magdar_m3, t_magdar_m1, _
                                                        t_magdar_m2, magdar_k_dar, magdar_m_dar, i})
                Else

                    ' The last grid row holds column totals. Its this-month values become the
                    ' jam_* report parameters instead of a data row, and gozaresh_kol takes the
                    ' summary column lines.
                    jam_mazaya1 = magdar1
                    jam_mazaya2 = magdar2
                    jam_mazaya3 = magdar3
                    jam_kosorat1 = k_magdar1
                    jam_kosorat2 = k_magdar2
                    jam_kosorat3 = k_magdar3
                    jam_taahodat1 = t_magdar1
                    jam_taahodat2 = t_magdar2
                    gozaresh_kol = magdar_dar
                End If

            Next
        End If
        If add_mazaya = True Then
        End If
        If Bime_bznshstg = True Then
        End If
        If add_kosorat = True Then
        End If
        ' Binds the filled dataset to the report before any parameter values are set.
        rep.SetDataSource(dst1)


        Dim samat1_1 As String = "", samat2_1 As String = "", samat3_1 As String = "", _
        narm_afzar1 As String = "", narm_afzar2 As String = "", narm_afzar3 As String = "", dt_samat As New DataTable
        str_tarikh = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/01"
        ' The signatory lookup below uses this date.
        str_tarikh = set_data.date_roze

        ' Signatory rows are chosen by position (first, second, third) and must be valid on that
        ' date. Each gives a title (semat) and a name, and a missing position leaves both
        ' parameters empty.
        dt_samat = FillTable("select semat,name from amzakonadegan where date_as<=@tarikh" & _
        " and date_ta>=@tarikh and amzakonade=N'اول'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", _
        "@tarikh", CStr(str_tarikh), "@code_a", CStr(code_a), "@code_sh", CStr(code_sh), "@code_b", CStr(code_b), "@code_da", CStr(code_da), "@code_dy", CStr(code_dy))
        If dt_samat.Rows.Count > 0 Then
            samat1_1 = Trim(dt_samat.Rows(0)(0).ToString)
            narm_afzar1 = Trim(dt_samat.Rows(0)(1).ToString)
        End If
        ' Second signatory, read with the same date and organisation filters.
        dt_samat = FillTable("select semat,name from amzakonadegan where date_as<=@tarikh" & _
        " and date_ta>=@tarikh and amzakonade=N'دوم'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", _
        "@tarikh", CStr(str_tarikh), "@code_a", CStr(code_a), "@code_sh", CStr(code_sh), "@code_b", CStr(code_b), "@code_da", CStr(code_da), "@code_dy", CStr(code_dy))
        If dt_samat.Rows.Count > 0 Then
            samat2_1 = Trim(dt_samat.Rows(0)(0).ToString)
            narm_afzar2 = Trim(dt_samat.Rows(0)(1).ToString)
        End If
        ' Third signatory, read with the same date and organisation filters.
        dt_samat = FillTable("select semat,name from amzakonadegan where date_as<=@tarikh" & _
        " and date_ta>=@tarikh and amzakonade=N'سوم'  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", _
        "@tarikh", CStr(str_tarikh), "@code_a", CStr(code_a), "@code_sh", CStr(code_sh), "@code_b", CStr(code_b), "@code_da", CStr(code_da), "@code_dy", CStr(code_dy))
        If dt_samat.Rows.Count > 0 Then
            samat3_1 = Trim(dt_samat.Rows(0)(0).ToString)
            narm_afzar3 = Trim(dt_samat.Rows(0)(1).ToString)
        End If

        rep.SetParameterValue("samat1", samat1_1)
        rep.SetParameterValue("name1", narm_afzar1)
        rep.SetParameterValue("samat2", samat2_1)
        rep.SetParameterValue("name2", narm_afzar2)
        rep.SetParameterValue("samat3", samat3_1)
        rep.SetParameterValue("name3", narm_afzar3)
        ' Sends the Bime_bznshstg flag as a boolean report parameter.
        rep.SetParameterValue("bimebazneshategi", Bime_bznshstg)
        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        ' Month name for the header, built from the same one-based month used in the queries.
        rep.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        ' Financial type 3 shows 'دهیاری' plus the village text box as the organisation name; any
        ' other type uses the stored company name.
        If set_narmafzar.NoeMali = 3 Then
            rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else

            rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If
        ' The checkbox blanks the print date; otherwise the date from dRemoteDate is converted by
        ' tabdil before it is shown.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep.SetParameterValue("tarikh", "")
        Else
            rep.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If

        ' One label per line, matching the order of the work lines built from dt.
        rep.SetParameterValue("karkard", mod_karkard)


        ' Slot captions collected from the first exported employee row, one caption per line.
        rep.SetParameterValue("mazaya1", mazaya1)
        rep.SetParameterValue("mazaya2", mazaya2)
        rep.SetParameterValue("mazaya3", mazaya3)
        rep.SetParameterValue("kosorat1", kosorat1)
        rep.SetParameterValue("kosorat2", kosorat2)
        rep.SetParameterValue("kosorat3", kosorat3)
        rep.SetParameterValue("taahodat1", taahodat1)
        rep.SetParameterValue("taahodat2", taahodat2)
        ' These carry the totals row's lines, or empty strings when no totals row was reached.
        rep.SetParameterValue("jam_mazaya1", jam_mazaya1)
        rep.SetParameterValue("jam_mazaya2", jam_mazaya2)
        rep.SetParameterValue("jam_mazaya3", jam_mazaya3)
        rep.SetParameterValue("jam_kosorat1", jam_kosorat1)
        rep.SetParameterValue("jam_kosorat2", jam_kosorat2)
        rep.SetParameterValue("jam_kosorat3", jam_kosorat3)
        rep.SetParameterValue("jam_taahodat1", jam_taahodat1)
        rep.SetParameterValue("jam_taahodat2", jam_taahodat2)
        rep.SetParameterValue("jam_kol", gozaresh_kol)
        ' Index 2 of C2 titles the report as the arrears list; any other choice titles it as the
        ' ordinary salary list.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rep.SetParameterValue("Noe", "لیست معوقه حقوق و مزایا ماه")

        Else
            rep.SetParameterValue("Noe", "لیست حقوق و مزایا ماه")
        End If
        ' The viewer form shows the report bound above.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep

        ' ShowDialog blocks until the viewer window is closed.
        Form_gozaresh.ShowDialog()


    End Sub

    Private Function FillTable(ByVal sql As String, ByVal ParamArray nameValues() As Object) As DataTable
        Dim adp As New SqlClient.SqlDataAdapter(sql, Fensaro.set_data.con)
        For n As Integer = 0 To nameValues.Length - 2 Step 2
            Dim value As Object = nameValues(n + 1)
            If value Is Nothing Then value = String.Empty
            adp.SelectCommand.Parameters.AddWithValue(CStr(nameValues(n)), value)
        Next
        Dim tbl As New DataTable
        ' Fill opens the adapter's connection when it is closed and closes it again afterwards, so
        ' the shared connection can be passed in either state.
        adp.Fill(tbl)
        Return tbl
    End Function


End Class
