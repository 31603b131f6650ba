' Builds and shows a printable salary order for the order selected in the two grids on this form.
' The click handler first copies the selected employee code, order number, issue date and
' execution date into variables declared outside this method, so their values persist after it
' returns. It then runs a chain of independent lookups: daily hours, signers, education,
' military-service status, service length, number of children, pay items, job history and total
' prior service. These fill the parameters of a rep_hokmpemani report, which is shown modally and
' then released. Any failure along the way is reported in a message box and nothing is printed.
Imports Fensaro
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the menu click; needs a current row in both DataGridView1 (employee) and
    ''' DataGridView2 (order) before anything else can work.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        Try

            ' Cleared first so that a failed read below does not leave the previous selection's
            ' values in these shared variables.
            code_ph = ""
            code_Sh = ""
            DateSodor = ""
            dateEjra = ""

            Try

                ' If either grid has no current row, or a cell holds Nothing, the chained ToString
                ' throws; the inner Catch turns that into a "select an order" message and leaves
                ' the Sub.
                code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim

                code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
                DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
                dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim

            Catch es As Exception

                Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End Try

            ' Default of 7.33 hours per day, kept when no calendar row matches below; saat_roz is
            ' declared outside this method, so every call resets it here.
            saat_roz = 7.33D
            Dim dt2 As New DataTable
            ' Reads the daily hours and minutes for the order's employment type (cell 5) in the
            ' issue month. DateSodor is read by position: for "1402/05/10", Mid(…,6,2) gives "05",
            ' so mah=5, and Mid(…,1,4) gives "1402". The fiscal-year subquery keeps only years
            ' whose start is on or before, and whose end is on or after, the year/month/01 built
            ' from those parts.
            dt2 = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  payan>='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", ClsFunction.DataType.DataTable)

            If dt2.Rows.Count > 0 Then

                ' Hours plus minutes as a fraction of an hour, rounded to 2 places: saat=7,
                ' dagige=20 gives 7 + 20/60 = 7.333…, stored as 7.33. Only the first returned row
                ' is used.
                saat_roz = Math.Round(Val(dt2.Rows(0).Item(0).ToString) + (Val(dt2.Rows(0).Item(1).ToString) / 60), 2)

            End If

            ' Titles and names of the three signers; each stays empty when its lookup finds no
            ' row, and the report then gets empty strings.
            Dim semat1, semat2, semat3, name1, name2, name3 As String
            semat1 = ""
            semat2 = ""
            semat3 = ""
            name1 = ""
            name2 = ""
            name3 = ""

            Dim dt As New DataTable

            Dim t1 As String
            t1 = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString() & "/01"
            t1 = set_data.date_roze
            ' Finds a signer whose validity window date_as..date_ta contains t1 and whose role
            ' column equals the literal, within the current organisation codes from set_data.
            dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & t1 & "' and date_ta>='" & t1 & "' and amzakonade=N'سوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then

                semat1 = Trim(dt.Rows(0).Item(0).ToString)
                ' This name is not taken from the query result: it joins cells 3 and 4 of the
                ' selected DataGridView1 row with one space. Only the title comes from the table.
                name1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim & " " & DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim

            End If

            ' Same date and organisation filter as above, with a different role literal; both
            ' title and name come from the first matching row.
            dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & t1 & "' and date_ta>='" & t1 & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then

                semat2 = Trim(dt.Rows(0).Item(0).ToString)
                name2 = Trim(dt.Rows(0).Item(1).ToString)

            End If

            dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & t1 & "' and date_ta>='" & t1 & "' and amzakonade=N'سوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then

                semat3 = Trim(dt.Rows(0).Item(0).ToString)
                name3 = Trim(dt.Rows(0).Item(1).ToString)

            End If

            Dim name_madrak, name_reshte As String
            name_madrak = ""
            name_reshte = ""


            ' Education is taken from the record flagged balatarin='1'; if several records carry
            ' the flag, the first row returned wins.
            dt = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & code_ph & "' and balatarin='1'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then

                name_madrak = dt.Rows(0).Item(0).ToString.Trim
                name_reshte = dt.Rows(0).Item(1).ToString.Trim

            End If

            ' Military-service status is stored as a number; the checks below map codes 0 to 6 to
            ' fixed Persian labels.
            dt = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            Dim vazhiet_nazam As String = ""

            ' A missing row, or a code outside 0–6, leaves vazhiet_nazam empty. Val turns a null
            ' or non-numeric value into 0, so such a value gets the label for code 0.
            If dt.Rows.Count > 0 Then


                If Val(dt.Rows(0).Item(0).ToString) = 0 Then

                    vazhiet_nazam = "غیر مشمول"

                End If

                If Val(dt.Rows(0).Item(0).ToString) = 1 Then

                    vazhiet_nazam = "انجام داده"

                End If

                If Val(dt.Rows(0).Item(0).ToString) = 2 Then

                    vazhiet_nazam = "انجام نداده"

                End If

                If Val(dt.Rows(0).Item(0).ToString) = 3 Then

                    vazhiet_nazam = "معافیت پزشکی"

                End If

                If Val(dt.Rows(0).Item(0).ToString) = 4 Then

                    vazhiet_nazam = "سایر معافیت ها"

                End If

                If Val(dt.Rows(0).Item(0).ToString) = 5 Then

                    vazhiet_nazam = "آماده به خدمت"

                End If

                If Val(dt.Rows(0).Item(0).ToString) = 6 Then

                    vazhiet_nazam = "خرید خدمت"

                End If


            End If

            ' The locals below hold details of the selected order; the two date strings start as
            ' runs of spaces rather than as empty strings.
            Dim dtsanavat As New DataTable

            Dim Tedad_deh As Integer = 0

            Dim dt1 As New DataTable
            Dim Noe_kar As Integer = 0
            Dim code_estekhdam As Integer = 0
            Dim date_ejra As String
            Dim DateEstekhdam As String = "       "
            Dim DateBazneshastegi As String = "         "
            Dim date_estakhdam_ As String = ""
            Dim name_post As String = ""
            Dim name_vahed As String = ""
            ' Loads the order's details (execution date, work type, employment code, service
            ' length, post and unit) by employee code from cell 2 and the order number read
            ' earlier.
            dt1 = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar, code_estekhdam,TedadDeh,sanavatsal,sanavatmah,sanavatroz,date_estakhdam,name_post,name_vahed  FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then

                date_ejra = Trim(dt1.Rows(0).Item(0).ToString)
                ' Val yields 0 for an empty or null NoeKar, and 0 means the pay items below are
                ' used without pro-rating.
                Noe_kar = Val(dt1.Rows(0).Item(1).ToString)
                code_estekhdam = Val(dt1.Rows(0).Item("code_estekhdam").ToString)
                Tedad_deh = Val(dt1.Rows(0).Item("TedadDeh").ToString)
                date_estakhdam_ = Trim(dt1.Rows(0).Item(0).ToString).Substring(1, 4)

                name_post = dt1.Rows(0).Item("name_post").ToString.Trim
                name_vahed = dt1.Rows(0).Item("name_vahed").ToString.Trim

                ' When the stored service length is zero in years, months and days alike, it is
                ' recomputed from the hire date and today's date.
                If Val(dt1.Rows(0).Item("sanavatsal").ToString) = 0 And Val(dt1.Rows(0).Item("sanavatmah").ToString) = 0 And Val(dt1.Rows(0).Item("sanavatroz").ToString) = 0 Then

                    Dim d As Date = Nothing
                    Dim nd As Date = Nothing
                    ' The hire date is held in the Shamsi calendar and converted to a Gregorian
                    ' Date before the date arithmetic below.
                    d = shamsi_to_miliadi.tabdil(dt1.Rows(0).Item("date_estakhdam").ToString.Trim)

                    Dim ne As Boolean = False
                    nd = Now()

                    Dim year As Integer = 0
                    Dim month As Integer = 0
                    Dim day As Integer = 0

                    ' Counts whole years by stepping back from now one unit at a time while the
                    ' result is still on or after the hire date. The months and days loops then
                    ' continue from where this one stopped. Example: hire date 2020-03-15 and now
                    ' 2023-05-20 give 3 years (nd = 2020-05-20), then 2 months (nd = 2020-03-20),
                    ' then 5 days.
                    While nd.AddYears(-1) >= d
                        year = year + 1
                        nd = nd.AddYears(-1)
                    End While


                    While nd.AddMonths(-1) >= d
                        month = month + 1
                        nd = nd.AddMonths(-1)
                    End While


                    While nd.AddDays(-1) >= d
                        day = day + 1
                        nd = nd.AddDays(-1)
                    End While

                    If ne = True Then
                        year = -year
                        month = -month
                        day = -day
                    End If

                    ' The computed values change only the in-memory DataTable row; this method
                    ' issues no update to the database.
                    dt1.Rows(0).Item("sanavatsal") = year
                    dt1.Rows(0).Item("sanavatmah") = month
                    dt1.Rows(0).Item("sanavatroz") = day


                End If


            End If

            If date_estakhdam_ = "1398" Then

                DateEstekhdam = ""
                date_estakhdam_ = ""

            End If

            If date_estakhdam_ = "1399" Then

                DateEstekhdam = ""
                date_estakhdam_ = ""

            End If

            If date_estakhdam_ = "1400" Then

                DateEstekhdam = ""
                date_estakhdam_ = ""

            End If
            Dim tedad_farzand1 As String
            Dim dt4 As New DataTable
            tedad_farzand1 = ""

            ' Children count comes from the social-insurance record with the latest tarikh_ejra
            ' that is on or before the order's execution date. The correlated MAX subquery picks
            ' that date per employee, and the outer filter returns its row.
            dt4 = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & date_ejra & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & date_ejra & "' )  ", ClsFunction.DataType.DataTable)

            If dt4.Rows.Count > 0 Then

                tedad_farzand1 = Val(dt4.Rows(0).Item(0).ToString)

            End If

            ' OrElse matters here. When no row was found, tedad_farzand1 is still "" and is not
            ' compared with 0. When the first source gives 0 or nothing, the medical-insurance
            ' table is queried the same way, using its TedadF column.
            If dt4.Rows.Count = 0 OrElse tedad_farzand1 = 0 Then

                dt4 = objDbfunctions.FunQry(" select TedadF  from p_ep_bime_darmani as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & date_ejra & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & date_ejra & "' )  ", ClsFunction.DataType.DataTable)

                If dt4.Rows.Count > 0 Then

                    tedad_farzand1 = Val(dt4.Rows(0).Item(0).ToString)

                End If

            End If

            ' Eighteen amount slots and eighteen name slots are filled in row order from the
            ' pay-item query; any rows past the eighteenth are not read.
            Dim p1, p2, p3, p4, p5, p6, p7, p8, p9 As Decimal
            Dim p10, p11, p12, p13, p14, p15, p16, p17, p18 As Decimal


            p1 = 0
            p2 = 0
            p3 = 0
            p4 = 0
            p5 = 0
            p6 = 0
            p7 = 0
            p8 = 0
            p9 = 0

            p10 = 0
            p11 = 0
            p12 = 0
            p13 = 0
            p14 = 0
            p15 = 0
            p16 = 0
            p17 = 0
            p18 = 0


            Dim n1, n2, n3, n4, n5, n6, n7, n8, n9 As String
            Dim n10, n11, n12, n13, n14, n15, n16, n17, n18 As String

            n1 = ""
            n2 = ""
            n3 = ""
            n4 = ""
            n5 = ""
            n6 = ""
            n7 = ""
            n8 = ""
            n9 = ""

            n10 = ""
            n11 = ""
            n12 = ""
            n13 = ""
            n14 = ""
            n15 = ""
            n16 = ""
            n17 = ""
            n18 = ""

            Dim dt5 As New DataTable
            Dim tedad_rooz_kar As Double = 0
            ' Troz, read from the base details table, is used only by work types 12 and 13 below.
            dt5 = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt5.Rows.Count > 0 Then

                tedad_rooz_kar = Val(dt5.Rows(0).Item(0).ToString)

            End If

            ' saat_maah is the number of daily hours the pay items are scaled to. The default of
            ' 7.33, used for work type 0 or any value not listed below, matches the full-time
            ' default of saat_roz, so full-time scaling leaves the amount unchanged.
            Dim saat_maah As Double = 7.33
            Dim n_kar As String = "نوع کار : تمام وقت"

            If Noe_kar = 1 Then

                saat_maah = 4
                n_kar = "نوع کار : روزانه 4 ساعت"

            End If

            If Noe_kar = 2 Then

                saat_maah = 3.5
                n_kar = "نوع کار : روزانه 3.5 ساعت"

            End If

            If Noe_kar = 3 Then

                saat_maah = 3
                n_kar = "نوع کار : روزانه 3 ساعت"

            End If

            If Noe_kar = 4 Then

                saat_maah = 2.5
                n_kar = "نوع کار : روزانه 2.5 ساعت"

            End If

            If Noe_kar = 5 Then

                saat_maah = 2
                n_kar = "نوع کار : روزانه 2 ساعت"

            End If

            If Noe_kar = 6 Then

                saat_maah = 1.5
                n_kar = "نوع کار : روزانه 1.5 ساعت"

            End If

            If Noe_kar = 7 Then

                saat_maah = 1
                n_kar = "نوع کار : روزانه 1 ساعت"

            End If

            If Noe_kar = 8 Then

                saat_maah = 0.5
                n_kar = "نوع کار : روزانه 0.5 ساعت"

            End If

            If Noe_kar = 9 Then

                saat_maah = 3.66
                n_kar = "نوع کار : روزانه 3.66 ساعت"

            End If

            If Noe_kar = 10 Then

                saat_maah = 1.16
                n_kar = "نوع کار : روزانه 1.16 ساعت"

            End If

            If Noe_kar = 11 Then

                saat_maah = 1.66
                n_kar = "نوع کار : روزانه 1.66 ساعت"

            End If

            ' Thirty is the day count used when scaling amounts. Work type 12 replaces it with
            ' Troz.
            Dim tedad_rooz_kar1 As Integer = 30
            Dim tedad_rooz_kar2 As Integer = 31

            ' Work type 12 is paid by days worked: saat_roz and saat_maah both become 1, so the
            ' factor below reduces to the day count. With Troz=20, a 3,000,000 item becomes
            ' 3,000,000/30 × 20 = 2,000,000.
            If Noe_kar = 12 Then


                tedad_rooz_kar1 = tedad_rooz_kar
                tedad_rooz_kar2 = tedad_rooz_kar
                saat_roz = 1
                saat_maah = 1
                n_kar = " نوع کار : ماهانه " & tedad_rooz_kar & " روز "

            End If

            ' Work type 13 takes its daily hours from Troz itself. With Troz=2 and saat_roz=7.33,
            ' the factor is 30/7.33 × 2 = 8.185…, rounded to 8.19.
            If Noe_kar = 13 Then

                saat_maah = tedad_rooz_kar
                n_kar = "نوع کار : روزانه " & tedad_rooz_kar & " ساعت"

            End If
            ' Both branches rank pay items by keywords in name_mazaya. Noe1 gets 1–10 for the
            ' listed items and 1000 otherwise. Noe2 gets 11–15 for a second list and 17 otherwise.
            ' Ordering by Noe1 then Noe2 puts the recognised items in a fixed sequence, which
            ' decides which p/N slot each one lands in.
            If set_narmafzar.NoeMali = 1 Then

                ' When NoeMali is 1, the join to p_Ev_Ahkam_Moshakhasat allows one more filter:
                ' items whose name matches the second pattern are dropped unless the employment
                ' code is 6, 7 or 11. Both branches also drop zero or negative amounts and names
                ' matching the first pattern.
                dt = objDbfunctions.FunQry("select mablag ,name_mazaya,case when   name_mazaya like N'%حقوق مبنا%' then 1 else case when   name_mazaya like N'%افزایش سنواتی%' then 2  else case when   name_mazaya like N'%فوق العاده شغل%' then 3  else case when   name_mazaya like N'%تفاوت حداقل دریافتی%' then 4  else case when   name_mazaya like N'%فوق العاده جذب%' then 5  else case when   name_mazaya like N'%فوق العاده بدی آب و هوا%' then 6  else case when   name_mazaya like N'%فوق العاده محرومیت از تسهیلات زندگی%' then 7  else case when   name_mazaya like N'%فوق العاده تعدیل%' then 8  else case when   name_mazaya like N'%فوق العاده خاص%' then 9  else case when   name_mazaya like N'%کمک هزینه عائله مندی%' then 10 else 1000  end end   end end  end end  end end  end end   as noe1,case when   name_mazaya like N'%کمک هزینه اولاد%' then 11 else  case when   name_mazaya like N'%فوق العاده مرزی%' then 12 else  case when   name_mazaya like N'%نوبت کاری%' then 13 else  case when   name_mazaya like N'%تفاوت  بند(ی) تبصره(12) قانون بودجه98%' then 14 else  case when   name_mazaya like N'%تفاوت  جزء(1) بند (الف) تبصره 12 قانون بودجه97%' then 15   else  17 end end end end end  as Noe2   FROM            p_Ev_Ahkam_Hogog INNER JOIN             p_Ev_Ahkam_Moshakhasat ON p_Ev_Ahkam_Hogog.code_p = p_Ev_Ahkam_Moshakhasat.code_p AND p_Ev_Ahkam_Hogog.sh_hokm = p_Ev_Ahkam_Moshakhasat.sh_hokm AND         p_Ev_Ahkam_Hogog.code_dy = p_Ev_Ahkam_Moshakhasat.code_dy WHERE        (p_Ev_Ahkam_Hogog.name_mazaya NOT LIKE N'%کارانه%') AND not (p_Ev_Ahkam_Hogog.name_mazaya  LIKE N'%مسکن%' and    p_Ev_Ahkam_Moshakhasat.code_estakhdam  not in(6,7,11)) AND (p_Ev_Ahkam_Hogog.mablag > 0) and   p_Ev_Ahkam_Hogog.sh_hokm ='" & code_Sh & "' and  p_Ev_Ahkam_Hogog.code_p='" & code_ph & "'    and p_Ev_Ahkam_Hogog.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Hogog.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Hogog.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Hogog.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Hogog.code_dy='" & set_data.code_dy & "'    order by Noe1,Noe2  ", ClsFunction.DataType.DataTable)

            Else
                ' Same ranking and ordering as above, read from p_Ev_Ahkam_Hogog alone, without
                ' the employment-code condition.
                dt = objDbfunctions.FunQry("select mablag ,name_mazaya,case when   name_mazaya like N'%حقوق مبنا%' then 1 else case when   name_mazaya like N'%افزایش سنواتی%' then 2  else case when   name_mazaya like N'%فوق العاده شغل%' then 3  else case when   name_mazaya like N'%تفاوت حداقل دریافتی%' then 4  else case when   name_mazaya like N'%فوق العاده جذب%' then 5  else case when   name_mazaya like N'%فوق العاده بدی آب و هوا%' then 6  else case when   name_mazaya like N'%فوق العاده محرومیت از تسهیلات زندگی%' then 7  else case when   name_mazaya like N'%فوق العاده تعدیل%' then 8  else case when   name_mazaya like N'%فوق العاده خاص%' then 9  else case when   name_mazaya like N'%کمک هزینه عائله مندی%' then 10 else 1000  end end   end end  end end  end end  end end   as noe1,case when   name_mazaya like N'%کمک هزینه اولاد%' then 11 else  case when   name_mazaya like N'%فوق العاده مرزی%' then 12 else  case when   name_mazaya like N'%نوبت کاری%' then 13 else  case when   name_mazaya like N'%تفاوت  بند(ی) تبصره(12) قانون بودجه98%' then 14 else  case when   name_mazaya like N'%تفاوت  جزء(1) بند (الف) تبصره 12 قانون بودجه97%' then 15   else  17 end end end end end  as Noe2   from p_Ev_Ahkam_Hogog where    name_mazaya not like N'%کارانه%'  and mablag>0 and   sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    order by Noe1,Noe2  ", ClsFunction.DataType.DataTable)


            End If
            ' Each block repeats the same steps for one row index. It takes the amount and, for a
            ' nonzero work type, scales it by (amount/30) × round(days/saat_roz × saat_maah, 2).
            ' It then stores the trimmed item name.
            If dt.Rows.Count > 0 Then

                p1 = Val(dt.Rows(0).Item(0).ToString)

                If Noe_kar <> 0 Then

                    ' Example for work type 1 (4 hours) with saat_roz 7.33 and an amount of
                    ' 3,000,000. The factor is 30/7.33 × 4 = 16.371…, rounded to 16.37, so 100,000
                    ' × 16.37 = 1,637,000. CInt then rounds to a whole number, sending exact
                    ' halves to the even neighbour.
                    p1 = CInt(((p1 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n1 = dt.Rows(0).Item(1).ToString.Trim

            End If

            ' Each guard checks the row count first, so a short result leaves the remaining slots
            ' at 0 and "".
            If dt.Rows.Count > 1 Then

                p2 = Val(dt.Rows(1).Item(0).ToString)

                If Noe_kar <> 0 Then

                    p2 = CInt(((p2 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n2 = dt.Rows(1).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 2 Then

                p3 = Val(dt.Rows(2).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p3 = CInt(((p3 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n3 = dt.Rows(2).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 3 Then

                p4 = Val(dt.Rows(3).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p4 = CInt(((p4 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n4 = dt.Rows(3).Item(1).ToString.Trim
            End If

            If dt.Rows.Count > 4 Then

                p5 = Val(dt.Rows(4).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p5 = CInt(((p5 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n5 = dt.Rows(4).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 5 Then

                p6 = Val(dt.Rows(5).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p6 = CInt(((p6 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n6 = dt.Rows(5).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 6 Then

                p7 = Val(dt.Rows(6).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p7 = CInt(((p7 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n7 = dt.Rows(6).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 7 Then

                p8 = Val(dt.Rows(7).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p8 = CInt(((p8 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n8 = dt.Rows(7).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 8 Then

                p9 = Val(dt.Rows(8).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p9 = CInt(((p9 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n9 = dt.Rows(8).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 9 Then

                p10 = Val(dt.Rows(9).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p10 = CInt(((p10 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n10 = dt.Rows(9).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 10 Then

                p11 = Val(dt.Rows(10).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p11 = CInt(((p11 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n11 = dt.Rows(10).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 11 Then

                p12 = Val(dt.Rows(11).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p12 = CInt(((p12 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n12 = dt.Rows(11).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 12 Then

                p13 = Val(dt.Rows(12).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p13 = CInt(((p13 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n13 = dt.Rows(12).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 13 Then

                p14 = Val(dt.Rows(13).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p14 = CInt(((p14 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n14 = dt.Rows(13).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 14 Then

                p15 = Val(dt.Rows(14).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p15 = CInt(((p15 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n15 = dt.Rows(14).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 15 Then

                p16 = Val(dt.Rows(15).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p16 = CInt(((p16 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n16 = dt.Rows(15).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 16 Then

                p17 = Val(dt.Rows(16).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p17 = CInt(((p17 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n17 = dt.Rows(16).Item(1).ToString.Trim

            End If

            If dt.Rows.Count > 17 Then

                p18 = Val(dt.Rows(17).Item(0).ToString)
                If Noe_kar <> 0 Then

                    p18 = CInt(((p18 / 30) * Math.Round(((tedad_rooz_kar1 / saat_roz) * saat_maah), 2)))
                End If

                n18 = dt.Rows(17).Item(1).ToString.Trim

            End If

            ' The report is created fresh on each click and released after its viewer closes.
            Dim sq As String

            Dim rep As New rep_hokmpemani

            rep_set.seting(rep)

            ' Parameter names must match those defined in the report; the signer titles are passed
            ' under "samat1".."samat3".
            rep.SetParameterValue("TedadFarzand", tedad_farzand1)
            rep.SetParameterValue("samat1", semat1)
            rep.SetParameterValue("name1", name1)
            rep.SetParameterValue("samat2", semat2)
            rep.SetParameterValue("name2", name2)
            rep.SetParameterValue("samat3", semat3)
            rep.SetParameterValue("name3", name3)
            ' The organisation name comes from set_data, not from the grid row.
            rep.SetParameterValue("namedy", set_data.name_shercat)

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
            rep.SetParameterValue("p12", p12)
            rep.SetParameterValue("p13", p13)
            rep.SetParameterValue("p14", p14)
            rep.SetParameterValue("p15", p15)
            rep.SetParameterValue("p16", p16)
            rep.SetParameterValue("p17", p17)

            rep.SetParameterValue("N1", n1)
            rep.SetParameterValue("N2", n2)
            rep.SetParameterValue("N3", n3)
            rep.SetParameterValue("N4", n4)
            rep.SetParameterValue("N5", n5)
            rep.SetParameterValue("N6", n6)
            rep.SetParameterValue("N7", n7)
            rep.SetParameterValue("N8", n8)
            rep.SetParameterValue("N9", n9)

            rep.SetParameterValue("N10", n10)
            rep.SetParameterValue("N11", n11)
            rep.SetParameterValue("N12", n12)
            rep.SetParameterValue("N13", n13)
            rep.SetParameterValue("N14", n14)
            rep.SetParameterValue("N15", n15)
            rep.SetParameterValue("N16", n16)
            rep.SetParameterValue("N17", n17)
            ' Post and unit from the order are set here, and may be replaced below by the latest
            ' job-history entry.
            rep.SetParameterValue("post", name_post)
            rep.SetParameterValue("vahed", name_vahed)

            ' ModatG is always sent empty from this method.
            rep.SetParameterValue("ModatG", "")

            sq = ""
            ' Joins job history to organisational posts and units to get the post name, unit name
            ' and prior service for the employee.
            sq = sq & " SELECT        p_poste_sazemani.name_post, p_vahed_sazemani.nod_name, p_ep_sabege.sabege_kar, p_ep_sabege.sabege_bime"
            sq = sq & " FROM            p_vahed_sazemani INNER JOIN"
            sq = sq & "        p_poste_sazemani ON p_vahed_sazemani.code_a = p_poste_sazemani.code_a AND p_vahed_sazemani.code_sh = p_poste_sazemani.code_sh AND "
            sq = sq & "      p_vahed_sazemani.code_b = p_poste_sazemani.code_b AND p_vahed_sazemani.code_da = p_poste_sazemani.code_da AND p_vahed_sazemani.code_dy = p_poste_sazemani.code_dy AND "
            sq = sq & "     p_vahed_sazemani.id = p_poste_sazemani.id_vahed INNER JOIN"
            sq = sq & "     p_ep_sabege ON p_poste_sazemani.code_dy = p_ep_sabege.code_dy AND p_poste_sazemani.code_da = p_ep_sabege.code_da AND p_poste_sazemani.code_b = p_ep_sabege.code_b AND "
            sq = sq & "    p_poste_sazemani.code_sh = p_ep_sabege.code_sh AND p_poste_sazemani.code_a = p_ep_sabege.code_a AND p_poste_sazemani.id = p_ep_sabege.id_post"
            ' Sorting by tarikh_shoro descending puts the most recent history entry in row 0.
            sq = sq & "  where   p_ep_sabege.code_p='" & code_ph & "'    and p_ep_sabege.code_a='" & set_data.code_a & "'  and p_ep_sabege.code_sh='" & set_data.code_sh & "' and p_ep_sabege.code_b='" & set_data.code_b & "' and p_ep_sabege.code_da='" & set_data.code_da & "' and p_ep_sabege.code_dy='" & set_data.code_dy & "'   ORDER BY p_ep_sabege.tarikh_shoro  DESC "
            Dim dtpost As New DataTable
            dtpost = objDbfunctions.FunQry(sq, ClsFunction.DataType.DataTable)

            ' Used only when the order itself had no post name. Setting the same parameter again
            ' replaces the value set earlier, so these win over the empty strings passed above.
            If dtpost.Rows.Count > 0 And name_post = "" Then

                rep.SetParameterValue("post", dtpost.Rows(0).Item(0).ToString.Trim)
                rep.SetParameterValue("vahed", dtpost.Rows(0).Item(1).ToString.Trim)

            End If

            sq = ""
            ' Totals prior work and insurance service over all history rows for the employee,
            ' within the current organisation codes.
            sq = sq & " SELECT       sum( p_ep_sabege.sabege_kar), sum(p_ep_sabege.sabege_bime)"
            sq = sq & " FROM            p_ep_sabege "
            sq = sq & "  where   p_ep_sabege.code_p='" & code_ph & "'    and p_ep_sabege.code_a='" & set_data.code_a & "'  and p_ep_sabege.code_sh='" & set_data.code_sh & "' and p_ep_sabege.code_b='" & set_data.code_b & "' and p_ep_sabege.code_da='" & set_data.code_da & "' and p_ep_sabege.code_dy='" & set_data.code_dy & "'     "
            Dim sabege_bime As String = ""
            Dim sabege_kar As String = ""


            dtpost = objDbfunctions.FunQry(sq, ClsFunction.DataType.DataTable)

            ' With no history rows SUM returns NULL, which gives "" and Val 0, so both texts stay
            ' empty. A positive total is shown as its whole part followed by the Persian word for
            ' days, for example 365.8 becomes "365 روز".
            If dtpost.Rows.Count > 0 Then

                If Val(dtpost.Rows(0).Item(0).ToString) > 0 Then

                    sabege_kar = Int(Val(dtpost.Rows(0).Item(0).ToString)).ToString & " روز"

                End If

                If Val(dtpost.Rows(0).Item(1).ToString) > 0 Then

                    sabege_bime = Int(Val(dtpost.Rows(0).Item(1).ToString)).ToString & " روز"

                End If

            End If


            rep.SetParameterValue("sabege_kar", sabege_kar)
            rep.SetParameterValue("sabege_bime", sabege_bime)
            ' The execution date is passed straight from cell 3 of the order grid, without
            ' trimming.
            rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            ' Selects the order's record in the report's view by employee code and order number.
            ' The organisation codes come from cells 9–13 of the selected DataGridView1 row, not
            ' from set_data as in the queries above.
            rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "

            ' ShowDialog blocks until the viewer is closed; only then is the source detached and
            ' the report closed and disposed, so the viewer is never left pointing at a disposed
            ' report.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()

        Catch ex As Exception

            ' Any error from a query, a conversion or the report is shown as its message text;
            ' nothing is retried, and the report is not shown.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub

End Class
