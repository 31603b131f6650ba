' Builds a monthly payroll list report (rep_mohasebe_hogogB) from the rows already shown in
' DataGridView1 and shows it in Form_gozaresh. First it reads the month's work-type entries for
' the chosen employment type, so each employee can get a stacked column of work amounts. Then it
' sorts each visible grid column into benefit, deduction or commitment groups by the first letter
' of its name, spreading each group over two or three report columns. Each group's values are
' joined with line breaks into one string per employee. The last grid row supplies the totals
' parameters, and three signatories are looked up for the footer.
Imports System.Data.SqlClient
Imports Miritor.DateFunction


Imports Fensaro.modPublic
Imports Calriro

Imports Fensaro.set_data
Imports Miritor.rep_set

Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the year, month, employment type and options from G_Frm_M_gozaresh_Hogog01a, so that
    ''' form must be loaded and filled in before this runs.
    ''' </summary>
    Private Sub print2()
        ' When NoeMali is 3, printDeh produces the report instead, and none of the code below
        ' runs.
        If set_narmafzar.NoeMali = 3 Then
            printDeh()
            Exit Sub
        End If

        Dim mablag As String, mazaya As String = "", mazaya1 As String = "", mazaya2 As String = "", kosorat As String = "", kosorat1 As String = "", kosorat2 As String = "", taahodat As String = "", taahodat1 As String = ""

        Dim takhir As Boolean = False, bime As Boolean = False, moafiat As Boolean = False
        Dim mazaya_i As Integer = 1, kos_i As Integer = 1, tah_i As Integer = 1, V_karkard As String = ""


        ' The typed dataset is the report's data source: p_etlate_persnel receives each employee's
        ' picture and hogog receives one row per employee.
        Dim ds As New DataSet1()
        Dim dt1 As New DataTable()
        ' dt1 keeps one row per filtered work-type entry, holding its name and its noe value
        ' (columns 9 and 13 of the procedure result). Every employee row is later checked against
        ' this same list.
        dt1.Columns.Add("name")
        dt1.Columns.Add("noe")
        Dim R As Integer

        ' When the grid is empty the procedure is not called, dt1 stays empty and the work label
        ' ends up as only the effective-work line.
        If DataGridView1.Rows.Count > 0 Then
            Dim dt As New DataTable()
            Dim dtda As New SqlDataAdapter("karkard_Ev_Etelaate_Mahane", Fensaro.set_data.con)


            dtda.SelectCommand.CommandType = CommandType.StoredProcedure
            dtda.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
            ' The combo index is zero-based, so index 0 is month 1. Trim turns the integer into
            ' the string the parameter receives.
            dtda.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1))
            dtda.Fill(dt)
            ' Keeps only work types other than normal work (کارکرد عادی) and rows whose olaviat is
            ' not 10. It also restricts them to the chosen employment code and the current
            ' organisation codes. Val turns the employment text into a number, so "05" is compared
            ' as 5.
            dt.DefaultView.RowFilter = "  name_karkard<>'کارکرد عادی' and code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and olaviat<>'10'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

            If dt.DefaultView.Count > 0 Then
                For R = 0 To dt.DefaultView.Count - 1
                    If V_karkard = "" Then
                        ' Columns are read by position (9 for the name, 13 for the noe value), so
                        ' a change to the procedure's column order would shift these values.
                        V_karkard = Trim(dt.DefaultView(R).Item(9).ToString)
                    Else
                        V_karkard = V_karkard + vbNewLine + Trim(dt.DefaultView(R).Item(9).ToString)
                    End If
                    dt1.Rows.Add(Trim(dt.DefaultView(R).Item(9).ToString), Trim(dt.DefaultView(R).Item(13).ToString))
                Next
            End If

        End If

        If V_karkard = "" Then
            V_karkard = "کارکرد موثر"
        Else
            V_karkard = V_karkard + vbNewLine + "کارکرد موثر"
        End If
        Dim rep As New rep_mohasebe_hogogB()

        rep_set.seting(rep)
        Dim jam_mazaya As String = "", jam_mazaya1 As String = "", jam_mazaya2 As String = "", jam_kosorat As String = "", jam_kosorat1 As String = "", jam_kosorat2 As String = "", jam_taahodat As String = "", jam_taahodat1 As String = ""
        Dim jam_kol As String = ""

        If DataGridView1.Rows.Count > 1 And DataGridView1.Columns.Count > 2 Then


            For x As Integer = 1 To DataGridView1.Rows.Count - 1

                Dim code_p As String = "", name As String = "", h_mashmol_ezafeKari As String = ""
                Dim row_mazaya As String = "", row_mazaya1 As String = "", row_mazaya2 As String = "", row_kosorat As String = "", row_kosorat1 As String = "", row_kosorat2 As String = ""
                Dim row_taahodat As String = "", row_taahodat1 As String = "", row_kol As String = ""
                code_p = Trim(DataGridView1.Rows(x).Cells(0).Value.ToString)
                ' Loads the employee's picture for the report. The employee code is passed as a
                ' parameter, while the organisation codes are built into the SQL text.
                Dim dtda_p As New SqlDataAdapter("select pic,code_p from    p_etlate_persnel where code_p=@code_p    and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", con)
                dtda_p.SelectCommand.Parameters.AddWithValue("@code_p", code_p)
                Dim dta As New DataTable()

                Try
                    ' A failed fill is ignored, so a missing or failing picture lookup does not
                    ' stop the report.
                    dtda_p.Fill(ds.Tables("p_etlate_persnel"))
                Catch
                End Try

                name = Trim(DataGridView1.Rows(x).Cells(1).Value.ToString)

                ' The round-robin counters restart for every employee. Because every row has the
                ' same columns, each value then lands in the same bucket as the header captured
                ' from row 1.
                mazaya_i = 1
                kos_i = 1
                tah_i = 1
                If dt1.Rows.Count > 0 Then
                    Dim dtrh As New DataTable()
                    For nf As Integer = 0 To dt1.Rows.Count - 1

                        Dim roz As Integer = 0, saat As Integer = 0, eydi As Integer = 0, eydi_s As String = "0"

                        ' Holiday work (کارکرد عیدی) is matched by exact name. Other work types
                        ' use LIKE, so a type's name also matches longer entry names that contain
                        ' it. Quotes in the code and name are doubled before being placed in the
                        ' SQL text.
                        If Trim(dt1.Rows(nf).Item(0).ToString) = "کارکرد عیدی" Then
                            dtrh = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(x).Cells(0).Value.ToString), "'", "''") & "' and name = '" & Replace(Trim(dt1.Rows(nf).Item(0).ToString), "'", "''") & "' and noe like N'%k%'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        Else
                            dtrh = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1 & " and code_p=N'" & Replace(Trim(DataGridView1.Rows(x).Cells(0).Value.ToString), "'", "''") & "' and name like N'%" & Replace(Trim(dt1.Rows(nf).Item(0).ToString), "'", "''") & "%' and noe like N'%k%'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        End If

                        ' Entry names containing day (روز) or case (مورد) set the day count, hour
                        ' (ساعت) sets the hours and minute (دقیقه) sets the minutes. If several
                        ' entries match, the later one overwrites the earlier.
                        If dtrh.Rows.Count > 0 Then
                            For r2 As Integer = 0 To dtrh.Rows.Count - 1
                                If InStr(dtrh.Rows(r2).Item(0).ToString, "روز") Then
                                    roz = Val(dtrh.Rows(r2).Item(1).ToString)
                                End If
                                If InStr(dtrh.Rows(r2).Item(0).ToString, "مورد") Then
                                    roz = Val(dtrh.Rows(r2).Item(1).ToString)
                                End If
                                If InStr(dtrh.Rows(r2).Item(0).ToString, "ساعت") Then
                                    saat = Val(dtrh.Rows(r2).Item(1).ToString)
                                End If
                                If InStr(dtrh.Rows(r2).Item(0).ToString, "دقیقه") Then
                                    eydi = Val(dtrh.Rows(r2).Item(1).ToString)
                                End If
                            Next
                        End If

                        ' For example, 2 days, 3 hours and 15 minutes gives "2 _ 3 : 15", while 0
                        ' days, 4 hours and 0 minutes gives "4 : 0". 5 days alone gives "5", and
                        ' all zeros leaves the default "0".
                        If roz > 0 And (saat > 0 Or eydi > 0) Then
                            eydi_s = roz.ToString & " _ " & saat.ToString & " : " & eydi.ToString
                        End If

                        If roz = 0 And (saat > 0 Or eydi > 0) Then
                            eydi_s = saat.ToString & " : " & eydi.ToString
                        End If

                        If roz > 0 And (saat = 0 And eydi = 0) Then
                            eydi_s = roz.ToString
                        End If

                        ' Adds one line per work type, in the same order as the V_karkard labels,
                        ' so each amount lines up with its label in the report.
                        If h_mashmol_ezafeKari = "" Then
                            h_mashmol_ezafeKari = eydi_s
                        Else
                            h_mashmol_ezafeKari = h_mashmol_ezafeKari & vbNewLine & eydi_s
                        End If
                    Next

                Else
                    ' With no work types, an empty string is added to an empty string, so the work
                    ' cell stays empty until the effective-work amount is added.
                    Dim nazar As String
                    nazar = ""
                    If h_mashmol_ezafeKari = "" Then
                        h_mashmol_ezafeKari = nazar
                    Else
                        h_mashmol_ezafeKari = h_mashmol_ezafeKari & vbNewLine & nazar
                    End If

                End If

                For y5 As Integer = 2 To DataGridView1.Columns.Count - 1


                    mablag = ""
                    Try
                        ' Commas are removed before CDec, so "1,234,567" becomes 1234567 and is
                        ' formatted back as "1,234,567". A null or non-numeric cell raises an
                        ' exception and gives "0".
                        mablag = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(x).Cells(y5).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        mablag = "0"
                    End Try
                    ' The format pattern has no zero digit, so a zero value formats to an empty
                    ' string, and Val of that is 0. The check turns it into "0". Val("1,234,567")
                    ' stops at the comma and gives 1, so real amounts are not affected.
                    If Val(mablag) = 0 Then
                        mablag = "0"
                    End If
                    If DataGridView1.Columns(y5).Visible = True Then

                        Dim strn As String = ""
                        strn = Mid(Trim(DataGridView1.Columns(y5).Name), 1, 1)
                        ' Benefit columns are those whose names start with "M", plus sum_moavage.
                        ' Any other name starting with "s" falls through to the deduction check
                        ' below.
                        If (strn = "M" Or strn = "s") AndAlso (Mid(Trim(DataGridView1.Columns(y5).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(y5).Name) = "sum_moavage") Then

                            ' The effective-work column is not shown as a benefit. Its amount goes
                            ' into the work cell, below the work-type amounts.
                            If Trim(DataGridView1.Columns(y5).HeaderText) <> "کارکرد موثر" Then
                                ' The benefits rotate over three report columns. For example, with
                                ' benefit columns A, B, C and D, A goes to column 1, B to 2, C to
                                ' 3 and D back to 1. Header text is collected only while x = 1, so
                                ' headers and values stack in the same order.
                                If mazaya_i = 1 Then
                                    If x = 1 Then

                                        If mazaya = "" Then
                                            mazaya = Trim(DataGridView1.Columns(y5).HeaderText)
                                        Else
                                            mazaya = mazaya + vbNewLine + Trim(DataGridView1.Columns(y5).HeaderText)
                                        End If

                                    End If

                                    If row_mazaya = "" Then
                                        row_mazaya = mablag
                                    Else
                                        row_mazaya = row_mazaya & vbNewLine & mablag
                                    End If

                                    mazaya_i = 2

                                ElseIf mazaya_i = 2 Then
                                    If x = 1 Then

                                        If mazaya1 = "" Then
                                            mazaya1 = Trim(DataGridView1.Columns(y5).HeaderText)
                                        Else
                                            mazaya1 = mazaya1 + vbNewLine + Trim(DataGridView1.Columns(y5).HeaderText)
                                        End If

                                    End If
                                    If row_mazaya1 = "" Then
                                        row_mazaya1 = mablag
                                    Else
                                        row_mazaya1 = row_mazaya1 & vbNewLine & mablag
                                    End If
                                    mazaya_i = 3


                                ElseIf mazaya_i = 3 Then
                                    If x = 1 Then
                                        If mazaya2 = "" Then
                                            mazaya2 = Trim(DataGridView1.Columns(y5).HeaderText)
                                        Else
                                            mazaya2 = mazaya2 + vbNewLine + Trim(DataGridView1.Columns(y5).HeaderText)
                                        End If


                                    End If
                                    If row_mazaya2 = "" Then
                                        row_mazaya2 = mablag
                                    Else
                                        row_mazaya2 = row_mazaya2 & vbNewLine & mablag
                                    End If
                                    mazaya_i = 1


                                End If
                            Else
                                If h_mashmol_ezafeKari = "" Then
                                    h_mashmol_ezafeKari = mablag
                                Else
                                    h_mashmol_ezafeKari = h_mashmol_ezafeKari & vbNewLine & mablag
                                End If

                            End If

                        ElseIf strn = "M" Or strn = "s" Or strn = "o" Or strn = "v" Or strn = "m" Then

                            If (Mid(Trim(DataGridView1.Columns(y5).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(y5).Name), 1, 1) = "v" Or Trim(DataGridView1.Columns(y5).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(y5).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(y5).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(y5).Name) = "sum_moavage_k") Then

                                ' The deductions rotate over three report columns in the same way
                                ' as the benefits, using kos_i.
                                If kos_i = 1 Then
                                    If x = 1 Then


                                        If kosorat = "" Then
                                            kosorat = Trim(DataGridView1.Columns(y5).HeaderText)
                                        Else
                                            kosorat = kosorat + vbNewLine + Trim(DataGridView1.Columns(y5).HeaderText)
                                        End If

                                    End If

                                    If row_kosorat = "" Then
                                        row_kosorat = mablag
                                    Else
                                        row_kosorat = row_kosorat & vbNewLine & mablag
                                    End If

                                    kos_i = 2
                                ElseIf kos_i = 2 Then
                                    If x = 1 Then

                                        If kosorat1 = "" Then
                                            kosorat1 = Trim(DataGridView1.Columns(y5).HeaderText)
                                        Else
                                            kosorat1 = kosorat1 + vbNewLine + Trim(DataGridView1.Columns(y5).HeaderText)
                                        End If

                                    End If

                                    If row_kosorat1 = "" Then
                                        row_kosorat1 = mablag
                                    Else
                                        row_kosorat1 = row_kosorat1 & vbNewLine & mablag
                                    End If

                                    kos_i = 3
                                ElseIf kos_i = 3 Then
                                    If x = 1 Then
                                        If kosorat2 = "" Then
                                            kosorat2 = Trim(DataGridView1.Columns(y5).HeaderText)
                                        Else
                                            kosorat2 = kosorat2 + vbNewLine + Trim(DataGridView1.Columns(y5).HeaderText)
                                        End If

                                    End If

                                    If row_kosorat2 = "" Then
                                        row_kosorat2 = mablag
                                    Else
                                        row_kosorat2 = row_kosorat2 & vbNewLine & mablag
                                    End If

                                    kos_i = 1

                                End If
                            End If

                        ElseIf strn = "t" Then

                            If tah_i = 1 Then
                                If x = 1 Then

                                    If taahodat = "" Then
                                        taahodat = Trim(DataGridView1.Columns(y5).HeaderText)
                                    Else
                                        taahodat = taahodat + vbNewLine + Trim(DataGridView1.Columns(y5).HeaderText)
                                    End If
                                End If

                                If row_taahodat = "" Then
                                    row_taahodat = mablag
                                Else
                                    row_taahodat = row_taahodat & vbNewLine & mablag
                                End If
                                tah_i = 2
                            ElseIf tah_i = 2 Then
                                If x = 1 Then

                                    If taahodat1 = "" Then
                                        taahodat1 = Trim(DataGridView1.Columns(y5).HeaderText)
                                    Else
                                        taahodat1 = taahodat1 + vbNewLine + Trim(DataGridView1.Columns(y5).HeaderText)
                                    End If

                                End If

                                If row_taahodat1 = "" Then
                                    row_taahodat1 = mablag
                                Else
                                    row_taahodat1 = row_taahodat1 & vbNewLine & mablag
                                End If
                                tah_i = 1
                            End If

                        End If

                    End If

                    ' The summary totals are gathered whether the column is visible or not, in
                    ' grid column order. They come before the insurance and tax bases added by the
                    ' second pass.
                    If Trim(DataGridView1.Columns(y5).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(y5).Name) = "sum_kosorat" Or Trim(DataGridView1.Columns(y5).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(y5).Name) = "sum_daryafti" Then
                        If row_kol = "" Then
                            row_kol = mablag
                        Else
                            row_kol = row_kol & vbNewLine & mablag
                        End If

                    End If

                Next

                ' A second pass over the columns adds the visible insurable, retirement-insurable
                ' and taxable bases to the row's totals cell, after the summary totals.
                For y As Integer = 2 To DataGridView1.Columns.Count - 1
                    mablag = ""
                    Try
                        mablag = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(x).Cells(y).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        mablag = "0"
                    End Try
                    If Val(mablag) = 0 Then
                        mablag = "0"
                    End If
                    If DataGridView1.Columns(y).Visible = True Then
                        If Trim(DataGridView1.Columns(y).Name) = "bime_mashmol" Then

                            If row_kol = "" Then
                                row_kol = mablag
                            Else
                                row_kol = row_kol & vbNewLine & mablag
                            End If
                            takhir = True
                        End If
                        If Trim(DataGridView1.Columns(y).Name) = "bime_mashmol_baznashastagi" Then

                            If row_kol = "" Then
                                row_kol = mablag
                            Else
                                row_kol = row_kol & vbNewLine & mablag
                            End If
                            bime = True
                        End If
                        If Trim(DataGridView1.Columns(y).Name) = "maliat_mashmol" Then

                            If row_kol = "" Then
                                row_kol = mablag
                            Else
                                row_kol = row_kol & vbNewLine & mablag
                            End If
                            moafiat = True
                        End If

                    End If

                Next

                ' Every row except the last becomes a hogog row, with x as its row number. The
                ' last row's strings become the jam_* totals parameters instead.
                If x <> DataGridView1.Rows.Count - 1 Then
                    ds.Tables("hogog").Rows.Add(code_p, name, h_mashmol_ezafeKari, row_mazaya, row_mazaya1, row_mazaya2, row_kosorat, row_kosorat1, row_kosorat2, row_taahodat, row_taahodat1, row_kol, x)

                Else

                    jam_mazaya = row_mazaya
                    jam_mazaya1 = row_mazaya1
                    jam_mazaya2 = row_mazaya2
                    jam_kosorat = row_kosorat
                    jam_kosorat1 = row_kosorat1
                    jam_kosorat2 = row_kosorat2
                    jam_taahodat = row_taahodat
                    jam_taahodat1 = row_taahodat1
                    jam_kol = row_kol
                End If

            Next

        End If

        ' The data source is bound only after ds has been fully filled by the loop above.
        rep.SetDataSource(ds)
        Dim samat1 As String = "", samat2 As String = "", samat3 As String = "", name1 As String = "", name2 As String = "", name3 As String = ""
        Dim dtsam As New DataTable
        Dim tarikh As String
        tarikh = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/" & "01"
        ' The value built on the line above is replaced, so the signatory lookup uses
        ' set_data.date_roze, and each signatory must be valid on that date (between date_as and
        ' date_ta).
        tarikh = set_data.date_roze
        ' Gets the first (اول) signatory for the organisation. Only the first returned row is
        ' used, and when none is found the position and name stay blank. The second (دوم) and
        ' third (سوم) signatories below work the same way.
        dtsam = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'اول'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsam.Rows.Count > 0 Then
            samat1 = Trim(dtsam.Rows(0).Item(0).ToString)
            name1 = Trim(dtsam.Rows(0).Item(1).ToString)
        End If

        dtsam = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsam.Rows.Count > 0 Then
            samat2 = Trim(dtsam.Rows(0).Item(0).ToString)
            name2 = Trim(dtsam.Rows(0).Item(1).ToString)
        End If

        dtsam = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsam.Rows.Count > 0 Then
            samat3 = Trim(dtsam.Rows(0).Item(0).ToString)
            name3 = Trim(dtsam.Rows(0).Item(1).ToString)
        End If

        rep.SetParameterValue("samat1", samat1)
        rep.SetParameterValue("name1", name1)
        rep.SetParameterValue("samat2", samat2)
        rep.SetParameterValue("name2", name2)
        rep.SetParameterValue("samat3", samat3)
        rep.SetParameterValue("name3", name3)

        rep.SetParameterValue("bimebazneshategi", bime)
        rep.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text))
        rep.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)))
        rep.SetParameterValue("estakhdam", Trim(G_Frm_M_gozaresh_Hogog01a.te2.Text))
        ' The company line is the village administration (دهیاری) name from TDeh when NoeMali is
        ' 3, and the organisation name otherwise.
        If set_narmafzar.NoeMali = 3 Then
            rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rep.SetParameterValue("shercat", Trim(set_data.name_shercat))
        End If
        ' When CheckBx2 is checked the print date is left blank. Otherwise dRemoteDate is
        ' converted from a Gregorian date to a Shamsi date.
        If G_Frm_M_gozaresh_Hogog01a.CheckBx2.Checked = True Then
            rep.SetParameterValue("tarikh", "")
        Else
            rep.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        End If
        rep.SetParameterValue("karkard", V_karkard)

        ' Report parameters are numbered from 1 while the variables start without a suffix, so
        ' mazaya feeds mazaya1, mazaya1 feeds mazaya2, and so on.
        rep.SetParameterValue("mazaya1", mazaya)
        rep.SetParameterValue("mazaya2", mazaya1)
        rep.SetParameterValue("mazaya3", mazaya2)
        rep.SetParameterValue("kosorat1", kosorat)
        rep.SetParameterValue("kosorat2", kosorat1)
        rep.SetParameterValue("kosorat3", kosorat2)
        rep.SetParameterValue("taahodat1", taahodat)
        rep.SetParameterValue("taahodat2", taahodat1)

        rep.SetParameterValue("jam_mazaya1", jam_mazaya)
        rep.SetParameterValue("jam_mazaya2", jam_mazaya1)
        rep.SetParameterValue("jam_mazaya3", jam_mazaya2)
        rep.SetParameterValue("jam_kosorat1", jam_kosorat)
        rep.SetParameterValue("jam_kosorat2", jam_kosorat1)
        rep.SetParameterValue("jam_kosorat3", jam_kosorat2)
        rep.SetParameterValue("jam_taahodat1", jam_taahodat)
        rep.SetParameterValue("jam_taahodat2", jam_taahodat1)
        rep.SetParameterValue("jam_kol", jam_kol)
        ' Choice index 2 in C2 gives the title for the arrears list (لیست معوقه). Any other choice
        ' gives the regular payroll list title.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 2 Then
            rep.SetParameterValue("Noe", "لیست معوقه حقوق و مزایا ماه")
        Else
            rep.SetParameterValue("Noe", "لیست حقوق و مزایا ماه")
        End If

        ' ShowDialog blocks until the viewer is closed. After that the report is detached from the
        ' viewer, then closed and disposed so its resources are released before the next print.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()


    End Sub


End Class
