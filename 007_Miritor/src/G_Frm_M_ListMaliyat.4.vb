' Builds and shows a monthly tax-list report for one unit, identified by code_a, code_sh, code_b,
' code_da and code_dy, for the year in t1.Text and the month number c1.SelectedIndex + 1. The
' single click handler first refills a shared calculation table for that unit and builds the list
' of code_p values to report. It then checks, in order, for a payment document, complete personnel
' records, tax settings, and each person's job, degree, category, insurance and nationality,
' returning with a message at the first failed check. After that it fills the report parameters
' with header data, the chosen month's totals, the totals of all earlier periods and the payment
' document's amounts. Finally it hands the report to Form_gozaresh's viewer and opens that form as
' a dialog.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class G_Frm_M_ListMaliyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the click that produces the report. Nothing is written to the report until every
    ''' check below passes. The only database writes are the delete and insert on the shared
    ''' calculation table.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The text must be at least four characters long and, once trimmed, contain digits only.
        ' For example "1402" passes and "14a2" fails. The digit check matters because t1.Text is
        ' concatenated unquoted into a later query (sal_jari=...).
        If t1.TextLength < 4 OrElse Not t1.Text.Trim.All(AddressOf Char.IsDigit) Then
            ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The shared table's rows of this unit are emptied and refilled from the function for the chosen year and
        ' month. Every query below reads this table, so this has to run first.
        objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        ' The function receives code_da, code_dy, 0, Val of the year text and the month number.
        ' The WHERE clause then keeps only this unit's rows, so the table holds exactly what this
        ' call returns for the unit.
        objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_HogogShowKoliFu('" & code_da & "','" & code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim dt_karmoz As New Data.DataTable
        Dim Qry As String = ""

        ' First half of the person list: distinct (code_p, olaviat) pairs for the month whose
        ' noe_amalkar is 'mablag_maliat' and whose magdar is above -1. Anyone with a matching
        ' p_ep_bime_darmani row is left out; that row must have tarikh_ejra on or before the first
        ' day of the month (built as year/set_mah(month)/01) and one of the two listed
        ' vaziat_bime_shode values.
        Qry = "select DISTINCT code_p,olaviat from      p_M_Mohasebe_HogogShowKoliFuShow     where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'-1'      and noe_amalkar='mablag_maliat'  and code_p not in(select code_p from p_ep_bime_darmani where  tarikh_ejra<='" & t1.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/01'   and  ( vaziat_bime_shode =N'بازنشسته' or vaziat_bime_shode =N'وظیفه بگیر') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  "
        ' The second half adds people who have a positive Maliayat in p_M_Mohasebe_Eydi under a
        ' header for this year and month but are not already in the first half. They get a fixed
        ' olaviat of 0. UNION removes duplicate pairs only, so one code_p with two olaviat values
        ' stays as two rows.
        Qry = Qry & "union  select DISTINCT code_p,0 as olaviat from     p_M_Mohasebe_Eydi where  Maliayat>0 and Id in (select Id from p_M_Mohasebe_EydiSarbarg    where    sal_jari=" & t1.Text.Trim & " and  mah_jari=" & (c1.SelectedIndex + 1).ToString & ") and code_p not in(select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow     where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'-1'      and noe_amalkar='mablag_maliat'  and code_p not in(select code_p from p_ep_bime_darmani where  tarikh_ejra<='" & t1.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/01'   and  ( vaziat_bime_shode =N'بازنشسته' or vaziat_bime_shode =N'وظیفه بگیر') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ))    "

        ' The row count of this table is later sent as tadadkarkonan, and each of its rows drives
        ' the two validation loops below.
        Dim dt_p_karmoz As DataTable = objDbfunctions.FunQry(Qry, ClsFunction.DataType.DataTable)


        Dim dt_sanad_maliat As New Data.DataTable
        ' At least one payment-document row must exist for this year and month. Only Rows(0) is
        ' used later for the payment method, cheque, bank and amount parameters.
        dt_sanad_maliat = objDbfunctions.FunQry("select * from P_SanadPardakhtMaliyat  where  Sal='" & t1.Text.Trim & "' and mah='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      ", ClsFunction.DataType.DataTable)
        If dt_sanad_maliat.Rows.Count < 1 Then
            ShowMessage(1, "برای ماه فوق سند مالیات ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim i As Integer = 0
        Dim cod_p_karmand As String = ""
        Dim cod_p_karmand1 As String = ""
        Dim Codekarmoz As String = ""
        ' Every listed person is checked before any message is shown, so the error names all
        ' incomplete people at once instead of stopping at the first one.
        For i = 0 To dt_p_karmoz.Rows.Count - 1

            Dim dt_p_karmand As New Data.DataTable
            'قسمتی که چک میکند آیا کارمندی در لیست هست که اسمش کامل در سیستم ثبت نشده است
            dt_p_karmand = objDbfunctions.FunQry("select code_p from p_etlate_persnel where code_p='" & Trim(dt_p_karmoz.Rows(i).Item(0).ToString) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and (name_p='' or family_p='' or   code_mali='0'  ) ", ClsFunction.DataType.DataTable)
            ' A person counts as incomplete when name_p or family_p is empty or code_mali is '0'.
            If dt_p_karmand.Rows.Count > 0 Then
                If cod_p_karmand = "" Then
                    cod_p_karmand = Trim(dt_p_karmand.Rows(0).Item(0).ToString)

                Else
                    ' Codes are joined with " ، ". For example, incomplete people 12 and 40
                    ' produce "12 ، 40" in the message.
                    cod_p_karmand = cod_p_karmand & " ، " & Trim(dt_p_karmand.Rows(0).Item(0).ToString)

                End If
            End If
        Next
        If cod_p_karmand <> "" Then
            ShowMessage(1, "برای پرسنل " & cod_p_karmand & "  اطلاعات پرسنلی بصورت کامل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        Dim ettelaat_maliatt As New Data.DataTable
        ' Only the settings row with the highest code_etelaat for this unit is read. Its Rows(0)
        ' later supplies the file number, phone, employer name, postal code and address.
        ettelaat_maliatt = objDbfunctions.FunQry("SELECT * FROM p_etelaate_maliat_show where  code_etelaat in ( select max(code_etelaat) from p_etelaate_maliat where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ) and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If ettelaat_maliatt.Rows.Count < 1 Then
            ShowMessage(1, "اطلاعات مالیات ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim mj1 As Double = 0 'جمع مزایا کل
        Dim mj2 As Double = 0 'جمع مزایای مشمول کل
        Dim mj3 As Double = 0 'کل مالیات
        Dim dt_mablagh_mashmool_maliat As New Data.DataTable
        Dim zir_maliat As String = ""

        Dim Tadad_Iranin As Integer = 0
        Dim Tadad_Khareji As Integer = 0

        Dim i_p_karmoz As Integer
        ' Second pass over the same person list. Each person must pass every per-person check
        ' below, and the first person who fails any of them ends the handler with that check's
        ' message.
        For i_p_karmoz = 0 To dt_p_karmoz.Rows.Count - 1
            Dim dt_p_karmand As Data.DataTable
            dt_p_karmand = objDbfunctions.FunQry("select * from p_etlate_persnel_show where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            Dim dt_ahkam_moshakhasat As New Data.DataTable
            Dim Code_estakhdam As String = 0
            ' Takes the ruling row whose olaviat is the person's highest in
            ' p_Ev_Ahkam_Moshakhasat_show. The LEFT OUTER JOIN keeps that row even when
            ' code_shogle matches no p_shogl entry; name_shogl is then NULL.
            dt_ahkam_moshakhasat = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.code_estakhdam, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & code_dy & "'  and  olaviat in (SELECT max(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'        and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", ClsFunction.DataType.DataTable)

            If dt_ahkam_moshakhasat.Rows.Count > 0 Then
                Dim dt_noe_estekhdam_asli As Data.DataTable
                ' Val normalises the code_estakhdam text before it is used as a key. For example
                ' "007" becomes "7" and an empty value becomes "0".
                dt_noe_estekhdam_asli = objDbfunctions.FunQry("select NoeEstekhdamAsli from p_estekhdam where code_estekhdam='" & Val(dt_ahkam_moshakhasat.Rows(0).Item(0).ToString).ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If

            Dim dt_adress As New Data.DataTable
            Dim codeposti As String = ""

            ' Takes the address row with the highest code_adres for the person; codeposti stays
            ' empty when there is none.
            dt_adress = objDbfunctions.FunQry("select code_posti from p_ep_adres where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_adres in (select max(code_adres)  from p_ep_adres where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
            If dt_adress.Rows.Count > 0 Then
                codeposti = Trim(dt_adress.Rows(0).Item(0).ToString)
            End If


            ' OrElse stops Rows(0) from being read when no ruling row exists. A NULL name_shogl
            ' from the outer join becomes "" through ToString, so it fails this check the same way
            ' a blank name does.
            If dt_ahkam_moshakhasat.Rows.Count < 1 OrElse Trim(dt_ahkam_moshakhasat.Rows(0).Item("name_shogl").ToString) = "" Then
                ShowMessage(1, "شغل برخی پرسنل انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
            ' A SUM without GROUP BY always returns one row, NULL when nothing matches. Val of
            ' that empty text gives 0, so zir_maliat is "0" either way.
            dt_karmoz = objDbfunctions.FunQry("select sum(sabege_bime) from p_ep_sabege where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt_karmoz.Rows.Count > 0 Then
                zir_maliat = Val(dt_karmoz.Rows(0).Item(0).ToString).ToString
            Else
                zir_maliat = "0"

            End If
            Dim dt_P_tahsilat_pardakhti As New Data.DataTable
            ' The degree must come from a row with balatarin='1', and only the highest code_tahsil
            ' among those rows is read.
            dt_P_tahsilat_pardakhti = objDbfunctions.FunQry("select code_madrak from p_ep_tahsilat where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'   and  balatarin='1'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_tahsil in (select max(code_tahsil)  from p_ep_tahsilat where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "' and  balatarin='1'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
            If dt_P_tahsilat_pardakhti.Rows.Count < 1 Then
                ShowMessage(1, "مدرک برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim code_raste As Integer = 0
            Dim dt_raste As New Data.DataTable
            ' Rows are sorted by tarikh_ejra descending, so Rows(0) is the latest category in
            ' effect on or before the first day of the chosen month. Here only its existence is
            ' checked.
            dt_raste = objDbfunctions.FunQry("select code_raste,vaziat_moafiat,name_raste from p_ep_maliat_show where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'   and  tarikh_ejra<='" & t1.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/01'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by  tarikh_ejra  DESC ", ClsFunction.DataType.DataTable)
            If dt_raste.Rows.Count < 1 Then
                ShowMessage(1, "رسته برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim dt_buime_sarbarg As New Data.DataTable
            dt_buime_sarbarg = objDbfunctions.FunQry("select noe_bime,name_bime,shomare_daftarche from p_ep_bime_sarbarg where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt_buime_sarbarg.Rows.Count < 1 Then
                ShowMessage(1, "اطلاعات بیمه برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' dt_karmoz is reused here for the nationality lookup. Column 0 is meliat and column 1
            ' is code_keshvar.
            dt_karmoz = objDbfunctions.FunQry("select meliat,code_keshvar from p_Ep_sayer where code_p='" & Trim(dt_p_karmoz.Rows(i_p_karmoz).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt_karmoz.Rows.Count > 0 Then
                ' Appends Val(meliat) + 1 after a comma. For example meliat "0" adds ",1" and
                ' meliat "2" adds ",3".
                Codekarmoz = Codekarmoz & "," & (Val(dt_karmoz.Rows(0).Item(0).ToString) + 1).ToString
                Dim dt_keshvar As New Data.DataTable
                dt_keshvar = objDbfunctions.FunQry("SELECT name_keshvar from p_keshvar where code_keshvar ='" & Trim(dt_karmoz.Rows(0).Item(1).ToString) & "' ", ClsFunction.DataType.DataTable)
                ' A code_keshvar with no p_keshvar row is counted with Tadad_Iranin, the same as
                ' an exact match on the country name in the code. Any other name counts toward
                ' Tadad_Khareji.
                If dt_keshvar.Rows.Count > 0 Then
                    If Trim(dt_keshvar.Rows(0).Item(0).ToString) = "ایران" Then
                        Tadad_Iranin = Tadad_Iranin + 1
                    Else
                        Tadad_Khareji = Tadad_Khareji + 1

                    End If
                Else
                    Tadad_Iranin = Tadad_Iranin + 1
                End If

            Else
                ShowMessage(1, "ملیت برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


        Next
        Dim rpt As New RptMaliatKh
        ' This is the number of (code_p, olaviat) rows in the person list, which can exceed the
        ' number of distinct people.
        rpt.SetParameterValue("tadadkarkonan", dt_p_karmoz.Rows.Count.ToString)
        rpt.SetParameterValue("mah", ClsFunction.set_name_mah(c1.SelectedIndex + 1).ToString)
        rpt.SetParameterValue("sal", t1.Text.Trim)
        rpt.SetParameterValue("daterozname", date_roze)
        rpt.SetParameterValue("tadadkarkonankharzi", Tadad_Khareji.ToString)
        rpt.SetParameterValue("shparvandeh", ettelaat_maliatt.Rows(0).Item("shomare_parvande").ToString.Trim)
        rpt.SetParameterValue("tel", ettelaat_maliatt.Rows(0).Item("tel").ToString.Trim)
        rpt.SetParameterValue("namekarfarma", ettelaat_maliatt.Rows(0).Item("famili_sherkat").ToString.Trim)
        rpt.SetParameterValue("codeposti", ettelaat_maliatt.Rows(0).Item("code_posti").ToString.Trim)
        rpt.SetParameterValue("adress", ettelaat_maliatt.Rows(0).Item("address").ToString.Trim)
        ' Nahvepardakht selects exactly one of e1, e2 and e3 to receive "*". For example 3 marks
        ' e1, 2 marks e3, and 0, 1 or an empty value (Val gives 0) marks e2.
        If Val(dt_sanad_maliat.Rows(0).Item("Nahvepardakht").ToString) = 3 Then
            rpt.SetParameterValue("e1", "*")
        Else
            rpt.SetParameterValue("e1", "")

        End If
        If Val(dt_sanad_maliat.Rows(0).Item("Nahvepardakht").ToString) < 2 Then
            rpt.SetParameterValue("e2", "*")
        Else
            rpt.SetParameterValue("e2", "")

        End If
        If Val(dt_sanad_maliat.Rows(0).Item("Nahvepardakht").ToString) = 2 Then
            rpt.SetParameterValue("e3", "*")
        Else
            rpt.SetParameterValue("e3", "")

        End If
        rpt.SetParameterValue("shchek", Trim(dt_sanad_maliat.Rows(0).Item("ShomarChek").ToString))
        rpt.SetParameterValue("datechek", Trim(dt_sanad_maliat.Rows(0).Item("DateChek").ToString))
        rpt.SetParameterValue("shhesab", Trim(dt_sanad_maliat.Rows(0).Item("ShomareHesab").ToString))
        ' The amount paid is the sum of the document's four amount columns. For example MabMaliyat
        ' 1000, Mab197 50, Mab199 20 and MabBad 0 give 1070.
        rpt.SetParameterValue("mabpay", Val(dt_sanad_maliat.Rows(0).Item("MabMaliyat").ToString) + Val(dt_sanad_maliat.Rows(0).Item("Mab197").ToString) + Val(dt_sanad_maliat.Rows(0).Item("Mab199").ToString) + Val(dt_sanad_maliat.Rows(0).Item("MabBad").ToString))
        rpt.SetParameterValue("namebank", Trim(dt_sanad_maliat.Rows(0).Item("Bank").ToString))

        rpt.SetParameterValue("shobe", Trim(dt_sanad_maliat.Rows(0).Item("NameShobe").ToString))

        ' TextBox5 receives the same four-column total as mabpay, converted to text, right before
        ' tabdel_harf() is called to fill mabh.
        TextBox5.Text = Val(dt_sanad_maliat.Rows(0).Item("MabMaliyat").ToString) + Val(dt_sanad_maliat.Rows(0).Item("Mab197").ToString) + Val(dt_sanad_maliat.Rows(0).Item("Mab199").ToString) + Val(dt_sanad_maliat.Rows(0).Item("MabBad").ToString)
        rpt.SetParameterValue("mabh", tabdel_harf())

        Dim eydee_check As Double = 0
        Dim dt_eydi_check As New Data.DataTable
        ' The eydi total counts only headers for this year and month with sabt='1'.
        dt_eydi_check = objDbfunctions.FunQry("select sum(mablag) from p_M_Mohasebe_Eydi  where   Id In (select Id from p_M_Mohasebe_EydiSarbarg where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & c1.SelectedIndex + 1 & "' and sabt ='1')", ClsFunction.DataType.DataTable)
        eydee_check = 0
        ' When CheckBx1 is checked, eydee_check stays 0, so eydi amounts are left out of mj1 and
        ' mj2. The same rule applies to eydee_maliat below.
        If dt_eydi_check.Rows.Count > 0 And CheckBx1.Checked = False Then
            eydee_check = Val(dt_eydi_check.Rows(0).Item(0).ToString)
        End If

        ' Sums the month's benefit-total rows, limited to people whose olaviat matches a
        ' p_Ev_Ahkam_Moshakhasat ruling with a sh_hokm that p_Ev_Ahkam_Sayer flags
        ' chek_darayi='1'. This sum plus eydee_check gives mj1.
        dt_mablagh_mashmool_maliat = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar =N'جمع مزایا' and code_p in( select DISTINCT code_p from      p_M_Mohasebe_HogogShowKoliFuShow     where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'       and olaviat in(select olaviat from p_Ev_Ahkam_Moshakhasat where  p_M_Mohasebe_HogogShowKoliFuShow.code_da=code_da and  p_M_Mohasebe_HogogShowKoliFuShow.code_dy=code_dy and p_M_Mohasebe_HogogShowKoliFuShow.code_p=code_p and  sh_hokm in (select sh_hokm from p_Ev_Ahkam_Sayer where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  chek_darayi='1') ))  ", ClsFunction.DataType.DataTable)

        If dt_mablagh_mashmool_maliat.Rows.Count > 0 Then
            mj1 = Val(dt_mablagh_mashmool_maliat.Rows(0).Item(0).ToString) + eydee_check
        End If

        Dim dt_jam_mzaya_mashmool_maliat As Data.DataTable
        ' mj2 is the month's sum of the taxable-amount rows plus the same eydi amount. Unlike mj1,
        ' this sum is not limited by person.
        dt_jam_mzaya_mashmool_maliat = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where    sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar =N'مشمول مالیات' ", ClsFunction.DataType.DataTable)
        If dt_jam_mzaya_mashmool_maliat.Rows.Count > 0 Then
            mj2 = Val(dt_jam_mzaya_mashmool_maliat.Rows(0).Item(0).ToString) + eydee_check
        End If

        Dim eydee_maliat As Double = 0

        Dim parchane_tashmili As Double = 0

        Dim dt_eydi_maliat As Data.DataTable
        dt_eydi_maliat = objDbfunctions.FunQry("select sum(Maliayat) from p_M_Mohasebe_Eydi  where   Id In (select Id from p_M_Mohasebe_EydiSarbarg where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & c1.SelectedIndex + 1 & "' and sabt ='1')", ClsFunction.DataType.DataTable)
        eydee_maliat = 0
        If dt_eydi_maliat.Rows.Count > 0 And CheckBx1.Checked = False Then
            eydee_maliat = Val(dt_eydi_maliat.Rows(0).Item(0).ToString)
        End If

        Dim dt_parche_maliat As New Data.DataTable
        Dim status_parche As Integer = 0
        ' Only when set_narmafzar.NoeMali is 3 is the function queried again. This call passes
        ' c1.SelectedIndex without the + 1, so it uses the previous month number; for example
        ' index 4 reads month 4 while the rest of the report uses month 5. Otherwise
        ' dt_parche_maliat stays an empty table, and parchane_tashmili stays 0.
        If set_narmafzar.NoeMali = 3 Then

            dt_parche_maliat = objDbfunctions.FunQry("select sum(magdar)  from p_M_Mohasebe_HogogShowKoliFu('" & code_da & "','" & code_dy & "'   ,0," & t1.Text.Trim & " ," & c1.SelectedIndex.ToString & " ) where     sal_jari=" & t1.Text.Trim & " and mah_jari=" & c1.SelectedIndex.ToString & "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and    name_amalkar=N'مالیات'  ", ClsFunction.DataType.DataTable)
        End If

        parchane_tashmili = 0
        If dt_parche_maliat.Rows.Count > 0 Then
            ' status_parche becomes 1 as soon as any row's value is negative.
            For i = 0 To dt_parche_maliat.Rows.Count - 1
                parchane_tashmili = parchane_tashmili + Val(dt_parche_maliat.Rows(i).Item(0).ToString)
                If Val(dt_parche_maliat.Rows(i).Item(0).ToString) < 0 Then
                    status_parche = 1

                End If

            Next

        End If
        ' A positive total with no negative row is discarded. For example a total of 500 becomes
        ' 0, while a single row of -300 is kept and lowers mj3 by 300.
        If parchane_tashmili > 0 And status_parche = 0 Then
            parchane_tashmili = 0
        End If


        ' mj3 adds both tax-row names for the month, the month's eydi tax and the carried
        ' parchane_tashmili.
        dt_jam_mzaya_mashmool_maliat = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where   sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   (name_amalkar=N'مالیات' or name_amalkar=N'مالیات - معافیت کارکنان') ", ClsFunction.DataType.DataTable)
        If dt_jam_mzaya_mashmool_maliat.Rows.Count > 0 Then
            mj3 = Val(dt_jam_mzaya_mashmool_maliat.Rows(0).Item(0).ToString) + eydee_maliat + parchane_tashmili
        Else
            mj3 = eydee_maliat

        End If

        rpt.SetParameterValue("mj1", mj1)
        rpt.SetParameterValue("mj2", mj2)
        rpt.SetParameterValue("mj3", mj3)
        ' mj4 to mj6 come straight from the current payment document. mj1 to mj3 are all set
        ' before they are overwritten with earlier-period values below.
        rpt.SetParameterValue("mj4", Val(dt_sanad_maliat.Rows(0).Item("Mab197").ToString))
        rpt.SetParameterValue("mj5", Val(dt_sanad_maliat.Rows(0).Item("Mab199").ToString))
        rpt.SetParameterValue("mj6", Val(dt_sanad_maliat.Rows(0).Item("MabBad").ToString))

        ' Earlier periods are earlier months of the same year, or any earlier year. These sums
        ' read the same table refilled at the top, so they see only rows that the function call
        ' produced. The person filter still uses the chosen month's list.
        dt_jam_mzaya_mashmool_maliat = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where  ((sal_jari='" & t1.Text.Trim & "' and mah_jari<'" & (c1.SelectedIndex + 1).ToString & "'   ) or sal_jari<'" & t1.Text.Trim & "')   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar =N'جمع مزایا'  and code_p in( select DISTINCT code_p from      p_M_Mohasebe_HogogShowKoliFuShow     where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and olaviat in(select olaviat from p_Ev_Ahkam_Moshakhasat where   p_M_Mohasebe_HogogShowKoliFuShow.code_dy=code_dy and  p_M_Mohasebe_HogogShowKoliFuShow.code_da=code_da and   p_M_Mohasebe_HogogShowKoliFuShow.code_p=code_p and  sh_hokm in (select sh_hokm from p_Ev_Ahkam_Sayer where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  chek_darayi='1') )) ", ClsFunction.DataType.DataTable)
        If dt_jam_mzaya_mashmool_maliat.Rows.Count > 0 Then
            mj1 = Val(dt_jam_mzaya_mashmool_maliat.Rows(0).Item(0).ToString)
        End If
        ' Unlike the month values, the earlier-period mk1 and mk2 sums do not add eydee_check.
        dt_jam_mzaya_mashmool_maliat = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where     ((sal_jari='" & t1.Text.Trim & "' and mah_jari<'" & (c1.SelectedIndex + 1).ToString & "'   ) or sal_jari<'" & t1.Text.Trim & "')      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar =N'مشمول مالیات' ", ClsFunction.DataType.DataTable)
        If dt_jam_mzaya_mashmool_maliat.Rows.Count > 0 Then
            mj2 = Val(dt_jam_mzaya_mashmool_maliat.Rows(0).Item(0).ToString)
        End If


        ' The earlier-period eydi tax uses the same cut-off and sabt='1' rule, and it is still
        ' dropped when CheckBx1 is checked.
        dt_eydi_maliat = objDbfunctions.FunQry("select sum(Maliayat) from p_M_Mohasebe_Eydi  where   Id In (select Id from p_M_Mohasebe_EydiSarbarg where  ((sal_jari='" & t1.Text.Trim & "' and mah_jari<'" & (c1.SelectedIndex + 1).ToString & "'   ) or sal_jari<'" & t1.Text.Trim & "') and sabt ='1')", ClsFunction.DataType.DataTable)
        eydee_maliat = 0
        If dt_eydi_maliat.Rows.Count > 0 And CheckBx1.Checked = False Then
            eydee_maliat = Val(dt_eydi_maliat.Rows(0).Item(0).ToString)
        End If
        ' mk3 is the earlier periods' tax rows plus their eydi tax. No parchane_tashmili is added
        ' here.
        dt_jam_mzaya_mashmool_maliat = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     where   ((sal_jari='" & t1.Text.Trim & "' and mah_jari<'" & (c1.SelectedIndex + 1).ToString & "'   ) or sal_jari<'" & t1.Text.Trim & "')    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   (name_amalkar=N'مالیات' or name_amalkar=N'مالیات - معافیت کارکنان') ", ClsFunction.DataType.DataTable)
        If dt_jam_mzaya_mashmool_maliat.Rows.Count > 0 Then
            mj3 = Val(dt_jam_mzaya_mashmool_maliat.Rows(0).Item(0).ToString) + eydee_maliat
        Else
            mj3 = eydee_maliat
        End If

        rpt.SetParameterValue("mk1", mj1)
        rpt.SetParameterValue("mk2", mj2)
        rpt.SetParameterValue("mk3", mj3)



        ' dt_sanad_maliat is replaced here with earlier-period sums. Every parameter that reads
        ' the chosen month's document row must therefore be set before this line.
        dt_sanad_maliat = objDbfunctions.FunQry("select sum(Mab197),sum(Mab199),sum(MabBad) from P_SanadPardakhtMaliyat  where (( Sal='" & t1.Text.Trim & "' and mah<'" & (c1.SelectedIndex + 1).ToString & "' )or Sal<'" & t1.Text.Trim & "')      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      ", ClsFunction.DataType.DataTable)
        ' The values are reset first, so a NULL sum (no earlier documents) sends 0 through Val to
        ' mk4, mk5 and mk6.
        mj1 = 0
        mj2 = 0
        mj3 = 0
        If dt_sanad_maliat.Rows.Count > 0 Then
            mj1 = Val(dt_sanad_maliat.Rows(0).Item(0).ToString)
            mj2 = Val(dt_sanad_maliat.Rows(0).Item(1).ToString)
            mj3 = Val(dt_sanad_maliat.Rows(0).Item(2).ToString)

        End If
        rpt.SetParameterValue("mk4", mj1)
        rpt.SetParameterValue("mk5", mj2)
        rpt.SetParameterValue("mk6", mj3)

        ' The report is attached only after every parameter is set. ShowDialog then blocks this
        ' handler until Form_gozaresh is closed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt


        Form_gozaresh.ShowDialog()
    End Sub


End Class
