' Builds and shows a monthly tax list report for the year typed in t1 and the month chosen in c1.
' Every query is limited to the company keys held in set_data. The handler first rebuilds the
' monthly snapshot table and then picks the employees who have tax for that month. It checks
' several prerequisites and stops with a message at the first one that fails. For each employee it
' gathers personnel, job, address, education, category and insurance details, along with the
' benefit, taxable and tax totals, and adds them as one row of a typed DataTable. That table is
' then bound to a Crystal Reports document, which is shown in a modal viewer form and then
' released.
Imports System.Data.SqlClient
Imports System.Linq
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports calriro

Partial Public Class G_Frm_M_ListMaliyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed check below shows a message and leaves without producing a report, so the user
    ''' sees only the first problem found. The exception is the incomplete-personnel check, which
    ''' collects every offending employee code before it reports.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton7.Click
        Dim dt1 As New DataSetMaliyat.DtListRizMaliyatDataTable
        dt1.Rows.Clear()
        ' These shared values are cleared at the start of every run, and nothing later in this
        ' method assigns them again.
        ShKarkah = ""
        NameKarfarma = ""
        Adreess = ""
        Sbimebikari = 0
        SbimeKarfarma = 0
        Sbimekarkar = 0
        tadatadmard = 0
        tadadzan = 0
        jammazamazamashmolbadastmozd = 0
        ' The year must be at least four characters long and all digits once trimmed. For example,
        ' "140" is rejected as too short and "14a0" is rejected for its letter; the numeric year
        ' is then read with Val(t1.Text) in the snapshot query.
        If t1.TextLength < 4 OrElse Not t1.Text.Trim.All(Function(ch) Char.IsDigit(ch)) Then
            Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The show table's rows of the current company keys are emptied and refilled from the function for the chosen year and month
        ' (SelectedIndex + 1), filtered to the current company keys. Every later query on
        ' p_M_Mohasebe_HogogShowKoliFuShow reads this copy, so this step must run first.
        objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                              " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy" & _
                              " from  p_M_Mohasebe_HogogShowKoliFu('" + set_data.code_da + "','" + set_data.code_dy + "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
        Dim dt_kol As New DataTable
        Dim sqlkol_p As String = ""
        ' The first branch selects each distinct (code_p, olaviat) pair with a tax row
        ' (noe_amalkar 'mablag_maliat', magdar above -1) for the month. It leaves out employees
        ' whose medical-insurance record took effect on or before the first of the month with
        ' either of the two status literals shown.
        sqlkol_p = "select DISTINCT code_p,olaviat from      p_M_Mohasebe_HogogShowKoliFuShow    " & _
                   " where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "' " & _
                   "     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and magdar>'-1' " & _
                   "     and noe_amalkar='mablag_maliat'  and code_p not in(select code_p from p_ep_bime_darmani where  tarikh_ejra<='" & t1.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/01'  " & _
                   " and  ( vaziat_bime_shode =N'بازنشسته' or vaziat_bime_shode =N'وظیفه بگیر') and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' )  "

        ' The second branch adds employees who have positive bonus tax in a bonus header for the
        ' same year and month, with olaviat fixed at 0. Its NOT IN subquery repeats the first
        ' branch's filters, so an employee already returned there is not added a second time.
        sqlkol_p = sqlkol_p & "union " & _
              " select DISTINCT code_p,0 as olaviat from     p_M_Mohasebe_Eydi where  Maliayat>0 and Id in " & _
              "(select Id from p_M_Mohasebe_EydiSarbarg    where    sal_jari=" & t1.Text.Trim & " and  mah_jari=" & (c1.SelectedIndex + 1).ToString & ")" & _
              " and code_p not in(select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow     where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "' " & _
              "     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and magdar>'-1' " & _
                   "     and noe_amalkar='mablag_maliat'  and code_p not in(select code_p from p_ep_bime_darmani where  tarikh_ejra<='" & t1.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/01'  " & _
                   " and  ( vaziat_bime_shode =N'بازنشسته' or vaziat_bime_shode =N'وظیفه بگیر') and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' ))    "

        dt_kol = objDbfunctions.FunQry(sqlkol_p, ClsFunction.DataType.DataTable)
        If dt_kol.Rows.Count < 1 Then

        End If


        Dim dt_mal As New DataTable
        ' At least one tax payment document must be recorded for this year, month and company.
        ' Otherwise the report is refused.
        dt_mal = objDbfunctions.FunQry("select * from P_SanadPardakhtMaliyat  where  Sal='" & t1.Text.Trim & "' and mah='" & (c1.SelectedIndex + 1).ToString _
                                       & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'      ", ClsFunction.DataType.DataTable)
        If dt_mal.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق سند مالیات ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim i As Integer = 0
        Dim name_etlate_p As String = ""
        Dim dt_etlat_p As String = ""
        Dim Str_p As String = ""
        ' The loop only collects the codes of employees whose personnel record has an empty first
        ' name, an empty family name or code_mali '0'. It does not stop at the first one, so a
        ' single message can list all of them.
        For i = 0 To dt_kol.Rows.Count - 1
            Dim dt_etlat_p1 As New DataTable
            dt_etlat_p1 = objDbfunctions.FunQry("select code_p from p_etlate_persnel where code_p='" & Trim(dt_kol.Rows(i).Item(0).ToString) & "'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and (name_p='' or family_p='' or   code_mali='0'  ) ", ClsFunction.DataType.DataTable)
            If dt_etlat_p1.Rows.Count > 0 Then
                If name_etlate_p = "" Then
                    name_etlate_p = Trim(dt_etlat_p1.Rows(0).Item(0).ToString)

                Else
                    ' Codes are joined with " ، ", so employees 12 and 15 produce "12 ، 15" in the
                    ' message.
                    name_etlate_p = name_etlate_p & " ، " & Trim(dt_etlat_p1.Rows(0).Item(0).ToString)
                End If

            End If


        Next
        If name_etlate_p <> "" Then
            Pmsgbox.ShowMessage(1, "برای پرسنل " & name_etlate_p & "  اطلاعات پرسنلی بصورت کامل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        Dim dt_etlate_maliyat As New DataTable
        ' Only the tax settings with the highest code_etelaat for this company are read. The
        ' report's workplace parameter later takes Rows(0) from this result, which is why an empty
        ' result stops the report here.
        dt_etlate_maliyat = objDbfunctions.FunQry("SELECT * FROM p_etelaate_maliat_show where  code_etelaat in ( select max(code_etelaat) from p_etelaate_maliat where  code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' )" & _
                                                  " and  code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

        If dt_etlate_maliyat.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات مالیات ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim j As Integer
        ' moaf is declared outside the employee loop and reset at the start of each employee, so
        ' one employee's negative previous-month tax does not carry over to later employees.
        Dim moaf As Integer = 0
        Dim karanfel As String = ""
        ' Per-employee pass. Every lookup is keyed by the code_p in column 0 of dt_kol together
        ' with the company keys. moaf is cleared first, so each employee's previous-month check
        ' starts from zero.
        For j = 0 To dt_kol.Rows.Count - 1
            moaf = 0

            Dim dt_etl_p As DataTable
            Dim sabege_bime_p As String
            ' There is no row-count check for this personnel row. If it is missing, reading
            ' Rows(0) while building the report row throws, and the Try block below handles it.
            dt_etl_p = objDbfunctions.FunQry("select * from p_etlate_persnel_show where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)

            Dim dt_shogl As New DataTable
            Dim tedad_zan_p As String = "0"
            Dim dt_shogl_p As DataTable
            ' Job data comes from the ruling row with the highest olaviat for the employee.
            ' Because of the LEFT OUTER JOIN, a ruling whose job code has no p_shogl entry still
            ' returns a row, but with an empty name_shogl. The check further down catches that
            ' case.
            dt_shogl_p = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.code_estakhdam, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle " & _
                                               " FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl" & _
                                               " where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" + set_data.code_a + "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" + set_data.code_sh + "' and p_Ev_Ahkam_Moshakhasat.code_b='" + set_data.code_b + _
                   "' and p_Ev_Ahkam_Moshakhasat.code_da='" + set_data.code_da + "' and p_Ev_Ahkam_Moshakhasat.code_dy='" + set_data.code_dy + "'  and olaviat in (SELECT max(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'        and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  )", ClsFunction.DataType.DataTable)
            If dt_shogl_p.Rows.Count > 0 Then
                ' Val followed by ToString normalises the employment code before it is compared,
                ' so a stored value such as "07" is looked up as "7".
                dt_shogl = objDbfunctions.FunQry("select NoeEstekhdamAsli from p_estekhdam where code_estekhdam='" & Val(dt_shogl_p.Rows(0).Item(0).ToString).ToString & "'  and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
                If dt_shogl.Rows.Count > 0 Then

                End If
            End If
            Dim kod_pos_p1 As New DataTable
            Dim kod_shahr As String = ""
            ' The postal code is taken from the address with the highest code_adres. If the
            ' employee has no address, kod_shahr stays empty and the report still goes ahead.
            kod_pos_p1 = objDbfunctions.FunQry("select code_posti from p_ep_adres where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and code_adres in (select max(code_adres)  from p_ep_adres where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' )", ClsFunction.DataType.DataTable)
            If kod_pos_p1.Rows.Count > 0 Then
                kod_shahr = Trim(kod_pos_p1.Rows(0).Item(0).ToString)
            End If

            ' The job check stops the report if there is no ruling row at all or if the joined job
            ' name is blank.
            If dt_shogl_p.Rows.Count < 1 OrElse Trim(dt_shogl_p.Rows(0).Item("name_shogl").ToString) = "" Then
                Pmsgbox.ShowMessage(1, "شغل برخی پرسنل انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dt_sabeghe_bime As New DataTable
            ' SUM without GROUP BY returns one row even when no history exists, but its value is
            ' then NULL. ToString turns that NULL into an empty string, which Val reads as 0, so
            ' the employee gets "0".
            dt_sabeghe_bime = objDbfunctions.FunQry("select sum(sabege_bime) from p_ep_sabege where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' ", ClsFunction.DataType.DataTable)
            If dt_sabeghe_bime.Rows.Count > 0 Then
                sabege_bime_p = Val(dt_sabeghe_bime.Rows(0).Item(0).ToString).ToString
            Else
                sabege_bime_p = "0"
            End If
            Dim dt_tahsil As New DataTable
            ' Only degrees flagged balatarin='1' are considered, and among them the one with the
            ' highest code_tahsil is used. Having no such degree stops the report.
            dt_tahsil = objDbfunctions.FunQry("select code_madrak from p_ep_tahsilat where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'   and  balatarin='1'     and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                                              "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and code_tahsil in (select max(code_tahsil)  from p_ep_tahsilat where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "' and  balatarin='1'      and code_a='" + set_data.code_a + "'  " & _
                                              "and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "' )", ClsFunction.DataType.DataTable)
            If dt_tahsil.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "مدرک برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim dt_rast As New DataTable
            ' Category rows are limited to those in effect on or before the first day of the
            ' chosen month, and sorted newest first so Rows(0) is the one in force. For example,
            ' SelectedIndex 2 gives month "03" through ToString("00").
            dt_rast = objDbfunctions.FunQry("select code_raste,vaziat_moafiat,name_raste from p_ep_maliat_show where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'   and  tarikh_ejra<='" & t1.Text.Trim & "/" & (c1.SelectedIndex + 1).ToString("00") & "/01'    and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                                            "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  order by  tarikh_ejra  DESC ", ClsFunction.DataType.DataTable)
            If dt_rast.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "رسته برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim dt_p_bime_s As New DataTable

            ' The insurance header must exist. Its noe_bime column picks the label below, and
            ' column 2 (shomare_daftarche) goes straight into the report row.
            dt_p_bime_s = objDbfunctions.FunQry("select noe_bime,name_bime,shomare_daftarche from p_ep_bime_sarbarg where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'  ", ClsFunction.DataType.DataTable)
            If dt_p_bime_s.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اطلاعات بیمه برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim jam_mazaya As Double = 0
            Dim jam_mashmol_mali As Double = 0
            Dim mablagh_kol_maliat As Double = 0
            Dim dt_eydi_p As New DataTable
            ' This sums the employee's bonus amounts from bonus headers marked sabt='1' for the
            ' year and month. When CheckBx1 is checked the bonus is left out, and mablagh_eydy
            ' stays 0.
            dt_eydi_p = objDbfunctions.FunQry("select sum(mablag) from p_M_Mohasebe_Eydi  where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and  Id In (select Id from p_M_Mohasebe_EydiSarbarg  where sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1) & "' and sabt ='1')", ClsFunction.DataType.DataTable)
            Dim mablagh_eydy As Double = 0
            If dt_eydi_p.Rows.Count > 0 And CheckBx1.Checked = False Then
                mablagh_eydy = Val(dt_eydi_p.Rows(0).Item(0).ToString)
            End If
            Dim dt_magdar As DataTable
            dt_magdar = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and  name_amalkar =N'جمع مزایا' ", ClsFunction.DataType.DataTable)

            If dt_magdar.Rows.Count > 0 Then
                ' The benefits total is the month's amount from the snapshot row named by this
                ' literal, plus the bonus amount included above.
                jam_mazaya = Val(dt_magdar.Rows(0).Item(0).ToString) + mablagh_eydy
            End If
            'مشمول مالیات
            dt_magdar = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and  name_amalkar =N'مشمول مالیات' ", ClsFunction.DataType.DataTable)
            If dt_magdar.Rows.Count > 0 Then
                ' The taxable total is built in the same way: the snapshot amount under this
                ' literal plus the same bonus amount.
                jam_mashmol_mali = Val(dt_magdar.Rows(0).Item(0).ToString) + mablagh_eydy
            End If
            dt_eydi_p = objDbfunctions.FunQry("select sum(Maliayat) from p_M_Mohasebe_Eydi  where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and  Id In (select Id from p_M_Mohasebe_EydiSarbarg  where sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1) & "' and sabt ='1')", ClsFunction.DataType.DataTable)

            ' mablagh_eydy is reused for the bonus tax, so it is cleared first. That way the bonus
            ' amount added above cannot flow into the tax total.
            mablagh_eydy = 0
            If dt_eydi_p.Rows.Count > 0 And CheckBx1.Checked = False Then
                mablagh_eydy = Val(dt_eydi_p.Rows(0).Item(0).ToString)
            End If
            Dim dt_maliyat_moafiat As New DataTable
            ' Only when NoeMali is 3 is the previous month's tax read, directly from the function.
            ' It passes c1.SelectedIndex without the +1, so SelectedIndex 4, meaning month 5,
            ' reads month 4. In every other case dt_maliyat_moafiat stays an empty table and
            ' moafiat stays 0.
            If set_narmafzar.NoeMali = 3 Then
                dt_maliyat_moafiat = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFu('" + set_data.code_da + "','" + set_data.code_dy + "'   ,0," & t1.Text.Trim & " ," & (c1.SelectedIndex).ToString & " ) where code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and    sal_jari=" & t1.Text.Trim & " and mah_jari=" & (c1.SelectedIndex).ToString & "    and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                                             "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'    and    name_amalkar=N'مالیات'   ", ClsFunction.DataType.DataTable)

            End If
            Dim moafiat As Double = 0
            If dt_maliyat_moafiat.Rows.Count > 0 Then
                moafiat = Val(dt_maliyat_moafiat.Rows(0).Item(0).ToString)
                ' A negative previous-month tax sets moaf for this employee, so the amount is kept
                ' and later reduces the current tax.
                If Val(dt_maliyat_moafiat.Rows(0).Item(0).ToString) < 0 Then
                    moaf = 1
                End If
            End If
            ' A positive previous-month amount is dropped unless moaf has already been set for
            ' this employee.
            If moafiat > 0 And moaf = 0 Then
                moafiat = 0

            End If

            ' The current tax adds together the snapshot rows under both tax literals for the
            ' chosen month.
            dt_magdar = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  code_p='" & Trim(dt_kol.Rows(j).Item(0).ToString) & "'      and  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" + set_data.code_a + "'  and code_sh='" + set_data.code_sh + "' and code_b='" + set_data.code_b + _
                   "' and code_da='" + set_data.code_da + "' and code_dy='" + set_data.code_dy + "'   and   (name_amalkar=N'مالیات' or name_amalkar=N'مالیات - معافیت کارکنان') ", ClsFunction.DataType.DataTable)

            If dt_magdar.Rows.Count > 0 Then

                ' Worked example: a current tax of 1000, bonus tax of 50 and a previous-month
                ' amount of -300 give 750. If the previous month had been +200 instead, the check
                ' above would have zeroed it, and the result would be 1050.
                mablagh_kol_maliat = Val(dt_magdar.Rows(0).Item(0).ToString) + mablagh_eydy + moafiat
            Else
                mablagh_kol_maliat = mablagh_eydy
            End If
            Dim noe_bime As String = "سایر"
            ' noe_bime values 0, 1 and 3 map to their own labels. Every other value, including 2,
            ' keeps the default label set just above.
            If Val(dt_p_bime_s.Rows(0).Item("noe_bime").ToString) = 0 Then
                noe_bime = "تامین اجتماعی"
            End If
            If Val(dt_p_bime_s.Rows(0).Item("noe_bime").ToString) = 1 Then
                noe_bime = "خدمات درمانی"
            End If
            If Val(dt_p_bime_s.Rows(0).Item("noe_bime").ToString) = 3 Then
                noe_bime = "بیمه نشده"
            End If

            ' If any lookup used below has no row, Rows(0) throws. The report then stops with a
            ' message naming that employee, so no partial report is shown.
            Try
                ' Rows.Add fills columns by position, so this argument order has to match the
                ' column order of DtListRizMaliyatDataTable. Adding, removing or moving a column
                ' means changing this list to match.
                dt1.Rows.Add( _
                Trim(dt_etl_p.Rows(0).Item("code_mali").ToString), _
                Trim(dt_etl_p.Rows(0).Item("name_p").ToString), _
                Trim(dt_etl_p.Rows(0).Item("family_p").ToString), _
                Trim(dt_etl_p.Rows(0).Item("name_padar").ToString), _
                dt_shogl.Rows(0).Item(0).ToString.Trim, _
                kod_shahr, _
                sabege_bime_p, _
                Trim(dt_shogl_p.Rows(0).Item("name_shogl").ToString), _
                Trim(dt_tahsil.Rows(0).Item("code_madrak").ToString), _
                Trim(dt_rast.Rows(0).Item("name_raste").ToString), _
                Trim(dt_rast.Rows(0).Item("vaziat_moafiat").ToString), _
                noe_bime, _
                Trim(dt_p_bime_s.Rows(0).Item(2).ToString), _
                jam_mazaya, _
                jam_mashmol_mali, _
                mablagh_kol_maliat)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "برای پرسنل " & Trim(dt_kol.Rows(j).Item(0).ToString) & "  اطلاعات پرسنلی بصورت کامل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        Next
        ' The finished table becomes the report's data source. The remaining values are passed to
        ' the report as named parameters.
        Dim rptdoc As New Miritor.Rptlisthogogriz
        rptdoc.SetDataSource(dt1)

        ' The employee count is the number of rows in dt_kol, the same list the loops went
        ' through.
        rptdoc.SetParameterValue("tadadkarkonan", (dt_kol.Rows.Count).ToString)
        rptdoc.SetParameterValue("mah", ClsFunction.set_name_mah(c1.SelectedIndex + 1).ToString)
        rptdoc.SetParameterValue("sal", t1.Text.Trim)
        rptdoc.SetParameterValue("date", set_data.date_roze)
        ' The workplace text combines the tax-settings company name and branch name as "name -
        ' branch", taken from the row loaded before the loop.
        rptdoc.SetParameterValue("karkah", dt_etlate_maliyat.Rows(0).Item("famili_sherkat").ToString.Trim + " - " + dt_etlate_maliyat.Rows(0).Item("name_shobe").ToString.Trim)
        ' ShowDialog blocks until the user closes the viewer, so the report is still attached
        ' while it is being displayed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rptdoc
        Form_gozaresh.ShowDialog()
        ' The viewer is detached from the report before the document is closed and disposed. This
        ' stops the shared viewer form from keeping a reference to a disposed report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rptdoc.Close()
        rptdoc.Dispose()



    End Sub
End Class
