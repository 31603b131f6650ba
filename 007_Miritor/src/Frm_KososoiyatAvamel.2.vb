' Fills a Janus GridEX grid with one row per item name from the category picked in
' Combobox_fensaro1 (index 0 to 3), showing each name's latest stored settings for the employment
' code typed in te1. Dbshow builds a two-part UNION ALL query per category, runs it through
' objDbfunctions.FunQry_param, and for categories 1 to 3 enriches each row with account code and
' name lookups. A second pass turns numeric months into text via set_name_mah and rebuilds the
' calculation text, then the table is sorted and bound to the grid columns by index. Form-level
' values code_a, code_sh, code_b, code_da, code_dy and id_salmali scope every query and must be
' set before this runs.
Imports Janus.Windows.GridEX
Partial Public Class Frm_KososoiyatAvamel
    Inherits System.Windows.Forms.Form

#Region "dbshow"
    ''' <summary>
    ''' Rebuilds the grid from scratch: clears the old data and filters, exits early if the inputs
    ''' are incomplete, otherwise queries, post-processes and binds a new DataTable. Because the
    ''' grid is emptied first, an early exit leaves it blank rather than showing stale rows.
    ''' </summary>
    Private Sub Dbshow()

        Dim i, r As Integer
        Dim qry As String

        ' Per-row account code and account name for the accounting lookup loops; each loop resets
        ' them before use so one row's values cannot leak into the next.
        Dim Xcode_h, Xname_h As String
        ''nemayesh
        Try
            ' Unbinding happens before the input checks, so the grid is left empty whenever the
            ' method exits early; a failure here is ignored.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

        End Try
        ' Drops any grid-level filter so the new data is not hidden by a condition left from the
        ' previous load.
        DataGridView1.RootTable.FilterCondition = Nothing
        Try
            ' Resets every filter-row cell: text-style columns get "" and the remaining ones get
            ' Nothing. Errors are swallowed so a grid with fewer filter cells does not stop the
            ' refresh.
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
            DataGridView1.FilterRow.Cells(3).Value = ""
            DataGridView1.FilterRow.Cells(4).Value = ""
            DataGridView1.FilterRow.Cells(5).Value = ""
            DataGridView1.FilterRow.Cells(6).Value = ""
            DataGridView1.FilterRow.Cells(8).Value = ""
            DataGridView1.FilterRow.Cells(9).Value = Nothing
            DataGridView1.FilterRow.Cells(10).Value = Nothing
            DataGridView1.FilterRow.Cells(11).Value = Nothing
            DataGridView1.FilterRow.Cells(12).Value = Nothing
            DataGridView1.FilterRow.Cells(13).Value = Nothing
            DataGridView1.FilterRow.Cells(14).Value = Nothing
            DataGridView1.FilterRow.Cells(7).Value = Nothing
            DataGridView1.FilterRow.Cells(15).Value = Nothing
            DataGridView1.FilterRow.Cells(16).Value = ""
        Catch ex As Exception

        End Try

        REM in matn gerefte shavad
        If te2.Text.Trim = "" Or te1.Text.Trim = "" Then Exit Sub
        ' Needs non-blank te2 and te1 and a numeric t1 of at least 1000; for example "999" exits,
        ' "1000" continues. Val turns non-numeric text into 0, so such input also exits.
        If Val(t1.Text) < 1000 Then Exit Sub
        qry = ""
        ''nemayesh
        Dim xsh_Qrysmazaya, xsh_Qrysmazaya2 As String
        ' Optional name filter for the second UNION part, with an unqualified column name; the
        ' category index picks which name column is matched. Single quotes in tn are doubled so
        ' the text stays inside the N'%...%' literal. Both filter strings stay "" when tn is
        ' blank.
        xsh_Qrysmazaya2 = ""
        If tn.Text.Trim <> "" And Combobox_fensaro1.SelectedIndex = 0 Then xsh_Qrysmazaya2 = " and name_karkard like N'%" & Replace(tn.Text.Trim, "'", "''") & "%' "
        If tn.Text.Trim <> "" And Combobox_fensaro1.SelectedIndex = 1 Then xsh_Qrysmazaya2 = " and name_mazaya like N'%" & Replace(tn.Text.Trim, "'", "''") & "%' "
        If tn.Text.Trim <> "" And Combobox_fensaro1.SelectedIndex = 2 Then xsh_Qrysmazaya2 = " and name_kosorat like N'%" & Replace(tn.Text.Trim, "'", "''") & "%' "
        If tn.Text.Trim <> "" And Combobox_fensaro1.SelectedIndex = 3 Then xsh_Qrysmazaya2 = " and name_taahodat like N'%" & Replace(tn.Text.Trim, "'", "''") & "%' "


        ' Same filter, but qualified with the alias a for the first UNION part, whose tables are
        ' aliased that way.
        xsh_Qrysmazaya = ""
        If tn.Text.Trim <> "" And Combobox_fensaro1.SelectedIndex = 0 Then xsh_Qrysmazaya = " and a.name_karkard like N'%" & Replace(tn.Text.Trim, "'", "''") & "%' "
        If tn.Text.Trim <> "" And Combobox_fensaro1.SelectedIndex = 1 Then xsh_Qrysmazaya = " and a.name_mazaya like N'%" & Replace(tn.Text.Trim, "'", "''") & "%' "
        If tn.Text.Trim <> "" And Combobox_fensaro1.SelectedIndex = 2 Then xsh_Qrysmazaya = " and a.name_kosorat like N'%" & Replace(tn.Text.Trim, "'", "''") & "%' "
        If tn.Text.Trim <> "" And Combobox_fensaro1.SelectedIndex = 3 Then xsh_Qrysmazaya = " and a.name_taahodat like N'%" & Replace(tn.Text.Trim, "'", "''") & "%' "

        ''''''1.karkard
        Dim table1 As New DataTable
        ' Category 0: rows come from the karkard tables, and no accounting lookup is done, so
        ' code_h and name_h stay ''.
        If Combobox_fensaro1.SelectedIndex = 0 Then

            ' First part: for each name, keeps only the row whose code_makhfi is the largest for
            ' this employment code and scope, i.e. the most recent entry. The flag columns are
            ' forced to false bits and several text columns to '' so the shape matches the other
            ' part of the UNION.
            qry = " SELECT  code_makhfi as r , ''  as   Noe,    sale_sodor, mahe_sodor,'' as mahe_sodorA,'' as mahe_ejraA ,'' as mah_etabarA , sale_ejra, mahe_ejra,  ''  as   sal_etabar,  ''  as   mah_etabar,noe_karkard as  mabnaye_mohasebe,   name_karkard as name_mazaya , cast('0' as bit) as bime , cast('0' as bit) as maliat , cast('0' as bit) as bazneshastegi , cast('0' as bit) as anbashtgar , cast('0' as bit) as moavage_sale_jari , cast('0' as bit) as moavage_na_pazir , cast('0' as bit) as estegrar, ''  as   tarjome_ebarat_mohasabati ,'' as tarjome_ebarat_mohasabatiA ,'' as code_h,'' as name_h   FROM     p_av_karkard_khososiat as a where code_makhfi in(select max(code_makhfi) from p_av_karkard_khososiat where a.code_estekhdam=code_estekhdam and a.name_karkard=name_karkard  and code_estekhdam=@code_estekhdam     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & xsh_Qrysmazaya


            ' Second part: adds names from p_av_karkard that have no such latest entry, with r = 0
            ' and blank fields, skipping three fixed names. Both parts must keep the same column
            ' count and order, or UNION ALL fails.
            qry = qry & " union all  SELECT  0 as r , ''  as   Noe,       '' as sale_sodor, '0' as mahe_sodor,'' as mahe_sodorA,'' as mahe_ejraA ,'' as mah_etabarA ,  ''  as   sale_ejra,  ''  as   mahe_ejra,  ''  as   sal_etabar,  ''  as   mah_etabar, ''  as    mabnaye_mohasebe,   name_karkard as name_mazaya , cast('0' as bit) as bime , cast('0' as bit) as maliat , cast('0' as bit) as bazneshastegi , cast('0' as bit) as anbashtgar , cast('0' as bit) as moavage_sale_jari , cast('0' as bit) as moavage_na_pazir , cast('0' as bit) as estegrar, ''  as   tarjome_ebarat_mohasabati ,'' as tarjome_ebarat_mohasabatiA,'' as code_h,'' as name_h  FROM     p_av_karkard where name_karkard<>N'مسافت' and  name_karkard<>N'مدت ماموریت بدون بیتوته' and name_karkard<>N'مدت ماموریت با بیتوته' and  name_karkard not in(select name_karkard from   p_av_karkard_khososiat as a where code_makhfi in(select max(code_makhfi) from p_av_karkard_khososiat where a.code_estekhdam=code_estekhdam and a.name_karkard=name_karkard  and code_estekhdam=@code_estekhdam     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) )      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & xsh_Qrysmazaya2


            ' @code_estekhdam is passed as a parameter taken from te1 via Val, so non-numeric text
            ' becomes 0.
            table1 = objDbfunctions.FunQry_param(qry, "@code_estekhdam", Val(te1.Text))

        End If


        ''''''2.mazaya
        If Combobox_fensaro1.SelectedIndex = 1 Then

            ' Category 1: latest row per name from p_av_mazaya_khososiat, with Noe from
            ' p_av_moarefi_mazaya and the first matching calculation text for that exact record
            ' (code_khososiat = code_makhfi). Names must appear in p_av_moarefi_mazaya_show with
            ' noe_pay > -1, and one fixed name is excluded. Placeholder '0' columns for code_h,
            ' name_h and the account parts are added so the lookup loop below can overwrite them.
            qry = "SELECT     distinct   a.code_makhfi AS r,  (SELECT        noe_mazaya  FROM            p_av_moarefi_mazaya  WHERE        (a.name_mazaya = name_mazaya)) AS Noe, a.sale_sodor, a.mahe_sodor, '' AS mahe_sodorA, '' AS mahe_ejraA, '' AS mah_etabarA, a.sale_ejra, a.mahe_ejra, a.sal_etabar, a.mah_etabar, LTRIM(RTRIM(a.mabnaye_mohasebe)) AS mabnaye_mohasebe, a.name_mazaya, a.bime, a.maliat, a.bazneshastegi, a.anbashtgar, a.moavage_sale_jari, a.moavage_na_pazir, a.estegrar,  (SELECT        TOP (1) tarjome_ebarat_mohasabati FROM            p_avmazaya_mohasebat  WHERE        (a.code_estekhdam = code_estekhdam) AND (a.name_mazaya = name_mazaya) AND (a.code_makhfi = code_khososiat)) AS tarjome_ebarat_mohasabati, '' AS tarjome_ebarat_mohasabatiA,  '0' as code_h, '0' as name_h, '0' as code_g, '0' as code_k,    '0' as code_m, '0' as code_t, '0' as code_t2, '0' as code_v1,   '0' as code_v2 FROM            p_av_mazaya_khososiat AS a LEFT OUTER JOIN   p_mazaya_estekhdam_show ON a.name_mazaya = p_mazaya_estekhdam_show.name_mazaya AND a.code_estekhdam = p_mazaya_estekhdam_show.code_estekhdam and p_mazaya_estekhdam_show.salmali='" & id_salmali & "' and  p_mazaya_estekhdam_show.code_dy='" & code_dy & "' and  p_mazaya_estekhdam_show.code_da='" & code_da & "' where  a.name_mazaya <>'' and a.name_mazaya is not null and  a.code_makhfi in(select max(code_makhfi) from p_av_mazaya_khososiat where a.code_estekhdam=code_estekhdam and a.name_mazaya=name_mazaya  and code_estekhdam=@code_estekhdam     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )     and  a.code_a='" & code_a & "'  and  a.code_sh='" & code_sh & "' and  a.code_b='" & code_b & "' and  a.code_da='" & code_da & "' and  a.code_dy='" & code_dy & "' and  a.name_mazaya in(SELECT name_mazaya from p_av_moarefi_mazaya_show  " & _
                "   where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and noe_pay>-1  ) and a.name_mazaya<>N'رند کردن حقوق' " & xsh_Qrysmazaya

            ' Adds every defined name that has no latest record for this employment code, with r =
            ' 0 and empty values. It uses the same show-list and excluded-name rules so the two
            ' parts do not overlap.
            qry = qry & " union all SELECT      distinct  0 AS r, p_av_moarefi_mazaya.noe_mazaya AS Noe, '' AS sale_sodor, '0' AS mahe_sodor, '' AS mahe_sodorA, '' AS mahe_ejraA, '' AS mah_etabarA, '' AS sale_ejra, '' AS mahe_ejra, '' AS sal_etabar,    '' AS mah_etabar, '' AS mabnaye_mohasebe, p_av_moarefi_mazaya.name_mazaya, CAST('0' AS bit) AS bime, CAST('0' AS bit) AS maliat, CAST('0' AS bit) AS bazneshastegi, CAST('0' AS bit)   AS anbashtgar, CAST('0' AS bit) AS moavage_sale_jari, CAST('0' AS bit) AS moavage_na_pazir, CAST('0' AS bit) AS estegrar, '' AS tarjome_ebarat_mohasabati, '' AS tarjome_ebarat_mohasabatiA,   '0' as code_h, '0' as name_h, '0' as code_g, '0' as code_k,    '0' as code_m, '0' as code_t, '0' as code_t2, '0' as code_v1,   '0' as code_v2 FROM            p_mazaya_estekhdam_show RIGHT OUTER JOIN     p_av_moarefi_mazaya ON p_mazaya_estekhdam_show.name_mazaya = p_av_moarefi_mazaya.name_mazaya  and  p_mazaya_estekhdam_show.salmali='" & id_salmali & "'  and  p_mazaya_estekhdam_show.code_estekhdam=@code_estekhdam  and  p_mazaya_estekhdam_show.code_dy='" & code_dy & "' and  p_mazaya_estekhdam_show.code_da='" & code_da & "'   where   p_av_moarefi_mazaya.name_mazaya <>'' and p_av_moarefi_mazaya.name_mazaya is not null and  p_av_moarefi_mazaya.name_mazaya not in(select name_mazaya from   p_av_mazaya_khososiat as a where code_makhfi in(select max(code_makhfi) from p_av_mazaya_khososiat where a.code_estekhdam=code_estekhdam and p_av_moarefi_mazaya.name_mazaya=name_mazaya  and code_estekhdam=@code_estekhdam     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) )      and p_av_moarefi_mazaya.code_a='" & code_a & "'  and p_av_moarefi_mazaya.code_sh='" & code_sh & "' and p_av_moarefi_mazaya.code_b='" & code_b & "' and p_av_moarefi_mazaya.code_da='" & code_da & "' and p_av_moarefi_mazaya.code_dy='" & code_dy & "'     and  p_av_moarefi_mazaya.name_mazaya in(SELECT name_mazaya from p_av_moarefi_mazaya_show  " & _
             "   where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and noe_pay>-1  )  and p_av_moarefi_mazaya.name_mazaya<>N'رند کردن حقوق'  " & xsh_Qrysmazaya2

            ' Only @code_estekhdam is parameterised; the scope codes are embedded in the text
            ' above.
            table1 = objDbfunctions.FunQry_param(qry, "@code_estekhdam", Val(te1.Text))

            'hesabdari
            Try
                ' Accounting enrichment: for each row, looks up the linked account codes and
                ' writes a display code and name into code_h and name_h. Any exception aborts the
                ' remaining rows, which then keep their '0' placeholders.
                If table1.Rows.Count > 0 Then
                    For rr = 0 To table1.Rows.Count - 1


                        Dim tablesh As New DataTable
                        ' Reads the account parts (code_g, code_k, code_m, code_t, code_t2) and
                        ' the optional linked parts (code_v1, code_v2, code_m1 to code_m3) for
                        ' this row's name and employment code. Only the first returned row is used
                        ' below.
                        tablesh = objDbfunctions.FunQry_param("SELECT code_g,code_k,code_m,code_t,code_t2,code_v1, code_v2 ,  code_m1,   code_m2, code_m3 from  p_mazaya_estekhdam_hesab   where name_mazaya=@name and code_estekhdam=@code_estekhdam  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", "@code_estekhdam", Val(te1.Text), "@name", table1.Rows(rr)("name_mazaya").ToString.Trim)
                        If tablesh.Rows.Count > 0 Then
                            ' Cleared before the lookups so that, if a lookup throws, the values
                            ' written to the row come only from this row.
                            Xcode_h = ""
                            Xname_h = ""
                            Dim Xname_h2 As String = ""
                            Try

                                ' Each part goes through Val before being placed in the query, so
                                ' an empty or non-numeric part is matched as 0. The account is
                                ' also scoped by id_salmali and the form's scope codes.
                                Xcode_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(tablesh.Rows(0)("code_g").ToString) & "' and code_k='" & Val(tablesh.Rows(0)("code_k").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_m").ToString) & "' and code_t='" & Val(tablesh.Rows(0)("code_t").ToString) & "' and code_t2='" & Val(tablesh.Rows(0)("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                                ' The account's name_m becomes the base of the displayed name.
                                Xname_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(tablesh.Rows(0)("code_g").ToString) & "' and code_k='" & Val(tablesh.Rows(0)("code_k").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_m").ToString) & "' and code_t='" & Val(tablesh.Rows(0)("code_t").ToString) & "' and code_t2='" & Val(tablesh.Rows(0)("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim
                                Xname_h2 = objDbfunctions.FunQry("select name_k  from kol_hasab  where  code_g='" & Val(tablesh.Rows(0)("code_g").ToString) & "' and code_k='" & Val(tablesh.Rows(0)("code_k").ToString) & "'  and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                                'vabaste
                                If Val(tablesh.Rows(0)("code_v1").ToString) > 0 Then

                                    ' When code_v1 is positive, a linked code is appended straight
                                    ' onto the main code with no separator. For example, "1101"
                                    ' followed by "23" gives "110123".
                                    Xcode_h = Xcode_h + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(tablesh.Rows(0)("code_v1").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_v2").ToString) & "' and code_m1='" & Val(tablesh.Rows(0)("code_m1").ToString) & "' and code_m2='" & Val(tablesh.Rows(0)("code_m2").ToString) & "' and code_m3='" & Val(tablesh.Rows(0)("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string)

                                    ' The linked name is appended after " - ", for example "A" and
                                    ' "B" give "A - B". If this lookup throws, the partial values
                                    ' are still written below.
                                    Xname_h = Xname_h + " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(tablesh.Rows(0)("code_v1").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_v2").ToString) & "' and code_m1='" & Val(tablesh.Rows(0)("code_m1").ToString) & "' and code_m2='" & Val(tablesh.Rows(0)("code_m2").ToString) & "' and code_m3='" & Val(tablesh.Rows(0)("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string)

                                End If
                                'end

                            Catch ex As Exception

                            End Try
                            ' Written even if the inner lookups failed part-way. Rows with no
                            ' record in the hesab table are skipped and keep "0".
                            table1.Rows(rr)("code_h") = Xcode_h
                            table1.Rows(rr)("name_h") = Xname_h
                        End If

                    Next
                End If
            Catch ex As Exception

            End Try
            'end
        End If


        ''''''2.kosorat
        If Combobox_fensaro1.SelectedIndex = 2 Then

            ' Category 2 mirrors category 1 using the kosorat tables, aliasing name_kosorat to
            ' name_mazaya so the rest of the method and the grid binding work unchanged. The flag
            ' columns here are the string '0' rather than a cast bit.
            qry = "SELECT      distinct  a.code_makhfi AS r,  (SELECT        noe_kosorat  FROM            p_av_moarefi_kosorat  WHERE        (a.name_kosorat = name_kosorat)) AS Noe, a.sale_sodor, a.mahe_sodor, '' AS mahe_sodorA, '' AS mahe_ejraA, '' AS mah_etabarA, a.sale_ejra, a.mahe_ejra, a.sal_etabar, a.mah_etabar, LTRIM(RTRIM(a.mabnaye_mohasebe)) AS mabnaye_mohasebe, a.name_kosorat as name_mazaya,'0' AS bime, '0' AS maliat, '0' AS bazneshastegi, '0' AS anbashtgar, '0' AS moavage_sale_jari, '0' AS moavage_na_pazir, '0' AS estegrar,  (SELECT        TOP (1) tarjome_ebarat_mohasabati FROM            p_avkosorat_mohasebat  WHERE        (a.code_estekhdam = code_estekhdam) AND (a.name_kosorat = name_kosorat) AND (a.code_makhfi = code_khososiat)) AS tarjome_ebarat_mohasabati, '' AS tarjome_ebarat_mohasabatiA,  '0' as code_h, '0' as name_h, '0' as code_g,  '0' as  code_k,     '0' as  code_m,  '0' as  code_t,  '0' as  code_t2,  '0' as  code_v1,    '0' as  code_v2 FROM            p_av_kosorat_khososiat AS a LEFT OUTER JOIN   p_kosorat_estekhdam_show ON a.name_kosorat = p_kosorat_estekhdam_show.name_kosorat AND a.code_estekhdam = p_kosorat_estekhdam_show.code_estekhdam and p_kosorat_estekhdam_show.salmali='" & id_salmali & "' and  p_kosorat_estekhdam_show.code_dy='" & code_dy & "' and  p_kosorat_estekhdam_show.code_da='" & code_da & "' where  a.name_kosorat <>'' and a.name_kosorat is not null and  a.code_makhfi in(select max(code_makhfi) from p_av_kosorat_khososiat where a.code_estekhdam=code_estekhdam and a.name_kosorat=name_kosorat  and code_estekhdam=@code_estekhdam     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )     and  a.code_a='" & code_a & "'  and  a.code_sh='" & code_sh & "' and  a.code_b='" & code_b & "' and  a.code_da='" & code_da & "' and  a.code_dy='" & code_dy & "'  " & xsh_Qrysmazaya

            ' Missing names are added as in category 1, but six fixed names are excluded instead
            ' of using a show-list filter.
            qry = qry & " union all SELECT    distinct    0 AS r, p_av_moarefi_kosorat.noe_kosorat AS Noe, '' AS sale_sodor, '0' AS mahe_sodor, '' AS mahe_sodorA, '' AS mahe_ejraA, '' AS mah_etabarA, '' AS sale_ejra, '' AS mahe_ejra, '' AS sal_etabar,    '' AS mah_etabar, '' AS mabnaye_mohasebe, p_av_moarefi_kosorat.name_kosorat, CAST('0' AS bit) AS bime, CAST('0' AS bit) AS maliat, CAST('0' AS bit) AS bazneshastegi, CAST('0' AS bit)   AS anbashtgar, CAST('0' AS bit) AS moavage_sale_jari, CAST('0' AS bit) AS moavage_na_pazir, CAST('0' AS bit) AS estegrar, '' AS tarjome_ebarat_mohasabati, '' AS tarjome_ebarat_mohasabatiA,    '0' as  code_h,  '0' as  name_h,  '0' as  code_g,  '0' as  code_k,     '0' as  code_m,  '0' as  code_t,  '0' as  code_t2,  '0' as  code_v1,    '0' as  code_v2 FROM            p_kosorat_estekhdam_show RIGHT OUTER JOIN     p_av_moarefi_kosorat ON p_kosorat_estekhdam_show.name_kosorat = p_av_moarefi_kosorat.name_kosorat  and  p_kosorat_estekhdam_show.salmali='" & id_salmali & "'  and  p_kosorat_estekhdam_show.code_estekhdam=@code_estekhdam  and  p_kosorat_estekhdam_show.code_dy='" & code_dy & "' and  p_kosorat_estekhdam_show.code_da='" & code_da & "'   where   p_av_moarefi_kosorat.name_kosorat <>'' and p_av_moarefi_kosorat.name_kosorat is not null and  p_av_moarefi_kosorat.name_kosorat not in(select name_kosorat from     p_av_kosorat_khososiat as a where code_makhfi in(select max(code_makhfi) from p_av_kosorat_khososiat where a.code_estekhdam=code_estekhdam and p_av_moarefi_kosorat.name_kosorat=name_kosorat  and code_estekhdam=@code_estekhdam     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) ) and p_av_moarefi_kosorat.name_kosorat<>N'مشمول بازنشستگی'  and p_av_moarefi_kosorat.name_kosorat<>N'مشمول بیمه' and p_av_moarefi_kosorat.name_kosorat<>N'مشمول مالیات' and p_av_moarefi_kosorat.name_kosorat<>N'مقرری ماه اول' and p_av_moarefi_kosorat.name_kosorat<>N'مالیات' and p_av_moarefi_kosorat.name_kosorat<>N'معوقه مالیات'     and p_av_moarefi_kosorat.code_a='" & code_a & "'  and p_av_moarefi_kosorat.code_sh='" & code_sh & "' and p_av_moarefi_kosorat.code_b='" & code_b & "' and p_av_moarefi_kosorat.code_da='" & code_da & "' and p_av_moarefi_kosorat.code_dy='" & code_dy & "'    " & xsh_Qrysmazaya2


            table1 = objDbfunctions.FunQry_param(qry, "@code_estekhdam", Val(te1.Text))

            'hesabdari
            Try
                If table1.Rows.Count > 0 Then
                    For rr = 0 To table1.Rows.Count - 1

                        Dim tablesh As New DataTable
                        ' Same lookup as category 1 but keyed on name_kosorat in
                        ' p_kosorat_estekhdam_hesab; the row's name still comes from the
                        ' name_mazaya column because of the alias.
                        tablesh = objDbfunctions.FunQry_param("SELECT code_g,code_k,code_m,code_t,code_t2,code_v1, code_v2 ,  code_m1,   code_m2, code_m3 from  p_kosorat_estekhdam_hesab   where name_kosorat=@name and code_estekhdam=@code_estekhdam  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", "@code_estekhdam", Val(te1.Text), "@name", table1.Rows(rr)("name_mazaya").ToString.Trim)
                        If tablesh.Rows.Count > 0 Then
                            Xcode_h = ""
                            Xname_h = ""
                            Dim Xname_h2 As String = ""
                            Try

                                Xcode_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(tablesh.Rows(0)("code_g").ToString) & "' and code_k='" & Val(tablesh.Rows(0)("code_k").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_m").ToString) & "' and code_t='" & Val(tablesh.Rows(0)("code_t").ToString) & "' and code_t2='" & Val(tablesh.Rows(0)("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                                Xname_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(tablesh.Rows(0)("code_g").ToString) & "' and code_k='" & Val(tablesh.Rows(0)("code_k").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_m").ToString) & "' and code_t='" & Val(tablesh.Rows(0)("code_t").ToString) & "' and code_t2='" & Val(tablesh.Rows(0)("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim
                                Xname_h2 = objDbfunctions.FunQry("select name_k  from kol_hasab  where  code_g='" & Val(tablesh.Rows(0)("code_g").ToString) & "' and code_k='" & Val(tablesh.Rows(0)("code_k").ToString) & "'  and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                                'vabaste
                                If Val(tablesh.Rows(0)("code_v1").ToString) > 0 Then

                                    ' Linked code and name are appended in the same way as in
                                    ' category 1: the code without a separator, the name after " -
                                    ' ".
                                    Xcode_h = Xcode_h + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(tablesh.Rows(0)("code_v1").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_v2").ToString) & "' and code_m1='" & Val(tablesh.Rows(0)("code_m1").ToString) & "' and code_m2='" & Val(tablesh.Rows(0)("code_m2").ToString) & "' and code_m3='" & Val(tablesh.Rows(0)("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string)

                                    Xname_h = Xname_h + " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(tablesh.Rows(0)("code_v1").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_v2").ToString) & "' and code_m1='" & Val(tablesh.Rows(0)("code_m1").ToString) & "' and code_m2='" & Val(tablesh.Rows(0)("code_m2").ToString) & "' and code_m3='" & Val(tablesh.Rows(0)("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string)

                                End If
                                'end

                            Catch ex As Exception

                            End Try
                            ' Written even after a failed inner lookup; rows with no hesab record
                            ' keep their "0" placeholders.
                            table1.Rows(rr)("code_h") = Xcode_h
                            table1.Rows(rr)("name_h") = Xname_h
                        End If

                    Next
                End If
            Catch ex As Exception

            End Try
            'end
        End If
        ''''''3.taahodat
        If Combobox_fensaro1.SelectedIndex = 3 Then

            ' Category 3 mirrors category 2 with the taahodat tables, again aliasing the name
            ' column to name_mazaya.
            qry = "SELECT      distinct  a.code_makhfi AS r,  (SELECT        noe_taahodat  FROM            p_av_moarefi_taahodat  WHERE        (a.name_taahodat = name_taahodat)) AS Noe, a.sale_sodor, a.mahe_sodor, '' AS mahe_sodorA, '' AS mahe_ejraA, '' AS mah_etabarA, a.sale_ejra, a.mahe_ejra, a.sal_etabar, a.mah_etabar, LTRIM(RTRIM(a.mabnaye_mohasebe)) AS mabnaye_mohasebe, a.name_taahodat as name_mazaya , '0' AS bime, '0' AS maliat, '0' AS bazneshastegi, '0' AS anbashtgar, '0' AS moavage_sale_jari, '0' AS moavage_na_pazir, '0' AS estegrar,  (SELECT        TOP (1) tarjome_ebarat_mohasabati FROM            p_avtaahodat_mohasebat  WHERE        (a.code_estekhdam = code_estekhdam) AND (a.name_taahodat = name_taahodat) AND (a.code_makhfi = code_khososiat)) AS tarjome_ebarat_mohasabati, '' AS tarjome_ebarat_mohasabatiA,   '0' as  code_h,  '0' as  name_h,  '0' as  code_g,  '0' as  code_k,     '0' as  code_m,  '0' as  code_t,  '0' as  code_t2,  '0' as  code_v1,    '0' as  code_v2 FROM            p_av_taahodat_khososiat AS a LEFT OUTER JOIN   p_taahodat_estekhdam_show ON a.name_taahodat = p_taahodat_estekhdam_show.name_taahodat AND a.code_estekhdam = p_taahodat_estekhdam_show.code_estekhdam and p_taahodat_estekhdam_show.salmali='" & id_salmali & "' and  p_taahodat_estekhdam_show.code_dy='" & code_dy & "' and  p_taahodat_estekhdam_show.code_da='" & code_da & "' where  a.name_taahodat <>'' and a.name_taahodat is not null and  a.code_makhfi in(select max(code_makhfi) from p_av_taahodat_khososiat where a.code_estekhdam=code_estekhdam and a.name_taahodat=name_taahodat  and code_estekhdam=@code_estekhdam     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )     and  a.code_a='" & code_a & "'  and  a.code_sh='" & code_sh & "' and  a.code_b='" & code_b & "' and  a.code_da='" & code_da & "' and  a.code_dy='" & code_dy & "'  " & xsh_Qrysmazaya

            ' Adds every defined taahodat name that lacks a latest record, with no fixed
            ' exclusions.
            qry = qry & " union all SELECT   distinct     0 AS r, p_av_moarefi_taahodat.noe_taahodat AS Noe, '' AS sale_sodor, '0' AS mahe_sodor, '' AS mahe_sodorA, '' AS mahe_ejraA, '' AS mah_etabarA, '' AS sale_ejra, '' AS mahe_ejra, '' AS sal_etabar,    '' AS mah_etabar, '' AS mabnaye_mohasebe, p_av_moarefi_taahodat.name_taahodat, CAST('0' AS bit) AS bime, CAST('0' AS bit) AS maliat, CAST('0' AS bit) AS bazneshastegi, CAST('0' AS bit)   AS anbashtgar, CAST('0' AS bit) AS moavage_sale_jari, CAST('0' AS bit) AS moavage_na_pazir, CAST('0' AS bit) AS estegrar, '' AS tarjome_ebarat_mohasabati, '' AS tarjome_ebarat_mohasabatiA,    '0' as  code_h,  '0' as  name_h,  '0' as  code_g,  '0' as  code_k,     '0' as  code_m,  '0' as  code_t,  '0' as  code_t2,  '0' as  code_v1,    '0' as  code_v2 FROM            p_taahodat_estekhdam_show RIGHT OUTER JOIN     p_av_moarefi_taahodat ON p_taahodat_estekhdam_show.name_taahodat = p_av_moarefi_taahodat.name_taahodat  and  p_taahodat_estekhdam_show.salmali='" & id_salmali & "'  and  p_taahodat_estekhdam_show.code_estekhdam=@code_estekhdam  and  p_taahodat_estekhdam_show.code_dy='" & code_dy & "' and  p_taahodat_estekhdam_show.code_da='" & code_da & "'   where   p_av_moarefi_taahodat.name_taahodat <>'' and p_av_moarefi_taahodat.name_taahodat is not null and  p_av_moarefi_taahodat.name_taahodat not in(select name_taahodat from  p_av_taahodat_khososiat as a where code_makhfi in(select max(code_makhfi) from p_av_taahodat_khososiat where a.code_estekhdam=code_estekhdam and p_av_moarefi_taahodat.name_taahodat=name_taahodat  and code_estekhdam=@code_estekhdam    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ) )     and p_av_moarefi_taahodat.code_a='" & code_a & "'  and p_av_moarefi_taahodat.code_sh='" & code_sh & "' and p_av_moarefi_taahodat.code_b='" & code_b & "' and p_av_moarefi_taahodat.code_da='" & code_da & "' and p_av_moarefi_taahodat.code_dy='" & code_dy & "'     " & xsh_Qrysmazaya2


            table1 = objDbfunctions.FunQry_param(qry, "@code_estekhdam", Val(te1.Text))

            'hesabdari
            Try
                If table1.Rows.Count > 0 Then
                    For rr = 0 To table1.Rows.Count - 1

                        Dim tablesh As New DataTable
                        ' Looks up account parts by name_taahodat in p_taahodat_estekhdam_hesab;
                        ' the rest of the loop matches the other two categories.
                        tablesh = objDbfunctions.FunQry_param("SELECT code_g,code_k,code_m,code_t,code_t2,code_v1, code_v2 ,  code_m1,   code_m2, code_m3 from  p_taahodat_estekhdam_hesab   where name_taahodat=@name and code_estekhdam=@code_estekhdam  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", "@code_estekhdam", Val(te1.Text), "@name", table1.Rows(rr)("name_mazaya").ToString.Trim)
                        If tablesh.Rows.Count > 0 Then
                            Xcode_h = ""
                            Xname_h = ""
                            Dim Xname_h2 As String = ""
                            Try

                                Xcode_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(tablesh.Rows(0)("code_g").ToString) & "' and code_k='" & Val(tablesh.Rows(0)("code_k").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_m").ToString) & "' and code_t='" & Val(tablesh.Rows(0)("code_t").ToString) & "' and code_t2='" & Val(tablesh.Rows(0)("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                                Xname_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(tablesh.Rows(0)("code_g").ToString) & "' and code_k='" & Val(tablesh.Rows(0)("code_k").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_m").ToString) & "' and code_t='" & Val(tablesh.Rows(0)("code_t").ToString) & "' and code_t2='" & Val(tablesh.Rows(0)("code_t2").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim
                                Xname_h2 = objDbfunctions.FunQry("select name_k  from kol_hasab  where  code_g='" & Val(tablesh.Rows(0)("code_g").ToString) & "' and code_k='" & Val(tablesh.Rows(0)("code_k").ToString) & "'  and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string).ToString.Trim

                                'vabaste
                                If Val(tablesh.Rows(0)("code_v1").ToString) > 0 Then

                                    Xcode_h = Xcode_h + objDbfunctions.FunQry("select code_h  from code_hasabvabaste  where  code_groh='" & Val(tablesh.Rows(0)("code_v1").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_v2").ToString) & "' and code_m1='" & Val(tablesh.Rows(0)("code_m1").ToString) & "' and code_m2='" & Val(tablesh.Rows(0)("code_m2").ToString) & "' and code_m3='" & Val(tablesh.Rows(0)("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string)

                                    Xname_h = Xname_h + " - " & objDbfunctions.FunQry("select name_h  from code_hasabvabaste  where  code_groh='" & Val(tablesh.Rows(0)("code_v1").ToString) & "' and code_m='" & Val(tablesh.Rows(0)("code_v2").ToString) & "' and code_m1='" & Val(tablesh.Rows(0)("code_m1").ToString) & "' and code_m2='" & Val(tablesh.Rows(0)("code_m2").ToString) & "' and code_m3='" & Val(tablesh.Rows(0)("code_m3").ToString) & "' and  salmali='" & id_salmali & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.string)

                                End If
                                'end

                            Catch ex As Exception

                            End Try
                            ' Written in the same way as in the other categories; a failure in the
                            ' outer Try leaves later rows at "0".
                            table1.Rows(rr)("code_h") = Xcode_h
                            table1.Rows(rr)("name_h") = Xname_h
                        End If

                    Next
                End If
            Catch ex As Exception

            End Try
            'end
        End If

        ' Post-processing shared by all categories: fills the text month columns and the readable
        ' calculation text.
        If table1.Rows.Count > 0 Then
            For i = 0 To table1.Rows.Count - 1
                ' Month numbers are read by position: index 3 is mahe_sodor, 8 is mahe_ejra and 10
                ' is mah_etabar in every query above. Reordering the SELECT columns would feed the
                ' wrong values to set_name_mah.
                table1.Rows(i)("mahe_sodorA") = Trim(set_name_mah(Val(table1.Rows(i)(3).ToString)).ToString)
                table1.Rows(i)("mahe_ejraA") = Trim(set_name_mah(Val(table1.Rows(i)(8).ToString)).ToString)
                table1.Rows(i)("mah_etabarA") = Trim(set_name_mah(Val(table1.Rows(i)(10).ToString)).ToString)

                ' The stored calculation text is split into tokens at each "~" and rejoined as
                ' readable text. Rows with blank text keep tarjome_ebarat_mohasabatiA as ''.
                If Trim(table1.Rows(i)("tarjome_ebarat_mohasabati").ToString) <> "" Then
                    Dim li1 As New ListBox
                    Dim myStr As String = ""
                    ' Scans from the second character, collecting characters until a "~" and then
                    ' pushing the collected token; the ListBox serves only as a list of tokens.
                    For j = 1 To Len(Trim(table1.Rows(i)("tarjome_ebarat_mohasabati").ToString)) - 1
                        If Trim(table1.Rows(i)("tarjome_ebarat_mohasabati").ToString).Chars(j) <> "~" Then
                            myStr += Trim(table1.Rows(i)("tarjome_ebarat_mohasabati").ToString).Chars(j)
                        Else
                            ' Two "~" in a row push an empty token; the later join handles that as
                            ' a word token.
                            li1.Items.Add(Trim(Replace(Trim(myStr), "~", "")))
                            myStr = ""
                        End If
                    Next
                    ' Pushes the text after the last "~"; if the text ends in "~", this adds an
                    ' empty token.
                    li1.Items.Add(Trim(Replace(Trim(myStr), "~", "")))
                    Dim myStr2 As String = ""
                    ' Rejoins the tokens: numeric tokens, "0" and "." are glued to the previous
                    ' text, and anything else is preceded by a space.
                    If li1.Items.Count > 0 Then
                        For r = 0 To li1.Items.Count - 1
                            ' Val is 0 for non-numbers, so the tests for "0" and "." keep those
                            ' tokens glued. Example: tokens "x", "*", "12", ".", "5" give " x",
                            ' then "x *", "x *12", "x *12." and finally "x *12.5".
                            If Val(li1.Items(r)) = 0 And Trim(li1.Items(r)) <> "0" And Trim(li1.Items(r)) <> "." Then

                                myStr2 = Trim(myStr2) & " " & Trim(li1.Items(r))

                            Else

                                myStr2 = Trim(myStr2) & Trim(li1.Items(r))

                            End If
                        Next
                    Else
                        li1.Items.Clear()
                    End If


                    ' The result is not trimmed at the end, so an empty last token leaves a
                    ' trailing space.
                    table1.Rows(i)("tarjome_ebarat_mohasabatiA") = myStr2

                End If
            Next
        End If

        ' The sort is set on the DefaultView, which is what a bound DataTable is presented
        ' through, so rows appear ordered by name across both UNION parts.
        table1.DefaultView.Sort = "name_mazaya ASC"
        ' Binding happens after every row edit, so the grid shows the enriched values.
        DataGridView1.DataSource = table1
        ' Grid columns are mapped to table fields by index, so the grid designer's column order
        ' must match this list.
        DataGridView1.RootTable.Columns(0).DataMember = "name_mazaya"
        DataGridView1.RootTable.Columns(1).DataMember = "Noe"
        DataGridView1.RootTable.Columns(2).DataMember = "sale_sodor"
        DataGridView1.RootTable.Columns(3).DataMember = "mahe_sodorA"
        DataGridView1.RootTable.Columns(4).DataMember = "sale_ejra"
        DataGridView1.RootTable.Columns(5).DataMember = "mahe_ejraA"
        DataGridView1.RootTable.Columns(6).DataMember = "sal_etabar"
        DataGridView1.RootTable.Columns(7).DataMember = "mah_etabarA"
        DataGridView1.RootTable.Columns(8).DataMember = "mabnaye_mohasebe"
        DataGridView1.RootTable.Columns(9).DataMember = "bime"
        DataGridView1.RootTable.Columns(10).DataMember = "maliat"
        DataGridView1.RootTable.Columns(11).DataMember = "bazneshastegi"
        DataGridView1.RootTable.Columns(12).DataMember = "anbashtgar"
        DataGridView1.RootTable.Columns(13).DataMember = "moavage_sale_jari"
        DataGridView1.RootTable.Columns(14).DataMember = "moavage_na_pazir"
        DataGridView1.RootTable.Columns(15).DataMember = "estegrar"
        DataGridView1.RootTable.Columns(16).DataMember = "tarjome_ebarat_mohasabatiA"
        DataGridView1.RootTable.Columns(17).DataMember = "code_h"
        DataGridView1.RootTable.Columns(18).DataMember = "name_h"

        ' r carries code_makhfi for stored records and 0 for names with no record, which tells the
        ' two kinds of row apart.
        DataGridView1.RootTable.Columns(19).DataMember = "r"

        DataGridView1.RootTable.Columns(20).DataMember = "g"
        DataGridView1.RootTable.Columns(21).DataMember = "k"
        DataGridView1.RootTable.Columns(22).DataMember = "m"
        DataGridView1.RootTable.Columns(23).DataMember = "t1"
        DataGridView1.RootTable.Columns(24).DataMember = "t2"
        DataGridView1.RootTable.Columns(25).DataMember = "v1"
        DataGridView1.RootTable.Columns(26).DataMember = "v2"

    End Sub

#End Region

End Class
