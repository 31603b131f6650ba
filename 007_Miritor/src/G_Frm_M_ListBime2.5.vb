' Builds a monthly social-security insurance list for one workshop and shows it as a Crystal
' report, all inside the click handler of ToolStripButton7. The handler first rebuilds the
' p_M_Mohasebe_HogogShowKoliFuShow staging table for the current scope (code_a, code_sh, code_b,
' code_da, code_dy) from one of three payroll sources, chosen by CheckBox1 and CheckBox2. It then
' validates the workshop, the people and their records, stopping at the first failed check. It
' computes workshop-wide totals, then walks the insured people and writes one row per person into
' DataSetBime's Bime1 table. Form-level totals (insurance shares, male and female counts, summed
' wages) are reset at the start of each run and feed the report parameters at the end.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class G_Frm_M_ListBime2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole report in one pass: rebuild staging, validate, aggregate, fill Bime1, show
    ''' the viewer. Any exception that reaches the outer Try is shown as a message box and no report
    ''' opens. Many checks end the run with Exit Sub after a message; one, a missing insurance
    ''' record, only skips that person.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ' Text in te1 with te2 empty counts as an incomplete employment-type choice, so the run
        ' stops before any database work.
        If te1.Text <> "" And te2.Text = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع اسخدام را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' COD is an extra SQL condition on code_estakhdam. It is added only when te2 has text, and
        ' it takes its value from te1 through Val, so non-numeric text becomes 0.
        Dim COD As String = ""
        If te2.Text.Trim <> "" Then

            COD = " and  code_estakhdam='" & Val(te1.Text) & "'   "

        End If

        Try

            ' Deletes this scope's staging rows first, so the insert below does not stack a second
            ' copy on earlier runs for any year or month. Every later sum over
            ' p_M_Mohasebe_HogogShowKoliFuShow reads only what this click inserts.
            objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            ' CheckBox1 copies the raw calculated payroll rows for the chosen year and month
            ' straight from p_M_Mohasebe_Hogog. The month is c1.SelectedIndex + 1, so index 0
            ' gives mah_jari 1.
            If CheckBox1.Checked Then
                objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                 " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy " & _
                "from  p_M_Mohasebe_Hogog where sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & _
                "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & COD, ClsFunction.DataType.DataTable)


            ElseIf CheckBox2.Checked Then


                ' CheckBox2 (when CheckBox1 is off) fills staging from the
                ' p_M_Mohasebe_Moavage_showFu table function. It sums magdar per person,
                ' employment type and item, and stamps olaviat 1 and the chosen year and month on
                ' every row, so each group becomes one row with a fixed priority.
                objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                " select 1 as olaviat,code_estakhdam," & Val(t1.Text) & " as  sal_jari," & Val(c1.SelectedIndex + 1) & " as  mah_jari, code_p, name_amalkar, isnull(sum(magdar),0) as magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy " & _
                "from  p_M_Mohasebe_Moavage_showFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) " & _
                "where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & COD & _
                " group by  code_estakhdam, code_p, name_amalkar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)

            Else


                ' With neither box checked, staging is filled from the
                ' p_M_Mohasebe_HogogShowKoliFu table function. The arguments are the same as in
                ' the CheckBox2 branch, and its olaviat, sal_jari and mah_jari are copied as
                ' returned.
                objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow " & _
                " select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy " & _
                "from  p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) " & _
                "where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & COD, ClsFunction.DataType.DataTable)

            End If

            ' Clears the form-level totals and header values so a repeated click starts from zero.
            ' tadatadmard and tadadzan are incremented per person in the main loop, and the
            ' insurance shares are overwritten later.
            ShKarkah = ""
            NameKarfarma = ""
            Adreess = ""
            Sbimebikari = 0
            SbimeKarfarma = 0
            Sbimekarkar = 0
            tadatadmard = 0
            tadadzan = 0
            Dim Sjammozd As Double = 0
            jammazamazamashmolbadastmozd = 0

            Try
                ' Empties the Bime1 table that the report binds to, so rows from an earlier run do
                ' not appear again. A failure here is ignored.
                DataSetBime.Tables("Bime1").Clear()
            Catch ex As Exception
            End Try

            Try
            Catch ex As Exception
            End Try

            ' The year text must be at least four characters and numeric. This check runs after
            ' the staging table has already been rebuilt with Val of the same text.
            If t1.TextLength < 4 Or Not IsNumeric(t1.Text.Trim) Then
                Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' A workshop must be chosen. Because of this check, the workshop filter below is
            ' always added.
            If TextboxX_fensaroAll1.Text = "" Then
                Pmsgbox.ShowMessage(1, "لطفا  کارگاه مورد نظر را انتخاب  نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            Dim shart_kargah As String = ""
            If TextboxX_fensaroAll1.Text.Trim <> "" Then

                ' The filter uses the form value code_karkah, not the textbox text, so the
                ' selected workshop code must already be in code_karkah.
                shart_kargah = " and code_kargah='" & code_karkah & "' "

            End If

            Dim dtshkargah As New DataTable
            ' Takes one active workshop (geyre_faal not '1') in scope. The highest code_kargah
            ' wins if more than one row matches. Its number, employer name and address become
            ' report parameters.
            dtshkargah = objDbfunctions.FunQry("SELECT top(1) shomare_kargah,name_kargah,radif_peyman,name_karfarma,address,nerkhe_hage_bime,name_shobe from p_kargah_show where geyre_faal<>'1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & shart_kargah & _
            "  order by code_kargah  DESC ", ClsFunction.DataType.DataTable)

            ' If there is no active workshop row, the run stops, because the header fields below
            ' read Rows(0).
            If dtshkargah.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اطلاعات کارگاه تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' name_shobe and the three header fields are trimmed copies of the workshop row. They
            ' are stored in form-level variables for use beyond this query.
            name_shobe = dtshkargah.Rows(0)("name_shobe").ToString.Trim


            ShKarkah = dtshkargah.Rows(0)("shomare_kargah").ToString.Trim
            NameKarfarma = dtshkargah.Rows(0)("name_karfarma").ToString.Trim
            Adreess = dtshkargah.Rows(0)("address").ToString.Trim

            Dim dtpersnel As New DataTable

            ' ooo2, ooo3 and ooo4 are the same workshop filter written three times. Each is tied
            ' to a different alias (a, b, c) so it can correlate with its own part of the union
            ' below and with the later per-person queries that alias their table as a.
            Dim ooo2 As String = ""
            Dim ooo3 As String = ""
            Dim ooo4 As String = ""

            If TextboxX_fensaroAll1.Text.Trim <> "" Then

                ' Keeps only people who have a ruling whose secondary record (p_Ev_Ahkam_Sayer)
                ' carries code_taminejtemai equal to code_karkah, which ties each person to the
                ' selected workshop. ooo3 and ooo4 apply the same test to olaviat instead of
                ' code_p.
                ooo2 = "  and code_p in (select code_p from p_Ev_Ahkam_Moshakhasat where  a.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  sh_hokm in (select sh_hokm  from p_Ev_Ahkam_Sayer  where a.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_taminejtemai='" & code_karkah & "' )) "

                ooo3 = "  and olaviat in (select olaviat from p_Ev_Ahkam_Moshakhasat where  b.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  sh_hokm in (select sh_hokm  from p_Ev_Ahkam_Sayer  where b.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_taminejtemai='" & code_karkah & "' )) "

                ooo4 = "  and olaviat in (select olaviat from p_Ev_Ahkam_Moshakhasat where  c.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  sh_hokm in (select sh_hokm  from p_Ev_Ahkam_Sayer  where c.code_p=code_p  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_taminejtemai='" & code_karkah & "' )) "

            End If

            ' When te2 has text, each filter also limits code_estakhdam to Val(te1.Text), matching
            ' COD above.
            If te2.Text.Trim <> "" Then
                ooo2 += " and  code_estakhdam='" & Val(te1.Text) & "'   "
                ooo3 += " and  code_estakhdam='" & Val(te1.Text) & "'   "
                ooo4 += " and  code_estakhdam='" & Val(te1.Text) & "'   "
            End If

            ' Builds the list of people to report, as rows of code_p, olaviat, a flag and a date.
            ' Flag 1 comes from staging rows with a positive worker-share, employer-share or
            ' unemployment-insurance deduction this month. Flag 0 comes from a latest ruling of
            ' medical-leave type effective on or before the month's first day. Flag 2 comes from a
            ' latest end-of-service ruling dated exactly on the first day, taken only if the
            ' person's newest secondary ruling has chek_taminejtemai set. Only flag 2 carries
            ' date_ejra. UNION removes exact duplicates only, so one person can appear under
            ' several flags.
            Dim SQR2 As String = "select DISTINCT code_p,olaviat,1,'' as date_ejra from      p_M_Mohasebe_HogogShowKoliFuShow      as a where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری')  " & ooo2 & _
            " union select code_p,olaviat,0,'' as date_ejra from p_Ev_Ahkam_Moshakhasat as b where    name_hokm=N'حکم مرخصی پزشکی'   and  date_ejra<='" & t1.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/01' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  olaviat in(select max(olaviat) from p_Ev_Ahkam_Moshakhasat  where    b.code_p=code_p  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ) " & ooo3 & _
            " union select code_p,olaviat,2, date_ejra from p_Ev_Ahkam_Moshakhasat as c where    name_hokm=N'حکم پایان خدمت' and  date_ejra='" & t1.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/01' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  olaviat in(select max(olaviat) from p_Ev_Ahkam_Moshakhasat  where    c.code_p=code_p  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )   and  code_p in(select top(1) code_p from p_Ev_Ahkam_Sayer  where chek_taminejtemai='1' and    c.code_p=code_p  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ORDER BY sh_hokm DESC ) " & ooo4

            dtpersnel = objDbfunctions.FunQry(SQR2, ClsFunction.DataType.DataTable)

            ' If nobody qualifies, there is nothing to list and the run stops.
            If dtpersnel.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "برای پرسنلی که مشمول بیمه باشد حقوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            Dim i6 As Integer
            i6 = 0
            ' namepers and nameshogle collect code_p values, not names, separated by " ، ", for
            ' the two error messages after the loop.
            Dim namepers As String = ""
            Dim nameshogle As String = ""
            Dim dtstshogl As DataTable


            ' First pass over the people is validation only. It stops at once if a wage is
            ' missing, and gathers the people with incomplete personnel data or no job so it can
            ' report them all together.
            For i6 = 0 To dtpersnel.Rows.Count - 1

                Dim dtpersnethadrest As New DataTable

                ' A person is flagged if their personnel record has an empty father name, birth
                ' date, issuing city code 0 or ID number 0.
                dtpersnethadrest = objDbfunctions.FunQry("select code_p from p_etlate_persnel where code_p='" & Trim(dtpersnel.Rows(i6)(0).ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (name_padar='' or code_shahr_sodor='0' or tarikh_tavalod='' or  sh_shanasname='0' ) ", ClsFunction.DataType.DataTable)


                If dtpersnethadrest.Rows.Count > 0 Then

                    If namepers = "" Then
                        namepers = Trim(dtpersnethadrest.Rows(0)(0).ToString)
                    Else
                        namepers = namepers & " ، " & Trim(dtpersnethadrest.Rows(0)(0).ToString)
                    End If

                End If


                Dim dtdt As New DataTable
                ' Sums this person's monthly wage items for the month, limited by the workshop
                ' filter.
                dtdt = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_Hogog     as a  where  code_p='" & Trim(dtpersnel.Rows(i6)(0).ToString) & "'      and  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد ماهانه' " & ooo2, ClsFunction.DataType.DataTable)


                ' Only flag-1 people (those with insurance deductions) must have a wage. A zero
                ' sum or an empty result stops the run. Medical-leave and end-of-service entries
                ' are not checked here.
                If dtdt.Rows.Count > 0 And Trim(dtpersnel.Rows(i6)(2).ToString) = 1 Then
                    If Val(dtdt.Rows(0)(0).ToString) = 0 Then
                        Pmsgbox.ShowMessage(1, "برای برخی پرسنل دستمزد روزانه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                ElseIf Trim(dtpersnel.Rows(i6)(2).ToString) = 1 Then
                    Pmsgbox.ShowMessage(1, "برای برخی پرسنل دستمزد روزانه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                ' Looks at the person's highest-olaviat ruling and keeps it only if its job code
                ' has no name in p_shogl, either through the outer join finding nothing or an
                ' empty name. Any row means the person has no usable job.
                dtstshogl = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.date_estakhdam, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dtpersnel.Rows(i6)(0).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & set_data.code_dy & "'  " & _
                 " and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(dtpersnel.Rows(i6)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  and (p_shogl.name_shogl='' or p_shogl.name_shogl is null) ", ClsFunction.DataType.DataTable)

                If dtstshogl.Rows.Count > 0 Then

                    If nameshogle = "" Then
                        nameshogle = Trim(dtpersnel.Rows(i6)(0).ToString)
                    Else
                        nameshogle = nameshogle & " ، " & Trim(dtpersnel.Rows(i6)(0).ToString)
                    End If

                End If

            Next


            ' Missing personnel fields are reported before missing jobs. If both occur, only this
            ' message is shown.
            If namepers <> "" Then

                Pmsgbox.ShowMessage(1, "برای پرسنل " & namepers & "  اطلاعات پرسنلی بصورت کامل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            If nameshogle <> "" Then

                Pmsgbox.ShowMessage(1, "برای پرسنل " & nameshogle & " شغل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            '*******************************************************


            Dim dttamin As New DataTable


            ' Workshop-wide effective working days. The sum covers p_M_Mohasebe_Hogog rows for
            ' people who have a positive insurance deduction in the raw payroll that month.
            dttamin = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'کارکرد موثر' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)

            ' When CheckBox2 alone is checked and NoeMali is 1, days are forced to 0, so
            ' arrears-only lists carry no working days in that mode.
            If dttamin.Rows.Count < 1 Or (CheckBox2.Checked = True And CheckBox1.Checked = False And set_narmafzar.NoeMali = 1) Then
                dttamin = objDbfunctions.FunQry(" select 0", ClsFunction.DataType.DataTable)

            ElseIf set_narmafzar.NoeMali = 3 Then

                Dim jodavajda As Integer = 0

                ' When NoeMali is 3, days are recomputed per person, grouped by code_p, from
                ' people found in the staging table rather than in the raw payroll.
                dttamin = objDbfunctions.FunQry(" select isnull(sum(magdar),0) ,code_p from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'کارکرد موثر' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2 & " group by code_p ", ClsFunction.DataType.DataTable)

                Dim t2 As Integer = 0

                For t2 = 0 To dttamin.Rows.Count - 1

                    Dim dtshg As New DataTable


                    dtshg = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.NoeKar, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dttamin.Rows(t2)(1).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & set_data.code_dy & "'  " & _
                 "and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(dttamin.Rows(t2)(1).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  ", ClsFunction.DataType.DataTable)

                    If dtshg.Rows.Count > 0 Then

                        ' A person whose latest ruling has NoeKar above 0 and who worked 16 to 19
                        ' days is counted as 15. Other people add their whole-day count. Example:
                        ' 17 days with NoeKar 1 adds 15, 22 days adds 22, and 17 days with NoeKar
                        ' 0 adds 17.
                        If Val(dtshg.Rows(0)(0).ToString) > 0 And Val(dttamin.Rows(t2)(0).ToString) > 15 And Val(dttamin.Rows(t2)(0).ToString) < 20 Then
                            jodavajda += 15
                        Else
                            jodavajda += Int(Val(dttamin.Rows(t2)(0).ToString))
                        End If

                    End If


                Next

                ' Turns the computed integer back into a one-row table, so later code reads
                ' dttamin.Rows(0)(0) in the same way in every branch.
                dttamin = objDbfunctions.FunQry(" select " & jodavajda & "", ClsFunction.DataType.DataTable)


            End If

            Dim dtmazaya As New DataTable

            ' Workshop-wide sum of the daily-wage items for the insured people.
            dtmazaya = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد روزانه' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)


            If dtmazaya.Rows.Count < 1 Then

                If Trim(dtpersnel.Rows(i6)(2).ToString) = 1 Then
                    Pmsgbox.ShowMessage(1, "برای مزایا دستمزد روزانه انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

                dtmazaya = objDbfunctions.FunQry(" select 0 from p_M_Mohasebe_Hogog ", ClsFunction.DataType.DataTable)

            End If

            Dim DT5 As New DataTable

            ' With NoeMali 3 and exactly 15 days, the monthly wage is taken as daily wage times 15
            ' and computed in SQL. Example: 400,000 × 15 = 6,000,000. Otherwise the recorded
            ' monthly wage sum is used.
            If set_narmafzar.NoeMali = 3 And Val(dttamin.Rows(0)(0).ToString) = 15 Then

                DT5 = objDbfunctions.FunQry(" select " & dtmazaya.Rows(0)(0).ToString & " * " & dttamin.Rows(0)(0).ToString & "  ", ClsFunction.DataType.DataTable)
            Else
                DT5 = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد ماهانه' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)

                ' In arrears-only mode the monthly wage is replaced by staging items that
                ' p_av_mazaya_khososiat marks as both bime=1 and estegrar=1. For each employment
                ' type and item name, the row with the highest code_makhfi decides; for estegrar
                ' that highest is also taken within the same code_dy.
                If CheckBox2.Checked = True And CheckBox1.Checked = False Then

                    DT5 = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & _
                    "   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) ) " & _
                    "   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam and estegrar=1 and   code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where   bb.code_dy=code_dy and  bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya   ) ) and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)

                End If
            End If


            Dim dt1z As New DataTable
            Dim dt1z2 As New DataTable
            '-------------------------------------------------
            If CheckBox2.Checked = True And CheckBox1.Checked = False Then

                dt1z = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                   "   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )    and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)


                ' If no row came back, a 0 row is added so the Rows(0) reads below do not fail.
                If dt1z.Rows.Count < 1 Then
                    dt1z.Rows.Add(0)
                End If
            Else
                dt1z = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  noe_amalkar=N'bime_masmolAsli' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)

                If dt1z.Rows.Count < 1 Then
                    dt1z = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)

                    If dt1z.Rows.Count < 1 Then
                        dt1z.Rows.Add(0)
                    End If

                End If
            End If

            ' dt1z2 is the staging sum of the insurable-total item. In arrears-only mode it is
            ' replaced by the bime=1 item sum, so there it equals dt1z.
            dt1z2 = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)

            If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                dt1z2 = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                  "   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )  and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)
            End If

            ' Keeps the insurable-benefits total computed before the loop, because dt1z is reused
            ' per person below.
            jammazamazamashmolbadastmozd = Val(dt1z.Rows(0)(0).ToString)

            Dim dtcdz As New DataTable
            ' Workshop totals of the benefits-total item, worker share, employer share and
            ' unemployment insurance, all from staging and limited to people with a positive
            ' deduction.
            dtcdz = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'جمع مزایا' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)
            Dim dtcd As New DataTable

            dtcd = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'بیمه تامین اجتماعی سهم کارگر'  and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری')) " & ooo2, ClsFunction.DataType.DataTable)

            Dim dtsf As New DataTable
            dtsf = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a   where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)

            Dim dtb As New DataTable

            dtb = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'بیمه بیکاری'  and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری')) " & ooo2, ClsFunction.DataType.DataTable)
            Sbimebikari = Val(dtb.Rows(0)(0).ToString)

            SbimeKarfarma = Val(dtsf.Rows(0)(0).ToString)
            Sbimekarkar = Val(dtcd.Rows(0)(0).ToString)
            ' bimao sums each listed person's worker share, including shares derived at 7% when
            ' none is recorded. It feeds the BimeKol total.
            Dim bimao As Double = 0

            ' Second pass writes one Bime1 row per entry of dtpersnel. A person listed under more
            ' than one flag gets more than one row.
            For i1 As Integer = 0 To dtpersnel.Rows.Count - 1


                Dim dts As DataTable

                ' Looks for the person's insurance record with noe_bime 0. No record shows a
                ' message and skips only this person. A record without a booklet number stops the
                ' whole run.
                dts = objDbfunctions.FunQry("select shomare_daftarche from p_ep_bime_sarbarg where noe_bime=0  and  code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                If dts.Rows.Count > 0 Then

                    dts = objDbfunctions.FunQry("select shomare_daftarche from p_ep_bime_sarbarg where noe_bime=0 and  shomare_daftarche<>'' and shomare_daftarche is not null and  code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                    If dts.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "برای برخی از پرسنل شماره بیمه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                Else


                    Pmsgbox.ShowMessage(1, "برای برخی از پرسنل شماره بیمه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Continue For

                End If

                Dim dtp As DataTable

                ' Reads the person's personnel view. Rows(0) is used below, so a person missing
                ' here raises an exception that ends the run through the outer handler.
                dtp = objDbfunctions.FunQry("select * from p_etlate_persnel_show where code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                Dim jansiat As String = "ایرانی"
                Dim cbhn As DataTable
                cbhn = objDbfunctions.FunQry("SELECT  meliat from p_Ep_sayer where code_p ='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "' ", ClsFunction.DataType.DataTable)

                If cbhn.Rows.Count > 0 Then
                    jansiat = Trim(cbhn.Rows(0)(0).ToString)
                End If

                ' Reloads the highest-olaviat ruling for the hire date and job name written to
                ' Tkar and Shogl. No row makes the Rows(0) reads fail inside the row-building Try.
                dtstshogl = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.date_estakhdam, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & set_data.code_dy & "'  " & _
                " and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ) ", ClsFunction.DataType.DataTable)


                Dim dtkh2 As DataTable

                ' Reads the latest ruling's date when that ruling is an end-of-service one. The
                ' date becomes the row's end date.
                dtkh2 = objDbfunctions.FunQry("SELECT        date_ejra  FROM            p_Ev_Ahkam_Moshakhasat where code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  olaviat in ( SELECT        max(olaviat)  FROM            p_Ev_Ahkam_Moshakhasat where code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )  and name_hokm like N'%پایان خدمت%' ", ClsFunction.DataType.DataTable)

                Dim paxx As String = ""

                If dtkh2.Rows.Count > 0 Then

                    paxx = Trim(dtkh2.Rows(0)(0).ToString)

                    ' Dates are compared as text against the month's last possible day. Example:
                    ' with the bound 1402/05/31, an end date of 1402/06/10 sorts later and is
                    ' cleared. This only works if both sides use the same zero-padded
                    ' year/month/day layout.
                    If paxx > t1.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31" Then

                        paxx = ""

                    End If

                End If

                ' With no usable end date, falls back to the date carried in dtpersnel's fourth
                ' column, which is non-empty only for flag-2 (end-of-service) entries.
                If paxx = "" Then

                    paxx = dtpersnel.Rows(i1)(3).ToString.Trim

                End If


                ' Per-person effective days. The zero override for CheckBox2-only with NoeMali 1
                ' matches the workshop-level rule above.
                dttamin = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'کارکرد موثر' and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & ooo2, ClsFunction.DataType.DataTable)
                If dttamin.Rows.Count < 1 Or (CheckBox2.Checked = True And CheckBox1.Checked = False And set_narmafzar.NoeMali = 1) Then

                    dttamin = objDbfunctions.FunQry(" select 0 ", ClsFunction.DataType.DataTable)
                ElseIf set_narmafzar.NoeMali = 3 Then

                    Dim dtshg As New DataTable


                    dtshg = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.NoeKar, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'   and  p_Ev_Ahkam_Moshakhasat.NoeKar>0   and p_Ev_Ahkam_Moshakhasat.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & set_data.code_dy & "'  " & _
                 "and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' )  ", ClsFunction.DataType.DataTable)

                    ' With NoeMali 3, 16 to 19 days become 15 when the latest ruling has NoeKar
                    ' above 0; that NoeKar test sits in the query itself. Example: 18 days becomes
                    ' 15, and then the wage is computed below as daily wage × 15.
                    If dtshg.Rows.Count > 0 And Val(dttamin.Rows(0)(0).ToString) > 15 And Val(dttamin.Rows(0)(0).ToString) < 20 Then
                        dttamin = objDbfunctions.FunQry(" select 15 ", ClsFunction.DataType.DataTable)
                    End If

                End If


                ' Per-person sum of daily-wage items. It is used only when the day count is
                ' exactly 15 under NoeMali 3.
                dtmazaya = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد روزانه' and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & ooo2, ClsFunction.DataType.DataTable)


                If dtmazaya.Rows.Count < 1 Then

                    If Trim(dtpersnel.Rows(i1)(2).ToString) = 1 Then
                        Pmsgbox.ShowMessage(1, "برای مزایا دستمزد روزانه انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    dtmazaya = objDbfunctions.FunQry(" select 0 ", ClsFunction.DataType.DataTable)
                End If

                ' Same choice as before the loop, but for this person. With 15 days under NoeMali
                ' 3 the wage is daily × 15. Otherwise it is the recorded monthly wage, or in
                ' arrears-only mode the sum of bime and estegrar items.
                If set_narmafzar.NoeMali = 3 And Val(dttamin.Rows(0)(0).ToString) = 15 Then

                    DT5 = objDbfunctions.FunQry(" select " & dtmazaya.Rows(0)(0).ToString & " * " & dttamin.Rows(0)(0).ToString & "  ", ClsFunction.DataType.DataTable)
                Else
                    DT5 = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'دستمزد ماهانه' and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & ooo2, ClsFunction.DataType.DataTable)

                    If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                        DT5 = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                   "   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam and estegrar=1 and   code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where   bb.code_dy=code_dy and  bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya   ) ) and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & ooo2, ClsFunction.DataType.DataTable)
                    End If

                End If

                ' The arrears-only branch filters dt1z by the set of insured people in staging
                ' rather than by this person's code_p. The other branch filters by this person.
                If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                    dt1z = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                "   and   name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) ) and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & ooo2, ClsFunction.DataType.DataTable)

                    If dt1z.Rows.Count < 1 Then
                        dt1z.Rows.Add(0)
                    End If
                Else
                    dt1z = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  noe_amalkar=N'bime_masmolAsli' and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & ooo2, ClsFunction.DataType.DataTable)

                    If dt1z.Rows.Count < 1 Then
                        dt1z = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & ooo2, ClsFunction.DataType.DataTable)

                        If dt1z.Rows.Count < 1 Then
                            dt1z.Rows.Add(0)
                        End If

                    End If
                End If

                ' Per-person insurable total, from the insurable-total item or, in arrears-only
                ' mode, from bime=1 items. It drives DastmozdeMazaya, Mazaya and the 7% fallback.
                dt1z2 = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & ooo2, ClsFunction.DataType.DataTable)
                If CheckBox2.Checked = True And CheckBox1.Checked = False Then
                    dt1z2 = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                   "   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )  and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & ooo2, ClsFunction.DataType.DataTable)
                End If


                ' Per-person benefits-total item, written as MashmolVaGMashmol.
                dtcdz = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'جمع مزایا' and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    " & ooo2, ClsFunction.DataType.DataTable)


                ' Per-person recorded worker share, written as BimeShode.
                dtcd = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_amalkar=N'بیمه تامین اجتماعی سهم کارگر'  and code_p='" & Trim(dtpersnel.Rows(i1)(0).ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & ooo2, ClsFunction.DataType.DataTable)

                ' Counts men when the personnel view's jansiat column equals the male label. Any
                ' other value, including empty, counts as a woman.
                If dtp.Rows(0)("jansiat").ToString.Trim = "مرد" Then

                    tadatadmard += 1

                Else

                    tadadzan += 1

                End If


                ' Each table gets a 0 row if empty, so the conversions below read a value rather
                ' than failing on Rows(0).
                If dt1z2.Rows.Count < 1 Then
                    dt1z2.Rows.Add(0)
                End If

                If dtcdz.Rows.Count < 1 Then
                    dtcdz.Rows.Add(0)
                End If

                If dtcd.Rows.Count < 1 Then
                    dtcd.Rows.Add(0)
                End If

                ' With no recorded worker share, it is derived as 7% of the insurable total,
                ' rounded in SQL. Example: 10,000,000 gives 700,000.
                If Val(dtcd.Rows(0)(0).ToString) = 0 Then
                    dtcd = objDbfunctions.FunQry(" select round( (cast(" & Int(dt1z2.Rows(0)(0).ToString.Trim) & " as decimal)  *7/100),0)  ", ClsFunction.DataType.DataTable)

                End If

                bimao += Val(dtcd.Rows(0)(0).ToString)


                ' Guarantees DT5 has a row before the wage division below.
                If DT5.Rows.Count < 1 Then
                    DT5.Rows.Add(0)
                End If


                ' Field copies that fail propagate through Throw to the outer handler, which shows
                ' the message and ends the run. Only the numeric columns below have their own
                ' fallback to 0.
                Try

                    ' Adds a blank row, and every assignment below targets the last row of Bime1,
                    ' which is the one just added.
                    DataSetBime.Tables("Bime1").Rows.Add()
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("ShBime") = dts.Rows(0)("shomare_daftarche").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Name") = dtp.Rows(0)("family_p").ToString.Trim & " " & dtp.Rows(0)("name_p").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Shogl") = dtstshogl.Rows(0)("name_shogl").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("CodeMeli") = dtp.Rows(0)("code_mali").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Shshanacname") = dtp.Rows(0)("sh_shanasname").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Padar") = dtp.Rows(0)("name_padar").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Tkar") = dtstshogl.Rows(0)("date_estakhdam").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Tpayan") = paxx

                    ' Working days are written as a whole number: Val then Int, so 22.5 becomes
                    ' 22.
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Karkard") = (Int(Val(dttamin.Rows(0)(0).ToString.Trim))).ToString

                    Try

                        ' Daily wage = monthly wage ÷ days, truncated. Example: 10,000,000 ÷ 30 =
                        ' 333,333.33, stored as 333,333. If the division or conversion throws, 0
                        ' is stored.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeR") = (Int(Int(DT5.Rows(0)(0).ToString.Trim) / Int(dttamin.Rows(0)(0).ToString.Trim))).ToString

                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeR") = 0
                    End Try


                    Try
                        ' Monthly wage is rebuilt as truncated daily wage × days, so 333,333 × 30
                        ' = 9,999,990. DT5 is overwritten with the same value, so Mazaya below
                        ' subtracts the rebuilt wage, not the original.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeM") = (Int((Int((Int(DT5.Rows(0)(0).ToString.Trim) / Int(dttamin.Rows(0)(0).ToString.Trim)))) * Int(dttamin.Rows(0)(0).ToString.Trim))).ToString
                        DT5.Rows(0)(0) = (Int((Int((Int(DT5.Rows(0)(0).ToString.Trim) / Int(dttamin.Rows(0)(0).ToString.Trim)))) * Int(dttamin.Rows(0)(0).ToString.Trim))).ToString
                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeM") = 0
                    End Try


                    Try
                        ' Benefits = insurable total − rebuilt monthly wage, floored at 0.
                        ' Example: 12,000,000 − 9,999,990 = 2,000,010. An insurable total of
                        ' 9,000,000 gives 0.
                        If (Int(Val(dt1z2.Rows(0)(0).ToString) - Val(DT5.Rows(0)(0).ToString)) < 0) Then
                            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya") = 0
                        Else
                            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya") = Int(Val(dt1z2.Rows(0)(0).ToString) - Val(DT5.Rows(0)(0).ToString))
                        End If

                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya") = 0
                    End Try

                    Try
                        ' Sjammozd grows only when the conversion succeeds. A failed row adds
                        ' nothing to the employer-share base.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeMazaya") = (Int(dt1z2.Rows(0)(0).ToString.Trim))
                        Sjammozd += (Int(dt1z2.Rows(0)(0).ToString.Trim))
                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeMazaya") = 0
                    End Try
                    Try
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("MashmolVaGMashmol") = (Int(dtcdz.Rows(0)(0).ToString.Trim))
                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("MashmolVaGMashmol") = 0
                    End Try

                    Try
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("BimeShode") = (Int(dtcd.Rows(0)(0).ToString.Trim))
                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("BimeShode") = 0
                    End Try

                Catch ex As Exception
                    Throw
                End Try

            Next


            Dim cr As New ListBime1
            ' Binds the filled Bime1 table to the ListBime1 report, so the report shows exactly
            ' the rows added in this run.
            cr.SetDataSource(DataSetBime.Tables("Bime1"))

            ' shercat and karfarma both receive the employer name.
            cr.SetParameterValue("shercat", NameKarfarma)
            cr.SetParameterValue("shkarkah", ShKarkah)
            cr.SetParameterValue("karfarma", NameKarfarma)
            cr.SetParameterValue("address", Adreess)
            cr.SetParameterValue("mah", G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString)
            cr.SetParameterValue("sal", t1.Text.Trim)

            ' The sal parameter gets a suffix for arrears or no-arrears lists. If both boxes are
            ' checked, CheckBox1's suffix wins because it is set last.
            If CheckBox2.Checked = True Then
                cr.SetParameterValue("sal", t1.Text.Trim & " لیست معوقه")
            End If

            If CheckBox1.Checked = True Then
                cr.SetParameterValue("sal", t1.Text.Trim & " لیست بدون معوقه")
            End If


            ' Employer share is recomputed as 20% of the summed insurable wages, replacing the
            ' value loaded from staging. Example: 50,000,000 gives 10,000,000.
            SbimeKarfarma = Math.Round(Sjammozd * 20 / 100)
            cr.SetParameterValue("bimekarfarma", SbimeKarfarma)
            cr.SetParameterValue("bimebikari", Sbimebikari)

            ' Total insurance = employer share + worker shares summed in the loop + unemployment
            ' insurance from staging.
            cr.SetParameterValue("BimeKol", SbimeKarfarma + bimao + Sbimebikari)


            Form_gozaresh.CrystalReportViewer1.ReportSource = cr
            ' The report is shown modally, so the handler returns only after the viewer closes.
            Form_gozaresh.ShowDialog()

        Catch ex As Exception
            ' Every exception not handled earlier, including those rethrown from row building,
            ' ends here as a message box showing the exception text.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub


End Class
