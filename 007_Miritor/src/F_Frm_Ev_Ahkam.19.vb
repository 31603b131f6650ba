' Builds and shows a printable report for the order selected in the two grids. It reads the person
' code from the current row of DataGridView1 and the order number and dates from DataGridView2. It
' then runs a series of queries, each scoped by code_a, set_data.code_sh, code_b, code_da and
' code_dy, and passes the results as parameters to an rep_hokmCA2 report. Amounts from
' p_Ev_Ahkam_Hogog are rescaled by the work type NoeKar, using a daily-hours figure held in the
' form field saat_roz. The selected grid rows must stay current throughout, because the method
' reads them again while filling parameters and the record selection formula.
Imports Miritor.ClsFunction
Imports Miritor.modPublic

Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the current rows first. Every later query and report parameter relies on code_ph,
    ''' code_Sh and DateSodor set here, and on DataGridView1.CurrentRow staying on the same row
    ''' until the report closes.
    ''' </summary>
    Private Sub printAtash2()
        ' Clearing these form fields first means a failed read below leaves them empty rather than
        ' holding the previous selection's values.
        code_ph = ""
        code_Sh = ""
        DateSodor = ""
        dateEjra = ""
        Try
            ' If either grid has no current row, or a cell value is Nothing, the access throws.
            ' The catch then shows the selection message and leaves without printing anything.
            code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString().Trim()
            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString().Trim()
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString().Trim()
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString().Trim()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End Try

        ' Default daily hours, kept when no p_tagvim_datagrid row matches. This form field is the
        ' divisor in every amount rescaling below, and it is reset on each call.
        saat_roz = 7.33
        Dim Datesatr As New DataTable
        ' Looks up hours and minutes for the employment code in column 5 of the order row, for the
        ' month of DateSodor. DateSodor is cut by position: with '1400/03/15', Mid(...,6,2) gives
        ' '03' so mah=3, and Mid(...,1,4) gives '1400'. The fiscal year must have shoro on or
        ' before, and payan on or after, that year/month/01 date.
        Datesatr = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid " _
               & "  where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString().Trim()) & "' " _
                                             & "     and code_a='" & code_a & "' " _
                                             & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                             & " and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where " _
                                             & " shoro<='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' " _
                                      & "      and code_a='" & code_a & "' " _
                                             & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                             & " and  payan>='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", DataType.DataTable)


        If Datesatr.Rows.Count > 0 Then
            ' Hours plus minutes as a fraction, rounded to two places: saat=7 and dagige=20 give 7
            ' + 20/60 = 7.333, stored as 7.33. Only the first row is used if several match.
            saat_roz = Math.Round(Val(Datesatr.Rows(0).Item(0).ToString) + (Val(Datesatr.Rows(0).Item(1).ToString) / 60), 2)

        End If


        Dim code_sh1 As String = ""
        Dim code_sh2 As String = ""
        Dim code_sh5 As String = ""

        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name5 As String = ""

        Dim dt1 As New DataTable
        Dim dat_roze As String
        dat_roze = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) + "/" + set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString + "/01"
        dat_roze = set_data.date_roze
        ' Signer rows are those whose date_as to date_ta range contains dat_roze, taken from
        ' set_data.date_roze. Each of the three lookups differs only in the amzakonade value it
        ' filters on.
        dt1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & dat_roze & "' and date_ta>='" & dat_roze & "' and amzakonade=N'سوم' " _
                              & " and code_a='" & code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                          & " ", DataType.DataTable)
        ' Only the first matching row is used for each signer role. When none matches, the code
        ' and name stay empty strings and the report shows blanks for that role.
        If dt1.Rows.Count > 0 Then
            code_sh1 = Trim(dt1.Rows(0).Item(0).ToString)
            name1 = DataGridView1.CurrentRow.Cells(3).Value.ToString().Trim() + " " + DataGridView1.CurrentRow.Cells(4).Value.ToString().Trim()
        End If
        ' Same lookup for the next role: semat goes into code_sh2 and name into name2.
        dt1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & dat_roze & "' and date_ta>='" & dat_roze & "' and amzakonade=N'دوم' " _
                               & " and code_a='" & code_a & "' " _
                                           & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                           & " ", DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            code_sh2 = Trim(dt1.Rows(0).Item(0).ToString)
            name2 = Trim(dt1.Rows(0).Item(1).ToString)
        End If
        ' Same lookup again, filling code_sh5 and name5; these go to the report's samat3 and name3
        ' parameters.
        dt1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & dat_roze & "' and date_ta>='" & dat_roze & "' and amzakonade=N'پنجم' " _
                            & " and code_a='" & code_a & "' " _
                                        & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                        & " ", DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            code_sh5 = Trim(dt1.Rows(0).Item(0).ToString)
            name5 = Trim(dt1.Rows(0).Item(1).ToString)
        End If

        Dim name_madrak As String = ""
        Dim name_reshte As String = ""

        ' Only the row flagged balatarin='1' supplies the education fields. Without such a row,
        ' both fields stay empty.
        dt1 = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & code_ph & "' and balatarin='1'  " _
                                         & " and code_a='" & code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                          & " ", DataType.DataTable)
        If dt1.Rows.Count > 0 Then

            name_madrak = dt1.Rows(0).Item(0).ToString.Trim()
            name_reshte = dt1.Rows(0).Item(1).ToString.Trim()
        End If

        dt1 = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & code_ph & "'   " _
                                        & " and code_a='" & code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                          & " ", DataType.DataTable)
        Dim vazhiet_nazam As String = ""
        ' Numeric codes 0 to 6 map to fixed labels; any other number, or no row at all, leaves
        ' vazhiet_nazam empty. Val reads a null or non-numeric value as 0, which selects the first
        ' label.
        If dt1.Rows.Count > 0 Then
            If Val(dt1.Rows(0).Item(0).ToString) = 0 Then vazhiet_nazam = "غیر مشمول"
            If Val(dt1.Rows(0).Item(0).ToString) = 1 Then vazhiet_nazam = "انجام داده"
            If Val(dt1.Rows(0).Item(0).ToString) = 2 Then vazhiet_nazam = "انجام نداده"
            If Val(dt1.Rows(0).Item(0).ToString) = 3 Then vazhiet_nazam = "معافیت پزشکی"
            If Val(dt1.Rows(0).Item(0).ToString) = 4 Then vazhiet_nazam = "سایر معافیت ها"
            If Val(dt1.Rows(0).Item(0).ToString) = 5 Then vazhiet_nazam = "آماده به خدمت"
            If Val(dt1.Rows(0).Item(0).ToString) = 6 Then vazhiet_nazam = "خرید خدمت"

        End If


        Dim dt As New DataTable
        Dim SenVaz As Integer = 0
        Dim dt2 As New DataTable
        Dim NoeKar As Integer = 0
        Dim Tarikh_Esteghrar As String
        Dim code_estekhdam As Integer = 0

        Dim shb As String = "       "
        Dim dateb As String = "         "
        Dim Sal_Ejra As String = ""
        Dim Dag As Decimal = 0
        Dim Tozihat As String = ""

        ' Reads the order details for the selected person and order. Column 0 (date_ejra) feeds
        ' both Tarikh_Esteghrar and Sal_Ejra. With no row, Tarikh_Esteghrar stays Nothing, which
        ' concatenates as an empty string in the insurance queries below.
        dt2 = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar, code_estekhdam,TedadDeh,sharh FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()) & "'  and  sh_hokm =N'" & Me.code_Sh & "' " _
               & "     and code_a='" & code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                          & " ", DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            Tarikh_Esteghrar = Trim(dt2.Rows(0).Item(0).ToString)

            NoeKar = Val(dt2.Rows(0).Item(1).ToString)
            code_estekhdam = Val(dt2.Rows(0).Item("code_estekhdam").ToString)
            SenVaz = Val(dt2.Rows(0).Item("TedadDeh").ToString)
            ' Sal_Ejra is the first four characters of date_ejra, e.g. '1400' from '1400/01/01'. A
            ' value shorter than four characters throws here.
            Sal_Ejra = Trim(dt2.Rows(0).Item(0).ToString).Substring(0, 4)
            Tozihat = Trim(dt2.Rows(0).Item("sharh").ToString)
        End If

        Dim dt5 As New DataTable

        ' Troz from the base table feeds Dag, which only work types 12 and 13 use below.
        dt5 = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()) & "'  and  sh_hokm =N'" & Me.code_Sh & "' " _
               & "     and code_a='" & code_a & "' " _
                                          & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                          & " ", DataType.DataTable)


        If dt5.Rows.Count > 0 Then
            dag = Val(dt5.Rows(0).Item(0).ToString)
        End If

        ' Sal_Ejra selects the shb and dateb values passed to the report. For any year not listed
        ' here, the initial blank-padded strings are kept.
        If Sal_Ejra = "1398" Then
            shb = ""
            dateb = ""


        End If

        If Sal_Ejra = "1399" Then
            shb = "59372"
            dateb = "16/11/1398"

        End If

        If Sal_Ejra = "1400" Then
            shb = "2132"
            dateb = "23/01/1400"

        End If

        If Sal_Ejra = "1401" Then
            shb = "265344"
            dateb = "22/12/1400"

        End If

        Dim dt4 As New DataTable

        Dim tedad As String = ""


        ' Child count comes from the latest p_ep_bime_Ejtemai row dated on or before
        ' Tarikh_Esteghrar. The subquery picks max(tarikh_ejra) for the same person under the same
        ' location filters.
        dt4 = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()) & "' " _
                               & " and     code_a='" & code_a & "' " _
                                   & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                   & "  and a.tarikh_ejra <= '" & Tarikh_Esteghrar & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & code_a & "' " _
                                   & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                   & " and b.tarikh_ejra <= '" & Tarikh_Esteghrar & "' )  ", DataType.DataTable)

        If dt4.Rows.Count > 0 Then
            ' Val yields a Double that is stored in the string tedad, so a null or non-numeric
            ' value becomes '0'.
            tedad = Val(dt4.Rows(0).Item(0).ToString)


        Else


            ' With no social insurance row, the same latest-on-or-before lookup runs against
            ' p_ep_bime_darmani, taking tabai2. If that also finds nothing, tedad stays an empty
            ' string.
            dt4 = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()) & "' " _
                          & " and     code_a='" & code_a & "' " _
                              & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                              & "  and a.tarikh_ejra <= '" & Tarikh_Esteghrar & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "' " _
                              & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                              & " and b.tarikh_ejra <= '" & Tarikh_Esteghrar & "' )  ", DataType.DataTable)

            If dt4.Rows.Count > 0 Then
                tedad = Val(dt4.Rows(0).Item(0).ToString)


            End If

        End If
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

        ' ty_dar_hafte is the daily hours for the work type and NoeK the matching report label.
        ' NoeKar 0, or any unlisted value, keeps 7.33 hours and the full-time label, and NoeKar 0
        ' also skips the rescaling below.
        Dim ty_dar_hafte As Double = 7.33
        Dim NoeK As String = "نوع کار : تمام وقت"
        If NoeKar = 1 Then
            ty_dar_hafte = 4
            NoeK = "نوع کار : روزانه 4 ساعت"
        End If
        If NoeKar = 2 Then
            ty_dar_hafte = 3.5
            NoeK = "نوع کار : روزانه 3.5 ساعت"
        End If
        If NoeKar = 3 Then
            ty_dar_hafte = 3
            NoeK = "نوع کار : روزانه 3 ساعت"
        End If
        If NoeKar = 4 Then
            ty_dar_hafte = 2.5
            NoeK = "نوع کار : روزانه 2.5 ساعت"
        End If
        If NoeKar = 5 Then
            ty_dar_hafte = 2
            NoeK = "نوع کار : روزانه 2 ساعت"
        End If
        If NoeKar = 6 Then
            ty_dar_hafte = 1.5
            NoeK = "نوع کار : روزانه 1.5 ساعت"
        End If
        If NoeKar = 7 Then
            ty_dar_hafte = 1
            NoeK = "نوع کار : روزانه 1 ساعت"
        End If
        If NoeKar = 8 Then
            ty_dar_hafte = 0.5
            NoeK = "نوع کار : روزانه 0.5 ساعت"
        End If

        If NoeKar = 9 Then
            ty_dar_hafte = 3.66
            NoeK = "نوع کار : روزانه 3.66 ساعت"
        End If
        If NoeKar = 10 Then
            ty_dar_hafte = 1.16
            NoeK = "نوع کار : روزانه 1.16 ساعت"
        End If
        If NoeKar = 11 Then
            ty_dar_hafte = 1.66
            NoeK = "نوع کار : روزانه 1.66 ساعت"
        End If

        ' baraye_tabdil30 is the day count in the rescaling factor. It stays 30 unless work type
        ' 12 replaces it.
        Dim baraye_tabdil30 As Integer = 30
        Dim Taor As Integer = 31

        ' Work type 12 counts days per month. With saat_roz and ty_dar_hafte both 1, the factor
        ' becomes Dag, so an amount is paid for Dag of 30 days; Dag=15 halves it. Convert.ToInt32
        ' rounds a fractional Dag to the nearest integer, ties to even.
        If NoeKar = 12 Then
            baraye_tabdil30 = Convert.ToInt32(Dag)
            Taor = Convert.ToInt32(Dag)
            saat_roz = 1
            ty_dar_hafte = 1
            NoeK = " نوع کار : ماهانه " & Dag & " روز "

        End If
        ' Work type 13 takes Dag as the daily hours, leaving saat_roz and the 30-day base
        ' unchanged.
        If NoeKar = 13 Then
            ty_dar_hafte = Convert.ToDouble(Dag)
            NoeK = "نوع کار : روزانه " & Dag & " ساعت"
        End If

        ' Each amount below follows one pattern: the sum or first mablag for this order. For any
        ' NoeKar other than 0 it then becomes CInt(amount / 30 * Round(baraye_tabdil30 / saat_roz
        ' * ty_dar_hafte, 2)). With saat_roz 7.33 and NoeKar 1, 30/7.33*4 rounds to 16.37, so
        ' 3,000,000 becomes 100,000 * 16.37 = 1,637,000.
        dt4 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حق ایثارگری'   ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                              & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                              & " ", DataType.DataTable)


        ' A sum over no rows still returns one row with a null value, which Val reads as 0. The
        ' amount is then 0 whatever the scaling.
        If dt4.Rows.Count > 0 Then
            p11 = Val(dt4.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then p11 = CInt(p11 / 30 * Math.Round(baraye_tabdil30 / saat_roz * ty_dar_hafte, 2))

        End If


        dt4 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                                & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                & " ", DataType.DataTable)


        If dt4.Rows.Count > 0 Then
            p1 = Val(dt4.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then p1 = CInt(p1 / 30 * Math.Round(baraye_tabdil30 / saat_roz * ty_dar_hafte, 2))


        End If

        ' Unlike the sum queries, this one selects mablag directly, so only the first returned row
        ' counts if several rows match.
        dt4 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                                & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                & " ", DataType.DataTable)


        If dt4.Rows.Count > 0 Then
            p2 = Val(dt4.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then p2 = CInt(p2 / 30 * Math.Round(baraye_tabdil30 / saat_roz * ty_dar_hafte, 2))


        End If


        dt4 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                                & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                                & " ", DataType.DataTable)

        If dt4.Rows.Count > 0 Then
            p3 = Val(dt4.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then p3 = CInt(p3 / 30 * Math.Round(baraye_tabdil30 / saat_roz * ty_dar_hafte, 2))
        End If

        dt4 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                               & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                               & " ", DataType.DataTable)

        If dt4.Rows.Count > 0 Then
            p10 = Val(dt4.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then p10 = CInt(p10 / 30 * Math.Round(baraye_tabdil30 / saat_roz * ty_dar_hafte, 2))


        End If

        dt4 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'نوبت کاری'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                              & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                              & " ", DataType.DataTable)

        If dt4.Rows.Count > 0 Then
            p4 = Val(dt4.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then p4 = CInt(p4 / 30 * Math.Round(baraye_tabdil30 / saat_roz * ty_dar_hafte, 2))
        End If

        ' Both allowance names are summed into the single amount p5.
        dt4 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  or  name_mazaya=N'حق تاهل'  )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                             & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                             & " ", DataType.DataTable)

        If dt4.Rows.Count > 0 Then
            p5 = Val(dt4.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then p5 = CInt(p5 / 30 * Math.Round(baraye_tabdil30 / saat_roz * ty_dar_hafte, 2))
        End If

        dt4 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                               & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                               & " ", DataType.DataTable)
        If dt4.Rows.Count > 0 Then
            p6 = Val(dt4.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then p6 = CInt(p6 / 30 * Math.Round(baraye_tabdil30 / saat_roz * ty_dar_hafte, 2))
        End If
        dt4 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                               & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                               & " ", DataType.DataTable)
        If dt4.Rows.Count > 0 Then
            p7 = Val(dt4.Rows(0).Item(0).ToString)
            If NoeKar <> 0 Then p7 = CInt(p7 / 30 * Math.Round(baraye_tabdil30 / saat_roz * ty_dar_hafte, 2))
        End If

        dt4 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                               & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                               & " ", DataType.DataTable)

        If dt4.Rows.Count > 0 Then
        End If

        dt4 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "' " _
                              & " and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " _
                              & " ", DataType.DataTable)

        If dt4.Rows.Count > 0 Then
            p9 = 0
            If NoeKar <> 0 Then p9 = 0

        End If


        Dim rep As New rep_hokmCA2
        seting(rep)


        ' Parameter names must match those defined in rep_hokmCA2. Each takes one of the values
        ' gathered above.
        rep.SetParameterValue("TedadFarzand", tedad)
        rep.SetParameterValue("samat1", code_sh1)
        rep.SetParameterValue("name1", name1)

        rep.SetParameterValue("samat2", code_sh2)
        rep.SetParameterValue("name2", name2)

        rep.SetParameterValue("samat3", code_sh5)
        rep.SetParameterValue("name3", name5)

        ' Tozihat is split into slices of up to 2000 characters across sh, sh1 and sh3. Mid is
        ' 1-based, so 4500 characters give sh 1-2000, sh1 2001-4000 and sh3 4001-4500. Exactly
        ' 4000 characters takes the middle branch and fills only sh and sh1.
        If Tozihat.Length > 4000 Then

            rep.SetParameterValue("sh", Mid(Tozihat, 1, 2000))
            rep.SetParameterValue("sh1", Mid(Tozihat, 2001, 2000))
            rep.SetParameterValue("sh3", Mid(Tozihat, 4001))
        Else
            If Tozihat.Length > 2000 Then

                rep.SetParameterValue("sh", Mid(Tozihat, 1, 2000))
                rep.SetParameterValue("sh1", Mid(Tozihat, 2001))
                rep.SetParameterValue("sh3", "")

            Else
                rep.SetParameterValue("sh", Tozihat)
                rep.SetParameterValue("sh1", "")
                rep.SetParameterValue("sh3", "")

            End If
        End If
        ' Province, county and district names are looked up from columns 9, 10 and 11 of the
        ' person row. Rows(0) assumes a match and throws if a lookup returns no row.
        dt = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString().Trim() & "' ", DataType.DataTable)
        rep.SetParameterValue("namea", dt.Rows(0).Item(0).ToString.Trim)
        dt = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString().Trim() & "' " _
       & "and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString().Trim() & "'  ", DataType.DataTable)
        rep.SetParameterValue("namesh", dt.Rows(0).Item(0).ToString.Trim)
        dt = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString().Trim() & "' " _
       & "and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString().Trim() & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString().Trim() & "' ", DataType.DataTable)
        rep.SetParameterValue("nameb", dt.Rows(0).Item(0).ToString.Trim)
        ' namedy comes straight from column 0 of the person row rather than from a query.
        rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString().Trim)

        rep.SetParameterValue("name_madrak", name_madrak)
        rep.SetParameterValue("name_reshte", name_reshte)
        rep.SetParameterValue("vazhiet_nazam", vazhiet_nazam)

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
        rep.SetParameterValue("p11", p11)

        rep.SetParameterValue("shb", shb)
        rep.SetParameterValue("dateb", dateb)
        ' A failure while setting NoeK is swallowed, so the report can still be shown.
        Try
            rep.SetParameterValue("NoeK", NoeK)
        Catch ex As Exception

        End Try
        ' maha and DateEjra both take column 3 of the order row, the same cell read into dateEjra
        ' at the start.
        rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString().Trim)
        ' mahb prefers date_atabar from the order details when tabdil of it passes IsDate.
        ' Otherwise it falls back to day 30 of month 12 in DateSodor's year, and to day 29 when
        ' that date also fails the check.
        If dt2.Rows.Count > 0 AndAlso IsDate(tabdil(dt2.Rows(0).Item(2).ToString.Trim)) Then

            rep.SetParameterValue("mahb", dt2.Rows(0).Item(2).ToString.Trim)
        Else
            If IsDate(tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString(), 1, 4) + "/12/30")) Then
                rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString(), 1, 4) + "/12/30")

            Else
                rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString(), 1, 4) + "/12/29")

            End If
        End If
        rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)

        ' Limits the report's records to the selected person and order, under the location codes
        ' in columns 9 to 13 of the person row. These codes come from the grid, while the queries
        ' above used the form fields code_a, set_data.code_sh, code_b, code_da and code_dy.
        rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "' " _
                    & " and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString().Trim) & "'" _
                                     & " and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString().Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString().Trim) & "' " _
                                     & " and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString().Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString().Trim) & "'    "


        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        ' ShowDialog blocks until the viewer is closed. The source is then detached and the report
        ' closed and disposed, so each print builds a fresh report object.
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()


    End Sub


End Class
