' Builds a monthly insurance list for one workplace from stored payroll results and shows it as a
' Crystal Reports document. The one click handler first rebuilds the staging table
' p_M_Mohasebe_HogogShowKoliFuShow for the current set_data scope from one of three sources,
' chosen by CheckBox1 and CheckBox2. Every later sum reads that staging table or
' p_M_Mohasebe_Hogog with the same sal_jari, mah_jari and set_data filters. The handler then
' checks the workplace and each listed person, stopping with a message when a blocking gap is
' found, and computes workplace-wide totals. A second pass over the same people appends one row
' per person to DataSetBime's Bime1 table and accumulates the worker and employer shares, which go
' with the reset fields to a ListBime2 report as parameters.
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.DotNetBar.SuperGrid
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports calriro
Imports System.Data.SqlClient
Imports Janus.Windows
Imports TextboxX_fensaroAll
Imports comboBox_fensaro900411
Imports CrystalDecisions.Shared
Imports Fensaro


Partial Public Class G_Frm_M_ListBime2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole job in one pass: staging rebuild, checks, workplace totals, per-person rows,
    ''' then the report. A failed check exits the Sub after its message and shows no report; a stop
    ''' inside the second pass leaves Bime1 holding the rows appended so far.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' te1 and te2 are checked as a pair: text in te1 with te2 empty stops the run before
        ' anything is written. Only a non-blank te2 turns on the code_estakhdam filter, and in
        ' this method the filter's value is always taken from Val(te1.Text).
        If te1.Text <> "" And te2.Text = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع اسخدام را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' This extra condition applies to the staging insert only; the later queries get the same
        ' code_estakhdam condition through the whereShgrou strings built further down.
        Dim whereSHkarkh = ""
        If te2.Text.Trim <> "" Then

            ' Val turns te1's text into a number before it is quoted, so '12abc' becomes 12 and
            ' text with no leading digits becomes 0.
            whereSHkarkh = " and  code_estakhdam='" & Val(te1.Text) & "'   "
        End If

        ' Staging rows for the current set_data scope are removed first so that the insert below
        ' does not stack on rows from an earlier click. The delete has no year or month condition,
        ' so it clears every period of this scope. It runs before the year and workplace checks,
        ' so a run that aborts later has already replaced the staging contents.
        objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

        ' CheckBox1 takes precedence when both boxes are ticked, because the ElseIf is then never
        ' reached. All three branches copy the same fourteen columns in the same order, from
        ' olaviat to code_dy.
        If CheckBox1.Checked = True Then
            ' Copies the stored payroll rows for the chosen year and month unchanged. mah_jari is
            ' compared with Val(c1.SelectedIndex + 1), so the first list entry maps to 1. This
            ' branch uses that number directly, while the later queries compare mah_jari with the
            ' text returned by set_mah.
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_Hogog" & _
          " where sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) _
          & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & whereSHkarkh, ClsFunction.DataType.DataTable)
        ElseIf CheckBox2.Checked = True Then
            ' Reads the table function p_M_Mohasebe_Moavage_showFu with code_da, code_dy, 0, the
            ' year and the month. It sums magdar per person, employment code and item, and writes
            ' olaviat as the constant 1 and the chosen year and month as sal_jari and mah_jari, so
            ' several rows of one item collapse into one staging row.
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select 1 as olaviat,code_estakhdam," & Val(t1.Text) & " as  sal_jari," & Val(c1.SelectedIndex + 1) & " as  mah_jari, code_p, name_amalkar, sum(magdar) as magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_Moavage_showFu('" & set_data.code_da & "','" & set_data.code_dy & "'  " & " ,0," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & whereSHkarkh & " group by  code_estakhdam, code_p, name_amalkar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)
        Else
            ' Default source: the table function p_M_Mohasebe_HogogShowKoliFu with the same
            ' argument list, copied row for row and filtered to the set_data scope and the
            ' optional employment filter.
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'  " & " ,0," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & whereSHkarkh, ClsFunction.DataType.DataTable)

        End If
        ' These fields hold totals for the report. tadatadmard and tadadzan only grow with += in
        ' the second pass, so without this reset a second click would add to the previous run's
        ' counts.
        ShKarkah = ""
        NameKarfarma = ""
        Adreess = ""
        Sbimebikari = 0
        SbimeKarfarma = 0
        Sbimekarkar = 0
        tadatadmard = 0
        tadadzan = 0
        jammazamazamashmolbadastmozd = 0

        ' Bime1 is emptied so that rows from an earlier run do not appear again; the empty Catch
        ' ignores any error from the table lookup or the clear.
        Try
            DataSetBime.Tables("Bime1").Clear()
        Catch ex As Exception

        End Try
        Try

        Catch ex As Exception

        End Try

        ' t1 must have at least four characters, and its trimmed text becomes the sal_jari filter
        ' further down. TextLength counts spaces, so the check is on the raw text.
        If t1.TextLength < 4 Then
            Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Only an empty TextboxX_fensaroAll1 is rejected here. Text made only of spaces passes,
        ' but then fails the Trim test below and adds no code_kargah filter.
        If TextboxX_fensaroAll1.Text = "" Then
            Pmsgbox.ShowMessage(1, "لطفا  کارگاه مورد نظر را انتخاب  نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub

        End If
        ' Single quotes are doubled so the value can sit inside a quoted SQL literal; the & ""
        ' first turns a Nothing value into an empty string.
        Dim codeKarkah As String = (code_karkah & "").Replace("'", "''")
        Dim where_kargah = ""
        If TextboxX_fensaroAll1.Text.Trim <> "" Then
            where_kargah = " and code_kargah='" & codeKarkah & "' "


        End If
        Dim shomare As New DataTable
        ' Takes at most one row of p_kargah_show and leaves out rows with geyre_faal = '1'. With
        ' where_kargah set, this is the matching workplace; without it, ORDER BY code_kargah DESC
        ' picks the highest code in scope.
        shomare = objDbfunctions.FunQry("SELECT top(1) shomare_kargah,name_kargah,radif_peyman,name_karfarma,address,nerkhe_hage_bime,name_shobe from p_kargah_show where geyre_faal<>'1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & where_kargah & "  order by code_kargah  DESC ", ClsFunction.DataType.DataTable)

        ' No matching workplace stops the run. Otherwise name_shobe, ShKarkah, NameKarfarma and
        ' Adreess are taken trimmed from that row.
        If shomare.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات کارگاه تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            name_shobe = shomare.Rows(0)("name_shobe").ToString.Trim
            ShKarkah = shomare.Rows(0)("shomare_kargah").ToString.Trim
            NameKarfarma = shomare.Rows(0)("name_karfarma").ToString.Trim
            Adreess = shomare.Rows(0)("address").ToString.Trim
        End If


        Dim dt1 As New DataTable
        Dim whereShgrou1 As String = ""
        Dim whereShgrou2 As String = ""
        Dim whereShgrou3 As String = ""


        ' whereShgrou1 keeps only people who have a p_Ev_Ahkam_Moshakhasat row whose sh_hokm
        ' appears in p_Ev_Ahkam_Sayer with code_taminejtemai equal to the selected workplace code.
        ' It refers to the outer row as a.code_p, so it works only when the main table of the
        ' query is aliased a, as in every query below that appends it. whereShgrou2 and
        ' whereShgrou3 put the same condition on olaviat, correlated through aliases b and c.
        If TextboxX_fensaroAll1.Text.Trim <> "" Then
            whereShgrou1 = "  and code_p in (select code_p from p_Ev_Ahkam_Moshakhasat where  a.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  sh_hokm in (select sh_hokm  from p_Ev_Ahkam_Sayer  where a.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_taminejtemai='" & codeKarkah & "' )) "
            whereShgrou2 = "  and olaviat in (select olaviat from p_Ev_Ahkam_Moshakhasat where  b.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  sh_hokm in (select sh_hokm  from p_Ev_Ahkam_Sayer  where b.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_taminejtemai='" & codeKarkah & "' )) "
            whereShgrou3 = "  and olaviat in (select olaviat from p_Ev_Ahkam_Moshakhasat where  c.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  sh_hokm in (select sh_hokm  from p_Ev_Ahkam_Sayer  where c.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_taminejtemai='" & codeKarkah & "' )) "

        End If

        ' When te2 is non-blank, each of the three filters also gets the code_estakhdam condition,
        ' with the value from Val(te1.Text) as in the staging insert.
        If te2.Text.Trim <> "" Then
            whereShgrou1 = whereShgrou1 & " and  code_estakhdam='" & Val(te1.Text) & "'   "
            whereShgrou2 = whereShgrou2 & " and  code_estakhdam='" & Val(te1.Text) & "'   "
            whereShgrou3 = whereShgrou3 & " and  code_estakhdam='" & Val(te1.Text) & "'   "

        End If
        ' The year text with doubled quotes, used in every sal_jari comparison below.
        Dim salJari As String = t1.Text.Trim.Replace("'", "''")
        ' Driver list for both passes: one row per distinct code_p and olaviat pair in this
        ' month's staging rows that has a positive magdar on any of the three name_amalkar items
        ' listed. Column 0 is code_p. Column 3 is the constant '' named date_ejra, which later
        ' serves as the fallback end date.
        Dim Str_query = "select DISTINCT code_p,olaviat,1,'' as date_ejra from      p_M_Mohasebe_HogogShowKoliFuShow      as a where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری')  " & whereShgrou1

        dt1 = objDbfunctions.FunQry(Str_query, ClsFunction.DataType.DataTable)
        ' With no qualifying person there is nothing to list, so the run stops.
        If dt1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "برای پرسنلی که مشمول بیمه باشد حقوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' namePForBimeJadid and namePForShoghlea collect code_p values so that one message can
        ' name every person with a gap, instead of stopping at the first one.
        Dim j As Integer = 0
        Dim namePForBimeJadid As String = ""
        Dim namePForShoghlea As String = ""
        Dim dt_ShoghlPer As DataTable

        ' Checking pass. A person with no p_ep_bime_sarbarg row of noe_bime 0 is skipped with
        ' Continue For and not checked further. A person who has such rows, but none with a
        ' non-empty shomare_daftarche, stops the whole run at once.
        For j = 0 To dt1.Rows.Count - 1
            ' shomare_daftarche 


            Dim dtShDaftarChe As DataTable = objDbfunctions.FunQry("select shomare_daftarche from p_ep_bime_sarbarg where noe_bime=0  and  code_p='" & Trim(dt1.Rows(j)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtShDaftarChe.Rows.Count > 0 Then
                ' The repeated query adds a non-empty, non-NULL shomare_daftarche condition, which
                ' separates having no record (skip the person) from having a record without a
                ' number (stop the run).
                dtShDaftarChe = objDbfunctions.FunQry("select shomare_daftarche from p_ep_bime_sarbarg where noe_bime=0 and  shomare_daftarche<>'' and shomare_daftarche is not null and  code_p='" & Trim(dt1.Rows(j)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                If dtShDaftarChe.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "برای برخی از پرسنل شماره بیمه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If
            Else
                Continue For
            End If
            Dim dt_etlatPer As New DataTable

            ' Flags a person whose p_etlate_persnel row has an empty name_padar, a
            ' code_shahr_sodor of '0', an empty tarikh_tavalod or a sh_shanasname of '0'; any one
            ' of these is enough. The person is only recorded here, and the run stops after the
            ' loop.
            dt_etlatPer = objDbfunctions.FunQry("select code_p from p_etlate_persnel where code_p='" & Trim(dt1.Rows(j)(0).ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (name_padar='' or code_shahr_sodor='0' or tarikh_tavalod='' or  sh_shanasname='0' ) ", ClsFunction.DataType.DataTable)
            If dt_etlatPer.Rows.Count > 0 Then
                ' The first code_p is stored as it is; later ones are appended after the ' ، '
                ' separator, giving for example '101 ، 205'.
                If namePForBimeJadid = "" Then
                    namePForBimeJadid = Trim(dt_etlatPer.Rows(0)(0).ToString)

                Else
                    namePForBimeJadid = namePForBimeJadid & " ، " & Trim(dt_etlatPer.Rows(0)(0).ToString)

                End If
            End If

            Dim dtmazaya As New DataTable
            ' Sums this person's monthly wage item from p_M_Mohasebe_Hogog. SUM without GROUP BY
            ' returns one row even when nothing matches, holding NULL, and Val reads that as 0.
            ' The zero test therefore also catches a missing wage, and either case stops the run
            ' at this person.
            dtmazaya = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_Hogog     as a  where  code_p='" & Trim(dt1.Rows(j)(0).ToString) & "'      and  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد ماهانه' " & whereShgrou1, ClsFunction.DataType.DataTable)
            If dtmazaya.Rows.Count > 0 Then
                If Val(dtmazaya.Rows(0)(0).ToString) = 0 Then
                    Pmsgbox.ShowMessage(1, "برای برخی پرسنل دستمزد روزانه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If
            Else
                Pmsgbox.ShowMessage(1, "برای برخی پرسنل دستمزد روزانه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
            ' Reads the person's p_Ev_Ahkam_Moshakhasat row with the highest olaviat, joined to
            ' p_shogl on code_shogle. A row comes back only when the job name is empty or has no
            ' match in p_shogl, and then the person joins the missing-job list.
            dt_ShoghlPer = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.date_estakhdam, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dt1.Rows(j)(0).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & set_data.code_dy & "'   and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(dt1.Rows(j)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  and (p_shogl.name_shogl='' or p_shogl.name_shogl is null) ", ClsFunction.DataType.DataTable)
            If dt_ShoghlPer.Rows.Count > 0 Then
                If namePForShoghlea = "" Then
                    namePForShoghlea = Trim(dt1.Rows(j)(0).ToString)
                Else
                    namePForShoghlea = namePForShoghlea & " ، " & Trim(dt1.Rows(j)(0).ToString)

                End If
            End If
        Next
        ' Both lists are checked after the loop. The personal-data list is tested first, so when
        ' both are non-empty only that message appears.
        If namePForBimeJadid <> "" Then
            Pmsgbox.ShowMessage(1, "برای پرسنل " & namePForBimeJadid & "  اطلاعات پرسنلی بصورت کامل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If namePForShoghlea <> "" Then
            Pmsgbox.ShowMessage(1, "برای پرسنل " & namePForShoghlea & " شغل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim dt3 As New DataTable

        ' Workplace-wide sum of magdar for one fixed name_amalkar item, over the people who have a
        ' positive row on any of the three listed items in p_M_Mohasebe_Hogog.
        dt3 = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'کارکرد موثر' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)

        ' In VB, And binds tighter than Or, so this reads as: no row, or (only CheckBox2 ticked
        ' and NoeMali = 1). In that case the figure becomes a one-row 0. With NoeMali = 3 the
        ' total is rebuilt person by person instead.
        If dt3.Rows.Count < 1 Or CheckBox2.Checked = True And CheckBox1.Checked = False And set_narmafzar.NoeMali = 1 Then
            dt3 = objDbfunctions.FunQry(" select 0", ClsFunction.DataType.DataTable)
        ElseIf set_narmafzar.NoeMali = 3 Then
            Dim coolkh As Integer = 0
            ' Same sum, grouped by code_p and limited to people found in the staging table, so
            ' each row holds one person's total in column 0 and that person's code_p in column 1.
            dt3 = objDbfunctions.FunQry(" select sum(magdar) ,code_p from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'کارکرد موثر' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1 & " group by code_p ", ClsFunction.DataType.DataTable)

            Dim kol As Integer = 0
            ' Adds up the work days person by person. When the person's latest ruling has NoeKar
            ' above 0 and the total lies strictly between 15 and 20, 15 is added; otherwise the
            ' whole part of the total is added. Examples: NoeKar 1 with 18 days adds 15, with 20
            ' days adds 20, and with 15 days adds 15, since 15 is not above 15. NoeKar 0 with 18
            ' days adds 18.
            For kol = 0 To dt3.Rows.Count - 1
                Dim dt_ShoghlPer1 As New DataTable

                ' NoeKar is read only from the ruling with the highest olaviat; a person with no
                ' ruling row adds nothing to the total.
                dt_ShoghlPer1 = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.NoeKar, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dt3.Rows(kol)(1).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & set_data.code_dy & "'  and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(dt3.Rows(kol)(1).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  ", ClsFunction.DataType.DataTable)
                If dt_ShoghlPer1.Rows.Count > 0 Then
                    If Val(dt_ShoghlPer1.Rows(0)(0).ToString) > 0 And Val(dt3.Rows(kol)(0).ToString) > 15 And (Val(dt3.Rows(kol)(0).ToString) < 20) Then
                        coolkh += 15
                    Else
                        coolkh += Int(Val(dt3.Rows(kol)(0).ToString))
                    End If


                End If
            Next kol
            ' The accumulated integer replaces dt3 as a one-row, one-column table, so later code
            ' reads dt3.Rows(0)(0) the same way in every branch.
            dt3 = objDbfunctions.FunQry(" select " & coolkh & "", ClsFunction.DataType.DataTable)

        End If

        Dim dt_mazya As New DataTable
        ' Workplace-wide sum of another fixed name_amalkar item, over the same set of people; it
        ' is the daily figure used when the 15-day rule applies.
        dt_mazya = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد روزانه' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)
        ' This tests the row count, not the value. A SUM returns one row even when nothing
        ' matches, so an empty sum passes here and appears later as NULL text.
        If dt_mazya.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "برای مزایا دستمزد روزانه انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt_dastmozd As New DataTable
        ' With NoeMali = 3 and a workplace day total of exactly 15, the wage total is rebuilt in
        ' SQL as the dt_mazya sum times 15; for example, 200000 * 15 = 3000000. Otherwise it is
        ' the summed monthly item from p_M_Mohasebe_Hogog.
        If set_narmafzar.NoeMali = 3 And Val(dt3.Rows(0)(0).ToString) = 15 Then
            dt_dastmozd = objDbfunctions.FunQry(" select " & dt_mazya.Rows(0)(0).ToString & " * " & dt3.Rows(0)(0).ToString & "  ", ClsFunction.DataType.DataTable)
        Else
            dt_dastmozd = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد ماهانه' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)
            ' With only CheckBox2 ticked, the wage total is taken instead from staging items whose
            ' name_mazaya has bime = 1 and estegrar = 1 in the latest p_av_mazaya_khososiat row
            ' (highest code_makhfi) for the same code_estekhdam. The estegrar test also matches on
            ' code_dy.
            If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                dt_dastmozd = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam and estegrar=1 and   code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where   bb.code_dy=code_dy and  bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya   ) ) and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)
            End If
        End If


        Dim dt_bimshodeJam As New DataTable
        Dim dt_bealavh As New DataTable


        ' dt_bimshodeJam is the insurable total. In only-CheckBox2 runs it sums the staging items
        ' flagged bime = 1 in their latest p_av_mazaya_khososiat row. Other runs sum the rows
        ' whose noe_amalkar is bime_masmolAsli, and use a fixed name_amalkar item when that query
        ' returns no row.
        If CheckBox2.Checked = True And CheckBox1.Checked = False Then
            dt_bimshodeJam = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and   name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) ) and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)
            If dt_bimshodeJam.Rows.Count < 1 Then
                ' Rows.Add(0) gives the table a row holding 0, so that Rows(0)(0) has something to
                ' read later.
                dt_bimshodeJam.Rows.Add(0)
            End If
        Else
            dt_bimshodeJam = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  noe_amalkar=N'bime_masmolAsli' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)
            If dt_bimshodeJam.Rows.Count < 1 Then

                dt_bimshodeJam = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)
                If dt_bimshodeJam.Rows.Count < 1 Then
                    dt_bimshodeJam.Rows.Add(0)
                End If
            End If
        End If

        ' dt_bealavh starts from a fixed name_amalkar item. In only-CheckBox2 runs it is replaced
        ' by the sum over the bime = 1 item set, the same set dt_bimshodeJam uses in that mode.
        dt_bealavh = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)
        If CheckBox2.Checked = True And CheckBox1.Checked = False Then
            dt_bealavh = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )  and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)
        End If
        ' This workplace-wide figure goes to the report as jammazamazamashmolbadastmozd; Val maps
        ' a NULL sum to 0.
        jammazamazamashmolbadastmozd = Val(dt_bimshodeJam.Rows(0)(0).ToString)

        Dim dt11 As New DataTable
        ' dt11, dt7, dt8 and dt9 are workplace-wide sums of single items. dt7, dt8 and dt9 each
        ' take one of the three items that define the listed people.
        dt11 = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'جمع مزایا' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)

        Dim dt7 As New DataTable
        dt7 = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'بیمه تامین اجتماعی سهم کارگر'  and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری')) " & whereShgrou1, ClsFunction.DataType.DataTable)

        Dim dt8 As New DataTable
        dt8 = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & whereShgrou1, ClsFunction.DataType.DataTable)

        Dim dt9 As New DataTable
        dt9 = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'بیمه بیکاری'  and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری')) " & whereShgrou1, ClsFunction.DataType.DataTable)

        ' These workplace totals feed the report. Before the report, SbimeKarfarma is replaced by
        ' 20 percent of s11, and the worker share shown comes from s1 rather than Sbimekarkar.
        Sbimebikari = Val(dt9.Rows(0)(0).ToString)
        SbimeKarfarma = Val(dt8.Rows(0)(0).ToString)
        Sbimekarkar = Val(dt7.Rows(0)(0).ToString)
        ' During the second pass, s1 adds up each listed person's worker share and s11 each
        ' person's DastmozdeMazaya value.
        Dim s1 As Double = 0
        Dim s As Int32
        Dim s11 As Double = 0


        ' Second pass over the same dt1 rows. It repeats the shomare_daftarche checks, so the same
        ' people are skipped, then recomputes every figure for one code_p and appends one Bime1
        ' row. dt3, dt_mazya, dt_dastmozd, dt_bimshodeJam, dt_bealavh, dt11 and dt7 are reused, so
        ' their workplace-wide values are overwritten in the first iteration.
        For s = 0 To dt1.Rows.Count - 1
            ' shomare_daftarche 

            Dim dtShDaftarChe As DataTable = objDbfunctions.FunQry("select shomare_daftarche from p_ep_bime_sarbarg where noe_bime=0  and  code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dtShDaftarChe.Rows.Count > 0 Then
                dtShDaftarChe = objDbfunctions.FunQry("select shomare_daftarche from p_ep_bime_sarbarg where noe_bime=0 and  shomare_daftarche<>'' and shomare_daftarche is not null and  code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                If dtShDaftarChe.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "برای برخی از پرسنل شماره بیمه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Exit Sub
                End If
            Else
                Continue For
            End If


            ' Reads the person's row from p_etlate_persnel_show. Its columns family_p, name_p,
            ' code_mali, sh_shanasname, name_padar and jansiat feed the Bime1 row and the gender
            ' count.
            Dim dt_etlatPer As DataTable = objDbfunctions.FunQry("select * from p_etlate_persnel_show where code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' jinsiat starts with a fixed text and takes p_Ep_sayer.meliat when a row exists; that
            ' lookup filters by code_p only, without the set_data scope.
            Dim jinsiat As String = "ایرانی"
            Dim dtMeli As DataTable
            dtMeli = objDbfunctions.FunQry("SELECT  meliat from p_Ep_sayer where code_p ='" & Trim(dt1.Rows(s)(0).ToString) & "' ", ClsFunction.DataType.DataTable)
            If dtMeli.Rows.Count > 0 Then
                jinsiat = Trim(dtMeli.Rows(0)(0).ToString)
            End If

            ' Reads the latest ruling (highest olaviat) with its job name through the LEFT JOIN,
            ' this time with no condition on the job name. The Shogl and Tkar fields come from its
            ' first row.
            dt_ShoghlPer = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.date_estakhdam, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & set_data.code_dy & "'  and     p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  ", ClsFunction.DataType.DataTable)

            Dim datEstekhdam As DataTable
            ' Looks for a date_ejra on the person's latest ruling, kept only when name_hokm
            ' contains the given text.
            datEstekhdam = objDbfunctions.FunQry("SELECT        date_ejra  FROM            p_Ev_Ahkam_Moshakhasat where  code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  olaviat in ( SELECT        max(olaviat)  FROM            p_Ev_Ahkam_Moshakhasat where code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )  and name_hokm like N'%پایان خدمت%'  ", ClsFunction.DataType.DataTable)
            Dim dattRalrator As String = ""
            If datEstekhdam.Rows.Count > 0 Then
                dattRalrator = Trim(datEstekhdam.Rows(0)(0).ToString)
                ' The found date is kept only if it does not sort after the text built from t1,
                ' set_mah and '/31'. The comparison is between strings, character by character, so
                ' both sides must use the same year/month/day layout for it to follow date order.
                If dattRalrator > t1.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31" Then
                    dattRalrator = ""
                End If

            End If
            ' If no date was kept, column 3 of the dt1 row is used. That column is the constant ''
            ' from the driver query, so Tpayan is left empty.
            If dattRalrator = "" Then
                dattRalrator = dt1.Rows(s)(3).ToString.Trim
            End If
            ' Sums this person's work days; the result is the divisor for the daily wage further
            ' down.
            dt3 = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'کارکرد موثر' and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & whereShgrou1, ClsFunction.DataType.DataTable)

            ' Same precedence as in the workplace total: no row, or only CheckBox2 with NoeMali =
            ' 1, sets the figure to 0. This figure is also the divisor for DastmozdeR and
            ' DastmozdeM, whose Catch blocks store 0 if the computation throws.
            If dt3.Rows.Count < 1 Or CheckBox2.Checked = True And CheckBox1.Checked = False And set_narmafzar.NoeMali = 1 Then
                dt3 = objDbfunctions.FunQry(" select 0", ClsFunction.DataType.DataTable)
            ElseIf set_narmafzar.NoeMali = 3 Then
                Dim dt_NoeKar As New DataTable
                dt_NoeKar = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.NoeKar, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'   and  p_Ev_Ahkam_Moshakhasat.NoeKar>0   and p_Ev_Ahkam_Moshakhasat.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & set_data.code_dy & "'  and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  ", ClsFunction.DataType.DataTable)
                ' With NoeMali = 3, a person whose latest ruling has NoeKar above 0 and whose days
                ' lie strictly between 15 and 20 is counted as 15 days, matching the cap in the
                ' workplace total. For example, 17 becomes 15, while 20 stays 20.
                If dt_NoeKar.Rows.Count > 0 And Val(dt3.Rows(0)(0).ToString) > 15 And Val(dt3.Rows(0)(0).ToString) < 20 Then
                    dt3 = objDbfunctions.FunQry(" select 15 ", ClsFunction.DataType.DataTable)
                End If
            End If

            ' Per-person sum of the daily item, which is multiplied by 15 when the 15-day rule
            ' applies.
            dt_mazya = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد روزانه' and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & whereShgrou1, ClsFunction.DataType.DataTable)
            If dt_mazya.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "برای مزایا دستمزد روزانه انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If


            ' When the day count is exactly 15 under NoeMali = 3, the monthly wage is rebuilt in
            ' SQL as that daily sum times 15. Otherwise it is the person's monthly item sum,
            ' replaced in only-CheckBox2 runs by the sum over the bime = 1 and estegrar = 1 item
            ' set.
            If set_narmafzar.NoeMali = 3 And Val(dt3.Rows(0)(0).ToString) = 15 Then

                dt_dastmozd = objDbfunctions.FunQry(" select " & dt_mazya.Rows(0)(0).ToString & " * " & dt3.Rows(0)(0).ToString & "  ", ClsFunction.DataType.DataTable)
            Else


                dt_dastmozd = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد ماهانه' and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & whereShgrou1, ClsFunction.DataType.DataTable)

                If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                    dt_dastmozd = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam and estegrar=1 and   code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where   bb.code_dy=code_dy and  bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya   ) ) and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & whereShgrou1, ClsFunction.DataType.DataTable)
                End If
            End If


            ' Per-person insurable total, chosen the same way as the workplace figure: the bime =
            ' 1 item set in only-CheckBox2 runs, otherwise noe_amalkar bime_masmolAsli with the
            ' fixed item as fallback.
            If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                dt_bimshodeJam = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and   name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) ) and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & whereShgrou1, ClsFunction.DataType.DataTable)
                If dt_bimshodeJam.Rows.Count < 1 Then
                    dt_bimshodeJam.Rows.Add(0)
                End If
            Else
                dt_bimshodeJam = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  noe_amalkar=N'bime_masmolAsli' and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & whereShgrou1, ClsFunction.DataType.DataTable)
                If dt_bimshodeJam.Rows.Count < 1 Then

                    dt_bimshodeJam = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & whereShgrou1, ClsFunction.DataType.DataTable)
                    If dt_bimshodeJam.Rows.Count < 1 Then
                        dt_bimshodeJam.Rows.Add(0)
                    End If
                End If
            End If


            ' dt_bealavh is this person's insurable base. It drives DastmozdeMazaya, s11, the
            ' Mazaya difference and the 7 percent fallback for the worker share.
            dt_bealavh = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & whereShgrou1, ClsFunction.DataType.DataTable)

            If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                dt_bealavh = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )  and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & whereShgrou1, ClsFunction.DataType.DataTable)

            End If
            ' dt11 supplies MashmolVaGMashmol, and dt7 the recorded worker share for this person.
            dt11 = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'جمع مزایا' and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & whereShgrou1, ClsFunction.DataType.DataTable)

            dt7 = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & salJari & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'بیمه تامین اجتماعی سهم کارگر'  and code_p='" & Trim(dt1.Rows(s)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & whereShgrou1, ClsFunction.DataType.DataTable)


            ' A jansiat equal to the literal adds to tadatadmard; any other value, including an
            ' empty one, adds to tadadzan.
            If dt_etlatPer.Rows(0)("jansiat").ToString.Trim = "مرد" Then
                tadatadmard += 1
            Else
                tadadzan += 1
            End If
            ' Empty result tables get a 0 row so that the Rows(0)(0) reads below have a row.
            If dt_bealavh.Rows.Count < 1 Then
                dt_bealavh.Rows.Add(0)
            End If


            If dt11.Rows.Count < 1 Then
                dt11.Rows.Add(0)
            End If
            If dt7.Rows.Count < 1 Then
                dt7.Rows.Add(0)
            End If
            ' When no worker share is recorded (Val gives 0, also for a NULL sum), it is computed
            ' in SQL as 7 percent of the whole part of the insurable base, rounded to whole units.
            ' A base of 10000000 gives 700000, and 1234567 gives round(86419.69) = 86420.
            If Val(dt7.Rows(0)(0).ToString) = 0 Then
                dt7 = objDbfunctions.FunQry(" select round( (cast(" & Int(dt_bealavh.Rows(0)(0).ToString.Trim) & " as decimal) *7/100),0)  ", ClsFunction.DataType.DataTable)

            End If

            ' s1 takes the whole part of the worker share for every person who reaches this point,
            ' and is the value passed as bimakarkar.
            s1 += Int(Val(dt7.Rows(0)(0).ToString))

            If dt_dastmozd.Rows.Count < 1 Then
                dt_dastmozd.Rows.Add(0)
            End If
            ' A new empty row is appended, and each assignment below addresses it as the last row
            ' of Bime1.
            DataSetBime.Tables("Bime1").Rows.Add()
            ' ShBime takes the first non-empty shomare_daftarche returned by the repeated check.
            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("ShBime") = dtShDaftarChe.Rows(0)("shomare_daftarche").ToString.Trim
            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Name") = dt_etlatPer.Rows(0)("family_p").ToString.Trim & " " & dt_etlatPer.Rows(0)("name_p").ToString.Trim
            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Shogl") = dt_ShoghlPer.Rows(0)("name_shogl").ToString.Trim
            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("CodeMeli") = dt_etlatPer.Rows(0)("code_mali").ToString.Trim
            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Shshanacname") = dt_etlatPer.Rows(0)("sh_shanasname").ToString.Trim
            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Padar") = dt_etlatPer.Rows(0)("name_padar").ToString.Trim
            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Tkar") = dt_ShoghlPer.Rows(0)("date_estakhdam").ToString.Trim
            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Tpayan") = dattRalrator

            ' Karkard is the whole part of the day count; Val turns a NULL sum into 0.
            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Karkard") = Int(Val(dt3.Rows(0)(0).ToString.Trim)).ToString
            Try
                ' DastmozdeR is the monthly wage divided by the days and cut to a whole number:
                ' 3100000 / 30 = 103333.33 gives 103333. Int on the empty text of a NULL sum
                ' throws, and the Catch then stores 0.
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeR") = Int(Int(dt_dastmozd.Rows(0)(0).ToString.Trim) / Int(dt3.Rows(0)(0).ToString.Trim)).ToString
            Catch ex As Exception
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeR") = 0
            End Try
            Try

                ' DastmozdeM multiplies the whole daily rate back by the days, so the remainder is
                ' dropped: 103333 * 30 = 3099990. The same value is written back into dt_dastmozd
                ' so that the Mazaya difference uses the rounded wage, not the raw 3100000. If
                ' this throws, dt_dastmozd keeps the raw total for that difference.
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeM") = Int(Int(Int(dt_dastmozd.Rows(0)(0).ToString.Trim) / Int(dt3.Rows(0)(0).ToString.Trim)) * Int(dt3.Rows(0)(0).ToString.Trim)).ToString

                dt_dastmozd.Rows(0)(0) = Int(Int(Int(dt_dastmozd.Rows(0)(0).ToString.Trim) / Int(dt3.Rows(0)(0).ToString.Trim)) * Int(dt3.Rows(0)(0).ToString.Trim)).ToString

            Catch ex As Exception
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeM") = 0
            End Try


            Try
                ' Mazaya is the insurable base minus the rounded wage, and is never below 0. A
                ' base of 4000000 with a wage of 3099990 gives 900010, while a base of 3000000
                ' gives 0.
                If Int(Val(dt_bealavh.Rows(0)(0).ToString) - Val(dt_dastmozd.Rows(0)(0).ToString)) < 0 Then
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya") = 0

                Else
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya") = Int(Val(dt_bealavh.Rows(0)(0).ToString) - Val(dt_dastmozd.Rows(0)(0).ToString))

                End If
            Catch ex As Exception
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya") = 0
            End Try


            Try
                ' DastmozdeMazaya is the whole part of the insurable base, and the same value is
                ' added to s11. The addition comes after the assignment in the same Try, so if the
                ' conversion throws neither happens and s11 is unchanged for this person.
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeMazaya") = Int(dt_bealavh.Rows(0)(0).ToString.Trim)
                s11 += (Int(dt_bealavh.Rows(0)(0).ToString.Trim))
            Catch ex As Exception
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeMazaya") = 0
            End Try
            Try
                ' MashmolVaGMashmol is the whole part of dt11, or 0 when its text cannot be
                ' converted.
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("MashmolVaGMashmol") = Int(dt11.Rows(0)(0).ToString.Trim)
            Catch ex As Exception
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("MashmolVaGMashmol") = 0
            End Try
            Try
                ' BimeShode is the worker share, recorded or computed, as a whole number.
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("BimeShode") = Int(dt7.Rows(0)(0).ToString.Trim)

            Catch ex As Exception
                DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("BimeShode") = 0

            End Try

        Next s

        Dim rep As New ListBime2

        ' The report header takes the branch name, employer name, workplace number, the month text
        ' from set_mah and the trimmed t1 text.
        rep.SetParameterValue("NameShobe", name_shobe)
        rep.SetParameterValue("karfarma", NameKarfarma)
        rep.SetParameterValue("shkarkah", ShKarkah)
        rep.SetParameterValue("mah", G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString)
        rep.SetParameterValue("sal", t1.Text.Trim)


        ' The employer share is 20 percent of s11, rounded by Math.Round, which rounds halves to
        ' the even number. s11 = 50000000 gives 10000000, and a product of 12.5 gives 12. This
        ' replaces the workplace-wide figure read earlier.
        SbimeKarfarma = Math.Round(s11 * 20 / 100)
        rep.SetParameterValue("bimekarfarma", SbimeKarfarma)

        rep.SetParameterValue("tadatadmard", tadatadmard)
        rep.SetParameterValue("tadadzan", tadadzan)
        rep.SetParameterValue("jammazamazamashmolbadastmozd", jammazamazamashmolbadastmozd)

        rep.SetParameterValue("bimebikari", Sbimebikari)
        rep.SetParameterValue("bimakarkar", s1)
        ' BimeKol is the employer share plus s1 plus the workplace-wide unemployment figure; for
        ' example, 10000000 + 3500000 + 1000000 = 14500000.
        rep.SetParameterValue("BimeKol", SbimeKarfarma + s1 + Sbimebikari)

        ' The report is shown modally, so the Sub returns only after the viewer form is closed.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
    End Sub
End Class
