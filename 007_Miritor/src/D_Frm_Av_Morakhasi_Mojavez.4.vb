' Checks and displays leave balances for the leave request being edited on this form.
' mande_gabel_estefade_mahane walks the months from the fiscal year's first month (or a later hire
' month) up to the month of the request's last date. For each month it builds a row, in minutes,
' of the cap, the carry limit, leave already taken and what remains, then deducts this request; it
' returns False when the summed remainder is negative. mande chooses the annual or monthly balance
' routine from the leave type's measure, adds any opening balance and writes the result as days,
' hours and minutes. Both read shared form state (code_morakhasi, code_estekhdam_girande,
' TextBox6, the date boxes), which must be set before they run.
Imports Fensaro
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient


Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

#Region "f"

    Private Function mande_gabel_estefade_mahane() As Boolean


        Dim mahane_end_dore, MahaneBEnd_dore As Integer
        ' Each row of mahane_mande is one month, in minutes. Column 0 is the month's cap, 1 the
        ' carry limit, 2 the leave taken by this person's other requests, and 3 the remainder
        ' after this request.
        Dim mahane_mande(,), mahane_gerofte As Double

        Dim mahe_start_mojavez As Integer
        ' This picks the month of the earlier of date_start and in_date. It relies on fixed-width
        ' dates with the month at positions 6-7, so text order matches date order. If both dates
        ' are empty, this stays 0 and every month takes the uncapped branch
        ' below.
        If Trim(date_start.Text) <= Trim(in_date.Text) And date_start.Text <> "" And in_date.Text <> "" Then
            mahe_start_mojavez = Val(Mid(Trim(date_start.Text), 6, 2))

        Else
            If Trim(date_start.Text) > Trim(in_date.Text) And date_start.Text <> "" And in_date.Text <> "" Then
                mahe_start_mojavez = Val(Mid(Trim(in_date.Text), 6, 2))
            Else
                If date_start.Text <> "" And in_date.Text = "" Then
                    mahe_start_mojavez = Val(Mid(Trim(date_start.Text), 6, 2))
                Else
                    If date_start.Text = "" And in_date.Text <> "" Then
                        mahe_start_mojavez = Val(Mid(Trim(in_date.Text), 6, 2))
                    End If
                End If
            End If
        End If



        ' Column 0 is the first month of the fiscal year id_salmali and column 2 its year. Despite
        ' its name, mahane_end_dore becomes the loop's first month, and MahaneBEnd_dore is the
        ' year used for every month bound. With no row, both stay 0.
        dt = objDbfunctions.FunQry("SELECT substring(shoro,6,2) as avale_sal,substring(payan,6,2) as akhare_sal,substring(shoro,1,4) as sal from p_sal_mali where code='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            mahane_end_dore = Val(dt.Rows(0)(0).ToString())
            MahaneBEnd_dore = Val(dt.Rows(0)(2).ToString())
        End If

        dt = objDbfunctions.FunQry("SELECT DISTINCT date_estakhdam  FROM p_Ev_Ahkam_Moshakhasat WHERE sh_hokm = N'" & Replace(sh_hokm, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' Only the first distinct hire date is used. It moves the first month forward only
            ' within the same year. For example, fiscal start month 01, year 1402 and hire date
            ' 1402/05/10 make the loop begin at month 5.
            If mahane_end_dore < Val(Mid(Trim(dt.Rows(0)(0).ToString()), 6, 2)) And MahaneBEnd_dore = Val(Mid(Trim(dt.Rows(0)(0).ToString()), 1, 4)) Then
                mahane_end_dore = Val(Mid(Trim(dt.Rows(0)(0).ToString()), 6, 2))
            End If
        End If
        Dim mahane_start_dore, MahaneBStart_dore As Integer
        ' The loop's last month is the month of the later of date_end and in_date, by text order.
        ' It becomes 12 when that date lies past the end of month 12 of the fiscal year. An empty
        ' in_date always loses, since any text is >= "".
        If Trim(date_end.Text) >= Trim(in_date.Text) Then
            If Trim(date_end.Text) <= date_rooz(MahaneBEnd_dore.ToString(), "12", "") Then
                mahane_start_dore = Val(Mid(Trim(date_end.Text), 6, 2))
            Else
                mahane_start_dore = 12
            End If
        Else
            If Trim(in_date.Text) <= date_rooz(MahaneBEnd_dore.ToString(), "12", "") Then
                mahane_start_dore = Val(Mid(Trim(in_date.Text), 6, 2))
            Else
                mahane_start_dore = 12
            End If
        End If

        ' There is one row per month, both ends included. For example, months 3 to 7 give an upper
        ' bound of 4, which is five rows.
        ReDim mahane_mande(mahane_start_dore - mahane_end_dore, 3)

        Dim counter As Integer = 0
        For i_mah As Integer = mahane_end_dore To mahane_start_dore


            ' The procedure returns all rows for the year and month. The row filter then narrows
            ' them to this employee and leave type.
            dt = objDbfunctions.Exec_SP(2, "morakhasie_motabar", "@sal_rooz", MahaneBEnd_dore, "@mah_rooz", i_mah, "", 0, "", "")
            dt.DefaultView.RowFilter = " code_estekhdam='" & code_estekhdam_girande & "' and code_morakhasi='" & code_morakhasi & "' "
            Try
                ' The names hh, mm and dd don't follow the columns. What reaches convert_to_Min is
                ' days, hours, minutes in that order, the same order the rest of this file passes.
                Dim hh, mm, dd As Integer
                hh = Val(dt.DefaultView(0)("sagfe_m_rooz").ToString())
                mm = Val(dt.DefaultView(0)("sagfe_m_saat").ToString())
                dd = Val(dt.DefaultView(0)("sagfe_m_dagige").ToString())


                mahane_mande(counter, 0) = convert_to_Min(hh, mm, dd)

                dd = Val(dt.DefaultView(0)("zakhire_m_rooz").ToString())
                mm = Val(dt.DefaultView(0)("zakhire_m_saat").ToString())
                hh = Val(dt.DefaultView(0)("zakhire_m_dagige").ToString())

                mahane_mande(counter, 1) = convert_to_Min(dd, mm, hh)
            Catch ex As Exception
                Continue For
            End Try

            Dim mah_gozashte_ender_shoro_mojavez, mah_gozashte_ender_payoone_mojavez As String
            mah_gozashte_ender_payoone_mojavez = Trim(date_rooz(MahaneBEnd_dore.ToString(), i_mah.ToString(), "1")) 'in get start in mah sanavies
            mah_gozashte_ender_shoro_mojavez = Trim(date_rooz(MahaneBEnd_dore.ToString(), i_mah.ToString(), "")) 'in get end in mah 
            ' Four branches collect this person's other leave of the same type that touches month
            ' i_mah, leaving out the record in TextBox5. Column 4 tags each case. True means the
            ' leave lies wholly in the month, or it is hourly leave dated in it. False0--...>
            ' means the leave starts here and runs past the month. False<...> means it covers the
            ' whole month. False<...---0 means it began earlier and ends here. False rows clip
            ' their dates to the month and put the holiday count in column 0. UNION ALL keeps
            ' duplicate rows, so two records that produce identical columns each count.
            dt = objDbfunctions.FunQry("select  " _
                                                       & "case when (start_date BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' AND '" & mah_gozashte_ender_shoro_mojavez _
                                                       & "') then  jam_rooz -  (SELECT  COUNT(*) AS tatilat " _
                                                       & " FROM  p_tagvim_rooz " _
                                                       & "WHERE salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' " _
                                                       & "AND (date_rooz BETWEEN start_date AND end_date) AND    name_tatili <> N'هیچکدام')" _
                                                       & " else '-100' end AS rooz_rafte," _
                                                       & "case when ( in_date BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' AND '" _
                                                       & mah_gozashte_ender_shoro_mojavez & "') then sub_to_min else '0' end as sub_to_min, start_date, end_date, " _
                                                       & "'True' AS dar_yek_mah " _
                                                       & "  FROM    dbo.p_morakhasi_mojavez_show mojavez " _
                                                       & "where (code_p = N'" & Replace(Trim(TextBox6.Text), "'", "''") & "') and (shomare <> '" & Val(TextBox5.Text) & "') " _
                                                       & " and (code_morakhasi = '" & code_morakhasi & "') " _
                                                       & "and (((start_date BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' and '" & mah_gozashte_ender_shoro_mojavez & "' ) " _
                                                       & "and (end_date BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' and '" & mah_gozashte_ender_shoro_mojavez & "' )) " _
                                                       & "or in_date BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' and '" & mah_gozashte_ender_shoro_mojavez & "' ) " _
                                                       & "UNION ALL " _
                                                       & " SELECT  " _
                                                       & " (SELECT  COUNT(*) AS tatilat FROM p_tagvim_rooz WHERE  salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' " _
                                                       & "AND (date_rooz BETWEEN start_date AND '" & mah_gozashte_ender_shoro_mojavez & "') AND name_tatili <> N'هیچکدام') AS rooz_rafte," _
                                                       & "'0' as sub_to_min,start_date, '" & mah_gozashte_ender_shoro_mojavez & "' as end_date, " _
                                                       & "'False0--...>' AS dar_yek_mah " _
                                                       & "  FROM    dbo.p_morakhasi_mojavez_show mojavez " _
                                                       & "where (code_p = N'" & Replace(Trim(TextBox6.Text), "'", "''") & "') and (shomare <> '" & Val(TextBox5.Text) & "') " _
                                                       & " and (code_morakhasi = '" & code_morakhasi & "') " _
                                                       & "and (start_date BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' and '" & mah_gozashte_ender_shoro_mojavez & "' ) " _
                                                       & "and (end_date>'" & mah_gozashte_ender_shoro_mojavez & "') " _
                                                       & " UNION ALL " _
                                                       & " SELECT  " _
                                                       & " (SELECT  COUNT(*) AS tatilat FROM p_tagvim_rooz WHERE  salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' " _
                                                       & "AND (date_rooz BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' AND '" & mah_gozashte_ender_shoro_mojavez & "') AND name_tatili <> N'هیچکدام') AS rooz_rafte," _
                                                       & "'0' as sub_to_min, '" & mah_gozashte_ender_payoone_mojavez & "' as start_date, '" & mah_gozashte_ender_shoro_mojavez & "' as end_date, " _
                                                       & "'False<...>' AS dar_yek_mah " _
                                                       & "  FROM    dbo.p_morakhasi_mojavez_show mojavez " _
                                                       & "where (code_p = N'" & Replace(Trim(TextBox6.Text), "'", "''") & "') and (shomare <> '" & Val(TextBox5.Text) & "') " _
                                                       & "and (code_morakhasi = '" & code_morakhasi & "') " _
                                                       & "and (start_date <'" & mah_gozashte_ender_payoone_mojavez & "') " _
                                                       & "and (end_date>'" & mah_gozashte_ender_shoro_mojavez & "') " _
                                                       & " UNION ALL " _
                                                       & " SELECT  " _
                                                       & "(SELECT   COUNT(*) AS tatilat FROM p_tagvim_rooz WHERE  salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' " _
                                                       & "AND (date_rooz BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' AND end_date) AND name_tatili <> N'هیچکدام') AS rooz_rafte," _
                                                       & "'0' as sub_to_min, '" & mah_gozashte_ender_payoone_mojavez & "' as start_date,end_date, " _
                                                       & "'False<...---0' AS dar_yek_mah " _
                                                       & "  FROM    dbo.p_morakhasi_mojavez_show mojavez " _
                                                       & "where (code_p = N'" & Replace(Trim(TextBox6.Text), "'", "''") & "') and (shomare <> '" & Val(TextBox5.Text) & "') " _
                                                       & "and (code_morakhasi = '" & code_morakhasi & "') " _
                                                       & "and (end_date BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' and '" & mah_gozashte_ender_shoro_mojavez & "' ) " _
                                                       & "and (start_date<'" & mah_gozashte_ender_payoone_mojavez & "') ", ClsFunction.DataType.DataTable)


            If dt.Rows.Count > 0 Then
                Dim Type_find As String
                For i As Integer = 0 To dt.Rows.Count - 1

                    Type_find = Trim(dt.Rows(i)(4).ToString())
                    If Type_find = "True" Then
                        ' "-100" marks a True row whose start_date lies outside the month, so it
                        ' was matched only by in_date. Only its sub_to_min minutes count here.
                        If Trim(dt.Rows(i)(0).ToString()) = "-100" Then
                            mahane_mande(counter, 2) += Val(dt.Rows(i)(1).ToString())
                        Else
                            ' Otherwise jam_rooz less the holidays inside the leave counts as
                            ' days, and sub_to_min is added as minutes.
                            mahane_mande(counter, 2) += convert_to_Min(Val(dt.Rows(i)(0).ToString()), 0, Val(dt.Rows(i)(1).ToString()))
                        End If
                    ElseIf Type_find = "False<...---0" OrElse Type_find = "False0--...>" OrElse Type_find = "False<...>" Then
                        ' Clipped spans count inclusive days minus column 0's holidays. For
                        ' example, if ShamsiDateSub gives 6 for 1402/03/25 to 1402/03/31 and one
                        ' holiday falls in it, 6+1-1 = 6 days are converted.
                        mahane_mande(counter, 2) += convert_to_Min(ShamsiDateSub(Trim(dt.Rows(i)(3).ToString()), Trim(dt.Rows(i)(2).ToString())) + 1 - Val(dt.Rows(i)(0).ToString()), 0, 0)

                    End If
                Next
            End If

            ' Months from the request's first month onward keep their full remainder. Earlier
            ' months carry at most column 1. For example, a cap of 2880 with 600 taken leaves
            ' 2280, which is cut to a carry limit of 1440.
            If i_mah >= mahe_start_mojavez Then
                mahane_mande(counter, 3) = mahane_mande(counter, 0) - mahane_mande(counter, 2)
            Else
                If mahane_mande(counter, 0) - mahane_mande(counter, 2) > mahane_mande(counter, 1) Then
                    mahane_mande(counter, 3) = mahane_mande(counter, 1)
                Else
                    mahane_mande(counter, 3) = mahane_mande(counter, 0) - mahane_mande(counter, 2)
                End If
            End If

            ' The hourly part of this request (jam_hh, jam_mm) comes off the month of in_date.
            ' Only the month number is compared, not the year.
            If Val(Mid(Trim(in_date.Text), 6, 2)) = i_mah Then
                mahane_mande(counter, 3) = mahane_mande(counter, 3) - convert_to_Min(0, Val(jam_hh.Text), Val(jam_mm.Text))
            End If


            ' When the daily leave starts and ends in this month, the whole modat is deducted in
            ' days. Otherwise its days are split across months below.
            If Val(Mid(Trim(date_start.Text), 6, 2)) = Val(Mid(Trim(date_end.Text), 6, 2)) And Val(Mid(Trim(date_end.Text), 6, 2)) = i_mah Then
                mahane_mande(counter, 3) = mahane_mande(counter, 3) - convert_to_Min(Val(modat.Text), 0, 0)
            Else
                Dim dt_tatilat As New DataTable

                ' In the start month, the request counts from date_start to the month's last day,
                ' less holidays.
                If Val(Mid(Trim(date_start.Text), 6, 2)) = i_mah Then

                    ' Calendar days for this fiscal year and employee whose name_tatili differs
                    ' from the fixed label in the query count as holidays.
                    dt_tatilat = objDbfunctions.FunQry(" SELECT  COUNT(*) AS tatilat FROM p_tagvim_rooz " _
                                     & "WHERE  salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' " _
                                     & "AND (date_rooz BETWEEN '" & Replace(Trim(date_start.Text), "'", "''") & "' AND '" & mah_gozashte_ender_shoro_mojavez & "') AND name_tatili <> N'هیچکدام'", ClsFunction.DataType.DataTable)

                    mahane_mande(counter, 3) = mahane_mande(counter, 3) - convert_to_Min(ShamsiDateSub(mah_gozashte_ender_shoro_mojavez, Trim(date_start.Text)) + 1 - Val(dt_tatilat.Rows(0)(0).ToString()), 0, 0)

                ElseIf Val(Mid(Trim(date_end.Text), 6, 2)) = i_mah Then
                    dt_tatilat = objDbfunctions.FunQry(" SELECT  COUNT(*) AS tatilat FROM p_tagvim_rooz " _
                                   & "WHERE  salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' " _
                                   & "AND (date_rooz BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' AND '" & Replace(Trim(date_end.Text), "'", "''") & "') AND name_tatili <> N'هیچکدام'", ClsFunction.DataType.DataTable)

                    mahane_mande(counter, 3) = mahane_mande(counter, 3) - convert_to_Min(ShamsiDateSub(Trim(date_end.Text), mah_gozashte_ender_payoone_mojavez) + 1 - Val(dt_tatilat.Rows(0)(0).ToString()), 0, 0)

                ElseIf Val(Mid(Trim(date_end.Text), 6, 2)) > i_mah And Val(Mid(Trim(date_start.Text), 6, 2)) < i_mah Then

                    dt_tatilat = objDbfunctions.FunQry(" SELECT  COUNT(*) AS tatilat FROM p_tagvim_rooz " _
                                   & "WHERE  salmali = '" & id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' " _
                                   & "AND (date_rooz BETWEEN '" & mah_gozashte_ender_payoone_mojavez & "' AND '" & mah_gozashte_ender_shoro_mojavez & "') AND name_tatili <> N'هیچکدام'", ClsFunction.DataType.DataTable)
                    mahane_mande(counter, 3) = mahane_mande(counter, 3) - convert_to_Min(ShamsiDateSub(mah_gozashte_ender_shoro_mojavez, mah_gozashte_ender_payoone_mojavez) + 1 - Val(dt_tatilat.Rows(0)(0).ToString()), 0, 0)


                End If
            End If

            ' Only the total is tested, so a surplus left in one month can cover a shortfall in
            ' another.
            mahane_gerofte += mahane_mande(counter, 3)
            counter += 1
        Next

        If mahane_gerofte < 0 Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Shows the remaining balance for the chosen employee, leave type and fiscal year in
    ''' mande_rooz, mande_saat and mande_dagige. It blanks all three when any key is 0 or TextBoxX5
    ''' is empty.
    ''' </summary>
    Private Sub mande()
        If code_estekhdam_girande = 0 Or code_morakhasi = 0 Or salmali = 0 Or TextBoxX5.Text = "" Then
            mande_rooz.Text = ""
            mande_saat.Text = ""
            mande_dagige.Text = ""
        Else


            Dim dtM As New DataTable
            ' megyas is the leave type's measure. The code reads Rows(0) directly, so a row is
            ' expected for every code_morakhasi.
            dtM = objDbfunctions.FunQry("select megyas from p_av_moarefi_morakhasi where code_morakhasi='" & code_morakhasi & "' ", ClsFunction.DataType.DataTable)
            Dim mande_min As Integer

            ' Only this fixed label sends the balance to mande_salane. Any other measure uses
            ' mande_mahane, which also takes sh_hokm.
            If Trim(dtM.Rows(0)(0).ToString()) = "سالانه" Then
                mande_min = mande_salane(salmali, code_estekhdam_girande, code_morakhasi, Trim(TextBox6.Text))
            Else
                mande_min = mande_mahane(salmali, code_estekhdam_girande, code_morakhasi, Trim(TextBox6.Text), sh_hokm)
            End If


            ' The opening balance for this person, leave type, fiscal year and employee is turned
            ' into minutes with 24-hour days, the same 1440 used for display below. It is added
            ' only if a row exists. This query keys on id_salmali while the routines above receive
            ' salmali.
            dtM = objDbfunctions.FunQry("select " _
                                      & " ISNULL(rooz, 0) * 24 * 60 + ISNULL(saat, 0) * 60 + ISNULL(dagige, 0) AS MIN" _
                                      & " FROM p_av_morakhasie_avale_dore where code_morakhasi='" & code_morakhasi & "' and code_p=N'" & Replace(Trim(TextBox6.Text), "'", "''") & "'" _
                                      & " and salmali='" & id_salmali & "' and code_estekhdam='" & code_estekhdam_girande & "' ", ClsFunction.DataType.DataTable)
            If dtM.Rows.Count > 0 Then
                mande_min = mande_min + Val(dtM.Rows(0)(0).ToString())
            End If


            ' Math.DivRem truncates, so for example 3000 minutes shows as 2 days, 2 hours, 0
            ' minutes. A negative balance such as -90 shows as 0 days, -1 hour, -30 minutes.
            Dim hh, mm As Integer
            mande_rooz.Text = Math.DivRem(mande_min, 1440, hh)
            mande_saat.Text = Math.DivRem(hh, 60, mm)
            mande_dagige.Text = mm
        End If
    End Sub
#End Region






End Class
