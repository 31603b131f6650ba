' Builds and shows the printed order for the person selected in DataGridView1 and the order
' selected in DataGridView2. print reads both grid selections into form-level fields. It then runs
' a series of queries, each filtered by the form's code_a, set_data.code_sh, code_b, code_da and
' code_dy, to collect daily hours, signer titles and names, education, status, child count and the
' salary amounts p1 to p11, prorating the amounts by hours when the work type NoeKar is non-zero.
' The employment code and counts choose one of four report classes, which are filled the same way,
' shown modally and disposed. SqlLiteral doubles single quotes in text values pasted into the SQL.
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing. The visible result is either a modal report window or an error message when
    ''' no order row can be read.
    ''' </summary>
    Private Sub print(ByVal noe As Integer)
        ' updatedb runs before the grid selection is checked, so it has already run even when the
        ' method then leaves with the selection message.
        updatedb()
        ' code_ph, code_Sh, DateSodor and dateEjra are form-level fields, not locals. Clearing
        ' them first keeps a previous call's values from surviving a failed read, but any field
        ' assigned before a failure keeps its new value.
        code_ph = ""
        code_Sh = ""

        DateSodor = ""
        dateEjra = ""
        ' Reading through CurrentRow throws when no row is current or a cell value is Nothing, and
        ' the Catch turns any such failure into the selection message and leaves print. The layout
        ' relied on from here on: DataGridView1 cell 2 holds the person code, and DataGridView2
        ' cells 1, 2 and 3 feed code_Sh, DateSodor and dateEjra.
        Try
            code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim
            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' saat_roz is a form-level field holding the hours in one working day. 7.33 is kept when
        ' no calendar row matches below.
        saat_roz = 7.33D
        Dim dt_saat_roz As New DataTable
        ' The calendar row is chosen by the order's cell 5 as code_estekhdam, the month in
        ' characters 6–7 of DateSodor, and a p_sal_mali year built from characters 1–4. This
        ' assumes DateSodor is laid out as yyyy/mm/dd. Example: DateSodor '1401/05/10' gives
        ' mah=5. The year row must then start on or before '1401/<set_mah result>/01' and end
        ' between that date and '1401/12/30'. All date tests here are string comparisons.
        dt_saat_roz = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & SqlLiteral(Trim(Mid(DateSodor, 1, 4))) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01'       and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  payan<='" & SqlLiteral(Trim(Mid(DateSodor, 1, 4))) & "/12/30' and  payan>='" & SqlLiteral(Trim(Mid(DateSodor, 1, 4))) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", DataType.DataTable)
        If dt_saat_roz.Rows.Count > 0 Then

            ' Hours plus minutes over 60, rounded to two places. For example, saat 7 and dagige 20
            ' give 7 + 0.333… = 7.33. Only the first returned row is used.
            saat_roz = Math.Round(Val(dt_saat_roz.Rows(0).Item(0).ToString) + Val(dt_saat_roz.Rows(0).Item(1).ToString) / 60, 2)
        End If
        ' The three title/name pairs become the report parameters samat1/name1, samat2/name2 and
        ' samat3/name3. Each pair stays empty when no signer row is active on the reference date.
        Dim SematSevom As String = ""
        Dim SematDovom As String = ""
        Dim SematPanjom As String = ""
        Dim NameSevom As String = ""
        Dim NameDovom As String = ""
        Dim NamePanjom As String = ""
        Dim dt_semat As New DataTable
        Dim jari_sematzakon As String = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/01"
        jari_sematzakon = date_roze
        ' Signer rows are matched by the amzakonade label and by a date_as..date_ta range
        ' containing jari_sematzakon, which by now holds date_roze. These are string comparisons,
        ' so they order correctly only when both sides share the same zero-padded year/month/day
        ' layout. When several rows match, the first one returned is used.
        dt_semat = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & jari_sematzakon & "' and date_ta>='" & jari_sematzakon & "' and amzakonade=N'سوم'  and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_semat.Rows.Count > 0 Then
            SematSevom = Trim(dt_semat.Rows(0).Item(0).ToString)
            ' For this first signer only the title comes from the query. The name is built from
            ' cells 3 and 4 of the selected DataGridView1 row, joined by a single space.
            NameSevom = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim & " " & DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
        End If
        ' For the second label both title and name come from the query row. An empty result leaves
        ' both strings empty.
        dt_semat = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & jari_sematzakon & "' and date_ta>='" & jari_sematzakon & "' and amzakonade=N'دوم'  and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_semat.Rows.Count > 0 Then
            SematDovom = Trim(dt_semat.Rows(0).Item(0).ToString)
            NameDovom = Trim(dt_semat.Rows(0).Item(1).ToString)
        End If
        ' The third signer is looked up by the same rules, and an empty result leaves SematPanjom
        ' and NamePanjom empty.
        dt_semat = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & jari_sematzakon & "' and date_ta>='" & jari_sematzakon & "' and amzakonade=N'پنجم'  and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_semat.Rows.Count > 0 Then
            SematPanjom = Trim(dt_semat.Rows(0).Item(0).ToString)
            NamePanjom = Trim(dt_semat.Rows(0).Item(1).ToString)
        End If
        Dim NameMadrak As String = ""
        Dim NameReshte As String = ""
        Dim dt_madrak As New DataTable
        ' Reads the person's education row flagged balatarin='1'. If several rows carry the flag,
        ' the first one returned wins; if none does, both names stay empty.
        dt_madrak = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & SqlLiteral(code_ph) & "' and balatarin='1'   and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_madrak.Rows.Count > 0 Then
            NameMadrak = dt_madrak.Rows(0).Item(0).ToString.Trim
            NameReshte = dt_madrak.Rows(0).Item(1).ToString.Trim
        End If
        Dim VazeyatMostamerEp As String = ""
        Dim dt_ep As New DataTable
        ' vazhiet_nazam is a numeric code that the checks below turn into a fixed label for the
        ' vazhiet_nazam report parameter.
        dt_ep = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        VazeyatMostamerEp = ""
        If dt_ep.Rows.Count > 0 Then
            ' Codes 0 to 6 each map to one label, and any other number leaves VazeyatMostamerEp
            ' empty. Val returns 0 for an empty string, so a row whose column is NULL gets the
            ' label for code 0. No row at all gives an empty label.
            If Val(dt_ep.Rows(0).Item(0).ToString) = 0 Then
                VazeyatMostamerEp = "غیر مشمول"
            End If
            If Val(dt_ep.Rows(0).Item(0).ToString) = 1 Then
                VazeyatMostamerEp = "انجام داده"
            End If
            If Val(dt_ep.Rows(0).Item(0).ToString) = 2 Then
                VazeyatMostamerEp = "انجام نداده"
            End If
            If Val(dt_ep.Rows(0).Item(0).ToString) = 3 Then
                VazeyatMostamerEp = "معافیت پزشکی"
            End If
            If Val(dt_ep.Rows(0).Item(0).ToString) = 4 Then
                VazeyatMostamerEp = "سایر معافیت ها"
            End If
            If Val(dt_ep.Rows(0).Item(0).ToString) = 5 Then
                VazeyatMostamerEp = "آماده به خدمت"
            End If
            If Val(dt_ep.Rows(0).Item(0).ToString) = 6 Then
                VazeyatMostamerEp = "خرید خدمت"
            End If
        End If

        Dim dt_parametr As New DataTable
        Dim dt_ejra As New DataTable
        ' These defaults stand when the order has no row in p_Ev_Ahkam_Moshakhasat_show: NoeKar 0
        ' means full time with no proration, and Noeshkhd 0 and TedadDeh 0 steer the report choice
        ' toward rep_hokmC.
        Dim TedadDeh As Integer = 0
        Dim NoeKar As Integer = 0
        Dim Noeshkhd As Integer = 0
        ' The report shows these runs of spaces for shb and dateb when the execution year matches
        ' none of the years listed below.
        Dim ShomarehShB As String = "       "
        Dim DateShB As String = "         "

        Dim h As String = ""
        Dim tedadE As Decimal = 0
        Dim NoeEsar As Integer = 0
        Dim DateEjraHokm As String
        ' Loads the order's details by person code, read again from DataGridView1 cell 2, and by
        ' order number. Columns 0, 1 and 2 (date_ejra, NoeKar, date_atabar) are read by position
        ' and the rest by name. dt_ejra is kept because the mahb logic later reads date_atabar
        ' from it again.
        dt_ejra = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar, code_estekhdam,TedadDeh,NoeEsar FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & SqlLiteral(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and  sh_hokm =N'" & SqlLiteral(code_Sh) & "'      and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_ejra.Rows.Count > 0 Then
            DateEjraHokm = Trim(dt_ejra.Rows(0).Item(0).ToString)
            NoeKar = Val(dt_ejra.Rows(0).Item(1).ToString)
            ' Noeshkhd and TedadDeh decide which report class is printed, and NoeEsar decides
            ' whether mahb gets the fixed contract text.
            Noeshkhd = Val(dt_ejra.Rows(0).Item("code_estekhdam").ToString)
            TedadDeh = Val(dt_ejra.Rows(0).Item("TedadDeh").ToString)
            ' h is the first four characters of date_ejra, which is the year when dates are stored
            ' as yyyy/mm/dd, so Substring needs at least four characters. DateEjraHokm is only
            ' assigned inside this block, and the child-count queries compare against it.
            h = Trim(dt_ejra.Rows(0).Item(0).ToString).Substring(0, 4)
            NoeEsar = Val(dt_ejra.Rows(0).Item("NoeEsar").ToString)
        End If

        ' Each recognised year in h picks a fixed reference number and date for the shb and dateb
        ' parameters. 1398 blanks both, and any other year keeps the space-padded defaults.
        If h = "1398" Then
            ShomarehShB = ""
            DateShB = ""
        End If
        If h = "1399" Then
            ShomarehShB = "59372"
            DateShB = "16/11/1398"
        End If
        If h = "1400" Then
            ShomarehShB = "2132"
            DateShB = "23/01/1400"
        End If
        If h = "1401" Then
            ShomarehShB = "265344"
            DateShB = "22/12/1400"
        End If
        If h = "1402" Then
            ShomarehShB = "16198"
            DateShB = "03/04/1402"
        End If

        Dim dt_tedad As New DataTable
        Dim TedadFrzand As String = ""
        ' Takes the child count from the person's p_ep_bime_Ejtemai row with the latest
        ' tarikh_ejra not after DateEjraHokm, found per person by the correlated max subquery.
        ' Example: rows dated 1399/01/01 and 1401/01/01 with DateEjraHokm 1400/07/01 select the
        ' 1399 row.
        dt_tedad = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & SqlLiteral(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and     code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & SqlLiteral(DateEjraHokm) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and b.tarikh_ejra <= '" & SqlLiteral(DateEjraHokm) & "' )  ", DataType.DataTable)
        If dt_tedad.Rows.Count > 0 Then
            ' Val yields a Double that is stored in the String TedadFrzand, so 2 becomes "2" and
            ' an empty column becomes "0".
            TedadFrzand = Val(dt_tedad.Rows(0).Item(0).ToString)
        Else
            ' This fallback runs only when no p_ep_bime_Ejtemai row qualifies. It reads tabai2
            ' from p_ep_bime_darmani using the same latest-date rule. If neither table has a row,
            ' TedadFrzand stays empty.
            dt_tedad = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & SqlLiteral(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and     code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & SqlLiteral(DateEjraHokm) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and b.tarikh_ejra <= '" & SqlLiteral(DateEjraHokm) & "' )  ", DataType.DataTable)
            If dt_tedad.Rows.Count > 0 Then
                TedadFrzand = Val(dt_tedad.Rows(0).Item(0).ToString)
            End If
        End If
        ' p1 to p11 go to the report parameters of the same names. Each stays 0 when its salary
        ' item is absent for this order.
        Dim p1 As Decimal = 0
        Dim p2 As Decimal = 0
        Dim p3 As Decimal = 0
        Dim p4 As Decimal = 0
        Dim p5 As Decimal = 0
        Dim p6 As Decimal = 0
        Dim p7 As Decimal = 0
        Dim p8 As Decimal = 0
        Dim p9 As Decimal = 0
        Dim p10 As Decimal = 0
        Dim p11 As Decimal = 0

        Dim dtt As New DataTable
        ' Troz is read from the base table p_Ev_Ahkam_Moshakhasat, not the _show view. tedadE
        ' matters only for work types 12 and 13 below, where it serves as a day count or as hours
        ' per day.
        dtt = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & SqlLiteral(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and  sh_hokm =N'" & SqlLiteral(code_Sh) & "'      and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dtt.Rows.Count > 0 Then
            tedadE = Val(dtt.Rows(0).Item(0).ToString)
        End If
        ' koleh_saat is the daily hours for the order's work type, and NoeKarMatn is the matching
        ' text for the NoeK parameter. NoeKar 0 or any unlisted value keeps the full-time default
        ' of 7.33 hours, while 1 to 11 each set a fixed shorter day.
        Dim koleh_saat As Double = 7.33
        Dim NoeKarMatn As String = "نوع کار : تمام وقت"
        If NoeKar = 1 Then
            koleh_saat = 4
            NoeKarMatn = "نوع کار : روزانه 4 ساعت"
        End If
        If NoeKar = 2 Then
            koleh_saat = 3.5
            NoeKarMatn = "نوع کار : روزانه 3.5 ساعت"
        End If
        If NoeKar = 3 Then
            koleh_saat = 3
            NoeKarMatn = "نوع کار : روزانه 3 ساعت"
        End If
        If NoeKar = 4 Then
            koleh_saat = 2.5
            NoeKarMatn = "نوع کار : روزانه 2.5 ساعت"
        End If
        If NoeKar = 5 Then
            koleh_saat = 2
            NoeKarMatn = "نوع کار : روزانه 2 ساعت"
        End If
        If NoeKar = 6 Then
            koleh_saat = 1.5
            NoeKarMatn = "نوع کار : روزانه 1.5 ساعت"
        End If
        If NoeKar = 7 Then
            koleh_saat = 1
            NoeKarMatn = "نوع کار : روزانه 1 ساعت"

        End If
        If NoeKar = 8 Then
            koleh_saat = 0.5
            NoeKarMatn = "نوع کار : روزانه 0.5 ساعت"
        End If
        If NoeKar = 9 Then
            koleh_saat = 3.66
            NoeKarMatn = "نوع کار : روزانه 3.66 ساعت"
        End If
        If NoeKar = 10 Then
            koleh_saat = 1.16
            NoeKarMatn = "نوع کار : روزانه 1.16 ساعت"
        End If
        If NoeKar = 11 Then
            koleh_saat = 1.66
            NoeKarMatn = "نوع کار : روزانه 1.66 ساعت"
        End If
        ' moshat is the number of days the monthly amounts are spread over in the proration below.
        ' It stays 30 except for work type 12.
        Dim moshat As Integer = 30
        Dim moshat_dovom As Integer = 31
        ' Work type 12 pays by days. moshat becomes tedadE, a fractional value rounded into the
        ' Integer, and saat_roz and koleh_saat both become 1, so the proration factor is just the
        ' day count. Example: tedadE 12 and a stored 3,000,000 give 3,000,000 / 30 × 12 =
        ' 1,200,000. saat_roz is a form field, so this value remains after print returns.
        If NoeKar = 12 Then
            moshat = tedadE
            moshat_dovom = tedadE
            saat_roz = 1
            koleh_saat = 1
            NoeKarMatn = " نوع کار : ماهانه " & tedadE & " روز "
        End If

        ' Work type 13 takes its hours per day from tedadE while keeping 30 days and the
        ' calendar's saat_roz. For example, tedadE 2 with saat_roz 7.33 gives 30 / 7.33 × 2 ≈ 8.19
        ' days' pay.
        If NoeKar = 13 Then

            koleh_saat = tedadE
            NoeKarMatn = "نوع کار : روزانه " & tedadE & " ساعت"
        End If

        Dim dt_moafiat As New DataTable
        ' A query using sum(...) without GROUP BY returns exactly one row, NULL when nothing
        ' matches. Rows.Count is therefore 1, and Val of the empty text leaves the amount at 0.
        ' The queries below without sum can return no row, leaving the amount 0, or several rows,
        ' of which only the first is used.
        dt_moafiat = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حق ایثارگری'   ) and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_moafiat.Rows.Count > 0 Then
            p11 = Val(dt_moafiat.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then
                ' This proration is shared by every amount below. The stored monthly figure is
                ' divided by 30 and multiplied by the paid days, moshat / saat_roz × koleh_saat
                ' rounded to two places; CInt then rounds to a whole number, half to even.
                ' Example: NoeKar 1 (4 hours), saat_roz 7.33 and amount 3,000,000 give 30 / 7.33 =
                ' 4.0928, × 4 = 16.37, and 100,000 × 16.37 = 1,637,000. With NoeKar 0 the stored
                ' amount is used unchanged.
                p11 = CInt((p11 / 30) * Math.Round((moshat / saat_roz) * koleh_saat, 2))
            End If
        End If
        Dim dt_haghe_sanavat As New DataTable
        ' p1 totals every row of this one item for the order, then applies the same proration.
        dt_haghe_sanavat = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  )  and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_haghe_sanavat.Rows.Count > 0 Then
            p1 = Val(dt_haghe_sanavat.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then
                p1 = CInt((p1 / 30) * Math.Round((moshat / saat_roz) * koleh_saat, 2))
            End If
        End If
        Dim dt_maya As New DataTable
        ' p2 reads a single row's amount instead of a sum. The proration is unchanged.
        dt_maya = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   )  and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_maya.Rows.Count > 0 Then
            p2 = Val(dt_maya.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then
                p2 = CInt((p2 / 30) * Math.Round((moshat / saat_roz) * koleh_saat, 2))
            End If
        End If
        Dim dt_sooratajzaye_karmand As New DataTable
        ' p3 follows the same single-row read and proration.
        dt_sooratajzaye_karmand = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_sooratajzaye_karmand.Rows.Count > 0 Then
            p3 = Val(dt_sooratajzaye_karmand.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then
                p3 = CInt((p3 / 30) * Math.Round((moshat / saat_roz) * koleh_saat, 2))
            End If
        End If
        Dim dt_tarkibhrfsanavat As New DataTable
        ' This item fills p10, not the next p number in query order, so the report parameter names
        ' do not follow the order of the queries.
        dt_tarkibhrfsanavat = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_tarkibhrfsanavat.Rows.Count > 0 Then
            p10 = Val(dt_tarkibhrfsanavat.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then
                p10 = CInt((p10 / 30) * Math.Round((moshat / saat_roz) * koleh_saat, 2))
            End If
        End If
        Dim dt_esar As New DataTable
        ' p4 follows the same single-row read and proration.
        dt_esar = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_esar.Rows.Count > 0 Then
            p4 = Val(dt_esar.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then
                p4 = CInt((p4 / 30) * Math.Round((moshat / saat_roz) * koleh_saat, 2))
            End If
        End If
        Dim dt_nanperkhor As New DataTable
        ' p5 is the only amount that adds two different items, summing every row of either name
        ' before prorating.
        dt_nanperkhor = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  or name_mazaya=N'حق تاهل' ) and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_nanperkhor.Rows.Count > 0 Then
            p5 = Val(dt_nanperkhor.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then
                p5 = CInt((p5 / 30) * Math.Round((moshat / saat_roz) * koleh_saat, 2))
            End If
        End If
        Dim dt_maskan As New DataTable
        ' p6 follows the same single-row read and proration.
        dt_maskan = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_maskan.Rows.Count > 0 Then
            p6 = Val(dt_maskan.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then
                p6 = CInt((p6 / 30) * Math.Round((moshat / saat_roz) * koleh_saat, 2))
            End If
        End If
        Dim dt_khvarobar As New DataTable
        ' p7 follows the same single-row read and proration.
        dt_khvarobar = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_khvarobar.Rows.Count > 0 Then
            p7 = Val(dt_khvarobar.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then
                p7 = CInt((p7 / 30) * Math.Round((moshat / saat_roz) * koleh_saat, 2))
            End If
        End If
        Dim dt_angodee As New DataTable
        dt_angodee = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_angodee.Rows.Count > 0 Then
        End If
        Dim dt_anjamkarvizhe As New DataTable
        dt_anjamkarvizhe = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & SqlLiteral(code_Sh) & "' and  code_p='" & SqlLiteral(code_ph) & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt_anjamkarvizhe.Rows.Count > 0 Then
            p9 = 0
            If NoeKar <> 0 Then
                p9 = 0
            End If
        End If

        '------------------------------------------------------------------------------------------------------------------------NOEKAR
        If Noeshkhd = 1 And NoeKar = 0 Then
            ' Report choice works as follows. Noeshkhd 1 with NoeKar 0 uses rep_hokmA, and
            ' Noeshkhd 1 with any other NoeKar uses rep_hokmB. Noeshkhd 3 or 4 with TedadDeh above
            ' 1 uses rep_hokmD. rep_hokmC covers Noeshkhd 3 with TedadDeh below 2, and any code
            ' other than 1 and 3 with NoeKar 0 that did not go to rep_hokmD. These conditions
            ' never overlap, so at most one report opens, and combinations such as Noeshkhd 2 with
            ' a non-zero NoeKar open none.
            Dim rep As New rep_hokmA
            rep_set.seting(rep)
            rep.SetParameterValue("TedadFarzand", TedadFrzand)
            rep.SetParameterValue("samat1", SematSevom)
            rep.SetParameterValue("name1", NameSevom)
            rep.SetParameterValue("samat2", SematDovom)
            rep.SetParameterValue("name2", NameDovom)
            rep.SetParameterValue("samat3", SematPanjom)
            rep.SetParameterValue("name3", NamePanjom)
            ' The astan, shahrastan and bakhsh names are looked up from cells 9, 10 and 11 of the
            ' selected DataGridView1 row, not from the form's code_a fields. Each lookup expects a
            ' row, and Rows(0) on an empty result throws outside any Try.
            dt_parametr = objDbfunctions.FunQry("select name_a from astan where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' ", DataType.DataTable)
            rep.SetParameterValue("namea", dt_parametr.Rows(0).Item(0).ToString.Trim)
            dt_parametr = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlLiteral(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'  ", DataType.DataTable)
            rep.SetParameterValue("namesh", dt_parametr.Rows(0).Item(0).ToString.Trim)
            dt_parametr = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlLiteral(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'   and  code_b='" & SqlLiteral(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "' ", DataType.DataTable)
            rep.SetParameterValue("nameb", dt_parametr.Rows(0).Item(0).ToString.Trim)
            ' namedy is taken directly from cell 0 of the selected person row.
            rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            rep.SetParameterValue("name_madrak", NameMadrak)
            rep.SetParameterValue("name_reshte", NameReshte)
            rep.SetParameterValue("vazhiet_nazam", VazeyatMostamerEp)
            rep.SetParameterValue("p1", p1)
            rep.SetParameterValue("p2", p2)
            rep.SetParameterValue("p3", p3)
            rep.SetParameterValue("p4", p4)
            rep.SetParameterValue("p5", p5)
            rep.SetParameterValue("p6", p6)
            rep.SetParameterValue("p7", p7)
            rep.SetParameterValue("p8", p8)
            rep.SetParameterValue("p9", p9)
            rep.SetParameterValue("p10", p10)
            rep.SetParameterValue("shb", ShomarehShB)
            rep.SetParameterValue("dateb", DateShB)
            ' Exceptions from setting NoeK and p11 are swallowed, so printing continues if the
            ' report definition rejects either parameter. The other SetParameterValue calls have
            ' no such guard.
            Try

                rep.SetParameterValue("NoeK", NoeKarMatn)
            Catch ex As Exception

            End Try
            Try
                rep.SetParameterValue("p11", p11)
            Catch ex As Exception

            End Try
            ' maha receives the trimmed text of DataGridView2 cell 3, the same cell dateEjra was
            ' read from.
            rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' Inside this branch Noeshkhd is 1, so this test is false and mahb comes from the date
            ' rules in the Else part. The same block repeats in the other three branches, where a
            ' positive NoeEsar can select the fixed text.
            If NoeEsar > 0 And Not Noeshkhd = 1 Then
                rep.SetParameterValue("mahb", "قرارداد دائمی")
            Else

                ' mahb uses date_atabar from dt_ejra when shamsi_to_miliadi.tabdil turns it into
                ' something IsDate accepts. Otherwise it uses the last day of month 12 in the year
                ' from DataGridView2 cell 2, trying day 30 and falling back to day 29 when day 30
                ' does not convert. For code_a '03' the same date gets a fixed prefix. Example:
                ' cell 2 '1401/05/10' with no usable date_atabar gives '1401/12/30' if that
                ' converts, else '1401/12/29'.
                If code_a = "03" Then


                    If dt_ejra.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_ejra.Rows(0).Item(2).ToString.Trim)) = True Then
                        rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & dt_ejra.Rows(0).Item(2).ToString.Trim)
                    Else

                        If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                            rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                        Else
                            rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                        End If
                    End If

                Else

                    If dt_ejra.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_ejra.Rows(0).Item(2).ToString.Trim)) = True Then
                        rep.SetParameterValue("mahb", dt_ejra.Rows(0).Item(2).ToString.Trim)
                    Else

                        If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                            rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                        Else
                            rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                        End If
                    End If
                End If


            End If



            ' DateEjra is passed untrimmed, unlike maha, although both come from cell 3.
            rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            ' The record selection formula limits the report's rows to this person and order
            ' number and to the location codes in cells 9 to 13 of the selected person row.
            rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            ' ShowDialog blocks until the viewer window closes. Only then is the report detached
            ' from the viewer, closed and disposed, so the viewer never holds a disposed document
            ' while visible.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()
        End If
        ' rep_hokmB gets exactly the same parameters as rep_hokmA. Because NoeKar is non-zero
        ' here, the amounts are the prorated ones and NoeK carries the reduced-hours text.
        If Noeshkhd = 1 And Not NoeKar = 0 Then
            Dim rep As New rep_hokmB
            rep_set.seting(rep)
            rep.SetParameterValue("TedadFarzand", TedadFrzand)
            rep.SetParameterValue("samat1", SematSevom)
            rep.SetParameterValue("name1", NameSevom)
            rep.SetParameterValue("samat2", SematDovom)
            rep.SetParameterValue("name2", NameDovom)
            rep.SetParameterValue("samat3", SematPanjom)
            rep.SetParameterValue("name3", NamePanjom)
            ' These location lookups are the same as in the rep_hokmA branch, with the same
            ' expectation of one row each.
            dt_parametr = objDbfunctions.FunQry("select name_a from astan where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' ", DataType.DataTable)
            rep.SetParameterValue("namea", dt_parametr.Rows(0).Item(0).ToString.Trim)
            dt_parametr = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlLiteral(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'  ", DataType.DataTable)
            rep.SetParameterValue("namesh", dt_parametr.Rows(0).Item(0).ToString.Trim)
            dt_parametr = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlLiteral(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'   and  code_b='" & SqlLiteral(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "' ", DataType.DataTable)
            rep.SetParameterValue("nameb", dt_parametr.Rows(0).Item(0).ToString.Trim)
            rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            rep.SetParameterValue("name_madrak", NameMadrak)
            rep.SetParameterValue("name_reshte", NameReshte)
            rep.SetParameterValue("vazhiet_nazam", VazeyatMostamerEp)
            rep.SetParameterValue("p1", p1)
            rep.SetParameterValue("p2", p2)
            rep.SetParameterValue("p3", p3)
            rep.SetParameterValue("p4", p4)
            rep.SetParameterValue("p5", p5)
            rep.SetParameterValue("p6", p6)
            rep.SetParameterValue("p7", p7)
            rep.SetParameterValue("p8", p8)
            rep.SetParameterValue("p9", p9)
            rep.SetParameterValue("p10", p10)
            Try
                rep.SetParameterValue("p11", p11)
            Catch ex As Exception

            End Try
            Try

                rep.SetParameterValue("NoeK", NoeKarMatn)
            Catch ex As Exception

            End Try
            rep.SetParameterValue("shb", ShomarehShB)
            rep.SetParameterValue("dateb", DateShB)
            rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' Noeshkhd is 1 here too, so mahb again comes from the date rules.
            If NoeEsar > 0 And Not Noeshkhd = 1 Then
                rep.SetParameterValue("mahb", "قرارداد دائمی")
            Else

                If code_a = "03" Then


                    If dt_ejra.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_ejra.Rows(0).Item(2).ToString.Trim)) = True Then
                        rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & dt_ejra.Rows(0).Item(2).ToString.Trim)
                    Else

                        If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                            rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                        Else
                            rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                        End If
                    End If

                Else

                    If dt_ejra.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_ejra.Rows(0).Item(2).ToString.Trim)) = True Then
                        rep.SetParameterValue("mahb", dt_ejra.Rows(0).Item(2).ToString.Trim)
                    Else

                        If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                            rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                        Else
                            rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                        End If
                    End If
                End If


            End If
            rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            ' This uses the same record selection as the first branch, built from the same grid
            ' cells.
            rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            ' The same modal show, detach, close and dispose sequence as in the first branch.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()
        End If
        ' This If/Else is evaluated after the rep_hokmA/B checks, whatever they did. It cannot
        ' print a second report for Noeshkhd 1, because neither of its conditions accepts that
        ' code.
        If (Noeshkhd = 3 Or Noeshkhd = 4) And TedadDeh > 1 Then
            Dim rep As New rep_hokmD
            rep_set.seting(rep)
            rep.SetParameterValue("TedadFarzand", TedadFrzand)
            rep.SetParameterValue("samat1", SematSevom)
            rep.SetParameterValue("name1", NameSevom)
            rep.SetParameterValue("samat2", SematDovom)
            rep.SetParameterValue("name2", NameDovom)
            rep.SetParameterValue("samat3", SematPanjom)
            rep.SetParameterValue("name3", NamePanjom)
            ' These are the same location lookups, so a missing astan, shahrastan or bakhsh row
            ' throws here as well.
            dt_parametr = objDbfunctions.FunQry("select name_a from astan where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' ", DataType.DataTable)
            rep.SetParameterValue("namea", dt_parametr.Rows(0).Item(0).ToString.Trim)
            dt_parametr = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlLiteral(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'  ", DataType.DataTable)
            rep.SetParameterValue("namesh", dt_parametr.Rows(0).Item(0).ToString.Trim)
            dt_parametr = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlLiteral(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'   and  code_b='" & SqlLiteral(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "' ", DataType.DataTable)
            rep.SetParameterValue("nameb", dt_parametr.Rows(0).Item(0).ToString.Trim)
            rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            rep.SetParameterValue("name_madrak", NameMadrak)
            rep.SetParameterValue("name_reshte", NameReshte)
            rep.SetParameterValue("vazhiet_nazam", VazeyatMostamerEp)
            rep.SetParameterValue("p1", p1)
            rep.SetParameterValue("p2", p2)
            rep.SetParameterValue("p3", p3)
            rep.SetParameterValue("p4", p4)
            rep.SetParameterValue("p5", p5)
            rep.SetParameterValue("p6", p6)
            rep.SetParameterValue("p7", p7)
            rep.SetParameterValue("p8", p8)
            rep.SetParameterValue("p9", p9)
            rep.SetParameterValue("p10", p10)
            rep.SetParameterValue("shb", ShomarehShB)
            rep.SetParameterValue("dateb", DateShB)
            Try
                rep.SetParameterValue("p11", p11)
            Catch ex As Exception

            End Try
            Try

                rep.SetParameterValue("NoeK", NoeKarMatn)
            Catch ex As Exception

            End Try
            rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' Noeshkhd is 3 or 4 in this branch, so a positive NoeEsar makes mahb the fixed
            ' contract text instead of a date.
            If NoeEsar > 0 And Not Noeshkhd = 1 Then
                rep.SetParameterValue("mahb", "قرارداد دائمی")
            Else

                If code_a = "03" Then


                    If dt_ejra.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_ejra.Rows(0).Item(2).ToString.Trim)) = True Then
                        rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & dt_ejra.Rows(0).Item(2).ToString.Trim)
                    Else

                        If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                            rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                        Else
                            rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                        End If
                    End If

                Else

                    If dt_ejra.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_ejra.Rows(0).Item(2).ToString.Trim)) = True Then
                        rep.SetParameterValue("mahb", dt_ejra.Rows(0).Item(2).ToString.Trim)
                    Else

                        If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                            rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                        Else
                            rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                        End If
                    End If
                End If


            End If

            rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            ' Record selection is built as in the other branches.
            rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            ' The window blocks until closed, and the report is then released.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()
        Else

            ' Reached only when the rep_hokmD test fails. Noeshkhd 4 with TedadDeh of 1 or less
            ' prints here only when NoeKar is 0. Noeshkhd 0, the value left when no order row was
            ' found, also prints here when NoeKar is 0.
            If (Not Noeshkhd = 1 And Not Noeshkhd = 3 And NoeKar = 0) Or (Noeshkhd = 3 And TedadDeh < 2) Then
                Dim rep As New rep_hokmC
                rep_set.seting(rep)
                rep.SetParameterValue("TedadFarzand", TedadFrzand)
                rep.SetParameterValue("samat1", SematSevom)
                rep.SetParameterValue("name1", NameSevom)
                rep.SetParameterValue("samat2", SematDovom)
                rep.SetParameterValue("name2", NameDovom)
                rep.SetParameterValue("samat3", SematPanjom)
                rep.SetParameterValue("name3", NamePanjom)
                ' These location lookups are identical to the other branches.
                dt_parametr = objDbfunctions.FunQry("select name_a from astan where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' ", DataType.DataTable)
                rep.SetParameterValue("namea", dt_parametr.Rows(0).Item(0).ToString.Trim)
                dt_parametr = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlLiteral(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'  ", DataType.DataTable)
                rep.SetParameterValue("namesh", dt_parametr.Rows(0).Item(0).ToString.Trim)
                dt_parametr = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & SqlLiteral(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlLiteral(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'   and  code_b='" & SqlLiteral(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "' ", DataType.DataTable)
                rep.SetParameterValue("nameb", dt_parametr.Rows(0).Item(0).ToString.Trim)
                rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
                rep.SetParameterValue("name_madrak", NameMadrak)
                rep.SetParameterValue("name_reshte", NameReshte)
                rep.SetParameterValue("vazhiet_nazam", VazeyatMostamerEp)
                rep.SetParameterValue("p1", p1)
                rep.SetParameterValue("p2", p2)
                rep.SetParameterValue("p3", p3)
                rep.SetParameterValue("p4", p4)
                rep.SetParameterValue("p5", p5)
                rep.SetParameterValue("p6", p6)
                rep.SetParameterValue("p7", p7)
                rep.SetParameterValue("p8", p8)
                rep.SetParameterValue("p9", p9)
                rep.SetParameterValue("p10", p10)
                Try
                    rep.SetParameterValue("p11", p11)
                Catch ex As Exception

                End Try
                Try

                    rep.SetParameterValue("NoeK", NoeKarMatn)
                Catch ex As Exception

                End Try
                rep.SetParameterValue("shb", ShomarehShB)
                rep.SetParameterValue("dateb", DateShB)
                rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
                ' A positive NoeEsar gives the fixed text for every code reaching this branch,
                ' since Noeshkhd 1 never gets here.
                If NoeEsar > 0 And Not Noeshkhd = 1 Then
                    rep.SetParameterValue("mahb", "قرارداد دائمی")
                Else

                    If code_a = "03" Then


                        If dt_ejra.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_ejra.Rows(0).Item(2).ToString.Trim)) = True Then
                            rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & dt_ejra.Rows(0).Item(2).ToString.Trim)
                        Else

                            If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                                rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                            Else
                                rep.SetParameterValue("mahb", " - یا زمان عزل قانونی" & Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                            End If
                        End If

                    Else

                        If dt_ejra.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_ejra.Rows(0).Item(2).ToString.Trim)) = True Then
                            rep.SetParameterValue("mahb", dt_ejra.Rows(0).Item(2).ToString.Trim)
                        Else

                            If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                                rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                            Else
                                rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                            End If
                        End If
                    End If


                End If

                rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
                ' Record selection uses the same person, order and location filter as the other
                ' branches.
                rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                ' The same modal show, detach, close and dispose sequence ends this branch.
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rep.Close()
                rep.Dispose()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Doubles each single quote so that a value can sit inside a quoted SQL literal; for example,
    ''' ab'c becomes ab''c. Shared, so it reads no form state.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        If value Is Nothing Then
            ' Nothing is turned into an empty string, so callers get a literal instead of an
            ' exception from Replace.
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function

End Class
