' Computes one payroll month for each employee row of DataGridView1, or, when the form is shown,
' fills a report grid from stored results and totals every column. MohasebeHohog branches on
' Me.Visible. While the form is hidden, it resets the shared per-row fields, then runs karkard,
' mazaya, kosorat and taahodat over the prefixed columns. It then applies insurance and tax rules
' read from the database, writes the results into named cells and calls sabt once per row. While
' the form is visible, it reads stored amounts into each cell and writes column sums into the last
' row. Both paths share class-level fields such as sum_mazaya, sum_kosorat and sum_tahodat, and
' build every query from sal, mah and the set_data scoping codes.
Imports CrystalDecisions


Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on rows from index 1 onward. Column 0 holds the code_p that every per-employee query
    ''' filters on, and columns 0 and 1 are never treated as amount columns, which is why each
    ''' column loop starts at 2. Callers must set sal, mah, set_data and the monthly entry forms
    ''' before the call, because the date strings and query filters come from them. Each result
    ''' lands in a cell's Value, the calculation string in its Tag and the formula text in its
    ''' ToolTipText.
    ''' </summary>
    Sub MohasebeHohog()
        ' Leaves at once when the grid has no rows or fewer than three columns, since then there
        ' is no amount column at index 2 or later to work on. The comparison parses as (Rows.Count
        ' < 1) = True.
        If DataGridView1.Rows.Count < 1 = True Or DataGridView1.Columns.Count < 3 Then
            Exit Sub
        End If
        Dim sanaad_moavage As New DataTable
        ' Returns a row only while the shercat flag adammohasebebimemaliyatmoavage equals '0'.
        ' Only its row count matters: it gates the p_M_Mohasebe_Moavage_sanad_hogog lookups
        ' further down. The same variable is reloaded with the '1' test near the end of each row.
        sanaad_moavage = objDbfunctions.FunQry_sys(" select adammohasebebimemaliyatmoavage  from shercat where adammohasebebimemaliyatmoavage='0' ", ClsFunction.DataType.DataTable)

        ' Cleared once per call. In the computing path it ends up holding the net pay of the last
        ' processed row, because each row overwrites it near the end of the loop.
        khalese_pardakhti = 0
        Dim dt_test_hogog As New DataTable
        ' A hidden form means computing mode: every row from index 1 to the last gets the full
        ' calculation and is passed to sabt. A visible form takes the Else branch, which only
        ' reads stored results for display and totals them.
        If Me.Visible = False Then
            For ii = 1 To DataGridView1.Rows.Count - 1
                ' Every shared accumulator and formula string is reset at the start of each row,
                ' so nothing carries over from the previous employee. The column routines called
                ' below add into these fields and the code after them reads the fields. Any new
                ' field those routines accumulate into must therefore be reset here too.
                bime_mashmol_baznashastagiAsli = 0.0
                MablagEidiDehyari = 0
                pasandazDehyari = 0
                NoeMafiatBimeTakmili = 0
                test_mashmole_bime = False
                test_bime_baznashashtagi = False
                karkard_addi_rooz = 0
                karkard_moaser = 0
                karkard_morakhasi = 0
                sum_mazaya = 0
                maliat_masmol = 0
                maliat_masmolFormul = ""
                maliat_masmolMohasebe = ""
                bime_mashmol_baznashastagiMohasebe = ""
                bime_mashmol_baznashastagiFormul = ""
                bime_masmol = 0
                bime_masmolFormul = ""
                bime_masmolMahsol = ""
                bime_masmolAsli = 0.0
                sum_kosorat = 0
                mablamaliat10 = 0
                sum_tahodat = 0
                DastMozdeRozane = 0
                DastMozdeMahane = 0
                DastMozdeRozaneMohasebe = ""
                DastMozdeRozaneFormol = ""
                DastMozdeRozaneAsli = 0.0
                DastMozdeRozaneAsliFormol = ""
                DastMozdeRozaneAsliMohasebe = ""
                moavage_maliat = 0
                maliat_masmol_asli = 0
                mablag_azafekari = 0
                maliayat_azafekari = 0
                sum_mablag_maliat_gamli = 0
                test_hadagal_hadaksar_mabalg_mashmol_bime = True
                bime_mashmol_baznashastagi = 0
                mogarrymahaval_gabl = 0
                mogarrymahaval = 0
                MabBimeTakmiliSahmkarfarma = 0
                MabBimeTakmiliSahmkarkar = 0
                ' dt_abartat_sharti is rebuilt for each row with two string columns, abarat and
                ' name. The check after sabt reads column 0 as the condition to test and column 1
                ' as its label, so this column order must stay as it is.
                dt_abartat_sharti.Columns.Clear()
                dt_abartat_sharti.Columns.Add("abarat", GetType(String))
                dt_abartat_sharti.Columns.Add("name", GetType(String))

                dt_abartat_sharti.Rows.Clear()

                ' The cell named mogarrymahaval is zeroed before the column routines run. Whatever
                ' they leave there is later either copied into the exemption column
                ' (Cosahme_bime_shode1 = 2) or read through mogarrymahaval when deductions are
                ' summed.
                DataGridView1.Rows(ii).Cells("mogarrymahaval").Value = 0
                DataGridView1.Rows(ii).Cells("mogarrymahaval").Tag = 0
                DataGridView1.Rows(ii).Cells("mogarrymahaval").ToolTipText = ""

                ' First pass: among columns whose name starts with "M", only the one headed
                ' 'کارکرد موثر' goes through karkard. Running it before the main pass means
                ' whatever karkard sets for the row is already in place when mazaya, kosorat and
                ' taahodat run.
                For jj As Integer = 2 To DataGridView1.Columns.Count - 1
                    If Mid(Trim(DataGridView1.Columns(jj).Name), 1, 1) = "M" Then
                        If Trim(DataGridView1.Columns(jj).HeaderText) = "کارکرد موثر" Then
                            karkard(ii, jj)

                        End If

                    End If
                Next


                ' Main pass. The first letter of the trimmed column name picks the routine: "M"
                ' goes to mazaya, "o" to kosorat and "t" to taahodat, and any other prefix is
                ' ignored. The 'کارکرد موثر' column also starts with "M", so it passes through
                ' mazaya here as well. An exception from one column is swallowed and the loop
                ' moves on to the next column.
                For jj As Integer = 2 To DataGridView1.Columns.Count - 1
                    Try
                        If Mid(Trim(DataGridView1.Columns(jj).Name), 1, 1) = "M" Then
                            mazaya(ii, jj)

                        ElseIf Mid(Trim(DataGridView1.Columns(jj).Name), 1, 1) = "o" Then
                            kosorat(ii, jj)

                        ElseIf Mid(Trim(DataGridView1.Columns(jj).Name), 1, 1) = "t" Then

                            taahodat(ii, jj)

                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' With no effective days, both the tax base and the insurance base are dropped to
                ' 0, whatever the column routines accumulated into them.
                If karkard_moaser = 0 Then
                    maliat_masmol = 0
                    bime_masmol = 0
                End If

                'معافیت سهم کارگر
                Dim Sahm_bime_shode1 As Integer = 0
                ' The block below takes the health, pension, social-security and unemployment
                ' amounts out of the row totals. It then puts them back, drops them, or moves them
                ' between the employee and employer columns, according to the Cosahme_* settings.
                ' Each amount is read from the cell before the cell is cleared, so the local
                ' variables are the only copy until they are written back.
                Dim Sahm_karfarma1 As Integer = 0
                Dim Sahm_bime_shode2 As Integer = 0
                Dim Sahm_karfarma2 As Integer = 0
                ' Each IndexC* variable records the column index whose header matched. The guards
                ' below test "> 1" because a column that is never found leaves its index at 0, or
                ' -1 for IndexCMahAvalMoaf, while real amount columns start at index 2.
                Dim IndexCMahAvalMoaf As Integer = -1

                Dim IndexCTaminBimeShode As Integer
                Dim IndexCTaminKarfarma As Integer
                Dim IndexCBikari As Integer
                Dim IndexCBimeShode1 As Integer
                Dim IndexCKarfarma1 As Integer
                Dim IndexCBimeShode2 As Integer
                Dim IndexCKarfarma2 As Integer

                For jj As Integer = 2 To DataGridView1.Columns.Count - 1
                    ' Columns are matched by header text, not by name, so changing a header in the
                    ' grid setup switches the matching rule off for that column. The first-month
                    ' exemption column is cleared for every row and only gets a value again in the
                    ' Cosahme_bime_shode1 = 2 branch.
                    If DataGridView1.Columns(jj).HeaderText.Trim = "مقرری  ماه اول - معافیت کارکنان" Then
                        Try

                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""


                        Catch ex As Exception


                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                        End Try

                        IndexCMahAvalMoaf = jj
                    End If

                    ' Employee health share. The amount is read, the cell cleared and the amount
                    ' removed from sum_kosorat, so the row totals leave it out until a
                    ' Cosahme_bime_shode1 or Cosahme_karfarma1 branch adds it back. A cell Value
                    ' of Nothing makes ToString throw, and the Catch then treats the share as 0.
                    If DataGridView1.Columns(jj).HeaderText.Trim = "بیمه خدمات درمانی سهم کارمند" Then

                        Try


                            Sahm_bime_shode1 = Val(DataGridView1.Rows(ii).Cells(jj).Value.ToString)
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                            sum_kosorat = sum_kosorat - Sahm_bime_shode1
                        Catch ex As Exception

                            Sahm_bime_shode1 = 0
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                        End Try
                        IndexCBimeShode1 = jj
                    End If
                    ' Employer health share, handled the same way but removed from sum_tahodat
                    ' instead of sum_kosorat.
                    If DataGridView1.Columns(jj).HeaderText = "بیمه خدمات درمانی سهم کار فرما" Then
                        Try
                            Sahm_karfarma1 = Val(DataGridView1.Rows(ii).Cells(jj).Value.ToString)
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                            sum_tahodat = sum_tahodat - Sahm_karfarma1
                        Catch ex As Exception
                            Sahm_karfarma1 = 0
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                        End Try
                        IndexCKarfarma1 = jj
                    End If
                    ' Employee pension share. After it is removed from the totals, the decree in
                    ' force for the month is checked. If that decree's p_Ev_Ahkam_Sayer row has
                    ' mafiatBaz = 1, the share becomes 0, so restoring it below adds nothing to
                    ' the cell or to sum_kosorat.
                    If DataGridView1.Columns(jj).HeaderText = "بیمه بازنشستگی سهم کارمند" Then

                        Try
                            Sahm_bime_shode2 = Val(DataGridView1.Rows(ii).Cells(jj).Value.ToString)
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                            sum_kosorat = sum_kosorat - Sahm_bime_shode2

                            Dim dt_bazneshastagi As New DataTable
                            Dim dt_maafiat As New DataTable
                            ' Finds decrees for this employee that have a p_Ev_Ahkam_Sayer row,
                            ' with date_ejra on or before the month's 31st and date_sodor on or
                            ' before @date_sodor. date_atabar must be on or after @date_atabar,
                            ' empty or null. ORDER BY olaviat DESC puts the highest-priority
                            ' decree first, and only Rows(0) is used. Both parameters come from
                            ' the general monthly form's year text and selected month, one with
                            ' day 31 and one with day 01.
                            dt_maafiat = FillTable(" select sh_hokm from p_Ev_Ahkam_Moshakhasat as a  where     sh_hokm in( select sh_hokm from p_Ev_Ahkam_Sayer where a.code_p=code_p and a.code_dy=code_dy and a.code_da=code_da)     and  date_ejra<='" & sal.ToString.Trim & "/" & set_mah(Val(mah)) & "/31'  and date_sodor <=@date_sodor and (  date_atabar >=@date_atabar or date_atabar='' or date_atabar is null )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY olaviat DESC  ", "@date_sodor", F_Frm_Ev_Etelaate_Mahane2.t3.Text.Trim & "/" & set_mah(Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1)) & "/31", "@date_atabar", F_Frm_Ev_Etelaate_Mahane2.t3.Text.Trim & "/" & set_mah(Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1)) & "/01")
                            If dt_maafiat.Rows.Count > 0 Then
                                dt_bazneshastagi = objDbfunctions.FunQry("select mafiatBaz from p_Ev_Ahkam_Sayer where mafiatBaz=1 and  code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'  and  sh_hokm=N'" & dt_maafiat.Rows(0)(0).ToString.Trim & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                                If dt_bazneshastagi.Rows.Count > 0 Then

                                    Sahm_bime_shode2 = 0
                                End If
                            End If
                        Catch ex As Exception
                            Sahm_bime_shode2 = 0
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                        End Try

                        IndexCBimeShode2 = jj

                    End If
                    ' Employer pension share, removed from sum_tahodat. It is restored by the
                    ' Cosahme_karfarma1 = 0 branch or merged with the employee share by the
                    ' Cosahme_karfarma1 = 2 branch.
                    If DataGridView1.Columns(jj).HeaderText = "بیمه بازنشستگی سهم کار فرما" Then
                        Try
                            Sahm_karfarma2 = Val(DataGridView1.Rows(ii).Cells(jj).Value.ToString)
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                            sum_tahodat = sum_tahodat - Sahm_karfarma2
                        Catch ex As Exception
                            Sahm_karfarma2 = 0
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                        End Try


                        IndexCKarfarma2 = jj
                    End If
                    ' The social-security shares and the unemployment contribution are only read
                    ' here, not cleared, because the Cosahme_bime_shode, Cosahme_karfarma and
                    ' Cosahme_bikari settings below decide whether each stays, is zeroed or moves.
                    ' A failed read sets both the amount and the cell to 0.
                    If DataGridView1.Columns(jj).HeaderText.Trim = "بیمه تامین اجتماعی سهم کارگر" Then
                        Try

                            MablagBimeCosahme_bime_shode = Val(DataGridView1.Rows(ii).Cells(jj).Value.ToString)
                        Catch ex As Exception

                            MablagBimeCosahme_bime_shode = 0
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                        End Try
                        IndexCTaminBimeShode = jj
                    End If
                    If DataGridView1.Columns(jj).HeaderText = "بیمه تامین اجتماعی سهم کارفرما" Then
                        Try


                            MablagBimesahme_karfarma = Val(DataGridView1.Rows(ii).Cells(jj).Value.ToString)
                        Catch ex As Exception

                            MablagBimesahme_karfarma = 0
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                        End Try
                        IndexCTaminKarfarma = jj
                    End If
                    If DataGridView1.Columns(jj).HeaderText = "بیمه بیکاری" Then
                        Try

                            MablagBimeCosahme_bikari = Val(DataGridView1.Rows(ii).Cells(jj).Value.ToString)
                        Catch ex As Exception

                            MablagBimeCosahme_bikari = 0
                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            DataGridView1.Rows(ii).Cells(jj).Tag = 0
                            DataGridView1.Rows(ii).Cells(jj).ToolTipText = ""
                        End Try
                        IndexCBikari = jj
                    End If


                Next

                ' Setting 1 drops a share entirely: the cell is zeroed and the amount leaves its
                ' total. The employee amount comes off sum_kosorat, while the employer and
                ' unemployment amounts come off sum_tahodat.
                If Cosahme_bime_shode = 1 And IndexCTaminBimeShode > 1 Then
                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value = 0
                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Tag = 0
                    sum_kosorat = sum_kosorat - MablagBimeCosahme_bime_shode
                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).ToolTipText = ""
                End If
                If Cosahme_karfarma = 1 And IndexCTaminKarfarma > 1 Then
                    DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Value = 0
                    DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Tag = 0
                    sum_tahodat = sum_tahodat - MablagBimesahme_karfarma
                    DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).ToolTipText = ""
                End If
                If Cosahme_bikari = 1 And IndexCBikari > 1 Then
                    DataGridView1.Rows(ii).Cells(IndexCBikari).Value = 0
                    DataGridView1.Rows(ii).Cells(IndexCBikari).Tag = 0
                    sum_tahodat = sum_tahodat - MablagBimeCosahme_bikari
                    DataGridView1.Rows(ii).Cells(IndexCBikari).ToolTipText = ""
                End If
                ' Setting 2 shifts the employee social-security share onto the employer. Example:
                ' an employee cell of 700 and an employer cell of 2,000 become 0 and 2,700;
                ' sum_kosorat drops by 700 and sum_tahodat rises by 700, so net pay grows by the
                ' share. The employer Tag records the new value followed by " + 700".
                If Cosahme_bime_shode = 2 And IndexCTaminKarfarma > 1 Then
                    DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Value = Val(DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Value.ToString) + MablagBimeCosahme_bime_shode
                    DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Tag = DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Value.ToString & " + " & MablagBimeCosahme_bime_shode.ToString
                    DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).ToolTipText = " + معافیت سهم بیمه شده"

                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value = Val(DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value.ToString) - MablagBimeCosahme_bime_shode
                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Tag = DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value.ToString & " - " & MablagBimeCosahme_bime_shode.ToString
                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).ToolTipText = " + معافیت سهم بیمه شده"
                    sum_kosorat = sum_kosorat - MablagBimeCosahme_bime_shode
                    sum_tahodat = sum_tahodat + MablagBimeCosahme_bime_shode
                End If

                ' Setting 2 for the employer share does the reverse. The employer amount moves
                ' into the employee column and from sum_tahodat into sum_kosorat, so net pay falls
                ' by that amount.
                If Cosahme_karfarma = 2 And IndexCTaminKarfarma > 1 Then

                    DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Value = Val(DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Value.ToString) - MablagBimesahme_karfarma
                    DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Tag = DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).Value.ToString & " - " & MablagBimesahme_karfarma.ToString
                    DataGridView1.Rows(ii).Cells(IndexCTaminKarfarma).ToolTipText = " + معافیت سهم کارفرما "

                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value = Val(DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value.ToString) + MablagBimesahme_karfarma
                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Tag = DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value.ToString & " + " & MablagBimesahme_karfarma.ToString
                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).ToolTipText = " + معافیت سهم کارفرما "

                    sum_kosorat = sum_kosorat + MablagBimesahme_karfarma
                    sum_tahodat = sum_tahodat - MablagBimesahme_karfarma
                End If
                ' Setting 2 for unemployment moves that contribution out of its own column into
                ' the employee social-security column, and from sum_tahodat into sum_kosorat.
                If Cosahme_bikari = 2 And IndexCBikari > 1 Then
                    DataGridView1.Rows(ii).Cells(IndexCBikari).Value = Val(DataGridView1.Rows(ii).Cells(IndexCBikari).Value.ToString) - MablagBimeCosahme_bikari
                    DataGridView1.Rows(ii).Cells(IndexCBikari).Tag = DataGridView1.Rows(ii).Cells(IndexCBikari).Value.ToString & " - " & MablagBimeCosahme_bikari.ToString
                    DataGridView1.Rows(ii).Cells(IndexCBikari).ToolTipText = " + بیمه بیگاری برعهده بیمه شده"


                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value = Val(DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value.ToString) + MablagBimeCosahme_bikari
                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Tag = DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).Value.ToString & " + " & MablagBimeCosahme_bikari.ToString
                    DataGridView1.Rows(ii).Cells(IndexCTaminBimeShode).ToolTipText = " + بیمه بیگاری برعهده بیمه شده"


                    sum_kosorat = sum_kosorat + MablagBimeCosahme_bikari
                    sum_tahodat = sum_tahodat - MablagBimeCosahme_bikari
                End If
                ' Setting 0 writes the employee health and pension shares back as read, the
                ' pension share possibly being 0 after the exemption check, and re-adds them to
                ' sum_kosorat. Both columns must have been found. With any value other than 0 or
                ' 2, both shares stay cleared and out of the totals.
                If Cosahme_bime_shode1 = 0 And IndexCBimeShode1 > 1 And IndexCBimeShode2 > 1 Then
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode1).Value = Sahm_bime_shode1
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode1).Tag = ""
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode1).ToolTipText = ""
                    sum_kosorat = sum_kosorat + Sahm_bime_shode1

                    DataGridView1.Rows(ii).Cells(IndexCBimeShode2).Value = Sahm_bime_shode2
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode2).Tag = ""
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode2).ToolTipText = ""
                    sum_kosorat = sum_kosorat + Sahm_bime_shode2

                End If
                ' Setting 0 for Cosahme_karfarma1 restores the employer health and pension shares
                ' in the same way, re-adding them to sum_tahodat.
                If Cosahme_karfarma1 = 0 And IndexCKarfarma1 > 1 And IndexCKarfarma2 > 1 Then
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma1).Value = Sahm_karfarma1
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma1).Tag = ""
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma1).ToolTipText = ""
                    sum_tahodat = sum_tahodat + Sahm_karfarma1

                    DataGridView1.Rows(ii).Cells(IndexCKarfarma2).Value = Sahm_karfarma2
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma2).Tag = ""
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma2).ToolTipText = ""
                    sum_tahodat = sum_tahodat + Sahm_karfarma2

                End If
                ' Setting 2 writes each employee share into the matching employer column on top of
                ' the employer amount, and adds the employee shares to sum_tahodat. It also moves
                ' the stipend: the mogarrymahaval cell value goes into sum_tahodat and into the
                ' exemption column, then the source cell is cleared. Example: health 300, pension
                ' 700 and stipend 500 raise sum_tahodat by 1,500. The branch expects the exemption
                ' column to exist, because IndexCMahAvalMoaf stays -1 otherwise.
                If Cosahme_bime_shode1 = 2 And IndexCKarfarma1 > 1 And IndexCKarfarma2 > 1 Then
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma1).Value = Sahm_karfarma1 + Sahm_bime_shode1
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma1).Tag = Sahm_karfarma1.ToString & " + " & Sahm_bime_shode1.ToString
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma1).ToolTipText = " + معافیت سهم بیمه شده"
                    sum_tahodat = sum_tahodat + Sahm_bime_shode1 + (Val(DataGridView1.Rows(ii).Cells("mogarrymahaval").Value.ToString))

                    DataGridView1.Rows(ii).Cells(IndexCKarfarma2).Value = Sahm_karfarma2 + Sahm_bime_shode2
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma2).Tag = Sahm_karfarma2.ToString & " + " & Sahm_bime_shode2.ToString
                    DataGridView1.Rows(ii).Cells(IndexCKarfarma2).ToolTipText = " +  مبلغ سهم کارفرما  + معافیت سهم بیمه شده"

                    DataGridView1.Rows(ii).Cells(IndexCMahAvalMoaf).Value = Val(DataGridView1.Rows(ii).Cells("mogarrymahaval").Value.ToString)
                    DataGridView1.Rows(ii).Cells(IndexCMahAvalMoaf).Tag = Trim(DataGridView1.Rows(ii).Cells("mogarrymahaval").Value.ToString)
                    DataGridView1.Rows(ii).Cells(IndexCMahAvalMoaf).ToolTipText = " +  مقرری ماه اول "
                    sum_tahodat = sum_tahodat + Sahm_bime_shode2

                    DataGridView1.Rows(ii).Cells("mogarrymahaval").Value = 0
                    DataGridView1.Rows(ii).Cells("mogarrymahaval").Tag = 0
                    DataGridView1.Rows(ii).Cells("mogarrymahaval").ToolTipText = ""
                End If
                ' Setting 2 for Cosahme_karfarma1 writes the employer and employee amounts
                ' together into each employee column and adds the employer amounts to sum_kosorat.
                If Cosahme_karfarma1 = 2 And IndexCBimeShode1 > 1 And IndexCBimeShode2 > 1 Then
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode1).Value = Sahm_karfarma1 + Sahm_bime_shode1
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode1).Tag = Sahm_karfarma1.ToString & " + " & Sahm_bime_shode1.ToString
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode1).ToolTipText = " + معافیت سهم بیمه شده"
                    sum_kosorat = sum_kosorat + Sahm_karfarma1

                    DataGridView1.Rows(ii).Cells(IndexCBimeShode2).Value = Sahm_karfarma2 + Sahm_bime_shode2
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode2).Tag = Sahm_karfarma2.ToString & " + " & Sahm_bime_shode2.ToString
                    DataGridView1.Rows(ii).Cells(IndexCBimeShode2).ToolTipText = " + معافیت سهم بیمه شده"
                    sum_kosorat = sum_kosorat + Sahm_karfarma2
                End If
                ' Daily wage is the monthly wage divided by effective days, then rounded:
                ' 30,000,000 over 30 days gives 1,000,000. The Tag holds the wage calculation
                ' string followed by "/" and the day count. The ToolTip starts the formula text
                ' from its third character. Any exception here is swallowed so the row's
                ' calculation goes on.
                Try
                    DataGridView1.Rows(ii).Cells("dastmozderozane").Value = Math.Round(DastMozdeMahane / karkard_moaser)
                    DataGridView1.Rows(ii).Cells("dastmozderozane").Tag = DastMozdeRozaneMohasebe & "/" & karkard_moaser.ToString
                    DataGridView1.Rows(ii).Cells("dastmozderozane").ToolTipText = " ~ (" & Mid(DastMozdeRozaneFormol, 3) & ") تقسیم بر کارکرد موثر"
                    DataGridView1.Rows(ii).Cells("dastmozdemahane").Value = Math.Round(DastMozdeMahane)
                    DataGridView1.Rows(ii).Cells("dastmozdemahane").Tag = DastMozdeRozaneMohasebe
                    DataGridView1.Rows(ii).Cells("dastmozdemahane").ToolTipText = DastMozdeRozaneFormol
                Catch ex As Exception

                End Try

                Dim dt_typeMaliataHogog As New DataTable
                ' Reads NoeMafiyatMaliyat from the p_ep_maliat row with the latest tarikh_ejra on
                ' or before the month's 31st. Near the end of the row this value decides whether
                ' the tax stays in mablag_maliat, is dropped, or moves to tMalaliyatKarkonan.
                dt_typeMaliataHogog = objDbfunctions.FunQry("select NoeMafiyatMaliyat from p_ep_maliat where  code_p='" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra<='" & sal & "/" & set_mah(Val(mah)) & "/31'   and tarikh_ejra in (select max(tarikh_ejra) from p_ep_maliat where code_p='" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra<='" & sal & "/" & set_mah(Val(mah)) & "/31'   ) ", ClsFunction.DataType.DataTable)


                ' The tax amount and its formula strings start empty for each row before the
                ' earlier-month and current-month calculations run.
                mablag_maliat = 0
                mablag_maliatFormul = ""
                mablag_maliatMohasebe = ""


                moavage_maliat = 0

                'محاسبه معوقه معوق
                If Val(mah) > 1 And mohasebe_moavage = False Then


                    ' Runs only from the second month on and only when mohasebe_moavage is not
                    ' set. It visits each earlier month of the year, so mah 4 visits months 1, 2
                    ' and 3, and re-prices that month's stored base against a tax table issued in
                    ' the current month.
                    For mahenh As Integer = 1 To Val(mah) - 1
                        Dim maliat_masmol_asli_gozashte = 0
                        Dim maliat_masmol_gozashte1 = 0
                        Dim dt_MM_gozashte_id As New DataTable
                        Dim id_MM_gozashte As Double = 0
                        Dim dt_MM_gozashte As New DataTable


                        '' چون هنوز MM کارکرد دقیق قبل ازماه جاری را نداشته پس
                        'کارکرد الان بر دست می اند

                        dt_MM_gozashte_id = objDbfunctions.FunQry(" select id from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mahenh.ToString) & " and code_p=" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & " and id < (select max(id) from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mahenh.ToString) & " and code_p=" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & ") ORDER BY id DESC", ClsFunction.DataType.DataTable)
                        If dt_MM_gozashte_id.Rows.Count > 0 Then
                            id_MM_gozashte = Val(dt_MM_gozashte_id.Rows(0)(0).ToString)
                        End If
                        ' Reads the month's stored maliat_mashmol_asli from the newest
                        ' p_M_Mohasebe_Moavage record. When that record is of another kind, or
                        ' none exists, the value comes from p_M_Mohasebe_Hogog instead.
                        dt_MM_gozashte = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mahenh.ToString) & " and code_p=" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & " and noe_amalkar='maliat_mashmol_asli' and id in ( select max(id) from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mahenh.ToString) & " and code_p=" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & " ) ", ClsFunction.DataType.DataTable)


                        If dt_MM_gozashte.Rows.Count < 1 Then
                            dt_MM_gozashte = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mahenh.ToString) & " and code_p=" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & " and noe_amalkar='maliat_mashmol_asli' ", ClsFunction.DataType.DataTable)
                        End If
                        If dt_MM_gozashte.Rows.Count > 0 Then
                            maliat_masmol_asli_gozashte = Val(dt_MM_gozashte.Rows(0)(0).ToString)
                        End If

                        '' مشمول مازاد کارکرد ماه های قبل

                        Dim dt_MM_gozashte1 As New DataTable
                        ' Reads the month's stored mablag_maliat from the record with the
                        ' second-newest id. When that record is missing, or no such id was found,
                        ' p_M_Mohasebe_Hogog supplies it.
                        dt_MM_gozashte1 = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mahenh.ToString) & " and code_p=" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & " and noe_amalkar='mablag_maliat' and id ='" & id_MM_gozashte & "' ", ClsFunction.DataType.DataTable)

                        If dt_MM_gozashte1.Rows.Count < 1 Or id_MM_gozashte = 0 Then


                            dt_MM_gozashte1 = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mahenh.ToString) & " and code_p=" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & " and noe_amalkar='mablag_maliat' ", ClsFunction.DataType.DataTable)

                        End If
                        If dt_MM_gozashte1.Rows.Count > 0 Then
                            maliat_masmol_gozashte1 = Val(dt_MM_gozashte1.Rows(0)(0).ToString)
                        End If


                        ' Only months whose stored base is positive are re-priced; a month with a
                        ' base of 0 or less is skipped without any further queries.
                        If maliat_masmol_asli_gozashte > 0 Then

                            Dim tarikh_payan_mah1 As String = Trim(sal.ToString & "/" & set_mah(mahenh) & "/01")
                            Dim tarikh_payan_mah As String = ""
                            If Val(set_mah(mahenh)) < 7 Then

                                tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mahenh) & "/31")
                            End If
                            If Val(set_mah(mahenh)) < 12 Then

                                tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mahenh) & "/30")
                            End If
                            If Val(set_mah(mahenh)) = 12 Then

                                tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mahenh) & "/29")
                            End If


                            ' Takes the highest olaviat among the listed decree types in force for
                            ' the period, defaulting to 0. The next query then fetches
                            ' code_gorohe_maliati from that decree's p_Ev_Ahkam_Sayer row, and
                            ' only values above 0 count.
                            Dim olaviat_maliat_gozashte1 = 0
                            Dim dt_olaviat_maliat_gozashte As New DataTable
                            dt_olaviat_maliat_gozashte = objDbfunctions.FunQry(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and  " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات'  or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت' or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'  ) ") & " and date_ejra<= '" & date_payan & "' and(    date_atabar > '" & date_shoro & "%' or  date_atabar like '" & date_payan.Replace("/31", "") & "%'  or date_atabar='' or date_atabar is null )   )", ClsFunction.DataType.DataTable)
                            If dt_olaviat_maliat_gozashte.Rows.Count > 0 Then
                                olaviat_maliat_gozashte1 = Val(dt_olaviat_maliat_gozashte.Rows(0)(0).ToString)


                            End If

                            Dim dt_Data_jadvale As New DataTable
                            dt_Data_jadvale = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.shomare_parvande, p_Ev_Ahkam_Sayer.code_gorohe_maliati, p_Ev_Ahkam_Sayer.code_p,p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat " & _
                                                                        " FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  " & _
                                                                        " p_Ev_Ahkam_Sayer ON p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND  " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And  p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p   WHERE     p_Ev_Ahkam_Sayer.code_gorohe_maliati > 0 and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'    " & _
                                                                        "  and p_Ev_Ahkam_Sayer.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & set_data.code_dy & "'  " & _
                                                                        " and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat_maliat_gozashte1 & "'", ClsFunction.DataType.DataTable)
                            If dt_Data_jadvale.Rows.Count > 0 Then
                                Dim dt_mnh_akharin_jadval As New DataTable
                                Dim arha1 = 0
                                ' arha1 is the code_makhfi of the table for that group with the
                                ' latest tarikh_sodor up to date_payan, or 0 when the group has no
                                ' table.
                                dt_mnh_akharin_jadval = objDbfunctions.FunQry(" SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and tarikh_sodor<='" & date_payan & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY tarikh_sodor DESC ", ClsFunction.DataType.DataTable)


                                If dt_mnh_akharin_jadval.Rows.Count > 0 Then


                                    arha1 = Val(dt_mnh_akharin_jadval.Rows(0).Item(0).ToString)
                                End If

                                Dim dt_tarikh_jadvale As New DataTable


                                dt_tarikh_jadvale = objDbfunctions.FunQry("SELECT tarikh_sodor   FROM p_jadvale_maliati where  code_makhfi='" & arha1 & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                                ' The table's issue date must fall in the current year and month,
                                ' read from characters 1-4 and 6-7 of its "yyyy/mm/dd" text.
                                ' Otherwise, or when no date row exists, control jumps to khorooj,
                                ' which leaves the whole earlier-month loop rather than just this
                                ' month.
                                If dt_tarikh_jadvale.Rows.Count > 0 Then

                                    If Val(Mid(dt_tarikh_jadvale.Rows(0).Item(0).ToString, 1, 4)) = Val(sal) And Val(Mid(dt_tarikh_jadvale.Rows(0).Item(0).ToString, 6, 2)) = Val(mah) Then

                                    Else
                                        GoTo khorooj
                                    End If

                                Else
                                    GoTo khorooj
                                End If

                                Dim maxmablagtax As New DataTable

                                ' Caps the base at the table's highest mablag_ta so the range
                                ' lookup below still finds a bracket. For example, with a top
                                ' limit of 100,000,000 a base of 120,000,000 is priced as
                                ' 100,000,000.
                                maxmablagtax = objDbfunctions.FunQry(" SELECT max(mablag_ta)  FROM p_jadvale_peyvast_show where    code_makhfi in (SELECT code_makhfi AS code_makhfi FROM p_jadvale_maliati where  code_makhfi='" & arha1 & "' and code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & tarikh_payan_mah & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


                                If maxmablagtax.Rows.Count > 0 Then
                                    If Val(maxmablagtax.Rows(0).Item(0).ToString) < maliat_masmol_asli_gozashte Then
                                        maliat_masmol_asli_gozashte = Val(maxmablagtax.Rows(0).Item(0).ToString)
                                    End If
                                End If


                                Dim dt_maliat_moaf As New DataTable

                                ' Finds the bracket with mablag_az <= base <= mablag_ta. In the
                                ' result, column 0 is the table code, column 1 the bracket's
                                ' code_peyvast, column 2 the lower bound and column 4 the rate in
                                ' percent.
                                dt_maliat_moaf = objDbfunctions.FunQry("SELECT code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,mablag_mashmul, maliat_joz  FROM p_jadvale_peyvast_show where mablag_az<=" & maliat_masmol_asli_gozashte & " and  mablag_ta >=" & maliat_masmol_asli_gozashte & " and  code_makhfi in (SELECT code_makhfi AS code_makhfi FROM p_jadvale_maliati where code_makhfi='" & arha1 & "' and  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & tarikh_payan_mah & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                If dt_maliat_moaf.Rows.Count > 0 Then


                                    ' Tax is the part of the base above the bracket's lower bound
                                    ' times its rate, plus the summed maliat_joz of every bracket
                                    ' of the same table with a smaller code_peyvast. Example: a
                                    ' base of 15,000,000 in a bracket from 10,000,000 at rate 10
                                    ' gives 500,000 plus those lower brackets' maliat_joz. CInt
                                    ' rounds to the nearest whole number, with ties going to even.
                                    mablag_maliat = CInt((maliat_masmol_asli_gozashte - Val(dt_maliat_moaf.Rows(0).Item(2).ToString)) * Val(dt_maliat_moaf.Rows(0).Item(4).ToString) / 100)
                                    Dim dt_maliat_joz As New DataTable
                                    dt_maliat_joz = objDbfunctions.FunQry("SELECT sum(maliat_joz) from p_jadvale_peyvast_show where code_makhfi=" & Val(dt_maliat_moaf.Rows(0).Item(0).ToString) & " and code_peyvast<" & Val(dt_maliat_moaf.Rows(0).Item(1).ToString) & "       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                    If dt_maliat_joz.Rows.Count > 0 Then
                                        mablag_maliat = mablag_maliat + Val(dt_maliat_joz.Rows(0).Item(0).ToString)
                                    End If

                                End If

                            End If
                        End If
                    Next
                End If
' Reached when the earlier-month loop finishes, is skipped, or is left by a jump from the
' table-date check.
khorooj:


                mablag_maliat = 0


                ' mablag_tavizi is added to the tax figure in whichever column the exemption type
                ' chooses at the end of the row.
                Dim mablag_tavizi As Double = 0
                Dim dt_tavizi As New DataTable
                If sanaad_moavage.Rows.Count > 0 Then
                    dt_tavizi = objDbfunctions.FunQry(" select  SUM(magdar) from p_M_Mohasebe_Moavage_sanad_hogog  where   ( (sal_moaser=" & Val(sal) & "  ) and( sal_moaser=" & Val(sal) & " and mah_moaser=" & Val(mah) & "))   and     noe_amalkar = 'mablag_maliat'   and  code_p=N'" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt_tavizi.Rows.Count > 0 Then

                        sum_kosorat = sum_kosorat + mablag_tavizi

                    End If
                End If

                If sanaad_moavage.Rows.Count > 0 Then
                    dt_tavizi = objDbfunctions.FunQry(" select  SUM(magdar) from p_M_Mohasebe_Moavage_sanad_hogog  where   ( (sal_moaser=" & Val(sal) & "  ) and( sal_moaser=" & Val(sal) & " and mah_moaser=" & Val(mah) & "))   and   " & ClsFunction.toPersianSQL("   name_amalkar = N'مشمول مالیات اصلی' ") & "  and  code_p=N'" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                End If

                ' Current-month tax is computed only when the row has a positive taxable base
                ' after the effective-days check.
                If maliat_masmol > 0 Then
                    Dim tarikh_payan_mah1 As String = Trim(sal.ToString & "/" & set_mah(mah) & "/01")
                    Dim tarikh_payan_mah As String = ""

                    ' Month-end day: months 1 to 6 end on 31, months 7 to 11 on 30 and month 12 on
                    ' 29, so month 8 gives "/08/30".
                    If Val(set_mah(mah)) < 7 Then
                        tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mah) & "/31")
                    End If
                    If Val(set_mah(mah)) < 12 And Val(set_mah(mah)) > 6 Then
                        tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mah) & "/30")
                    End If
                    If Val(set_mah(mah)) = 12 Then
                        tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mah) & "/29")
                    End If

                    Dim olaviat_maliat = 0
                    Dim dt_olaviat_maliat As New DataTable
                    ' The decree lookup takes its date_sodor limit from whichever monthly entry
                    ' form is open. The individual form is used when it is visible, and the
                    ' general form otherwise.
                    If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
                        dt_olaviat_maliat = FillTable(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات'  or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت' or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'   ) ") & " and date_sodor<= @date_sodor and date_ejra<= '" & date_payan & "' and(    date_atabar > '" & date_shoro & "%'  or  date_atabar like '" & date_payan.Replace("/31", "") & "%'  or date_atabar='' or date_atabar is null )   )      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@date_sodor", F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text & "/" & set_mah(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1) & "/31")
                    Else
                        dt_olaviat_maliat = FillTable(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات'  or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت'  or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'  ) ") & " and date_sodor<= @date_sodor and date_ejra<= '" & date_payan & "' and(    date_atabar > '" & date_shoro & "%'  or  date_atabar like '" & date_payan.Replace("/31", "") & "%'  or date_atabar='' or date_atabar is null )   )      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@date_sodor", F_Frm_Ev_Etelaate_Mahane2.t3.Text & "/" & set_mah(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & "/31")
                    End If

                    ' olaviat_maliat stays 0 when no decree matches, and the tax group query then
                    ' looks for olaviat '0'.
                    If dt_olaviat_maliat.Rows.Count > 0 Then
                        olaviat_maliat = Val(dt_olaviat_maliat.Rows(0).Item(0).ToString)
                    End If

                    Dim dt_Data_jadvale As New DataTable
                    ' The tax group comes from column 1 (code_gorohe_maliati) of the first row.
                    ' When this returns no rows, no tax table is found below and the bracket tax
                    ' stays 0.
                    dt_Data_jadvale = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.shomare_parvande, p_Ev_Ahkam_Sayer.code_gorohe_maliati, p_Ev_Ahkam_Sayer.code_p,p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat " & _
                                                                        " FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  " & _
                                                                        " p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND  " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p   WHERE     p_Ev_Ahkam_Sayer.code_gorohe_maliati > 0 and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'  " & _
                                                                        " and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat_maliat & "'" & _
                                                                        "      and p_Ev_Ahkam_Sayer.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                    Dim dt_tarikh_jadvale As New DataTable

                    Try

                        ' Finds the newest table for the group with tarikh_ejra before date_payan.
                        ' The Try swallows the exception raised when dt_Data_jadvale has no rows,
                        ' which leaves dt_tarikh_jadvale empty.
                        dt_tarikh_jadvale = objDbfunctions.FunQry(" SELECT top(1) code_makhfi FROM p_jadvale_maliati where " &
                            " code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and " &
                            " tarikh_ejra<'" & date_payan & "'and tarikh_sodor<='" & date_payan & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY tarikh_sodor DESC ", ClsFunction.DataType.DataTable)
                    Catch ex As Exception

                    End Try

                    If dt_tarikh_jadvale.Rows.Count > 0 Then

                        ' Re-reads that table's tarikh_ejra. sum_mablag_maliat_gamli is set to 0
                        ' when the table row cannot be re-read, or when mohasebe_moavage is set.
                        dt_tarikh_jadvale = objDbfunctions.FunQry(" SELECT  code_makhfi,tarikh_ejra FROM p_jadvale_maliati where  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and  code_makhfi='" & Val(dt_tarikh_jadvale.Rows(0).Item(0).ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If dt_tarikh_jadvale.Rows.Count < 1 Then
                            sum_mablag_maliat_gamli = 0

                        Else
                            Dim dt_maliat_gozashte As New DataTable
                            If mohasebe_moavage = True Then
                                sum_mablag_maliat_gamli = 0
                            Else

                                dt_maliat_gozashte = objDbfunctions.FunQry(" select  sum(magdar) from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari>=" & Val(Mid(dt_tarikh_jadvale.Rows(0).Item(1).ToString, 6, 2)) & "  and code_p=" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & " and magdar<>'0' and noe_amalkar='sum_mablag_maliat_gamli'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                            End If
                        End If
                    End If

                    '''''''''''''''''''''''' بدست ودن مبالغ معاف
                    If dt_Data_jadvale.Rows.Count > 0 Then

                        ' Overtime tax. _moaf_mah is the upper limit of the rate-0 bracket of the
                        ' newest table, so an amount up to it bears no tax; it stays 0 when the
                        ' table has no such bracket.
                        Dim dt_moaf_mah_gabl As New DataTable
                        Dim _moaf_mah As Double = 0

                        If mablag_azafekari > 0 Then

                            dt_moaf_mah_gabl = objDbfunctions.FunQry("SELECT mablag_ta  FROM p_jadvale_peyvast_show where  nerkh='0'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and    code_makhfi in ( SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ORDER BY tarikh_sodor DESC )", ClsFunction.DataType.DataTable)



                            If dt_moaf_mah_gabl.Rows.Count > 0 Then

                                _moaf_mah = Val(dt_moaf_mah_gabl.Rows(0).Item(0).ToString)

                            End If

                            ' When the base without overtime already exceeds the rate-0 limit, the
                            ' overtime is priced as if it sat just above that limit: it is capped
                            ' at the top limit, raised by _moaf_mah, then run through the
                            ' brackets. Example: limit 10,000,000, base 25,000,000, overtime
                            ' 5,000,000. Since 20,000,000 exceeds the limit, 15,000,000 is looked
                            ' up.
                            If maliat_masmol_asli - mablag_azafekari > _moaf_mah Then


                                Dim maxmablagtax As New DataTable

                                maxmablagtax = objDbfunctions.FunQry("SELECT max(mablag_ta)  FROM p_jadvale_peyvast_show where    code_makhfi in ( SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "' ORDER BY tarikh_sodor DESC )", ClsFunction.DataType.DataTable)

                                If maxmablagtax.Rows.Count > 0 Then
                                    If Val(maxmablagtax.Rows(0).Item(0).ToString) < mablag_azafekari Then
                                        mablag_azafekari = Val(maxmablagtax.Rows(0).Item(0).ToString)
                                    End If
                                End If
                                mablag_azafekari = mablag_azafekari + _moaf_mah


                                Dim dt_maliat_moaf As New DataTable

                                dt_maliat_moaf = objDbfunctions.FunQry("SELECT code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,mablag_mashmul, maliat_joz  FROM p_jadvale_peyvast_show where mablag_az<=" & mablag_azafekari & " and  mablag_ta >=" & mablag_azafekari & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_makhfi in ( SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & date_payan & "'and tarikh_sodor<='" & date_payan & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ORDER BY tarikh_sodor DESC   )", ClsFunction.DataType.DataTable)

                                If dt_maliat_moaf.Rows.Count > 0 Then


                                    ' Same bracket formula as for the main tax: the amount above
                                    ' the lower bound times the rate, plus the lower brackets'
                                    ' maliat_joz.
                                    maliayat_azafekari = CInt((mablag_azafekari - Val(dt_maliat_moaf.Rows(0).Item(2).ToString)) * Val(dt_maliat_moaf.Rows(0).Item(4).ToString) / 100)
                                    Dim dt_maliat_joz As New DataTable
                                    dt_maliat_joz = objDbfunctions.FunQry("SELECT sum(maliat_joz) from p_jadvale_peyvast_show where code_makhfi=" & Val(dt_maliat_moaf.Rows(0).Item(0).ToString) & " and code_peyvast<" & Val(dt_maliat_moaf.Rows(0).Item(1).ToString) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_maliat_joz.Rows.Count > 0 Then


                                        maliayat_azafekari = maliayat_azafekari + Val(dt_maliat_joz.Rows(0).Item(0).ToString)
                                    End If
                                End If

                            Else
                                ' Otherwise only the part of the base above the rate-0 limit
                                ' counts as taxable overtime. Example: limit 10,000,000, base
                                ' 12,000,000, overtime 5,000,000. Since 7,000,000 does not exceed
                                ' the limit, the overtime becomes 2,000,000 and 12,000,000 is
                                ' looked up. A base at or below the limit leaves
                                ' maliayat_azafekari at its reset value of 0.
                                If maliat_masmol_asli - _moaf_mah > 0 Then

                                    mablag_azafekari = maliat_masmol_asli - _moaf_mah
                                    Dim maxmablagtax As New DataTable

                                    maxmablagtax = objDbfunctions.FunQry(" SELECT max(mablag_ta)  FROM p_jadvale_peyvast_show where    code_makhfi in ( SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ORDER BY tarikh_sodor DESC  )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If maxmablagtax.Rows.Count > 0 Then
                                        If Val(maxmablagtax.Rows(0).Item(0).ToString) < mablag_azafekari Then
                                            mablag_azafekari = Val(maxmablagtax.Rows(0).Item(0).ToString)
                                        End If
                                    End If
                                    mablag_azafekari = mablag_azafekari + _moaf_mah

                                    Dim dt_maliat_moaf As New DataTable

                                    dt_maliat_moaf = objDbfunctions.FunQry("SELECT code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,mablag_mashmul, maliat_joz  FROM p_jadvale_peyvast_show where mablag_az<=" & mablag_azafekari & " and  mablag_ta >=" & mablag_azafekari & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_makhfi in ( SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ORDER BY tarikh_sodor DESC  )", ClsFunction.DataType.DataTable)

                                    If dt_maliat_moaf.Rows.Count > 0 Then

                                        maliayat_azafekari = CInt((mablag_azafekari - Val(dt_maliat_moaf.Rows(0).Item(2).ToString)) * Val(dt_maliat_moaf.Rows(0).Item(4).ToString) / 100)
                                        Dim dt_maliat_joz As New DataTable


                                        dt_maliat_joz = objDbfunctions.FunQry("SELECT sum(maliat_joz) from p_jadvale_peyvast_show where code_makhfi=" & Val(dt_maliat_moaf.Rows(0).Item(0).ToString) & " and code_peyvast<" & Val(dt_maliat_moaf.Rows(0).Item(1).ToString) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                                        If dt_maliat_joz.Rows.Count > 0 Then

                                            maliayat_azafekari = maliayat_azafekari + Val(dt_maliat_joz.Rows(0).Item(0).ToString)
                                        End If
                                    End If

                                End If
                            End If
                        End If

                        ' The main taxable base is capped at the top bracket limit of the newest
                        ' table, for the same reason as in the earlier-month loop.
                        Dim maxmablagtax1 As New DataTable

                        maxmablagtax1 = objDbfunctions.FunQry("SELECT max(mablag_ta)  FROM p_jadvale_peyvast_show where    code_makhfi in ( SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ORDER BY tarikh_sodor DESC   )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If maxmablagtax1.Rows.Count > 0 Then

                            If Val(maxmablagtax1.Rows(0).Item(0).ToString) < maliat_masmol Then
                                maliat_masmol = Val(maxmablagtax1.Rows(0).Item(0).ToString)
                            End If
                        End If
                        ' For NoeMali 3 on an insurable row, 49/700 of the insurance base (that
                        ' is, 7%) is subtracted before the bracket lookup, so an insurance base of
                        ' 7,000,000 lowers the tax base by 490,000.
                        If set_narmafzar.NoeMali = 3 And test_mashmole_bime = True Then
                            maliat_masmol = maliat_masmol - 49 * bime_masmol / 700
                        End If

                        Dim dt_maliat_moaf1 As New DataTable

                        ' Bracket lookup and tax for the adjusted base, using the lower-bound,
                        ' rate and lower-bracket maliat_joz formula; the tax stays 0 when no
                        ' bracket contains the base.
                        dt_maliat_moaf1 = objDbfunctions.FunQry("SELECT code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,mablag_mashmul, maliat_joz  FROM p_jadvale_peyvast_show where mablag_az<=" & maliat_masmol & " and  mablag_ta >=" & maliat_masmol & " and  code_makhfi in ( SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ORDER BY tarikh_sodor DESC  )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If dt_maliat_moaf1.Rows.Count > 0 Then


                            mablag_maliat = CInt((maliat_masmol - Val(dt_maliat_moaf1.Rows(0).Item(2).ToString)) * Val(dt_maliat_moaf1.Rows(0).Item(4).ToString) / 100)
                            Dim dt_maliat_joz As New DataTable


                            dt_maliat_joz = objDbfunctions.FunQry("SELECT sum(maliat_joz) from p_jadvale_peyvast_show where code_makhfi=" & Val(dt_maliat_moaf1.Rows(0).Item(0).ToString) & " and code_peyvast<" & Val(dt_maliat_moaf1.Rows(0).Item(1).ToString) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                            If dt_maliat_joz.Rows.Count > 0 Then


                                mablag_maliat = mablag_maliat + Val(dt_maliat_joz.Rows(0).Item(0).ToString)
                            End If
                        End If
                    End If
                    ' Outside NoeMali 3, when the Shagel field of dt_HM's first row is true, a
                    ' flat rate replaces the bracket result. Group 1 pays 5% and group 2 pays 10%
                    ' of maliat_masmol_asli, and the shown base becomes maliat_masmol_asli; for
                    ' example 40,000,000 in group 2 gives 4,000,000. Other groups keep the bracket
                    ' tax.
                    If set_narmafzar.NoeMali <> 3 And dt_HM.Rows(0).Item("Shagel") = True Then
                        If Val(dt_Data_jadvale.Rows(0).Item(1).ToString) = 1 Then
                            mablag_maliat = Math.Round(maliat_masmol_asli * 5 / 100)
                            maliat_masmol = maliat_masmol_asli
                        End If

                        If Val(dt_Data_jadvale.Rows(0).Item(1).ToString) = 2 Then

                            mablag_maliat = Math.Round(maliat_masmol_asli * 10 / 100)
                            maliat_masmol = maliat_masmol_asli
                        End If

                    End If

                End If

                ' mogarrymahaval, which is added to deductions below, is forced to 0 whenever the
                ' row's stipend cell reads 0, including after the Cosahme_bime_shode1 = 2 branch
                ' moved it.
                If Val(DataGridView1.Rows(ii).Cells("mogarrymahaval").Value.ToString) = 0 Then
                    mogarrymahaval = 0
                End If

                ' For NoeMali 3 with Shagel set, the tax becomes 10% of mablag_azafekari when the
                ' employee has a tax group, and 0 otherwise; 3,000,000 gives 300,000. This
                ' replaces any tax computed above and uses the same decree and group lookups as
                ' the main tax.
                If set_narmafzar.NoeMali = 3 And dt_HM.Rows(0).Item("Shagel") = True Then
                    Dim tarikh_payan_mah1 As String = Trim(sal.ToString & "/" & set_mah(mah) & "/01")
                    Dim tarikh_payan_mah As String = ""

                    If Val(set_mah(mah)) < 7 Then

                        tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mah) & "/31")
                    End If
                    If Val(set_mah(mah)) < 12 And Val(set_mah(mah)) > 6 Then

                        tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mah) & "/30")
                    End If
                    If Val(set_mah(mah)) = 12 Then

                        tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mah) & "/29")
                    End If


                    Dim olaviat_maliat = 0
                    Dim dt_olaviat_maliat As New DataTable
                    If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then


                        dt_olaviat_maliat = FillTable(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات'  or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت' or name_hokm=N'افزایش حقوق 1'   or name_hokm=N'افزایش حقوق'  ) ") & " and date_sodor<= @date_sodor and date_ejra<= '" & date_payan & "' and(    date_atabar > '" & date_shoro & "%'  or  date_atabar like '" & date_payan.Replace("/31", "") & "%'  or date_atabar='' or date_atabar is null )   )      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@date_sodor", F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text & "/" & set_mah(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1) & "/31")
                    Else

                        dt_olaviat_maliat = FillTable(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "' and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات'  or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت'  or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'  ) ") & " and date_sodor<= @date_sodor and date_ejra<= '" & date_payan & "' and(    date_atabar > '" & date_shoro & "%'  or  date_atabar like '" & date_payan.Replace("/31", "") & "%'  or date_atabar='' or date_atabar is null )   )      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", "@date_sodor", F_Frm_Ev_Etelaate_Mahane2.t3.Text & "/" & set_mah(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & "/31")

                    End If

                    If dt_olaviat_maliat.Rows.Count > 0 Then
                        olaviat_maliat = Val(dt_olaviat_maliat.Rows(0).Item(0).ToString)
                    End If

                    Dim dt_Data_jadvale As New DataTable
                    dt_Data_jadvale = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.shomare_parvande, p_Ev_Ahkam_Sayer.code_gorohe_maliati, p_Ev_Ahkam_Sayer.code_p,p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat " & _
                                                                        " FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  " & _
                                                                        " p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND  " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p   WHERE     p_Ev_Ahkam_Sayer.code_gorohe_maliati > 0 and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'  " & _
                                                                        " and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat_maliat & "'" & _
                                                                        "      and p_Ev_Ahkam_Sayer.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dt_Data_jadvale.Rows.Count > 0 Then
                        mablag_maliat = Math.Round(mablag_azafekari * 10 / 100)
                    Else
                        mablag_maliat = 0
                    End If
                End If

                ' maliat_mashmol shows the base after capping and adjustments, while
                ' maliat_mashmol_asli two steps below shows the base before them; both share the
                ' same Tag and ToolTip text.
                DataGridView1.Rows(ii).Cells("maliat_mashmol").Value = CInt(maliat_masmol)
                DataGridView1.Rows(ii).Cells("maliat_mashmol").Tag = maliat_masmolMohasebe
                DataGridView1.Rows(ii).Cells("maliat_mashmol").ToolTipText = maliat_masmolFormul
                ' Deductions now take in the tax, sum_mablag_maliat_gamli and the whole-number
                ' part of mogarrymahaval. Later steps may still take the tax back out or replace
                ' it.
                sum_kosorat = sum_kosorat + mablag_maliat + sum_mablag_maliat_gamli + Int(mogarrymahaval)

                DataGridView1.Rows(ii).Cells("maliat_mashmol_asli").Value = maliat_masmol_asli
                DataGridView1.Rows(ii).Cells("maliat_mashmol_asli").Tag = maliat_masmolMohasebe
                DataGridView1.Rows(ii).Cells("maliat_mashmol_asli").ToolTipText = maliat_masmolFormul
                ' The insurance bases are kept only when the column routines flagged the row as
                ' insurable (test_mashmole_bime) or pension-insurable (test_bime_baznashashtagi);
                ' otherwise they are written as 0.
                If test_mashmole_bime = False Then

                    bime_masmol = 0
                End If
                If test_bime_baznashashtagi = False Then


                    bime_mashmol_baznashastagi = 0
                End If


                ' sum_mablag_maliat_gamli is always shown as 0 here, whatever was added to
                ' deductions above.
                DataGridView1.Rows(ii).Cells("sum_mablag_maliat_gamli").Value = 0
                DataGridView1.Rows(ii).Cells("sum_mablag_maliat_gamli").Tag = 0
                DataGridView1.Rows(ii).Cells("sum_mablag_maliat_gamli").ToolTipText = ""

                ' The pension base is shown as a whole number. Its Tag and ToolTip carry the
                ' calculation and formula text only when that whole number is positive, and 0
                ' otherwise.
                DataGridView1.Rows(ii).Cells("bime_mashmol_baznashastagi").Value = Int(bime_mashmol_baznashastagi)
                If Int(bime_mashmol_baznashastagi) > 0 Then
                    DataGridView1.Rows(ii).Cells("bime_mashmol_baznashastagi").Tag = bime_mashmol_baznashastagiMohasebe
                    DataGridView1.Rows(ii).Cells("bime_mashmol_baznashastagi").ToolTipText = bime_mashmol_baznashastagiFormul
                Else
                    DataGridView1.Rows(ii).Cells("bime_mashmol_baznashastagi").Tag = 0
                    DataGridView1.Rows(ii).Cells("bime_mashmol_baznashastagi").ToolTipText = 0
                End If



                ' mablamaliat10 is taxed at a flat 10%, added both to the tax and to deductions;
                ' 2,500,000 adds 250,000.
                If mablamaliat10 > 0 Then
                    mablag_maliat = mablag_maliat + Math.Round(mablamaliat10 * 10 / 100)
                    sum_kosorat = sum_kosorat + Math.Round(mablamaliat10 * 10 / 100)
                End If
                ' The exemption type decides where the tax lands. Type 0, or no p_ep_maliat row at
                ' all, keeps it in mablag_maliat as a deduction. Type 1 takes it out of deductions
                ' and shows 0 in both tax columns. Any other type takes it out of deductions,
                ' shows it in tMalaliyatKarkonan and adds it to sum_tahodat instead.
                If dt_typeMaliataHogog.Rows.Count > 0 Then
                    If Val(dt_typeMaliataHogog.Rows(0).Item(0)) = 0 Then
                        DataGridView1.Rows(ii).Cells("mablag_maliat").Value = Int(mablag_maliat) + mablag_tavizi
                        DataGridView1.Rows(ii).Cells("mablag_maliat").Tag = 0
                        DataGridView1.Rows(ii).Cells("mablag_maliat").ToolTipText = 0

                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Value = 0
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Tag = 0
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").ToolTipText = 0

                    ElseIf Val(dt_typeMaliataHogog.Rows(0).Item(0)) = 1 Then
                        sum_kosorat = sum_kosorat - (Int(mablag_maliat) + mablag_tavizi)
                        DataGridView1.Rows(ii).Cells("mablag_maliat").Value = 0
                        DataGridView1.Rows(ii).Cells("mablag_maliat").Tag = 0
                        DataGridView1.Rows(ii).Cells("mablag_maliat").ToolTipText = 0
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Value = 0
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Tag = 0
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").ToolTipText = 0
                    Else
                        sum_kosorat = sum_kosorat - (Int(mablag_maliat) + mablag_tavizi)
                        DataGridView1.Rows(ii).Cells("mablag_maliat").Value = 0
                        DataGridView1.Rows(ii).Cells("mablag_maliat").Tag = 0
                        DataGridView1.Rows(ii).Cells("mablag_maliat").ToolTipText = 0
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Value = Int(mablag_maliat) + mablag_tavizi
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Tag = 0
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").ToolTipText = 0
                        sum_tahodat = sum_tahodat + Int(mablag_maliat) + mablag_tavizi
                    End If
                Else
                    If dt_typeMaliataHogog.Rows.Count > 0 Then
                        If Val(dt_typeMaliataHogog.Rows(0).Item(0)) = 0 Then
                            DataGridView1.Rows(ii).Cells("mablag_maliat").Value = Int(mablag_maliat) + mablag_tavizi
                            DataGridView1.Rows(ii).Cells("mablag_maliat").Tag = 0
                            DataGridView1.Rows(ii).Cells("mablag_maliat").ToolTipText = 0

                            DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Value = 0
                            DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Tag = 0
                            DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").ToolTipText = 0

                        ElseIf Val(dt_typeMaliataHogog.Rows(0).Item(0)) = 1 Then
                            sum_kosorat = sum_kosorat - (Int(mablag_maliat) + mablag_tavizi)
                            DataGridView1.Rows(ii).Cells("mablag_maliat").Value = 0
                            DataGridView1.Rows(ii).Cells("mablag_maliat").Tag = 0
                            DataGridView1.Rows(ii).Cells("mablag_maliat").ToolTipText = 0
                            DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Value = 0
                            DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Tag = 0
                            DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").ToolTipText = 0
                        Else

                            sum_kosorat = sum_kosorat - (Int(mablag_maliat) + mablag_tavizi)
                            DataGridView1.Rows(ii).Cells("mablag_maliat").Value = 0
                            DataGridView1.Rows(ii).Cells("mablag_maliat").Tag = 0
                            DataGridView1.Rows(ii).Cells("mablag_maliat").ToolTipText = 0
                            DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Value = Int(mablag_maliat) + mablag_tavizi
                            DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Tag = 0
                            DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").ToolTipText = 0
                            sum_tahodat = sum_tahodat + Int(mablag_maliat) + mablag_tavizi
                        End If
                    Else
                        DataGridView1.Rows(ii).Cells("mablag_maliat").Value = Int(mablag_maliat) + mablag_tavizi
                        DataGridView1.Rows(ii).Cells("mablag_maliat").Tag = 0
                        DataGridView1.Rows(ii).Cells("mablag_maliat").ToolTipText = 0

                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Value = 0
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").Tag = 0
                        DataGridView1.Rows(ii).Cells("tMalaliyatKarkonan").ToolTipText = 0
                    End If
                End If

                ' اصلاح مبلغ عیدی مشمول مالیات
                Dim mabl = Convert.ToDouble(MablagEidiDehyari)
                ' Tax on MablagEidiDehyari, the amount the column routines put there, is computed
                ' separately through the same brackets. It is added to the mablag_maliat cell and
                ' to deductions after the exemption-type handling, so that handling does not move
                ' it.
                Dim MablagMabliyat_azafekari_eidi = 0
                If mabl > 0 Then
                    Dim tarikh_payan_mah1 As String = Trim(sal.ToString & "/" & set_mah(mah) & "/01")
                    Dim tarikh_payan_mah As String = ""
                    If Val(set_mah(mah)) < 7 Then

                        tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mah) & "/31")
                    End If
                    If Val(set_mah(mah)) < 12 And Val(set_mah(mah)) > 6 Then

                        tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mah) & "/30")
                    End If

                    If Val(set_mah(mah)) = 12 Then

                        tarikh_payan_mah = Trim(sal.ToString & "/" & set_mah(mah) & "/29")
                    End If

                    Dim olaviat_mablag_eidi = 0
                    Dim dt_olaviat_mablag_eidi As New DataTable
                    ' The decree and tax group for this amount follow the same rules as the main
                    ' tax, with date_payan as the only date limit.
                    dt_olaviat_mablag_eidi = objDbfunctions.FunQry(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & "' and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات'  or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت'  or name_hokm=N'افزایش حقوق 1'   or name_hokm=N'افزایش حقوق' ) ") & " and date_ejra<= '" & date_payan & "' and(    date_atabar > '" & date_shoro & "%'  or  date_atabar like '" & date_payan.Replace("/31", "") & "%'  or date_atabar='' or date_atabar is null )   )      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


                    If dt_olaviat_mablag_eidi.Rows.Count > 0 Then
                        olaviat_mablag_eidi = Val(dt_olaviat_mablag_eidi.Rows(0).Item(0).ToString)
                    End If

                    '' جدول براب عيدي

                    Dim dt_Data_jadvale_mablag_eidi As New DataTable
                    dt_Data_jadvale_mablag_eidi = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.shomare_parvande, p_Ev_Ahkam_Sayer.code_gorohe_maliati, p_Ev_Ahkam_Sayer.code_p,p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat " & _
                                                                        " FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  " & _
                                                                        " p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND  " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   " & _
                                                                        " p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p   WHERE     p_Ev_Ahkam_Sayer.code_gorohe_maliati > 0 and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(1).Cells(0).Value.ToString) & "'  " & _
                                                                        " and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat_mablag_eidi & "'" & _
                                                                        "      and p_Ev_Ahkam_Sayer.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dt_Data_jadvale_mablag_eidi.Rows.Count > 0 Then

                        Dim dt_Data_jadvale_moaf_mablag_eidi As New DataTable
                        Dim dt_maliat_moaf_mablag_eidi As New DataTable

                        ' The amount is capped at the top bracket limit, then the bracket formula
                        ' gives MablagMabliyat_azafekari_eidi. With no group or no matching
                        ' bracket it stays 0 and nothing is added.
                        dt_Data_jadvale_moaf_mablag_eidi = objDbfunctions.FunQry(" SELECT max(mablag_ta)  FROM p_jadvale_peyvast_show where    code_makhfi in ( SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale_mablag_eidi.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ORDER BY tarikh_sodor DESC   )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If dt_Data_jadvale_moaf_mablag_eidi.Rows.Count > 0 Then

                            If Val(dt_Data_jadvale_moaf_mablag_eidi.Rows(0).Item(0).ToString) < mabl Then
                                mabl = Val(dt_Data_jadvale_moaf_mablag_eidi.Rows(0).Item(0).ToString)
                            End If
                        End If
                        dt_maliat_moaf_mablag_eidi = objDbfunctions.FunQry("SELECT code_makhfi,code_peyvast,mablag_az,mablag_ta,nerkh,mablag_mashmul, maliat_joz  FROM p_jadvale_peyvast_show where mablag_az<=" & mabl & " and  mablag_ta >=" & mabl & " and  code_makhfi in ( SELECT top(1) code_makhfi FROM p_jadvale_maliati  where  code_gorohe_maliati='" & Val(dt_Data_jadvale_mablag_eidi.Rows(0).Item(1).ToString) & "' and  tarikh_ejra<'" & date_payan & "' and tarikh_sodor<='" & date_payan & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ORDER BY tarikh_sodor DESC )  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If dt_maliat_moaf_mablag_eidi.Rows.Count > 0 Then


                            MablagMabliyat_azafekari_eidi = CInt((mabl - Val(dt_maliat_moaf_mablag_eidi.Rows(0).Item(2).ToString)) * Val(dt_maliat_moaf_mablag_eidi.Rows(0).Item(4).ToString) / 100)
                            Dim dt_maliat_joz As New DataTable
                            dt_maliat_joz = objDbfunctions.FunQry("SELECT sum(maliat_joz) from p_jadvale_peyvast_show where code_makhfi=" & Val(dt_maliat_moaf_mablag_eidi.Rows(0).Item(0).ToString) & " and code_peyvast<" & Val(dt_maliat_moaf_mablag_eidi.Rows(0).Item(1).ToString) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                            If dt_maliat_joz.Rows.Count > 0 Then


                                MablagMabliyat_azafekari_eidi = MablagMabliyat_azafekari_eidi + Val(dt_maliat_joz.Rows(0).Item(0).ToString)
                            End If
                        End If
                    End If
                End If
                ' Added to whatever mablag_maliat cell value the exemption-type step left, so for
                ' type 1 or other types the cell holds only this amount.
                DataGridView1.Rows(ii).Cells("mablag_maliat").Value = Val(DataGridView1.Rows(ii).Cells("mablag_maliat").Value.ToString) + MablagMabliyat_azafekari_eidi 'اف اصلاح مبلغ عیدی مشمول مالیات
                sum_kosorat = sum_kosorat + MablagMabliyat_azafekari_eidi 'اف اصلاح مبلغ عیدی مشمول مالیات

                DataGridView1.Rows(ii).Cells("mogarrymahaval_gabl").Value = Int(mogarrymahaval_gabl)
                DataGridView1.Rows(ii).Cells("mogarrymahaval_gabl").Tag = 0
                DataGridView1.Rows(ii).Cells("mogarrymahaval_gabl").ToolTipText = 0

                DataGridView1.Rows(ii).Cells("Qmaliat_masmolM").Value = 0
                DataGridView1.Rows(ii).Cells("Qmaliat_masmolM").Tag = 0
                DataGridView1.Rows(ii).Cells("Qmaliat_masmolM").ToolTipText = ""


                ' The insurance base is shown as a whole number; its Tag and ToolTip carry the
                ' calculation and formula only when it is positive.
                DataGridView1.Rows(ii).Cells("bime_mashmol").Value = Int(bime_masmol)
                If bime_masmol > 0 Then
                    DataGridView1.Rows(ii).Cells("bime_mashmol").Tag = bime_masmolMahsol
                    DataGridView1.Rows(ii).Cells("bime_mashmol").ToolTipText = bime_masmolFormul
                Else
                    DataGridView1.Rows(ii).Cells("bime_mashmol").Tag = 0
                    DataGridView1.Rows(ii).Cells("bime_mashmol").ToolTipText = 0
                End If

                '...محاسبه جمع معوقه
                F_Frm_Ev_Etelaate_Mahane_Fardi2.sum_moavag = 0
                ' Clears the sum_moavag total on both monthly forms before either is recomputed,
                ' so a form that is not open keeps no value from an earlier row.
                F_Frm_Ev_Etelaate_Mahane2.sum_moavag = 0
                Dim dt_moavage0 As New DataTable
                If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True And mohasebe_moavage = False Then

                    ' For the open individual form: the sum of p_M_Mohasebe_HogogShowKoli amounts
                    ' whose name appears in p_av_moarefi_mazaya, leaving out 'کارکرد موثر', 'معوقه
                    ' مالیات' and any noe_amalkar starting with "t" or "o". This is filtered by
                    ' the form's employment code and code_p and by sal and mah.
                    dt_moavage0 = objDbfunctions.FunQry("select sum(magdar) from  p_M_Mohasebe_HogogShowKoli where code_estakhdam=" & Val(F_Frm_Ev_Etelaate_Mahane_Fardi2.t1.Text) & " and  sal_jari=" & sal & " and mah_jari=" & Val(mah) & "   and code_p='" & Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.code_p) & "' and name_amalkar in( select name_mazaya from p_av_moarefi_mazaya where name_mazaya<>N'کارکرد موثر'    ) and noe_amalkar not like 't%'  and noe_amalkar not like 'o%'   and name_amalkar<>N'کارکرد موثر'  and name_amalkar<>N'معوقه مالیات'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt_moavage0.Rows.Count > 0 Then
                        F_Frm_Ev_Etelaate_Mahane_Fardi2.sum_moavag = Val(dt_moavage0.Rows(0).Item(0).ToString)
                    End If

                    ' Then subtracts the sum of amounts whose name appears in
                    ' p_av_moarefi_kosorat, leaving out the four base entries, so sum_moavag ends
                    ' as that month's first sum minus this one.
                    dt_moavage0 = objDbfunctions.FunQry("select sum(magdar) from  p_M_Mohasebe_HogogShowKoli where code_estakhdam=" & Val(F_Frm_Ev_Etelaate_Mahane_Fardi2.t1.Text) & " and  sal_jari=" & sal & " and mah_jari=" & Val(mah) & "   and code_p='" & Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.code_p) & "'  and name_amalkar in( select name_kosorat from p_av_moarefi_kosorat  where  name_kosorat<>N'مشمول بیمه'  and name_kosorat<>N'مشمول مالیات اصلی' and name_kosorat<>N'مشمول بازنشستگی' and name_kosorat<>N'مشمول مالیات' and name_amalkar<>N'معوقه مالیات') and noe_amalkar not like 't%'     and name_amalkar<>N'کارکرد موثر'        and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt_moavage0.Rows.Count > 0 Then
                        F_Frm_Ev_Etelaate_Mahane_Fardi2.sum_moavag = F_Frm_Ev_Etelaate_Mahane_Fardi2.sum_moavag - Val(dt_moavage0.Rows(0).Item(0).ToString)
                    End If

                End If

                ' Same two queries for the general form, using its own year box and month combo
                ' instead of sal and mah.
                If F_Frm_Ev_Etelaate_Mahane2.Visible = True And mohasebe_moavage = False Then


                    dt_moavage0 = objDbfunctions.FunQry("select sum(magdar) from  p_M_Mohasebe_HogogShowKoli where code_estakhdam=" & Val(F_Frm_Ev_Etelaate_Mahane2.t1.Text) & " and  sal_jari=" & Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & " and mah_jari=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & "   and code_p='" & Trim(F_Frm_Ev_Etelaate_Mahane2.code_p) & "' and name_amalkar in( select name_mazaya from p_av_moarefi_mazaya where name_mazaya<>N'کارکرد موثر'    ) and noe_amalkar not like 't%'  and noe_amalkar not like 'o%'   and name_amalkar<>N'کارکرد موثر' and name_amalkar<>N'معوقه مالیات'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt_moavage0.Rows.Count > 0 Then
                        F_Frm_Ev_Etelaate_Mahane2.sum_moavag = Val(dt_moavage0.Rows(0).Item(0).ToString)
                    End If

                    dt_moavage0 = objDbfunctions.FunQry("select sum(magdar) from  p_M_Mohasebe_HogogShowKoli where code_estakhdam=" & Val(F_Frm_Ev_Etelaate_Mahane2.t1.Text) & " and  sal_jari=" & Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text) & " and mah_jari=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & "   and code_p='" & Trim(F_Frm_Ev_Etelaate_Mahane2.code_p) & "'  and name_amalkar in( select name_kosorat from p_av_moarefi_kosorat  where  name_kosorat<>N'مشمول بیمه'  and name_kosorat<>N'مشمول مالیات اصلی' and name_kosorat<>N'مشمول بازنشستگی' and name_kosorat<>N'مشمول مالیات' and name_amalkar<>N'معوقه مالیات') and noe_amalkar not like 't%'     and name_amalkar<>N'کارکرد موثر'        and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt_moavage0.Rows.Count > 0 Then
                        F_Frm_Ev_Etelaate_Mahane2.sum_moavag = F_Frm_Ev_Etelaate_Mahane2.sum_moavag - Val(dt_moavage0.Rows(0).Item(0).ToString)
                    End If

                End If

                ' When both forms are open, the general form's total is the one kept, because it
                ' is read second.
                Dim sum_moavage1 As Double = 0
                If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
                    sum_moavage1 = F_Frm_Ev_Etelaate_Mahane_Fardi2.sum_moavag
                End If
                If F_Frm_Ev_Etelaate_Mahane2.Visible = True Then
                    sum_moavage1 = F_Frm_Ev_Etelaate_Mahane2.sum_moavag
                End If

                sum_moavage1 = 0
                ' A positive total goes into sum_moavage and a negative one, as its absolute
                ' value, into sum_moavage_k. The sign tests below add it to sum_mazaya or to
                ' sum_kosorat to match.
                If Int(sum_moavage1) > 0 Then
                    DataGridView1.Rows(ii).Cells("sum_moavage").Value = Math.Abs(Val(sum_moavage1))
                    DataGridView1.Rows(ii).Cells("sum_moavage").Tag = 0
                    DataGridView1.Rows(ii).Cells("sum_moavage").ToolTipText = ""
                    DataGridView1.Rows(ii).Cells("sum_moavage_k").Value = 0
                    DataGridView1.Rows(ii).Cells("sum_moavage_k").Tag = 0
                    DataGridView1.Rows(ii).Cells("sum_moavage_k").ToolTipText = 0
                Else
                    DataGridView1.Rows(ii).Cells("sum_moavage").Value = 0
                    DataGridView1.Rows(ii).Cells("sum_moavage_k").Value = Math.Abs(Val(sum_moavage1))
                    DataGridView1.Rows(ii).Cells("sum_moavage").Tag = 0
                    DataGridView1.Rows(ii).Cells("sum_moavage_k").Tag = 0
                    DataGridView1.Rows(ii).Cells("sum_moavage").ToolTipText = 0
                    DataGridView1.Rows(ii).Cells("sum_moavage_k").ToolTipText = ""
                End If

                If Int(sum_moavage1) > 0 Then
                    sum_mazaya += Int(sum_moavage1)
                End If
                If Int(sum_moavage1) < 0 Then
                    sum_kosorat = sum_kosorat + Math.Abs(Int(sum_moavage1))
                End If

                DataGridView1.Rows(ii).Cells("sum_mazaya").Value = sum_mazaya
                DataGridView1.Rows(ii).Cells("sum_mazaya").Tag = 0
                DataGridView1.Rows(ii).Cells("sum_mazaya").ToolTipText = ""

                ' When mohasebe_moavage is set and the shercat flag reads '1', stored values for
                ' this month replace the computed ones. The computed tax leaves deductions and the
                ' stored mablag_maliat takes its place there and in the cell. The insurance,
                ' pension and tax bases are overwritten, and a missing stored row gives 0.
                sanaad_moavage = objDbfunctions.FunQry_sys(" select adammohasebebimemaliyatmoavage  from shercat where adammohasebebimemaliyatmoavage='1' ", ClsFunction.DataType.DataTable)
                If mohasebe_moavage = True And sanaad_moavage.Rows.Count > 0 Then
                    sum_kosorat = sum_kosorat - Val(DataGridView1.Rows(ii).Cells("mablag_maliat").Value.ToString)
                    Dim dt_magdar As New DataTable
                    Dim magdar As Double = 0

                    dt_magdar = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where  noe_amalkar=N'mablag_maliat'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                    If dt_magdar.Rows.Count > 0 Then
                        magdar = Val(dt_magdar.Rows(0).Item(0).ToString)
                    End If
                    DataGridView1.Rows(ii).Cells("mablag_maliat").Value = magdar
                    sum_kosorat = sum_kosorat + magdar
                    magdar = 0
                    dt_magdar = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where  noe_amalkar=N'bime_mashmol'   and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt_magdar.Rows.Count > 0 Then
                        magdar = Val(dt_magdar.Rows(0).Item(0).ToString)
                    End If
                    DataGridView1.Rows(ii).Cells("bime_mashmol").Value = magdar

                    magdar = 0
                    dt_magdar = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where  noe_amalkar=N'bime_mashmol_baznashastagi'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)


                    If dt_magdar.Rows.Count > 0 Then
                        magdar = Val(dt_magdar.Rows(0).Item(0).ToString)
                    End If


                    DataGridView1.Rows(ii).Cells("bime_mashmol_baznashastagi").Value = magdar


                    magdar = 0
                    dt_magdar = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where  noe_amalkar=N'maliat_mashmol'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_estakhdam=" & Val(code_estakhdam) & "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)


                    If dt_magdar.Rows.Count > 0 Then
                        magdar = Val(dt_magdar.Rows(0).Item(0).ToString)
                    End If


                    DataGridView1.Rows(ii).Cells("maliat_mashmol").Value = magdar

                End If

                ' The totals are written as whole numbers. sum_tahodatt is the grid column name
                ' that sum_tahodat is written to.
                DataGridView1.Rows(ii).Cells("sum_kosorat").Value = Int(sum_kosorat)
                DataGridView1.Rows(ii).Cells("sum_kosorat").Tag = 0
                DataGridView1.Rows(ii).Cells("sum_kosorat").ToolTipText = ""
                DataGridView1.Rows(ii).Cells("sum_tahodatt").Value = Int(sum_tahodat)
                DataGridView1.Rows(ii).Cells("sum_tahodatt").Tag = 0
                DataGridView1.Rows(ii).Cells("sum_tahodatt").ToolTipText = ""
                Dim dt_rooz_tolie1 As New DataTable
                Dim Rond As Boolean
                ' Rounding of net pay is on only when shercat returns a row whose RondkardanHogog
                ' is true; no row means no rounding.
                dt_rooz_tolie1 = objDbfunctions.FunQry_sys("select RondkardanHogog from  shercat ", ClsFunction.DataType.DataTable)
                If dt_rooz_tolie1.Rows.Count > 0 Then
                    If dt_rooz_tolie1.Rows(0).Item(0) = True Then

                        Rond = True
                    Else
                        Rond = False
                    End If
                Else
                    Rond = False
                End If

                ' Rounding applies only to positive net pay and rounds to the nearest 1,000 with
                ' halves going up, writing the change into the round column. For example, 12,345
                ' gives 12,000 with round -345, and 12,700 gives 13,000 with round +300. Amounts
                ' of 1,000 or less become 1,000 when at least 500 (800 gives 1,000, round 200) and
                ' 0 below that (300 gives 0, round 300).
                If Rond = True And sum_mazaya - sum_kosorat > 0 Then

                    If (Int(sum_mazaya) - Int(sum_kosorat)) / 1000 > 1 Then

                        If (Int(sum_mazaya) - Int(sum_kosorat)) Mod 1000 >= 500 Then

                            DataGridView1.Rows(ii).Cells("sum_daryafti").Value = Int(sum_mazaya) - Int(sum_kosorat) - ((Int(sum_mazaya) - Int(sum_kosorat)) Mod 1000) + 1000
                            DataGridView1.Rows(ii).Cells("sum_daryafti").Tag = 0
                            DataGridView1.Rows(ii).Cells("sum_daryafti").ToolTipText = ""
                            DataGridView1.Rows(ii).Cells("round").Value = -((Int(sum_mazaya) - Int(sum_kosorat)) Mod 1000) + 1000

                            DataGridView1.Rows(ii).Cells("round").Tag = 0
                            DataGridView1.Rows(ii).Cells("round").ToolTipText = ""
                        Else

                            DataGridView1.Rows(ii).Cells("sum_daryafti").Value = Int(sum_mazaya) - Int(sum_kosorat) - ((Int(sum_mazaya) - Int(sum_kosorat)) Mod 1000)
                            DataGridView1.Rows(ii).Cells("round").Value = -((Int(sum_mazaya) - Int(sum_kosorat)) Mod 1000)
                            DataGridView1.Rows(ii).Cells("sum_daryafti").Tag = 0
                            DataGridView1.Rows(ii).Cells("round").Tag = 0
                            DataGridView1.Rows(ii).Cells("sum_daryafti").ToolTipText = ""
                            DataGridView1.Rows(ii).Cells("round").ToolTipText = ""
                        End If

                    Else

                        If Int(sum_mazaya) - Int(sum_kosorat) >= 500 Then

                            DataGridView1.Rows(ii).Cells("sum_daryafti").Value = 1000
                            DataGridView1.Rows(ii).Cells("round").Value = 1000 - (Int(sum_mazaya) - Int(sum_kosorat))
                            DataGridView1.Rows(ii).Cells("sum_daryafti").Tag = 0
                            DataGridView1.Rows(ii).Cells("round").Tag = 0
                            DataGridView1.Rows(ii).Cells("sum_daryafti").ToolTipText = ""
                            DataGridView1.Rows(ii).Cells("round").ToolTipText = ""
                        Else

                            DataGridView1.Rows(ii).Cells("sum_daryafti").Value = 0
                            DataGridView1.Rows(ii).Cells("round").Value = Int(sum_mazaya) - Int(sum_kosorat)
                            DataGridView1.Rows(ii).Cells("sum_daryafti").Tag = 0
                            DataGridView1.Rows(ii).Cells("round").Tag = 0
                            DataGridView1.Rows(ii).Cells("sum_daryafti").ToolTipText = 0
                            DataGridView1.Rows(ii).Cells("round").ToolTipText = Int(sum_mazaya) - Int(sum_kosorat)
                        End If

                    End If
                Else

                    ' Without rounding, or with net pay of 0 or less, the exact difference of the
                    ' truncated totals is written and round is 0.
                    DataGridView1.Rows(ii).Cells("sum_daryafti").Value = Int(sum_mazaya) - Int(sum_kosorat)
                    DataGridView1.Rows(ii).Cells("round").Value = 0
                    DataGridView1.Rows(ii).Cells("sum_daryafti").Tag = 0
                    DataGridView1.Rows(ii).Cells("round").Tag = 0
                    DataGridView1.Rows(ii).Cells("sum_daryafti").ToolTipText = ""
                    DataGridView1.Rows(ii).Cells("round").ToolTipText = 0
                End If

                ' Set after the branches so the Tag always holds the benefits and deductions
                ' figures and the ToolTip the benefits-minus-deductions text, whichever branch
                ' ran.
                DataGridView1.Rows(ii).Cells("sum_daryafti").Tag = " + " & sum_mazaya.ToString & "-" & sum_kosorat.ToString
                DataGridView1.Rows(ii).Cells("sum_daryafti").ToolTipText = " + جمع مزایا منهای جمع کسورات"

                DataGridView1.Rows(ii).Cells("maliayat_azafekari").Value = maliayat_azafekari
                DataGridView1.Rows(ii).Cells("maliayat_azafekari").Tag = 0
                DataGridView1.Rows(ii).Cells("maliayat_azafekari").ToolTipText = ""


                ' khalese_pardakhti uses the truncated totals before any rounding, so it can
                ' differ from the sum_daryafti cell by the round amount.
                khalese_pardakhti = Int(sum_mazaya) - Int(sum_kosorat)
                DataGridView1.Rows(ii).Cells("bime_masmolAsli").Value = bime_masmolAsli
                ' sabt runs only after every cell of the row is final, so whatever it reads from
                ' the grid reflects the finished row.
                sabt()
                ' Each condition collected in dt_abartat_sharti is checked through
                ' objtest_abarat_sharti.test. The labels of those that return False are joined
                ' with " _ " into test_koli_abartat_sharti; two failures labelled A and B give "A
                ' _ B". It is cleared for every row, so after the loop it describes only the last
                ' row.
                test_koli_abartat_sharti = ""
                If dt_abartat_sharti.Rows.Count > 0 Then
                    For jj = 0 To dt_abartat_sharti.Rows.Count - 1

                        If objtest_abarat_sharti.test(Trim(dt_abartat_sharti.Rows(jj).Item(0).ToString), "", 0, False) = False Then
                            If test_koli_abartat_sharti = "" Then
                                test_koli_abartat_sharti = Trim(dt_abartat_sharti.Rows(jj).Item(1).ToString)
                            Else
                                test_koli_abartat_sharti = test_koli_abartat_sharti & " _ " & Trim(dt_abartat_sharti.Rows(jj).Item(1).ToString)

                            End If
                        End If
                    Next
                End If
            Next
        Else

            ' Report mode needs at least three rows, the last being the total row filled at the
            ' end, and at least three columns.
            If DataGridView1.Rows.Count > 2 And DataGridView1.ColumnCount > 2 Then
                ' mabalg and mabalg1 hold, by grid row index, the positive and negative
                ' sum_moavage figures so that total columns further right in the same row can add
                ' them. They cover row indexes 0 to 1000.
                Dim mabalg(1000) As Double
                Dim mabalg1(1000) As Double
                mabalg(0) = 0
                mabalg1(0) = 0
                ' Columns are handled left to right, all rows of one column before the next.
                ' Values stashed by a column (the bonus Tags, the mabalg arrays, the sum_mazaya
                ' and sum_kosorat cells) therefore reach only columns to its right.
                For jj = 2 To DataGridView1.Columns.Count - 1
                    Dim sum_col_sotoon As Double = 0
                    ' Rows 1 to Count-2 are employees; row 0 is skipped and the last row receives
                    ' the column total.
                    For ii = 1 To DataGridView1.Rows.Count - 2


                        ' Column 'عیدی و پاداش' when NoeMali is not 3. If the report form is open
                        ' with CheckBox8 checked and a registered bonus exists (sabt = '1'), the
                        ' cell gets the bonus amount. The bonus tax is stashed in cell 0's Tag and
                        ' the amount in cell 1's Tag, and the stored-value lookup is skipped by
                        ' jumping to th_eydi. With the report form closed, the cell is set to 0
                        ' and the normal lookup still runs.
                        If Trim(DataGridView1.Columns(jj).HeaderText) = "عیدی و پاداش" And set_narmafzar.NoeMali <> 3 Then



                            If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
                                If G_Frm_M_gozaresh_Hogog01a.CheckBox8.Checked = True Then

                                    Dim dt_eydi As New DataTable
                                    dt_eydi = objDbfunctions.FunQry("select Maliayat,Mablag from p_M_Mohasebe_Eydi  where code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'  and Id In (select Id from p_M_Mohasebe_EydiSarbarg where  code_estakhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and sal_jari='" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1 & "' and sabt ='1')", ClsFunction.DataType.DataTable)
                                    If dt_eydi.Rows.Count > 0 Then
                                        DataGridView1.Rows(ii).Cells(jj).Value = Val(dt_eydi.Rows(0).Item(1).ToString)
                                        DataGridView1.Rows(ii).Cells(0).Tag = Val(dt_eydi.Rows(0).Item(0).ToString)
                                        DataGridView1.Rows(ii).Cells(1).Tag = Val(dt_eydi.Rows(0).Item(1).ToString)
                                        sum_col_sotoon = sum_col_sotoon + Val(dt_eydi.Rows(0).Item(1).ToString)
                                        GoTo th_eydi
                                    End If
                                End If
                            Else
                                DataGridView1.Rows(ii).Cells(jj).Value = 0
                            End If
                        End If
                        ' For the mission, total-benefits and net-pay columns, mablag_mamuriat is
                        ' the sum of HazineSafar, MabBaBeytote and MabBedonBeytote from
                        ' p_M_Mamoriyat for the employee, sal and mah. It is read only while the
                        ' report form is open and is 0 otherwise.
                        Dim mablag_mamuriat As Double = 0
                        If Trim(DataGridView1.Columns(jj).HeaderText) = "حق ماموریت" Or Trim(DataGridView1.Columns(jj).HeaderText) = "جمع مزایا" Or Trim(DataGridView1.Columns(jj).HeaderText) = "خالص پرداختی" Then
                            If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
                                Dim dt_mamuriat As New DataTable
                                dt_mamuriat = objDbfunctions.FunQry("select sum(HazineSafar+MabBaBeytote+MabBedonBeytote)  from p_M_Mamoriyat where code_p='" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & " '     and  sal_jari='" & Val(sal) & " ' and   mah_jari='" & Val(mah) & " '  ", ClsFunction.DataType.DataTable)
                                If dt_mamuriat.Rows.Count > 0 Then
                                    If Trim(DataGridView1.Columns(jj).HeaderText) = "حق ماموریت" Then

                                        DataGridView1.Rows(ii).Cells(jj).Value = Val(dt_mamuriat.Rows(0).Item(0).ToString)
                                    End If
                                    mablag_mamuriat = Val(dt_mamuriat.Rows(0).Item(0).ToString)
                                Else
                                    mablag_mamuriat = 0
                                End If

                            Else
                                mablag_mamuriat = 0
                            End If

                        End If
                        Dim dt_col2 As DataTable
                        ' With C2 at index 3, the two sum_moavage columns show the 'خالص پرداختی'
                        ' sum from p_M_Mohasebe_Moavage_showFu for the report form's employment
                        ' code, year and month. Every other column reads its stored amount from
                        ' p_M_Mohasebe_Hogog by header text, code_p, sal and mah, with noe_amalkar
                        ' starting with the column name's first letter.
                        If (Trim(DataGridView1.Columns(jj).Name.ToString) = "sum_moavage" Or Trim(DataGridView1.Columns(jj).Name.ToString) = "sum_moavage_k") And G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 3 Then

                            dt_col2 = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_Moavage_showFu('" & set_data.code_da & "','" & set_data.code_dy & "' ," & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "," & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " ," & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & " ) where  name_amalkar=N'خالص پرداختی'  and code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        Else
                            dt_col2 = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where  noe_amalkar <>N'bime_masmolAsli'  and name_amalkar=N'" & Trim(DataGridView1.Columns(jj).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(ii).Cells(0).Value.ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and noe<>'0' and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(jj).Name.ToString), 1, 1) & "%'", ClsFunction.DataType.DataTable)

                        End If
                        If dt_col2.Rows.Count > 0 Then
                            ' A non-negative figure goes into sum_moavage and mabalg, and a
                            ' negative one, as its absolute value, into sum_moavage_k and mabalg1.
                            ' The other of the two columns matches none of these branches, so its
                            ' cell is not written here.
                            If Trim(DataGridView1.Columns(jj).Name.ToString) = "sum_moavage" And G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 3 And Val(dt_col2.Rows(0).Item(0).ToString) >= 0 Then

                                DataGridView1.Rows(ii).Cells(jj).Value = Math.Abs(Val(dt_col2.Rows(0).Item(0).ToString))
                                mabalg(ii) = Math.Abs(Val(dt_col2.Rows(0).Item(0).ToString))
                                sum_col_sotoon = sum_col_sotoon + Val(dt_col2.Rows(0).Item(0).ToString)

                            ElseIf Trim(DataGridView1.Columns(jj).Name.ToString) = "sum_moavage_k" And G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 3 And Val(dt_col2.Rows(0).Item(0).ToString) < 0 Then

                                DataGridView1.Rows(ii).Cells(jj).Value = Math.Abs(Val(dt_col2.Rows(0).Item(0).ToString))
                                mabalg1(ii) = Math.Abs((Val(dt_col2.Rows(0).Item(0).ToString)))

                                sum_col_sotoon = sum_col_sotoon + Val(dt_col2.Rows(0).Item(0).ToString)

                            ElseIf Trim(DataGridView1.Columns(jj).HeaderText) = "حق ماموریت" Then

                                ' The mission column shows the stored amount plus the
                                ' p_M_Mamoriyat amount, and both go into the column sum.
                                DataGridView1.Rows(ii).Cells(jj).Value = Val(dt_col2.Rows(0).Item(0).ToString) + mablag_mamuriat
                                sum_col_sotoon = sum_col_sotoon + Val(dt_col2.Rows(0).Item(0).ToString) + mablag_mamuriat
                            ElseIf Trim(DataGridView1.Columns(jj).Name.ToString) <> "sum_moavage" And Trim(DataGridView1.Columns(jj).Name.ToString) <> "sum_moavage_k" And Trim(DataGridView1.Columns(jj).HeaderText) <> "حق ماموریت" Then

                                ' Other columns show the stored value. The net-pay column is kept
                                ' out of the column sum here because its value is recalculated,
                                ' and added to the sum, in its own step below.
                                DataGridView1.Rows(ii).Cells(jj).Value = Val(dt_col2.Rows(0).Item(0).ToString)

                                If Trim(DataGridView1.Columns(jj).HeaderText) <> "خالص پرداختی" And Trim(DataGridView1.Columns(jj).Name.ToString) <> "sum_moavage" And Trim(DataGridView1.Columns(jj).Name.ToString) <> "sum_moavage_k" And Trim(DataGridView1.Columns(jj).HeaderText) <> "حق ماموریت" Then

                                    sum_col_sotoon = sum_col_sotoon + Val(dt_col2.Rows(0).Item(0).ToString)
                                End If

                            End If

                        Else
                            ' With no stored row, the mission column still shows the p_M_Mamoriyat
                            ' amount when it is non-zero; every other column shows 0.
                            If Trim(DataGridView1.Columns(jj).HeaderText) = "حق ماموریت" And mablag_mamuriat <> 0 Then

                                DataGridView1.Rows(ii).Cells(jj).Value = mablag_mamuriat
                                sum_col_sotoon = sum_col_sotoon + mablag_mamuriat
                                mablag_mamuriat = 0
                            Else

                                DataGridView1.Rows(ii).Cells(jj).Value = 0

                            End If

                        End If
th_eydi:

                        ' With CheckBx3 unchecked, the mission column is zeroed and its running
                        ' sum reset on every row, so its total is 0 and the column is hidden at
                        ' the end.
                        If Trim(DataGridView1.Columns(jj).HeaderText) = "حق ماموریت" And G_Frm_M_gozaresh_Hogog01a.CheckBx3.Checked = False Then

                            DataGridView1.Rows(ii).Cells(jj).Value = 0
                            sum_col_sotoon = 0
                            mablag_mamuriat = 0
                        End If
                        ' The Tags default to 0 so the Val(...Tag.ToString) calls below never meet
                        ' Nothing on rows with no stashed bonus.
                        If DataGridView1.Rows(ii).Cells(1).Tag = Nothing Then

                            DataGridView1.Rows(ii).Cells(1).Tag = 0
                        End If
                        If DataGridView1.Rows(ii).Cells(0).Tag = Nothing Then

                            DataGridView1.Rows(ii).Cells(0).Tag = 0
                        End If

                        ' Total benefits add the stashed bonus amount from cell 1's Tag and the
                        ' positive mabalg figure. The mission amount is added to the cell only
                        ' when CheckBx3 is checked, and never to the column sum.
                        If Trim(DataGridView1.Columns(jj).HeaderText) = "جمع مزایا" Then
                            If G_Frm_M_gozaresh_Hogog01a.CheckBx3.Checked = False Then
                                DataGridView1.Rows(ii).Cells(jj).Value = Val(DataGridView1.Rows(ii).Cells(jj).Value) + Val(DataGridView1.Rows(ii).Cells(1).Tag.ToString) + mabalg(ii)
                            Else
                                DataGridView1.Rows(ii).Cells(jj).Value = Val(DataGridView1.Rows(ii).Cells(jj).Value) + Val(DataGridView1.Rows(ii).Cells(1).Tag.ToString) + mabalg(ii) + mablag_mamuriat
                            End If
                            sum_col_sotoon = sum_col_sotoon + (Val(DataGridView1.Rows(ii).Cells(1).Tag.ToString)) + mabalg(ii)

                        End If
                        ' The tax column adds the stashed bonus tax from cell 0's Tag, both to the
                        ' cell and to the column sum.
                        If Trim(DataGridView1.Columns(jj).HeaderText) = "مالیات" Then
                            DataGridView1.Rows(ii).Cells(jj).Value = Val(DataGridView1.Rows(ii).Cells(jj).Value) + Val(DataGridView1.Rows(ii).Cells(0).Tag.ToString)
                            sum_col_sotoon = sum_col_sotoon + Val(DataGridView1.Rows(ii).Cells(0).Tag.ToString)

                        End If
                        ' Total deductions add the stashed bonus tax and the negative mabalg1
                        ' figure, both to the cell and to the column sum.
                        If Trim(DataGridView1.Columns(jj).HeaderText) = "جمع کسورات" Then
                            DataGridView1.Rows(ii).Cells(jj).Value = Val(DataGridView1.Rows(ii).Cells(jj).Value) + Val(DataGridView1.Rows(ii).Cells(0).Tag.ToString) + mabalg1(ii)
                            sum_col_sotoon = sum_col_sotoon + Val(DataGridView1.Rows(ii).Cells(0).Tag.ToString) + mabalg1(ii)
                        End If

                        ' Net pay is recalculated from this row's sum_mazaya and sum_kosorat
                        ' cells, which must already have been filled by columns to the left. The
                        ' same rounding rule applies but without the positive check. For example,
                        ' 2,600 gives 3,000 and -1,200 gives 0 when rounding is on.
                        If Trim(DataGridView1.Columns(jj).HeaderText) = "خالص پرداختی" Then
                            sum_mazaya = Val(DataGridView1.Rows(ii).Cells("sum_mazaya").Value.ToString)
                            sum_kosorat = Val(DataGridView1.Rows(ii).Cells("sum_kosorat").Value.ToString)


                            Dim dt_rooz_tolie1 As New DataTable
                            Dim Rond As Boolean
                            dt_rooz_tolie1 = objDbfunctions.FunQry_sys("select RondkardanHogog from  shercat ", ClsFunction.DataType.DataTable)
                            If dt_rooz_tolie1.Rows.Count > 0 Then
                                If dt_rooz_tolie1.Rows(0).Item(0) = True Then

                                    Rond = True
                                Else
                                    Rond = False
                                End If
                            Else
                                Rond = False
                            End If

                            If Rond = True Then
                                If (Int(sum_mazaya) - Int(sum_kosorat)) / 1000 > 1 Then

                                    If (Int(sum_mazaya) - Int(sum_kosorat)) Mod 1000 >= 500 Then

                                        DataGridView1.Rows(ii).Cells("sum_daryafti").Value = Int(sum_mazaya) - Int(sum_kosorat) - ((Int(sum_mazaya) - Int(sum_kosorat)) Mod 1000) + 1000
                                    Else

                                        DataGridView1.Rows(ii).Cells("sum_daryafti").Value = Int(sum_mazaya) - Int(sum_kosorat) - ((Int(sum_mazaya) - Int(sum_kosorat)) Mod 1000)
                                    End If

                                Else

                                    If Int(sum_mazaya) - Int(sum_kosorat) >= 500 Then

                                        DataGridView1.Rows(ii).Cells("sum_daryafti").Value = 1000
                                    Else

                                        DataGridView1.Rows(ii).Cells("sum_daryafti").Value = 0
                                    End If

                                End If
                            Else

                                DataGridView1.Rows(ii).Cells("sum_daryafti").Value = Int(sum_mazaya - sum_kosorat)
                            End If

                            sum_col_sotoon = sum_col_sotoon + Val(DataGridView1.Rows(ii).Cells("sum_daryafti").Value.ToString)
                        End If

                    Next


                    ' The last row gets the column sum built over rows 1 to Count-2.
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(jj).Value = sum_col_sotoon
                    ' Hides any column whose total is 0, except sum_daryafti, and always hides
                    ' mogarrymahaval_gabl and maliat_mashmol_asli whatever their totals.
                    If (sum_col_sotoon = 0 And Trim(DataGridView1.Columns(jj).Name) <> "sum_daryafti") Or Trim(DataGridView1.Columns(jj).Name) = "mogarrymahaval_gabl" Or Trim(DataGridView1.Columns(jj).Name) = "maliat_mashmol_asli" Then
                        DataGridView1.Columns(jj).Visible = False
                    End If
                Next

                ' CurrentRow can be Nothing when no row is current; the exception is swallowed,
                ' which also skips colouring the total row.
                Try
                    DataGridView1.CurrentRow.Selected = False
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = SystemColors.InactiveCaptionText
                Catch ex As Exception

                End Try
            End If
        End If
        ' With the form shown and NoeMali 3, the 'حقوق پایه' header is renamed 'پایه سنوات' after
        ' all lookups by header text in this call are done.
        Try
            If Me.Visible = True Then
                For jj = 2 To DataGridView1.Columns.Count - 1
                    If DataGridView1.Columns(jj).HeaderText = "حقوق پایه" And set_narmafzar.NoeMali = 3 Then
                        DataGridView1.Columns(jj).HeaderText = "پایه سنوات"
                    End If
                Next
            End If
        Catch ex As Exception
        End Try


        همهپرسنلفرمت2ToolStripMenuItem.Visible = False
        ' The second-format menu item is shown only when C2 is at index 3, the same selection that
        ' switches the sum_moavage columns to the table-function source.
        If G_Frm_M_gozaresh_Hogog01a.C2.SelectedIndex = 3 Then همهپرسنلفرمت2ToolStripMenuItem.Visible = True
    End Sub


End Class
