' Builds and shows a printable employment-ruling form for the person selected in DataGridView1 and
' the ruling selected in DataGridView2. The menu handler reads the selection into the shared
' fields code_ph, code_Sh, DateSodor and dateEjra. It then runs a series of queries, each limited
' to the same organisational scope (code_a, set_data.code_sh, code_b, code_da, code_dy). These
' collect daily hours, signatories, education, military-service status, work type, insurance
' dependants and the ruling's pay items, and scale each pay item by the work type. Only when the
' ruling's employment code is 3 are these values pushed into a rep_hokmF1 Crystal report, which is
' shown modally in Form_gozaresh and then released.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports System.Reflection.Assembly
Imports System.IO.File
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

#Region "all"
 

    Private Sub فرمتمسئولمالیدائمی2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمتمسئولمالیدائمی2ToolStripMenuItem.Click
        ' The shared selection fields are cleared before reading, so a failed read below cannot
        ' leave a previous ruling's values in place.
        code_ph = ""
        code_Sh = ""
        DateSodor = ""
        dateEjra = ""

        ' Any exception while reading the grids, for example when either grid has no current row,
        ' ends the handler after asking the user to pick a ruling; no query runs.
        Try

            code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim
            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End Try

        ' 7.33 is the default daily-hours divisor used by every pay proration below when no
        ' calendar row matches.
        saat_roz = 7.33
        Dim dt3 As New DataTable
        ' DateSodor is expected as yyyy/mm/dd: characters 6–7 give the month and 1–4 give the
        ' year. The fiscal year is the one whose shoro..payan range contains the first day of that
        ' month. The employment code filter comes from column 5 of the ruling grid.
        dt3 = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01'       and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  payan>='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", ClsFunction.DataType.DataTable)

        If dt3.Rows.Count > 0 Then
            ' Hours plus minutes over 60, rounded to two places; for example, 7 hours and 20
            ' minutes gives 7 + 0.333 → 7.33.
            saat_roz = Math.Round(Val(dt3.Rows(0).Item(0).ToString) + Val(dt3.Rows(0).Item(1).ToString) / 60, 2)
        End If


        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""
        Dim p1 As String = ""
        Dim p2 As String = ""
        Dim p3 As String = ""

        Dim dt6 As New DataTable
        ' Only the value from set_data.date_roze, assigned next, is used in the signatory queries.
        Dim s_mohasebe As String = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) + "/" + DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString + "/01"

        s_mohasebe = set_data.date_roze

        ' Each of the three lookups takes the first signatory row whose date_as..date_ta range
        ' covers set_data.date_roze for a given signatory rank. If no row matches, that title and
        ' name stay empty.
        dt6 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & s_mohasebe & "' and date_ta>='" & s_mohasebe & "' and amzakonade=N'سوم'  and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then
            samat1 = Trim(dt6.Rows(0).Item(0).ToString)
            ' For this rank only the title comes from the query; the printed name is built from
            ' columns 3 and 4 of the person grid, joined by a space.
            p1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim & " " & DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
        End If
        dt6 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & s_mohasebe & "' and date_ta>='" & s_mohasebe & "' and amzakonade=N'دوم'  and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then
            samat2 = Trim(dt6.Rows(0).Item(0).ToString)
            p2 = Trim(dt6.Rows(0).Item(1).ToString)
        End If
        dt6 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & s_mohasebe & "' and date_ta>='" & s_mohasebe & "' and amzakonade=N'پنجم'  and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then
            samat3 = Trim(dt6.Rows(0).Item(0).ToString)
            p3 = Trim(dt6.Rows(0).Item(1).ToString)
        End If


        Dim madrak As String = ""
        Dim reshtea As String = ""
        Dim dt11 As New DataTable
        ' Only the row flagged balatarin = '1' is read for the person's degree and field; if there
        ' is none, both stay empty.
        dt11 = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & code_ph & "' and balatarin='1'   and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt11.Rows.Count > 0 Then

            madrak = dt11.Rows(0).Item(0).ToString.Trim
            reshtea = dt11.Rows(0).Item(1).ToString.Trim

        End If
        dt11 = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim vnazam As String = ""
        If dt11.Rows.Count > 0 Then

            ' Status codes 0–6 map to fixed labels; any other value, or no row, leaves vnazam
            ' empty.
            If Val(dt11.Rows(0).Item(0).ToString) = 0 Then vnazam = "غیر مشمول"
            If Val(dt11.Rows(0).Item(0).ToString) = 1 Then vnazam = "انجام داده"
            If Val(dt11.Rows(0).Item(0).ToString) = 2 Then vnazam = "انجام نداده"
            If Val(dt11.Rows(0).Item(0).ToString) = 3 Then vnazam = "معافیت پزشکی"
            If Val(dt11.Rows(0).Item(0).ToString) = 4 Then vnazam = "سایر معافیت ها"
            If Val(dt11.Rows(0).Item(0).ToString) = 5 Then vnazam = "آماده به خدمت"
            If Val(dt11.Rows(0).Item(0).ToString) = 6 Then vnazam = "خرید خدمت"
        End If

        Dim dt15 As New DataTable
        Dim NTedadDeh As Integer = 0
        Dim dthokm As New DataTable
        Dim nowkar As Integer = 0
        Dim codeEstekhdamM As Integer = 0
        Dim shv As String = "       "
        Dim tarb As String = "         "
        Dim year = ""

        Dim fbhokm As String
        Dim lNo1 As String = "مسئول امور مالی/فنی"
        ' Reads the ruling's header from the display view: execution date, work type, validity
        ' date, employment code, TedadDeh and job title. If no row is found, lNo1 keeps its
        ' default label, nowkar stays 0 (no proration) and codeEstekhdamM stays 0, so no report is
        ' shown.
        dthokm = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar, code_estekhdam,TedadDeh,name_shogl FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dthokm.Rows.Count > 0 Then
            fbhokm = Trim(dthokm.Rows(0).Item(0).ToString)
            nowkar = Val(dthokm.Rows(0).Item(1).ToString)
            codeEstekhdamM = Val(dthokm.Rows(0).Item("code_estekhdam").ToString)
            NTedadDeh = Val(dthokm.Rows(0).Item("TedadDeh").ToString)
            ' Substring(0, 4) needs at least four characters in date_ejra; the result selects the
            ' year-specific pair shv/tarb below.
            year = Trim(dthokm.Rows(0).Item(0).ToString).Substring(0, 4)
            lNo1 = Trim(dthokm.Rows(0).Item("name_shogl").ToString)
        End If
        Dim dmohasebe As New DataTable

        ' Troz is read from the base table and serves as the day count for work type 12 or the
        ' hour count for work type 13.
        dmohasebe = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        Dim mazanTroz As Decimal
        If dmohasebe.Rows.Count > 0 Then
            mazanTroz = Val(dmohasebe.Rows(0).Item(0).ToString)
        End If
       

        ' Each listed year sets the two values sent to the report as shb and dateb. 1398 blanks
        ' them, and any other year keeps the space-filled defaults.
        If year = "1398" Then
            shv = ""
            tarb = ""
        End If

        If year = "1399" Then
            shv = "59372"
            tarb = "16/11/1398"
        End If
        If year = "1400" Then
            shv = "2132"
            tarb = "23/01/1400"
        End If
        If year = "1401" Then
            shv = "265344"
            tarb = "22/12/1400"
        End If
     

        Dim dtA As New DataTable
        Dim tababay_bime As String = ""
        ' Takes the dependant count from the social-insurance record with the latest tarikh_ejra
        ' that is not later than the ruling's execution date. If no such record exists, it falls
        ' back to the same lookup on the medical-insurance table.
        dtA = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()) & "'  and     code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & fbhokm & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and b.tarikh_ejra <= '" & fbhokm & "' )  ", ClsFunction.DataType.DataTable)
        If dtA.Rows.Count > 0 Then
            tababay_bime = Val(dtA.Rows(0).Item(0).ToString)
        Else
            dtA = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString()) & "'  and     code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & fbhokm & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and b.tarikh_ejra <= '" & fbhokm & "' )  ", ClsFunction.DataType.DataTable)
            If dtA.Rows.Count > 0 Then
                tababay_bime = Val(dtA.Rows(0).Item(0).ToString)
            End If

        End If

        Dim mp1 As Decimal = 0
        Dim mp2 As Decimal = 0
        Dim mp3 As Decimal = 0
        Dim mp4 As Decimal = 0
        Dim mp5 As Decimal = 0
        Dim mp6 As Decimal = 0
        Dim mp7 As Decimal = 0
        Dim mp8 As Decimal = 0
        Dim mp9 As Decimal = 0
        Dim mp10 As Decimal = 0
        Dim pberkat As Decimal = 0
        ' saat_roz0 is the ruling's daily hours. Together with roz0 and saat_roz, it forms the
        ' scaling factor round((roz0 / saat_roz) * saat_roz0, 2) applied to each monthly pay
        ' amount divided by 30.
        Dim saat_roz0 As Double = 7.33
        Dim NoeK As String = "نوع کار : تمام وقت"


        ' Work types 1–11 and 13 set a part-time hour count and its label. Type 0 keeps the
        ' full-time label and skips proration. An unlisted nonzero type keeps 7.33 hours and is
        ' still prorated.
        If nowkar = 1 Then
            saat_roz0 = 4
            NoeK = "نوع کار : روزانه 4 ساعت"
        End If
        If nowkar = 2 Then
            saat_roz0 = 3.5
            NoeK = "نوع کار : روزانه 3.5 ساعت"

        End If
        If nowkar = 3 Then
            saat_roz0 = 3
            NoeK = "نوع کار : روزانه 3 ساعت"

        End If
        If nowkar = 4 Then
            saat_roz0 = 2.5
            NoeK = "نوع کار : روزانه 2.5 ساعت"

        End If
        If nowkar = 5 Then
            saat_roz0 = 2
            NoeK = "نوع کار : روزانه 2 ساعت"

        End If
        If nowkar = 6 Then
            saat_roz0 = 1.5
            NoeK = "نوع کار : روزانه 1.5 ساعت"

        End If
        If nowkar = 7 Then
            saat_roz0 = 1
            NoeK = "نوع کار : روزانه 1 ساعت"

        End If


        If nowkar = 8 Then
            saat_roz0 = 0.5
            NoeK = "نوع کار : روزانه 0.5 ساعت"

        End If

        If nowkar = 9 Then
            saat_roz0 = 3.66
            NoeK = "نوع کار : روزانه 3.66 ساعت"

        End If

        If nowkar = 10 Then
            saat_roz0 = 1.16
            NoeK = "نوع کار : روزانه 1.16 ساعت"

        End If

        If nowkar = 11 Then
            saat_roz0 = 1.66
            NoeK = "نوع کار : روزانه 1.66 ساعت"

        End If
        Dim roz0 As Integer = 30
        Dim roz As Integer = 31
        ' For monthly-day work the hour terms are set to 1, so the factor becomes the day count.
        ' For example, Troz = 20 gives amount / 30 * 20. roz0 takes mazanTroz by implicit
        ' conversion, which rounds half to even.
        If nowkar = 12 Then
            roz0 = mazanTroz
            roz = CInt(mazanTroz)
            saat_roz = 1
            saat_roz0 = 1
            NoeK = " نوع کار : ماهانه " & CStr(mazanTroz) & " روز "
        End If

        If nowkar = 13 Then
            saat_roz0 = mazanTroz
            NoeK = "نوع کار : روزانه " & CStr(mazanTroz) & " ساعت"
        End If

        ' A SUM query always returns one row; when nothing matches, its NULL becomes an empty
        ' string and Val turns it into 0.
        dt6 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حق ایثارگری'   ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then

            pberkat = Val(dt6.Rows(0).Item(0).ToString)
            If nowkar <> 0 Then
                ' Worked example for every pay item below: amount 9,000,000, work type 1 (4 hours)
                ' and saat_roz 7.33. The factor is round(30 / 7.33 * 4, 2) = 16.37, and 9,000,000
                ' / 30 * 16.37 = 4,911,000, rounded to an integer by CInt.
                pberkat = CInt((pberkat / 30) * Math.Round(((roz0 / saat_roz) * saat_roz0), 2))

            End If


        End If


        dt6 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then

            mp1 = Val(dt6.Rows(0).Item(0).ToString)
            If nowkar <> 0 Then
                mp1 = CInt((mp1 / 30) * Math.Round(((roz0 / saat_roz) * saat_roz0), 2))
            End If


        End If
       
      
        ' Unlike the SUM queries, this and the following lookups read mablag from the first
        ' returned row only. With no matching row, the amount stays 0.
        dt6 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then

            mp2 = Val(dt6.Rows(0).Item(0).ToString)
            If nowkar <> 0 Then
                mp2 = CInt((mp2 / 30) * Math.Round(((roz0 / saat_roz) * saat_roz0), 2))
            End If


        End If

        dt6 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then


            mp3 = Val(dt6.Rows(0).Item(0).ToString)
            If nowkar <> 0 Then
                mp3 = CInt((mp3 / 30) * Math.Round(((roz0 / saat_roz) * saat_roz0), 2))
            End If


        End If


        dt6 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then

            mp10 = Val(dt6.Rows(0).Item(0).ToString)
            If nowkar <> 0 Then
                mp10 = CInt((mp10 / 30) * Math.Round(((roz0 / saat_roz) * saat_roz0), 2))
            End If


        End If


        dt6 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then

            mp4 = Val(dt6.Rows(0).Item(0).ToString)
            If nowkar <> 0 Then
                mp4 = CInt((mp4 / 30) * Math.Round(((roz0 / saat_roz) * saat_roz0), 2))
            End If


        End If


        dt6 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then

            mp5 = Val(dt6.Rows(0).Item(0).ToString)
            If nowkar <> 0 Then
                mp5 = CInt((mp5 / 30) * Math.Round(((roz0 / saat_roz) * saat_roz0), 2))
            End If


        End If


        dt6 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then

            mp6 = Val(dt6.Rows(0).Item(0).ToString)
            If nowkar <> 0 Then
                mp6 = CInt((mp6 / 30) * Math.Round(((roz0 / saat_roz) * saat_roz0), 2))
            End If


        End If

        dt6 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then

            mp7 = Val(dt6.Rows(0).Item(0).ToString)
            If nowkar <> 0 Then
                mp7 = CInt((mp7 / 30) * Math.Round(((roz0 / saat_roz) * saat_roz0), 2))
            End If


        End If

        ' The savings row is queried, but its amount is not read into any report value.
        dt6 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then

        End If


        ' Whatever this query returns, mp9 is set to 0, so the report always receives 0 for p9.
        dt6 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt6.Rows.Count > 0 Then
            mp9 = 0
            If nowkar <> 0 Then

                mp9 = 0
            End If


        End If

        ' The report is built only for employment code 3; for any other code the handler ends
        ' without showing anything or giving a message.
        If codeEstekhdamM = 3 Then
            Dim rep As New rep_hokmF1

            ' rep_set.seting is applied before any parameters are set, so they are assigned on the
            ' prepared report object.
            rep_set.seting(rep)
            rep.SetParameterValue("name_shogl", lNo1)

            rep.SetParameterValue("TedadFarzand", tababay_bime)
            rep.SetParameterValue("samat1", samat1)
            rep.SetParameterValue("name1", p1)
            rep.SetParameterValue("samat2", samat2)
            rep.SetParameterValue("name2", p2)
            rep.SetParameterValue("samat3", samat3)
            rep.SetParameterValue("name3", p3)
            ' The province, county and district names use codes taken from columns 9–11 of the
            ' person grid rather than the shared scope fields. Each lookup reads Rows(0) directly,
            ' so it expects a matching row.
            dt15 = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            rep.SetParameterValue("namea", dt15.Rows(0).Item(0).ToString.Trim)

            dt15 = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            rep.SetParameterValue("namesh", dt15.Rows(0).Item(0).ToString.Trim)

            dt15 = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            rep.SetParameterValue("nameb", dt15.Rows(0).Item(0).ToString.Trim)
            ' Column 0 of the person grid is printed as namedy.
            rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            rep.SetParameterValue("name_madrak", madrak)
            rep.SetParameterValue("name_reshte", reshtea)
            rep.SetParameterValue("vazhiet_nazam", vnazam)
            rep.SetParameterValue("p1", mp1)
            rep.SetParameterValue("p2", mp2)
            rep.SetParameterValue("p3", mp3)
            rep.SetParameterValue("p4", mp4)
            rep.SetParameterValue("p5", mp5)
            rep.SetParameterValue("p6", mp6)
            rep.SetParameterValue("p7", mp7)
            ' mp8 is never assigned in this handler and is sent as 0.
            rep.SetParameterValue("p8", mp8)
            rep.SetParameterValue("p9", mp9)
            rep.SetParameterValue("p10", mp10)
            rep.SetParameterValue("p11", pberkat)
            rep.SetParameterValue("shb", shv)
            ' An exception from setting NoeK is ignored, so the report is still shown without the
            ' work-type label.
            Try
                rep.SetParameterValue("NoeK", NoeK)
            Catch ex As Exception

            End Try


            rep.SetParameterValue("dateb", tarb)
            rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' mahb is the ruling's validity date when it converts to a valid date through
            ' shamsi_to_miliadi.tabdil. Otherwise it is the last day of the issue year: the 30th
            ' of the twelfth month if that date is valid, else the 29th, as in years where that
            ' month is shorter.
            If dthokm.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dthokm.Rows(0).Item(2).ToString.Trim)) Then
                rep.SetParameterValue("mahb", dthokm.Rows(0).Item(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) Then
                    rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If
            End If

            rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)


            ' The Crystal selection formula limits the report's own data to this person and ruling
            ' number. The scope codes are taken from columns 9–13 of the person grid.
            rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "

            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            ' ShowDialog blocks until the viewer is closed; only then is the source detached and
            ' the report closed and disposed, so the shared viewer form holds no closed document.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()

        End If

    End Sub

#End Region

End Class
