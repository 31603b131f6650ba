' Builds and shows a Crystal Reports printout of the personnel order (hokm) selected in
' DataGridView2 for the person selected in DataGridView1. The menu handler reads keys from the two
' grids' current rows. It then runs a chain of lookups through objDbfunctions.FunQry, most of them
' filtered by the set_data location codes. It scales the stored salary items by the order's work
' type into a 30-day figure (k) and a 31-day figure (s), and passes everything to the report as
' parameters. Lit doubles single quotes in values concatenated into the SQL text and into the
' report's selection formula, and the non-local values code_ph, code_Sh, DateSodor, dateEjra and
' saat_roz are reset and refilled on each click.
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps must run in this order because later ones depend on earlier results. The daily
    ''' hours (saat_roz), the order's work type (noe_kar2) and Troz (boData) must all be known
    ''' before the salary items are scaled. Every parameter must be set before the report is handed
    ''' to the viewer.
    ''' </summary>
    Private Sub فرمتسایر2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمتسایر2ToolStripMenuItem.Click

        Dim ta As String


        ' The outer Try catches any failure in the lookups, conversions or report setup and shows
        ' its message instead of letting it escape the click handler.
        Try
            ' These non-local values are cleared first, so a failed read below cannot leave values
            ' from an earlier selection in place.
            code_ph = ""
            code_Sh = ""
            DateSodor = ""

            dateEjra = ""
            Try
                ' If either grid has no current row, or a cell holds Nothing, the member access
                ' throws. The Catch turns that into the "please select the order" message and an
                ' early exit. Column 2 of DataGridView1 holds the person code used as code_p in
                ' the later queries.
                code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim
                code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim  'مشخصه حکم انتخاب شده
                ' DateSodor is later cut by position, characters 1–4 as the year and 6–7 as the
                ' month, so it must be in a yyyy/mm/dd layout. dateEjra is only stored here.
                DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
                dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim


            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            'ساعت کاری روزانه برای حقوق ثابت --------------------------
            saat_roz = 7.33

            Dim dt4 As New DataTable

            ' Looks up the daily hours and minutes for the order's employment code (DataGridView2
            ' column 5, passed through Val so non-numeric text becomes 0) in the issue month of
            ' DateSodor. The lookup is limited to the fiscal year in p_sal_mali whose shoro..payan
            ' range covers the first day of that month.
            dt4 = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & Lit(Trim(Mid(DateSodor, 1, 4))) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  payan>='" & Lit(Trim(Mid(DateSodor, 1, 4))) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", ClsFunction.DataType.DataTable)

            If dt4.Rows.Count > 0 Then
                ' Minutes become a fraction of an hour and the sum is rounded to two places: 7
                ' hours 20 minutes gives 7 + 20/60 = 7.333, which rounds to 7.33. A row with 0
                ' hours and 0 minutes makes saat_roz zero. Unless the work type is 12, the salary
                ' formulas below then divide by it, and the resulting exception from the division
                ' or from CInt ends in the outer Catch.
                saat_roz = Math.Round(Val(dt4.Rows(0).Item(0).ToString) + (Val(dt4.Rows(0).Item(1).ToString) / 60), 2)
            End If
            ' The Using block disposes the report object once the viewer dialog has closed, or
            ' when an exception leaves the block.
            Using rep As New rep_hokmMaliNazer2
            rep_set.seting(rep)
            Dim dt As New DataTable
            ' Province, county and district names come from astan, shahrastan and bakhsh, keyed by
            ' DataGridView1 columns 9, 10 and 11, with each query narrowing by one more code. A
            ' missing row sends an empty name, so the report parameter is still supplied.
            dt = objDbfunctions.FunQry("select name_a from astan where code_a='" & Lit(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                rep.SetParameterValue("namea", dt.Rows(0).Item(0).ToString.Trim)
            Else
                rep.SetParameterValue("namea", "")
            End If


            dt = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & Lit(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & Lit(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                rep.SetParameterValue("namesh", dt.Rows(0).Item(0).ToString.Trim)
            Else
                rep.SetParameterValue("namesh", "")
            End If

            dt = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & Lit(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & Lit(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'   and  code_b='" & Lit(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                rep.SetParameterValue("nameb", dt.Rows(0).Item(0).ToString.Trim)
            Else
                rep.SetParameterValue("nameb", "")
            End If

            rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)

            Dim samat1 As String = ""
            Dim samat2 As String = ""
            Dim samat3 As String = ""
            Dim samat4 As String = ""

            Dim name1 As String = ""
            Dim name2 As String = ""
            Dim name3 As String = ""
            Dim name4 As String = ""

            Dim dt2 As New DataTable

            Dim dt3 As New DataTable
            Dim tar2 As String
            tar2 = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/01"
            tar2 = set_data.date_roze
            ' Signer rows are those in amzakonadegan whose date_as..date_ta range contains tar2,
            ' the working date taken from set_data.date_roze, and whose amzakonade rank matches
            ' the ordinal word in the query.
            dt2 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tar2 & "' and date_ta>='" & tar2 & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' The first signature slot gets the fixed title "technical supervisor" and the
            ' selected person's own name from DataGridView1 columns 3 and 4. It is filled only
            ' when a second-rank signer row exists for tar2.
            If dt2.Rows.Count > 0 Then
                samat1 = "ناظر فنی"
                name1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim & " " & DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
            End If

            ' The same second-rank query fills slot 2 with that signer's title and name. Slots 3
            ' and 4 take the third and fifth ranks, and any rank with no row leaves its slot
            ' empty.
            dt2 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tar2 & "' and date_ta>='" & tar2 & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                samat2 = Trim(dt2.Rows(0).Item(0).ToString)
                name2 = Trim(dt2.Rows(0).Item(1).ToString)
            End If

            dt2 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tar2 & "' and date_ta>='" & tar2 & "' and amzakonade=N'سوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                samat3 = Trim(dt2.Rows(0).Item(0).ToString)
                name3 = Trim(dt2.Rows(0).Item(1).ToString)
            End If

            dt2 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tar2 & "' and date_ta>='" & tar2 & "' and amzakonade=N'پنجم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                samat4 = Trim(dt2.Rows(0).Item(0).ToString)
                name4 = Trim(dt2.Rows(0).Item(1).ToString)
            End If

            Dim name_madrak As String = ""
            Dim name_reshte As String = ""

            ' Only education rows flagged balatarin = '1' are read, and only the first of them is
            ' used if more than one is flagged.
            dt2 = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & Lit(code_ph) & "' and balatarin='1'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                name_madrak = dt2.Rows(0).Item(0).ToString.Trim
                name_reshte = dt2.Rows(0).Item(1).ToString.Trim
            End If

            ' The numeric military-service status 0–6 is mapped to its Persian label. Any other
            ' value, or no row, leaves the label empty. Val turns a null or non-numeric cell into
            ' 0, so such a cell shows as status 0.
            dt2 = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            Dim vazhiet_nazam As String = ""
            If dt2.Rows.Count > 0 Then
                If Val(dt2.Rows(0).Item(0).ToString) = 0 Then
                    vazhiet_nazam = "غیر مشمول"
                End If
                If Val(dt2.Rows(0).Item(0).ToString) = 1 Then
                    vazhiet_nazam = "انجام داده"
                End If
                If Val(dt2.Rows(0).Item(0).ToString) = 2 Then
                    vazhiet_nazam = "انجام نداده"
                End If

                If Val(dt2.Rows(0).Item(0).ToString) = 3 Then
                    vazhiet_nazam = "معافیت پزشکی"
                End If

                If Val(dt2.Rows(0).Item(0).ToString) = 4 Then
                    vazhiet_nazam = "سایر معافیت ها"
                End If

                If Val(dt2.Rows(0).Item(0).ToString) = 5 Then
                    vazhiet_nazam = "آماده به خدمت"
                End If

                If Val(dt2.Rows(0).Item(0).ToString) = 6 Then
                    vazhiet_nazam = "خرید خدمت"
                End If

            End If


            rep.SetParameterValue("name_madrak", name_madrak)
            rep.SetParameterValue("name_reshte", name_reshte)


            rep.SetParameterValue("vazhiet_nazam", vazhiet_nazam)


            Dim dt1 As New DataTable
            Dim noe_kar2 As Integer = 0
            ' The order's execution date, work type and date_atabar come from
            ' p_Ev_Ahkam_Moshakhasat_show. With no row, noe_kar2 stays 0 and the full-time rules
            ' below apply.
            dt1 = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Lit(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and  sh_hokm =N'" & Lit(code_Sh) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                ta = Trim(dt1.Rows(0).Item(0).ToString)
                noe_kar2 = Val(dt1.Rows(0).Item(1).ToString)

            End If
            Dim dt_falzand As New DataTable
            Dim tedad_farzand As String = ""

            ' The child count comes from the social-insurance row with the latest tarikh_ejra not
            ' after the order's execution date ta; the correlated subquery picks that maximum for
            ' the person. When no such row exists, the same latest-on-or-before rule is applied to
            ' p_ep_bime_darmani and its tabai2 column instead. With neither, the parameter is
            ' empty text.
            dt_falzand = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & Lit(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & Lit(ta) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & Lit(ta) & "' )  ", ClsFunction.DataType.DataTable)
            If dt_falzand.Rows.Count > 0 Then
                ' Val yields a Double that is stored in the String tedad_farzand, so the report
                ' receives the number as text, for example "2".
                tedad_farzand = Val(dt_falzand.Rows(0).Item(0).ToString)
            Else
                dt_falzand = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Lit(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & Lit(ta) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & Lit(ta) & "' )  ", ClsFunction.DataType.DataTable)
                If dt_falzand.Rows.Count > 0 Then
                    tedad_farzand = Val(dt_falzand.Rows(0).Item(0).ToString)
                End If
            End If

            rep.SetParameterValue("TedadFarzand", tedad_farzand)

            rep.SetParameterValue("samat1", samat1)
            rep.SetParameterValue("name1", name1)
            rep.SetParameterValue("samat2", samat2)
            rep.SetParameterValue("name2", name2)
            rep.SetParameterValue("samat3", samat3)
            rep.SetParameterValue("name3", name3)
            rep.SetParameterValue("Semat4", samat4)
            rep.SetParameterValue("Name4", name4)

            Dim k1 As Decimal = 0
            Dim k2 As Decimal = 0
            Dim k3 As Decimal = 0
            Dim k4 As Decimal = 0
            Dim k5 As Decimal = 0
            Dim k6 As Decimal = 0
            Dim k7 As Decimal = 0
            Dim k8 As Decimal = 0
            Dim k9 As Decimal = 0


            Dim k10 As Decimal = 0
            Dim k11 As Decimal = 0

            Dim s1 As Decimal = 0
            Dim s2 As Decimal = 0
            Dim s3 As Decimal = 0
            Dim s4 As Decimal = 0
            Dim s5 As Decimal = 0
            Dim s6 As Decimal = 0
            Dim s7 As Decimal = 0
            Dim s8 As Decimal = 0
            Dim s9 As Decimal = 0

            Dim s10 As Decimal = 0
            Dim s11 As Decimal = 0

            Dim dt321 As New DataTable
            Dim boData As Decimal = 0
            ' Troz of the order is read into boData. It matters only for work types 12 (days per
            ' month) and 13 (hours per day).
            dt321 = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Lit(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and  sh_hokm =N'" & Lit(code_Sh) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt321.Rows.Count > 0 Then
                boData = Val(dt321.Rows(0).Item(0).ToString)
            End If


            ' saat_k is the number of daily hours the order pays for, and NoeK is the matching
            ' label shown on the report. Types 1–11 map to fixed hours, from 4 down to 0.5 plus
            ' 3.66, 1.16 and 1.66. Any value outside 1–13, including 0, keeps 7.33 and the
            ' full-time label.
            Dim saat_k As Double = 7.33
            Dim NoeK As String = "نوع کار : تمام وقت"
            If noe_kar2 = 1 Then                  ' حقوق به تفکیک تعداد ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 4
                NoeK = "نوع کار : روزانه 4 ساعت"
            End If
            If noe_kar2 = 2 Then                 ' حقوق به تفکیک   ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 3.5
                NoeK = "نوع کار : روزانه 3.5 ساعت"
            End If

            If noe_kar2 = 3 Then                  ' حقوق به تفکیک تعداد ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 3
                NoeK = "نوع کار : روزانه 3 ساعت"
            End If
            If noe_kar2 = 4 Then                 ' حقوق به تفکیک   ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 2.5
                NoeK = "نوع کار : روزانه 2.5 ساعت"
            End If

            If noe_kar2 = 5 Then                  ' حقوق به تفکیک تعداد ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 2
                NoeK = "نوع کار : روزانه 2 ساعت"
            End If
            If noe_kar2 = 6 Then                 ' حقوق به تفکیک   ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 1.5
                NoeK = "نوع کار : روزانه 1.5 ساعت"
            End If

            If noe_kar2 = 7 Then                  ' حقوق به تفکیک تعداد ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 1
                NoeK = "نوع کار : روزانه 1 ساعت"
            End If
            If noe_kar2 = 8 Then                 ' حقوق به تفکیک   ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 0.5
                NoeK = "نوع کار : روزانه 0.5 ساعت"
            End If


            If noe_kar2 = 9 Then                  ' حقوق به تفکیک تعداد ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 3.66
                NoeK = "نوع کار : روزانه 3.66 ساعت"
            End If
            If noe_kar2 = 10 Then                 ' حقوق به تفکیک   ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 1.16
                NoeK = "نوع کار : روزانه 1.16 ساعت"
            End If

            If noe_kar2 = 11 Then                 ' حقوق به تفکیک   ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = 1.66
                NoeK = "نوع کار : روزانه 1.66 ساعت"
            End If


            ' rooz_mah is the 30-day base behind the k (p parameter) figures, and rooz_darmah is
            ' the 31-day base behind the s figures.
            Dim rooz_mah As Integer = 30
            Dim rooz_darmah As Integer = 31

            ' For a monthly-days order, both day bases become Troz and both hour factors become 1,
            ' so each item becomes amount / 30 × Troz. For example, an amount of 3,000,000 with
            ' Troz 20 gives 100,000 × 20 = 2,000,000 for both k and s. Assigning the Decimal
            ' boData to the Integer day counts rounds it to a whole number.
            If noe_kar2 = 12 Then
                rooz_mah = boData
                rooz_darmah = boData
                saat_roz = 1
                saat_k = 1
                NoeK = " نوع کار : ماهانه " & boData & " روز "
            End If


            ' For an hourly order, saat_k becomes Troz while saat_roz keeps the calendar value, so
            ' pay is scaled by Troz / saat_roz.
            If noe_kar2 = 13 Then                 ' حقوق به تفکیک   ساعت کار نام آنها به صورت روزانه دریافت میشود
                saat_k = boData
                NoeK = "نوع کار : روزانه " & boData & " ساعت"
            End If

            Dim dt31 As New DataTable
            ' Each salary item is read from p_Ev_Ahkam_Hogog by its name_mazaya label for this
            ' person and order. This query and the base-salary query use sum(mablag), which always
            ' returns one row: it is NULL when nothing matches, and Val reads that as 0. The other
            ' item queries take only the first matching row.
            dt31 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حق ایثارگری'   ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then
                k11 = Val(dt31.Rows(0).Item(0).ToString)
                ' With noe_kar2 = 0, k keeps the stored monthly amount, and s becomes amount / 30
                ' × Round(31 / saat_roz × saat_roz, 2), a 31-day figure: 3,000,000 gives 100,000 ×
                ' 31 = 3,100,000. CInt rounds halves to even and throws for results beyond the
                ' Integer range; the outer Catch reports that.
                s11 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * ((Math.Round((rooz_darmah / saat_roz) * saat_roz, 2))))

                ' For any other work type, both figures are scaled by paid hours over daily hours.
                ' With saat_roz 7.33 and saat_k 4, k uses Round(30 / 7.33 × 4, 2) = 16.37 and s
                ' uses Round(31 / 7.33 × 4, 2) = 16.92. So 3,000,000 gives k = 1,637,000 and s =
                ' 1,692,000.
                If noe_kar2 <> 0 Then
                    k11 = CInt((k11 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s11 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * (Math.Round((rooz_darmah / saat_roz) * saat_k, 2)))
                End If

            End If

            dt31 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then
                k1 = Val(dt31.Rows(0).Item(0).ToString)
                s1 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * ((Math.Round((rooz_darmah / saat_roz) * saat_roz, 2))))

                If noe_kar2 <> 0 Then
                    k1 = CInt((k1 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s1 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * (Math.Round((rooz_darmah / saat_roz) * saat_k, 2)))
                End If
            End If

            ' From here on, each item uses the same two formulas as above; only the name_mazaya
            ' label and the target k/s pair change.
            dt31 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then
                k2 = Val(dt31.Rows(0).Item(0).ToString)
                s2 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * ((Math.Round((rooz_darmah / saat_roz) * saat_roz, 2))))

                If noe_kar2 <> 0 Then
                    k2 = CInt((k2 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s2 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * (Math.Round((rooz_darmah / saat_roz) * saat_k, 2)))
                End If
            End If

            dt31 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then
                k3 = Val(dt31.Rows(0).Item(0).ToString)
                s3 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * ((Math.Round((rooz_darmah / saat_roz) * saat_roz, 2))))

                If noe_kar2 <> 0 Then
                    k3 = CInt((k3 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s3 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * (Math.Round((rooz_darmah / saat_roz) * saat_k, 2)))
                End If
            End If


            dt31 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then
                k10 = Val(dt31.Rows(0).Item(0).ToString)
                s10 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * ((Math.Round((rooz_darmah / saat_roz) * saat_roz, 2))))

                If noe_kar2 <> 0 Then
                    k10 = CInt((k10 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s10 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * (Math.Round((rooz_darmah / saat_roz) * saat_k, 2)))
                End If
            End If

            dt31 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then
                k4 = Val(dt31.Rows(0).Item(0).ToString)
                s4 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * ((Math.Round((rooz_darmah / saat_roz) * saat_roz, 2))))

                If noe_kar2 <> 0 Then
                    k4 = CInt((k4 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s4 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * (Math.Round((rooz_darmah / saat_roz) * saat_k, 2)))
                End If
            End If

            '  کمک هزینه عائله مندی
            dt31 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' For the family, housing and grocery allowances, the full-time s value is the raw
            ' amount with no 31-day scaling. In the part-time case, s is scaled with the 30-day
            ' base rooz_mah just like k, so s equals k for these three items.
            If dt31.Rows.Count > 0 Then
                k5 = Val(dt31.Rows(0).Item(0).ToString)
                s5 = Val(dt31.Rows(0).Item(0).ToString)

                If noe_kar2 <> 0 Then
                    k5 = CInt((k5 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s5 = CInt((s5 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))

                End If
            End If
            ' کمک هزینه مسکن
            dt31 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then
                k6 = Val(dt31.Rows(0).Item(0).ToString)
                s6 = Val(dt31.Rows(0).Item(0).ToString)

                If noe_kar2 <> 0 Then
                    k6 = CInt((k6 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s6 = CInt((s6 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                End If
            End If
            ' کمک هزینه خوار وبار
            dt31 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then
                k7 = Val(dt31.Rows(0).Item(0).ToString)
                s7 = Val(dt31.Rows(0).Item(0).ToString)

                If noe_kar2 <> 0 Then
                    k7 = CInt((k7 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s7 = CInt((s7 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                End If
            End If

            ' پس انداز
            dt31 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then

            End If

            dt31 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & Lit(code_Sh) & "' and  code_p='" & Lit(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt31.Rows.Count > 0 Then
                k9 = Val(dt31.Rows(0).Item(0).ToString)
                s9 = CInt(Val(dt31.Rows(0).Item(0).ToString()) / 30 * ((Math.Round((rooz_darmah / saat_roz) * saat_roz, 2))))
                If noe_kar2 <> 0 Then
                    k9 = CInt((k9 / 30) * Math.Round((rooz_mah / saat_roz) * saat_k, 2))
                    s9 = CInt((Val(dt31.Rows(0).Item(0).ToString()) / 30) * Math.Round((rooz_darmah / saat_roz) * saat_k, 2))
                End If
            End If

            ' Parameters p1–p11 carry the k figures and s1–s11 carry the s figures. k8 and s8 keep
            ' their initial 0, so p8 and s8 are sent as 0.
            rep.SetParameterValue("p1", k1)
            rep.SetParameterValue("p2", k2)
            rep.SetParameterValue("p3", k3)
            rep.SetParameterValue("p4", k4)
            rep.SetParameterValue("p5", k5)
            rep.SetParameterValue("p6", k6)
            rep.SetParameterValue("p7", k7)
            rep.SetParameterValue("p8", k8)
            rep.SetParameterValue("p9", k9)

            rep.SetParameterValue("p10", k10)
            rep.SetParameterValue("p11", k11)



            ' A failure while setting NoeK is ignored, so the report still opens without the
            ' work-type label.
            Try
                rep.SetParameterValue("NoeK", NoeK)
            Catch ex As Exception

            End Try

            rep.SetParameterValue("s1", s1)
            rep.SetParameterValue("s2", s2)
            rep.SetParameterValue("s3", s3)
            rep.SetParameterValue("s4", s4)
            rep.SetParameterValue("s5", s5)
            rep.SetParameterValue("s6", s6)
            rep.SetParameterValue("s7", s7)
            rep.SetParameterValue("s8", s8)
            rep.SetParameterValue("s9", s9)

            rep.SetParameterValue("s10", s10)
            rep.SetParameterValue("s11", s11)

            ' maha and DateEjra both receive the execution date text from DataGridView2 column 3;
            ' DateEjra is sent untrimmed.
            rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString().Trim)

            ' mahb is the order's date_atabar when shamsi_to_miliadi.tabdil turns it into a valid
            ' date. Otherwise it is the last day of the issue year, built from characters 1–4 of
            ' DataGridView2 column 2: /12/30 is used when that converts to a valid date, and
            ' /12/29 otherwise.
            If dt1.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt1.Rows(0).Item(2).ToString.Trim)) = True Then
                rep.SetParameterValue("mahb", dt1.Rows(0).Item(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                    rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If


            End If
            rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            ' The selection formula limits the report's own rows to this person and order and to
            ' the location codes in DataGridView1 columns 9–13, whereas the SQL lookups above
            ' filter by the set_data codes. Lit doubles quotes because the values sit inside
            ' single-quoted Crystal string literals.
            rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & Lit(code_ph) & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & Lit(code_Sh) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Lit(Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim)) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Lit(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim)) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Lit(Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim)) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Lit(Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim)) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Lit(Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim)) & "'    "
            ' The viewer shows the report modally. ReportSource is cleared after the dialog
            ' closes, so the viewer no longer points at the report once Using disposes it.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            End Using
        Catch ex As Exception
            ' Any exception from the steps above, including conversion and overflow errors, is
            ' shown as its message in a right-aligned error box, and the handler ends.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a value for a single-quoted SQL or Crystal formula literal by doubling each single
    ''' quote, so a'b becomes a''b. Nothing becomes an empty string instead of throwing.
    ''' </summary>
    Private Shared Function Lit(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

End Class
