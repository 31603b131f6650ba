' Fills and prints, or previews, a Crystal Reports form for one check row of the form's
' dt_show_print table. A layout row chosen by five bank codes, or built-in defaults, gives
' coordinate pairs; signature images and receipt details are then read from the database, written
' into report parameters, and report objects are moved to positions computed from the coordinates.
' The method relies on form state filled elsewhere: dt_bank, dt_adress, dt_show_print and the t1
' and t2 text boxes, while set_data's context codes scope almost every query. Option Compare Text
' makes the = string comparisons in this file compare as text rather than binary.
Option Compare Text

Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The five bank codes pick both the layout row and the income lines printed in slots 2 and up.
    ''' format_chap_chek 3 adds the value from shercat and 1 or 3 moves object 27. taki True shows
    ''' one preview instead of printing. r is a 1-based row number into dt_show_print, so the
    ''' default 1 reads row 0.
    ''' </summary>
    Private Sub print_form_badoncharchob_taki(ByVal format_chap_chek As Integer, ByVal code_g_bankr As Integer, ByVal code_k_bankr As Integer, ByVal code_m_bankr As Integer, ByVal code_t_bankr As Integer, ByVal code_t2_bankr As Integer, Optional ByVal taki As Boolean = False, Optional ByVal r As Integer = 1)


        Dim dtmoshakhasat As New DataTable
        With objDbfunctions
            ' Only the first matching row is used. Every h_ and v_ column must hold text that CDec
            ' accepts, because the conversions below sit outside any Try and an unconvertible
            ' value stops the method.
            dtmoshakhasat = .FunQry(" select * from moshakhasat_fish where  code_g=" & code_g_bankr & "and code_k=" & code_k_bankr & "and code_m=" & code_m_bankr & "and code_t=" & code_t_bankr & "  and code_t2=" & code_t2_bankr & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
               "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End With
        ' In a VB Dim list all names before As Decimal share that type, so all 38 variables are
        ' Decimal. Each x value feeds a Top and each y value a Left in the placement code below.
        Dim x1, y1, x2, y2, x3, y3, x4, y4, x5, y5, x6, y6, x7, y7, x8, y8, x9, y9, x10, y10, x11, y11, x12, y12, x13, y13, x14, y14, x15, y15, x16, y16, x17, y17, x18, y18, x19, y19 As Decimal
        If dtmoshakhasat.Rows.Count > 0 Then
            x1 = CDec(dtmoshakhasat.Rows(0).Item("h_fish").ToString)
            y1 = CDec(dtmoshakhasat.Rows(0).Item("v_fish").ToString)
            x2 = CDec(dtmoshakhasat.Rows(0).Item("h_date_barge").ToString)
            y2 = CDec(dtmoshakhasat.Rows(0).Item("v_date_barge").ToString)
            x3 = CDec(dtmoshakhasat.Rows(0).Item("h_namesh").ToString)
            y3 = CDec(dtmoshakhasat.Rows(0).Item("v_namesh").ToString)
            x4 = CDec(dtmoshakhasat.Rows(0).Item("h_tadavagh").ToString)
            y4 = CDec(dtmoshakhasat.Rows(0).Item("v_tadavagh").ToString)
            x5 = CDec(dtmoshakhasat.Rows(0).Item("h_shomarehasab").ToString)
            y5 = CDec(dtmoshakhasat.Rows(0).Item("v_shomarehasab").ToString)
            x6 = CDec(dtmoshakhasat.Rows(0).Item("h_namesahebhesab").ToString)
            y6 = CDec(dtmoshakhasat.Rows(0).Item("v_namesahebhesab").ToString)
            x7 = CDec(dtmoshakhasat.Rows(0).Item("h_telphon").ToString)
            y7 = CDec(dtmoshakhasat.Rows(0).Item("v_telphon").ToString)
            x8 = CDec(dtmoshakhasat.Rows(0).Item("h_address").ToString)
            y8 = CDec(dtmoshakhasat.Rows(0).Item("v_address").ToString)
            x9 = CDec(dtmoshakhasat.Rows(0).Item("h_date1").ToString)
            y9 = CDec(dtmoshakhasat.Rows(0).Item("v_date1").ToString)
            x10 = CDec(dtmoshakhasat.Rows(0).Item("h_shchek1").ToString)
            y10 = CDec(dtmoshakhasat.Rows(0).Item("v_shchek1").ToString)
            x11 = CDec(dtmoshakhasat.Rows(0).Item("h_shhasab1").ToString)
            y11 = CDec(dtmoshakhasat.Rows(0).Item("v_shhasab1").ToString)
            x12 = CDec(dtmoshakhasat.Rows(0).Item("h_namebank").ToString)
            y12 = CDec(dtmoshakhasat.Rows(0).Item("v_namebank").ToString)
            x13 = CDec(dtmoshakhasat.Rows(0).Item("h_mab1").ToString)
            y13 = CDec(dtmoshakhasat.Rows(0).Item("v_mab1").ToString)
            x14 = CDec(dtmoshakhasat.Rows(0).Item("h_daramad").ToString)
            y14 = CDec(dtmoshakhasat.Rows(0).Item("v_daramad").ToString)
            x15 = CDec(dtmoshakhasat.Rows(0).Item("h_mabh").ToString)
            y15 = CDec(dtmoshakhasat.Rows(0).Item("v_mabh").ToString)
            x16 = CDec(dtmoshakhasat.Rows(0).Item("h_shobepayin").ToString)
            y16 = CDec(dtmoshakhasat.Rows(0).Item("v_shobepayin").ToString)
            x17 = CDec(dtmoshakhasat.Rows(0).Item("h_malek").ToString)
            y17 = CDec(dtmoshakhasat.Rows(0).Item("v_malek").ToString)
            x18 = CDec(dtmoshakhasat.Rows(0).Item("h_plak").ToString)
            y18 = CDec(dtmoshakhasat.Rows(0).Item("v_plak").ToString)
            x19 = CDec(dtmoshakhasat.Rows(0).Item("h_Shmeli").ToString)
            y19 = CDec(dtmoshakhasat.Rows(0).Item("v_Shmeli").ToString)

        Else
            ' Default layout, used when no row matches this bank account. x1 is not read in the
            ' placement code, while y1 = 17 sets leftMargin to 1133.
            x1 = 12
            y1 = 17
            x2 = 1
            y2 = 15
            x3 = 1.2
            y3 = 7.5
            x4 = 1.8
            y4 = 15.4
            x5 = 2.5
            y5 = 14.1
            x6 = 2.5
            y6 = 7
            x7 = 3.1
            y7 = 3.9
            x8 = 3.1
            y8 = 13
            x9 = 4.5
            y9 = 15.9
            x10 = 4.5
            y10 = 14.1
            x11 = 4.5
            y11 = 11.6
            x12 = 4.5
            y12 = 8.2
            x13 = 4.5
            y13 = 5
            x14 = 5.1
            y14 = 15.8
            x15 = 9.5
            y15 = 14.1
            x16 = 11.4
            y16 = 5.5
            x17 = 8.6
            y17 = 16
            x18 = 9.1
            y18 = 16
            x19 = 4.2
            y19 = 13.5

        End If
        ' shmeeli stays empty for every format except 3, and the empty string is still passed as
        ' the shmeli parameter.
        Dim shomare_pasvand, shmeeli As String
        shmeeli = ""
        If format_chap_chek = 3 Then
            Dim tab_shercat As New DataTable
            ' This query goes through FunQry_sys, not FunQry, and filters only by
            ' set_data.id_shercat. If there is no row, shmeeli stays empty.
            tab_shercat = objDbfunctions.FunQry_sys("select sh_mali from  shercat where id='" & set_data.id_shercat & "' ", ClsFunction.DataType.DataTable)
            If tab_shercat.Rows.Count > 0 Then
                shmeeli = tab_shercat.Rows(0).Item(0).ToString.Trim
            End If
        End If

        ' Makes up to three passes, and each one builds, fills, positions and prints a fresh
        ' report instance. In preview mode the first pass returns from the method, so only one
        ' report is ever shown.
        For j = 1 To 3

            ' If dt_bank is empty nothing is printed. The check also protects the Rows(0) reads of
            ' dt_bank further down.
            If dt_bank.Rows.Count < 1 Then
                Exit For
            End If
            ' These arrays stay Nothing when no signature row matches or its value cannot be
            ' assigned. The Emza row added below then carries Nothing in that column.
            Dim emza As Byte()
            Dim emza0 As Byte()
            Dim emza2 As Byte()
            Dim cryRpt As New vosol_chek_melat1_badonsarbarg_taki
            Dim shomare7 As Integer = 0
            Dim shomare21 As Integer = 0
            Dim shomare17 As Integer = 0
            Dim dtamza As New DataTable
            Dim ds_emza As New DataSetSanad
            ' Doubling the single quotes keeps t2's text inside the SQL string literal. The date
            ' range test compares that text against date_as and date_ta as strings.
            Dim date_emza As String = t2.Text.Replace("'", "''")

            ' The three signature queries differ only in the amzakonade literal. ORDER BY code
            ' DESC puts the row with the highest code first, and only row 0 is used.
            dtamza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & date_emza & "' and date_ta>='" & date_emza & "' and   amzakonade=N'اول'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dtamza.Rows.Count > 0 Then
                Try
                    ' The Try handles a value that cannot be assigned to Byte(), such as a
                    ' database null. emza then stays Nothing and shomare7 stays 0.
                    emza = dtamza.Rows(0).Item(0)
                    shomare7 = 1
                Catch ex As Exception

                End Try
            End If
            dtamza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & date_emza & "' and date_ta>='" & date_emza & "' and amzakonade=N'دوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dtamza.Rows.Count > 0 Then
                Try
                    emza0 = dtamza.Rows(0).Item(0)
                    ' shomare21 is set only when the company name equals this literal. The same
                    ' literal also controls the showemza2 parameter below.
                    If set_data.name_shercat = "سازمان نمونه" Then
                        shomare21 = 1
                    End If
                Catch ex As Exception

                End Try
            End If

            dtamza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & date_emza & "' and date_ta>='" & date_emza & "' and  amzakonade=N'سوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dtamza.Rows.Count > 0 Then
                Try
                    emza2 = dtamza.Rows(0).Item(0)
                    shomare17 = 1
                Catch ex As Exception

                End Try
            End If

            ' A single row holds the three images in the order first, second, third, matching the
            ' column order of the Emza table. The report binds to this table before any parameter
            ' is set.
            ds_emza.Tables("Emza").Rows.Add(emza, emza0, emza2)
            cryRpt.SetDataSource(ds_emza.Tables("Emza"))
            rep_set.seting(cryRpt)
            cryRpt.SetParameterValue("name_sh", Trim(dt_bank.Rows(0).Item("name").ToString))
            ' Mid(t2.Text, 3, 10) skips the first two characters and keeps up to ten more. For
            ' example, "ABCDEFGHIJKLMN" becomes "CDEFGHIJKL".
            cryRpt.SetParameterValue("date_barge", Trim(Mid(t2.Text, 3, 10)))
            cryRpt.SetParameterValue("shomare_hasab", Trim(dt_bank.Rows(0).Item("shomare_hesab").ToString))
            cryRpt.SetParameterValue("name_hasab", Trim(dt_bank.Rows(0).Item("name_hesab").ToString))
            ' dt_adress must have at least one row. Column 1 goes to telphon and column 0 to
            ' adress.
            cryRpt.SetParameterValue("telphon", Trim(dt_adress.Rows(0).Item(1).ToString))
            cryRpt.SetParameterValue("adress", Trim(dt_adress.Rows(0).Item(0).ToString))
            cryRpt.SetParameterValue("shmeli", shmeeli)
            ' showemza2 is 1 only for the company name literal also used at the second signature,
            ' and 0 for every other company.
            If Fensaro.set_data.name_shercat = "سازمان نمونه" Then
                cryRpt.SetParameterValue("showemza2", 1)
            Else
                cryRpt.SetParameterValue("showemza2", 0)
            End If
            Dim dt_show_mas As New DataTable
            ' Counts the distinct bank-account code combinations recorded for this receipt row and
            ' voucher number t1. More than one gives the first tadavagh wording, and one or none
            ' gives the second.
            dt_show_mas = objDbfunctions.FunQry(" select DISTINCT code_g_bankr, code_k_bankr, code_m_bankr, code_t_bankr, code_t2_bankr from  nagde_vagozari_bank  where  id='" & CDec(dt_show_print.Rows(r - 1).Item("id").ToString) & "' and salmali=" & set_data.id_salmali & "  and code='" & Val(t1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt_show_mas.Rows.Count > 1 Then
                cryRpt.SetParameterValue("tadavagh", "قسمتی از یک")
            Else
                cryRpt.SetParameterValue("tadavagh", "یک")
            End If

            cryRpt.SetParameterValue("name_sh_payin", Trim(dt_bank.Rows(0).Item("name").ToString))
            Dim dt_pasvand As New DataTable
            ' When daryaft2 has no row, palak is not set in this pass. An empty shomare_parvand
            ' sets palak to an empty string rather than the labelled text.
            dt_pasvand = objDbfunctions.FunQry("select shomare_parvand from  daryaft2  where id='" & CDec(dt_show_print.Rows(r - 1).Item("id").ToString) & "' and salmali=" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt_pasvand.Rows.Count > 0 Then
                If Trim(dt_pasvand.Rows(0).Item(0).ToString) <> "" Then
                    cryRpt.SetParameterValue("palak", "پلاک ثبتی : " & Trim(dt_pasvand.Rows(0).Item(0).ToString))
                Else
                    cryRpt.SetParameterValue("palak", "")
                End If
            End If


            Dim perverde As String = ""
            ' The correlated subquery links daryaft1 to the daryaft2 rows of this id through
            ' code_d, salmali, code_dy and code_da. Only the first row's shomare_parvand1 is
            ' appended to namevabaste as perverde.
            dt_pasvand = objDbfunctions.FunQry("select shomare_parvand1  from  daryaft1 as a where code_d  in  (  select code_d  from  daryaft2  where  id='" & CDec(dt_show_print.Rows(r - 1).Item("id").ToString) & "' and salmali=" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and a.salmali=salmali and a.code_d=code_d and a.code_dy=code_dy and a.code_da=code_da  )  ", ClsFunction.DataType.DataTable)
            If dt_pasvand.Rows.Count > 0 Then
                perverde = " پرونده : " & Trim(dt_pasvand.Rows(0).Item(0).ToString)
            End If

            ' Slot 1 always holds the check itself. All seven assignments share one Try, so a
            ' failure, such as a missing column, skips the assignments after it; mabh, for
            ' example, is then left unset.
            Try
                cryRpt.SetParameterValue("date" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("date_chek").ToString))
                cryRpt.SetParameterValue("sh_chek" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("sh_chek").ToString))
                cryRpt.SetParameterValue("sh_hasab" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("sh_jari").ToString))
                cryRpt.SetParameterValue("name_bank" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("name_bank_shobe").ToString))
                cryRpt.SetParameterValue("mab" & 1.ToString, Trim(dt_show_print.Rows(r - 1).Item("mablag_chek").ToString))
                cryRpt.SetParameterValue("namevabaste", Trim(dt_show_print.Rows(r - 1).Item("namevabaste").ToString) & perverde)
                ' mabh receives whatever DateFunction.mablaghorofi returns for the trimmed
                ' mablag_chek text, the same amount that fills mab1.
                cryRpt.SetParameterValue("mabh", DateFunction.mablaghorofi(Trim(dt_show_print.Rows(r - 1).Item("mablag_chek").ToString)))
            Catch ex As Exception

            End Try


            Dim dt_show_mas2 As New DataTable
            ' Reads the income-head lines of this receipt that belong to the same five bank codes.
            ' Each line fills one numbered slot after the check.
            dt_show_mas2 = objDbfunctions.FunQry("SELECT        code_h_daramd, name_h_daramad, mablag_chek    FROM            nagde_vagozari_bank_show  where  id='" & CDec(dt_show_print.Rows(r - 1).Item("id").ToString) & "' and  salmali=" & set_data.id_salmali & "  and code='" & CDec(t1.Text) & "' and code_g_bankr='" & code_g_bankr & "' and code_k_bankr='" & code_k_bankr & "' and code_m_bankr='" & code_m_bankr & "' and code_t_bankr='" & code_t_bankr & "' and code_t2_bankr='" & code_t2_bankr & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt_show_mas2.Rows.Count > 0 Then
                Try

                    ' Row k fills slot k + 2, so three rows fill slots 2, 3 and 4. The single Try
                    ' around the loop means a failing row stops the rows after it.
                    For k = 0 To dt_show_mas2.Rows.Count - 1
                        cryRpt.SetParameterValue("sh_chek" & (k + 2).ToString, Trim(dt_show_mas2.Rows(k).Item("code_h_daramd").ToString))
                        cryRpt.SetParameterValue("mab" & (k + 2).ToString, CDec(dt_show_mas2.Rows(k).Item("mablag_chek").ToString))
                        cryRpt.SetParameterValue("name_bank" & (k + 2).ToString, Trim(dt_show_mas2.Rows(k).Item("name_h_daramad").ToString))

                    Next

                Catch ex As Exception

                End Try
            End If
            ' Blanks the slots the query left empty, from count + 2 through 8. With 2 rows, k runs
            ' from 2 to 6 and slots 4 to 8 are blanked. With 6 or more rows nothing is blanked.
            ' Each slot has its own Try, so a parameter name the report lacks is skipped without
            ' stopping the others.
            Dim ghisedagh As Integer = 6
            If dt_show_mas2.Rows.Count < ghisedagh Then
                For k = 0 + (dt_show_mas2.Rows.Count) To ghisedagh
                    Try
                        cryRpt.SetParameterValue("sh_chek" & (k + 2).ToString, "")
                        cryRpt.SetParameterValue("mab" & (k + 2).ToString, 0)
                        cryRpt.SetParameterValue("name_bank" & (k + 2).ToString, "")
                    Catch ex As Exception

                    End Try

                Next
            End If


            Dim nam15, nam18, nam20 As String
            ' Report objects of section 0 are addressed by fixed index both here and in the
            ' placement code. Reordering the report's objects changes which field each index
            ' reaches.
            nam15 = cryRpt.ReportDefinition.Sections(0).ReportObjects(1).Name
            nam18 = cryRpt.ReportDefinition.Sections(0).ReportObjects(2).Name
            shomare_pasvand = cryRpt.ReportDefinition.Sections(0).ReportObjects(3).Name
            nam20 = cryRpt.ReportDefinition.Sections(0).ReportObjects(4).Name
            Dim nam_shmeli As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(5).Name
            Dim namshdaryaft As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(6).Name
            Dim namebank11 As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(7).Name
            Dim namehesab As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(8).Name
            Dim shomarehasab As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(9).Name
            Dim namebank As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(10).Name
            Dim mab As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(11).Name
            Dim mabh As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(12).Name
            Dim shobe_daryaft As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(13).Name
            Dim malek As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(14).Name
            Dim telphon As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(15).Name
            Dim adress As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(16).Name
            Dim h_barge As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(17).Name
            Dim v_barge As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(18).Name
            Dim h_sahib_hesab As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(19).Name
            Dim h_shobe_jari As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(20).Name

            Dim namvabaste As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(21).Name
            Dim mablagh As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(22).Name
            Dim mabhrof As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(23).Name

            Dim moshtaray As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(24).Name
            Dim form_daryaft As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(25).Name
            Dim namebankshobe As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(27).Name
            Dim sh_jari As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(29).Name
            Dim namehesabe As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(29).Name
            Dim shomarehesabe As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(30).Name

            Dim tahe_kharc As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(31).Name
            Dim mande As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(32).Name
            Dim sodor_az_markazeadad As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(26).Name
            Dim telphone_hesabdar As String = cryRpt.ReportDefinition.Sections(0).ReportObjects(33).Name

            ' Half of the width left of y1, scaled. With the default y1 = 17: (21 - 17) *
            ' 566.82572 = 2267.30, halved to 1133.65, and Int gives 1133. Every Left below adds
            ' this value.
            Dim leftMargin As Integer = (Int(((CDec(21 - y1)) * 566.82572) / 2))
            ' One Try covers all placements, so an exception such as an index beyond the report's
            ' objects stops every move after it. Only object 26 has its own inner Try.
            Try
                ' Each Left is leftMargin plus Int((v value - constant) * 566.82572), and each Top is
                ' Int(h value * 566.82572) - 170. With the defaults y2 = 15 and x2 = 1: Left =
                ' 1133 + Int(13 * 566.82572) = 1133 + 7368 = 8501, and Top = 566 - 170 = 396.
                cryRpt.ReportDefinition.Sections(0).ReportObjects(2).Left = (leftMargin + (Int((CDec((y2 - 2))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(2).Top = ((Int((CDec(x2)) * 566.82572)) - 170)


                cryRpt.ReportDefinition.Sections(0).ReportObjects(1).Left = (leftMargin + (Int((CDec((y3 - 4))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(1).Top = ((Int((CDec(x3)) * 566.82572)) - 170)


                cryRpt.ReportDefinition.Sections(0).ReportObjects(3).Left = (leftMargin + (Int((CDec((y4 - 2.5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(3).Top = ((Int((CDec(x4)) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(4).Left = (leftMargin + (Int((CDec((y5 - 5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(4).Top = ((Int((CDec(x5)) * 566.82572)) - 170)
                Try
                    ' Object 26 follows the x6 and y6 pair. Its inner Try lets a failure here skip
                    ' this one object while the remaining placements still run.
                    cryRpt.ReportDefinition.Sections(0).ReportObjects(26).Left = (leftMargin + (Int((CDec((y6 - 5))) * 566.82572)))
                    cryRpt.ReportDefinition.Sections(0).ReportObjects(26).Top = ((Int((CDec(x6)) * 566.82572)) - 170)
                Catch ex As Exception

                End Try


                cryRpt.ReportDefinition.Sections(0).ReportObjects(5).Left = (leftMargin + (Int((CDec((y7 - 3))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(5).Top = ((Int((CDec(x7)) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(28).Left = (leftMargin + (Int((CDec((y8 - 9))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(28).Top = ((Int((CDec(x8)) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(6).Left = (leftMargin + (Int((CDec((y9 - 1.7))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(6).Top = ((Int((CDec(x9)) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(7).Left = (leftMargin + (Int((CDec((y10 - 2))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(7).Top = ((Int((CDec(x10)) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(13).Left = (leftMargin + (Int((CDec((y11 - 3))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(13).Top = ((Int((CDec(x11)) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(20).Left = (leftMargin + (Int((CDec((y13 - 4))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(20).Top = ((Int((CDec(x13)) * 566.82572)) - 170)

                ' Objects 8 to 12 share the column y14 - 2 and step down 0.6 from x14. With x14 =
                ' 5.1, object 9's Top is Int(5.7 * 566.82572) - 170 = 3230 - 170 = 3060.
                cryRpt.ReportDefinition.Sections(0).ReportObjects(8).Left = (leftMargin + (Int((CDec((y14 - 2))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(8).Top = ((Int((CDec(x14)) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(9).Left = (leftMargin + (Int((CDec((y14 - 2))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(9).Top = ((Int((CDec((x14 + 0.6))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(10).Left = (leftMargin + (Int((CDec((y14 - 2))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(10).Top = ((Int((CDec((x14 + 1.2))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(11).Left = (leftMargin + (Int((CDec((y14 - 2))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(11).Top = ((Int((CDec((x14 + 1.8))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(12).Left = (leftMargin + (Int((CDec((y14 - 2))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(12).Top = ((Int((CDec((x14 + 2.4))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(14).Left = (leftMargin + (Int((CDec((y12 - 3))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(14).Top = ((Int((CDec(x12)) * 566.82572)) - 170)

                ' Objects 15 to 19 form a second column at y14 - 10 using the same 0.6 steps. With
                ' y14 = 15.8, Left = 1133 + Int(5.8 * 566.82572) = 1133 + 3287 = 4420.
                cryRpt.ReportDefinition.Sections(0).ReportObjects(15).Left = (leftMargin + (Int((CDec((y14 - 2 - 3 - 5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(15).Top = ((Int((CDec(x14)) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(16).Left = (leftMargin + (Int((CDec((y14 - 2 - 3 - 5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(16).Top = ((Int((CDec((x14 + 0.6))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(17).Left = (leftMargin + (Int((CDec((y14 - 2 - 3 - 5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(17).Top = ((Int((CDec((x14 + 1.2))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(18).Left = (leftMargin + (Int((CDec((y14 - 2 - 3 - 5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(18).Top = ((Int((CDec((x14 + 1.8))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(19).Left = (leftMargin + (Int((CDec((y14 - 2 - 3 - 5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(19).Top = ((Int((CDec((x14 + 2.4))) * 566.82572)) - 170)

                ' Objects 21 to 25 form a middle column at y14 - 5. Object 23 takes the 1.8 offset
                ' and object 24 the 1.2 offset, so their rows are not in index order.
                cryRpt.ReportDefinition.Sections(0).ReportObjects(21).Left = (leftMargin + (Int((CDec((y14 - 2 - 3))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(21).Top = ((Int((CDec(x14)) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(22).Left = (leftMargin + (Int((CDec((y14 - 2 - 3))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(22).Top = ((Int((CDec((x14 + 0.6))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(23).Left = (leftMargin + (Int((CDec((y14 - 2 - 3))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(23).Top = ((Int((CDec((x14 + 1.8))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(24).Left = (leftMargin + (Int((CDec((y14 - 2 - 3))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(24).Top = ((Int((CDec((x14 + 1.2))) * 566.82572)) - 170)

                cryRpt.ReportDefinition.Sections(0).ReportObjects(25).Left = (leftMargin + (Int((CDec((y14 - 2 - 3))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(25).Top = ((Int((CDec((x14 + 2.4))) * 566.82572)) - 170)

                ' Object 27 is moved only for formats 1 and 3, with x13 + 3.3 or x13 + 2.3. These
                ' two Tops subtract no 170. Any other format leaves the object where the report
                ' defines it. Format 1 with x13 = 4.5 gives Int(7.8 * 566.82572) = 4421.
                If format_chap_chek = 1 Then
                    cryRpt.ReportDefinition.Sections(0).ReportObjects(27).Left = (leftMargin + (Int((CDec((y13 - 4))) * 566.82572)))
                    cryRpt.ReportDefinition.Sections(0).ReportObjects(27).Top = ((Int((CDec((x13 + 3.3))) * 566.82572)))

                End If
                If format_chap_chek = 3 Then
                    cryRpt.ReportDefinition.Sections(0).ReportObjects(27).Left = (leftMargin + (Int((CDec((y13 - 4))) * 566.82572)))
                    cryRpt.ReportDefinition.Sections(0).ReportObjects(27).Top = ((Int((CDec((x13 + 2.3))) * 566.82572)))

                End If

                ' Objects 29 and 30 take their positions from the x18 and y18 pair and the x17 and
                ' y17 pair, each shifted left by 7.5 before scaling.
                cryRpt.ReportDefinition.Sections(0).ReportObjects(29).Left = (leftMargin + (Int((CDec((y18 - 7.5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(29).Top = ((Int((CDec(x18)) * 566.82572)) - 170)
                cryRpt.ReportDefinition.Sections(0).ReportObjects(30).Left = (leftMargin + (Int((CDec((y17 - 7.5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(30).Top = ((Int((CDec(x17)) * 566.82572)) - 170)


                cryRpt.ReportDefinition.Sections(0).ReportObjects(31).Left = (leftMargin + (Int((CDec((y15 - 7.5))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(31).Top = ((Int((CDec(x15)) * 566.82572)) - 170)
                cryRpt.ReportDefinition.Sections(0).ReportObjects(32).Left = (leftMargin + (Int((CDec((y16 - 4))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(32).Top = ((Int((CDec(x16)) * 566.82572)) - 170)
                cryRpt.ReportDefinition.Sections(0).ReportObjects(33).Left = (leftMargin + (Int((CDec((y19 - 4))) * 566.82572)))
                cryRpt.ReportDefinition.Sections(0).ReportObjects(33).Top = ((Int((CDec(x19)) * 566.82572)) - 170)
            Catch ex As Exception

            End Try

            ' Preview mode shows the filled report in Form_gozaresh as a modal dialog. After the
            ' dialog closes, the report is released and the method returns, so nothing is printed
            ' and the remaining passes are skipped.
            If taki Then


                Form_gozaresh.CrystalReportViewer1.ReportSource = cryRpt
                Form_gozaresh.ShowDialog()
                cryRpt.Close()
                cryRpt.Dispose()
                Exit Sub
            End If

            Try
                ' Crystal Reports PrintToPrinter(1, True, 1, 1000) sends one collated copy of
                ' pages 1 through 1000 to the report's printer. A print failure is caught and the
                ' loop goes on to its next pass.
                cryRpt.PrintToPrinter(1, True, 1, 1000)
            Catch ex As Exception

            End Try

            ' Each pass closes and disposes its own report instance, so up to three separate
            ' prints leave no report object open between passes.
            cryRpt.Close()
            cryRpt.Dispose()
            cryRpt = Nothing
        Next
    End Sub

End Class
