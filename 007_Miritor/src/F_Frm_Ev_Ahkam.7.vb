' Builds and shows a printable ruling report for the row selected in two grids, using Crystal
' Reports. print2 reads the person code, ruling number and dates from the current rows of
' DataGridView1 and DataGridView2. It then runs a chain of queries, each filtered by the five
' scope codes in set_data, to gather daily working time, signatories, education, military status,
' ruling details, child count and pay items. Pay items are scaled for non-zero work types. The
' employment code and work type then pick one report class, which receives the gathered values as
' parameters and opens modally in Form_gozaresh.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports miritor.fensaro300411

Partial Public Class F_Frm_Ev_Ahkam
    Inherits Form


#Region "print"
    ''' <summary>
    ''' Gathers the report inputs in a fixed order. The calendar hours and the ruling row, whose
    ''' work type and employment code drive the scaling and the report choice, are read before the
    ''' pay queries. The pay-scaling blocks must therefore stay after the work-type block. Both
    ''' grids need a current row before the call.
    ''' </summary>
    Private Sub print2(ByVal noe As Integer)
        ' These class-level fields are reset first, so a failed read below leaves them empty
        ' instead of holding the previous selection's values.
        code_ph = ""
        code_Sh = ""
        DateSodor = ""
        dateEjra = ""
        Try
            ' Cell positions are fixed. The person code is column 2 of the first grid; the ruling
            ' number, issue date and execution date are columns 1, 2 and 3 of the second grid.
            ' Dates are expected as yyyy/mm/dd, because later code cuts the year from characters
            ' 1–4 and the month from characters 6–7.
            code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim
            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim
        Catch ex As Exception
            ' Any exception while reading the cells, such as a grid with no current row, shows an
            ' error and leaves without printing anything.
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' This is the default daily working time in decimal hours. It stays in force when no
        ' calendar row matches below.
        saat_roz = 7.33
        '************************************************************************************ ساعات کارکرد
        Dim dtsaat As New DataTable
        ' Reads the calendar row for the employment code in column 5 of the second grid and for
        ' the issue month. The fiscal year must be one whose shoro..payan range contains day 01 of
        ' that month. For an issue date of 1400/03/15, the month filter is 3 and the probe date is
        ' 1400, then the set_mah output for "03", then /01.
        dtsaat = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  payan>='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", ClsFunction.DataType.DataTable)
        If dtsaat.Rows.Count > 0 Then
            ' Converts hours plus minutes to decimal hours and rounds to 2 places: 7 h 20 min
            ' gives 7 + 20/60 = 7.33, the same as the default. Only the first row is used. This
            ' value is the divisor in every part-time scaling below, so a row holding 0 and 0
            ' makes that divisor zero.
            saat_roz = Math.Round(Val(dtsaat.Rows(0)(0).ToString) + Val(dtsaat.Rows(0)(1).ToString) / 60, 2)
        End If
        '***************************************************************************************
        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""
        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim dtname As New DataTable
        Dim Str_Vaziat_madahel = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/01"
        ' Signatory rows are matched against set_data.date_roze. A row qualifies when its
        ' date_as..date_ta range contains that date.
        Str_Vaziat_madahel = set_data.date_roze
        ' First slot: the title comes from the matching amzakonadegan row of this kind. The name,
        ' however, is the selected person's two name cells (columns 3 and 4 of the first grid),
        ' not that row's name column.
        dtname = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & Str_Vaziat_madahel & "' and date_ta>='" & Str_Vaziat_madahel & "' and amzakonade=N'سوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Only Rows(0) is read. If several rows of one kind cover the date, whichever the database
        ' returns first is used.
        If dtname.Rows.Count > 0 Then
            samat1 = Trim(dtname.Rows(0)(0).ToString)
            name1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim & " " & DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
        End If
        ' The second and third slots take both title and name from the first matching row of their
        ' own kind.
        dtname = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & Str_Vaziat_madahel & "' and date_ta>='" & Str_Vaziat_madahel & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            samat2 = Trim(dtname.Rows(0)(0).ToString)
            name2 = Trim(dtname.Rows(0)(1).ToString)
        End If
        dtname = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & Str_Vaziat_madahel & "' and date_ta>='" & Str_Vaziat_madahel & "' and amzakonade=N'پنجم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            samat3 = Trim(dtname.Rows(0)(0).ToString)
            name3 = Trim(dtname.Rows(0)(1).ToString)
        End If
        Dim name_madrak As String = "", name_reshte As String = ""
        ' Education: only the person's row flagged balatarin='1' is read, which gives the degree
        ' name and the field name.
        dtname = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & code_ph & "' and balatarin='1'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            name_madrak = dtname.Rows(0)(0).ToString.Trim
            name_reshte = dtname.Rows(0)(1).ToString.Trim
        End If
        ' The military-status code from p_Ep_sayer is mapped to a fixed text label for values 0 to
        ' 6. Any other value leaves the label empty.
        dtname = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim vazhiet_nazam As String = ""
        If dtname.Rows.Count > 0 Then
            ' Val of an empty or null column gives 0, so a missing value prints the label for code
            ' 0.
            If Val(dtname.Rows(0)(0).ToString) = 0 Then vazhiet_nazam = "غیر مشمول"
            If Val(dtname.Rows(0)(0).ToString) = 1 Then vazhiet_nazam = "انجام داده"
            If Val(dtname.Rows(0)(0).ToString) = 2 Then vazhiet_nazam = "انجام نداده"
            If Val(dtname.Rows(0)(0).ToString) = 3 Then vazhiet_nazam = "معافیت پزشکی"
            If Val(dtname.Rows(0)(0).ToString) = 4 Then vazhiet_nazam = "سایر معافیت ها"
            If Val(dtname.Rows(0)(0).ToString) = 5 Then vazhiet_nazam = "آماده به خدمت"
            If Val(dtname.Rows(0)(0).ToString) = 6 Then vazhiet_nazam = "خرید خدمت"
        End If
        '*************************************************************************************************************
        Dim dtmahal As New DataTable, TedadDeh As Integer = 0
        Dim dttahtekelati As New DataTable, NoeKeshavarzi As Integer = 0, code_estekhdam As Integer = 0
        ' udate and streceivedate start as space-padded strings. Only the year checks further down
        ' replace them.
        Dim udate As String = "       "
        Dim streceivedate As String = "         "
        Dim vahade_area As String = ""
        Dim taklifBazneshastegi As Decimal = 0
        Dim tarikh_ejra As String
        ' ****************************************************************جستجو حکم پایه          
        dttahtekelati = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar, code_estekhdam,TedadDeh FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dttahtekelati.Rows.Count > 0 Then
            tarikh_ejra = Trim(dttahtekelati.Rows(0)(0).ToString)
            NoeKeshavarzi = Val(dttahtekelati.Rows(0)(1).ToString)
            code_estekhdam = Val(dttahtekelati.Rows(0)("code_estekhdam").ToString)
            TedadDeh = Val(dttahtekelati.Rows(0)("TedadDeh").ToString)
            ' This is the year of the execution date, taken from its first four characters. A
            ' value shorter than four characters makes Substring throw here, outside any Try.
            vahade_area = Trim(dttahtekelati.Rows(0)(0).ToString).Substring(0, 4)
        End If
        Dim dtasnadBazneshastegi As New DataTable
        ' Troz from the base table feeds two work types: for type 12 it is the number of days, and
        ' for type 13 the hours per day. With no row it stays 0.
        dtasnadBazneshastegi = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtasnadBazneshastegi.Rows.Count > 0 Then
            taklifBazneshastegi = Val(dtasnadBazneshastegi.Rows(0)(0).ToString)
        End If
        ' The execution year picks the fixed shb and dateb texts passed to every report. 1398
        ' blanks them, 1399 to 1401 each set their own pair, and any other year keeps the
        ' space-padded defaults.
        If vahade_area = "1398" Then
            udate = ""
            streceivedate = ""
        End If
        If vahade_area = "1399" Then
            udate = "59372"
            streceivedate = "16/11/1398"
        End If
        If vahade_area = "1400" Then
            udate = "2132"
            streceivedate = "23/01/1400"
        End If
        If vahade_area = "1401" Then
            udate = "6018"
            streceivedate = "06/02/1401"
        End If
        Dim dtfaezand As New DataTable, str2 As String = ""
        ' Child count comes from the p_ep_bime_Ejtemai row with the latest tarikh_ejra not after
        ' the ruling's execution date. The inner max runs over rows with the same person and the
        ' same scope, so it picks that person's newest row up to that date.
        dtfaezand = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & tarikh_ejra & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & tarikh_ejra & "' )  ", ClsFunction.DataType.DataTable)
        If dtfaezand.Rows.Count > 0 Then
            ' str2 is a String, so the numeric Val result is stored as text, for example "2".
            str2 = Val(dtfaezand.Rows(0)(0).ToString)
        Else
            ' When no such row exists, tabai2 is read from p_ep_bime_darmani under the same
            ' newest-not-after rule. If neither table has a row, str2 stays empty.
            dtfaezand = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & tarikh_ejra & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & tarikh_ejra & "' )  ", ClsFunction.DataType.DataTable)
            If dtfaezand.Rows.Count > 0 Then
                str2 = Val(dtfaezand.Rows(0)(0).ToString)
            End If
        End If
        ' These are the pay amounts passed to the report as p1 to p11. Each keeps 0 when its query
        ' returns no row.
        Dim p1 As New Decimal(0), p2 As New Decimal(0), p3 As New Decimal(0), p4 As New Decimal(0), p5 As New Decimal(0), p6 As New Decimal(0), p7 As New Decimal(0), p8 As New Decimal(0), p9 As New Decimal(0), p10 As New Decimal(0), p11 As New Decimal(0)
        Dim NoeKar As String
        '***********************************************************************************************************
        Dim RadifKargar = 7.33
        NoeKar = "نوع کار : تمام وقت"
        ' The checks test distinct values, so at most one of them matches. The type 12 and type 13
        ' lines after them can still override RadifKargar and NoeKar.
        If NoeKeshavarzi = 1 Then RadifKargar = 4 : NoeKar = "نوع کار : روزانه 4 ساعت"
        If NoeKeshavarzi = 2 Then RadifKargar = 3.5 : NoeKar = "نوع کار : روزانه 3.5 ساعت"
        If NoeKeshavarzi = 3 Then RadifKargar = 3 : NoeKar = "نوع کار : روزانه 3 ساعت"
        If NoeKeshavarzi = 4 Then RadifKargar = 2.5 : NoeKar = "نوع کار : روزانه 2.5 ساعت"
        If NoeKeshavarzi = 5 Then RadifKargar = 2 : NoeKar = "نوع کار : روزانه 2 ساعت"
        If NoeKeshavarzi = 6 Then RadifKargar = 1.5 : NoeKar = "نوع کار : روزانه 1.5 ساعت"
        If NoeKeshavarzi = 7 Then RadifKargar = 1 : NoeKar = "نوع کار : روزانه 1 ساعت"
        If NoeKeshavarzi = 8 Then RadifKargar = 0.5 : NoeKar = "نوع کار : روزانه 0.5 ساعت"
        If NoeKeshavarzi = 9 Then RadifKargar = 3.66 : NoeKar = "نوع کار : روزانه 3.66 ساعت"
        If NoeKeshavarzi = 10 Then RadifKargar = 1.16 : NoeKar = "نوع کار : روزانه 1.16 ساعت"
        If NoeKeshavarzi = 11 Then RadifKargar = 1.66 : NoeKar = "نوع کار : روزانه 1.66 ساعت"

        ' madahel is the day count that the scaling multiplies by. It is 30 for every work type
        ' except 12.
        Dim madahel As Integer = 30
        Dim madahel_benevis As Integer = 31
        ' Type 12 is paid by days. madahel becomes Troz, and saat_roz and RadifKargar both become
        ' 1, so the scaling factor below reduces to Troz. With Troz 15, an item of 9,000,000
        ' becomes 9,000,000 / 30 × 15 = 4,500,000. Troz is Decimal and is converted into the
        ' Integer madahel.
        If NoeKeshavarzi = 12 Then madahel = taklifBazneshastegi : madahel_benevis = taklifBazneshastegi : saat_roz = 1 : RadifKargar = 1 : NoeKar = " نوع کار : ماهانه " & taklifBazneshastegi & " روز "
        ' Type 13 uses Troz as the hours per day, together with the default 30 days and the
        ' calendar's saat_roz.
        If NoeKeshavarzi = 13 Then RadifKargar = taklifBazneshastegi : NoeKar = "نوع کار : روزانه " & taklifBazneshastegi & " ساعت"
        '****************************************************************
        dtname = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حق ایثارگری'   ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        '***********************************************************************************
        If dtname.Rows.Count > 0 Then

            ' This item and base pay use sum(mablag), so several rows with the same name are added
            ' together. An aggregate over no rows still returns one null row, which Val turns into
            ' 0.
            p11 = Val(dtname.Rows(0)(0).ToString)
            If NoeKeshavarzi <> 0 Then
                ' Scaling applies to any non-zero work type. The monthly amount is cut to a
                ' per-day figure (÷ 30) and multiplied by days × daily hours ÷ calendar hours,
                ' rounded to 2 places; CInt then rounds the product to a whole number. For type 1
                ' with saat_roz 7.33: 30 / 7.33 × 4 = 16.37, so 9,000,000 becomes 300,000 × 16.37
                ' = 4,911,000. Results beyond the Integer range make CInt throw.
                p11 = CInt((p11 / 30) * Math.Round((madahel / saat_roz) * RadifKargar, 2))
            End If
        End If
        '*****************************************************************************
        dtname = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            ' This uses the same factor as the item above. Every scaled item repeats this formula,
            ' so changing the rule means changing each copy.
            p1 = Val(dtname.Rows(0)(0).ToString)
            If NoeKeshavarzi <> 0 Then
                p1 = CInt((p1 / 30) * Math.Round((madahel / saat_roz) * RadifKargar, 2))
            End If
        End If
        '******************************************************************************
        dtname = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dtname.Rows.Count > 0 Then
            ' From here on each item selects a single mablag instead of a sum, so only the first
            ' returned row counts.
            p2 = Val(dtname.Rows(0)(0).ToString)
            If NoeKeshavarzi <> 0 Then
                p2 = CInt((p2 / 30) * Math.Round((madahel / saat_roz) * RadifKargar, 2))
            End If

        End If
        '*****************************************************************************************
        dtname = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            p3 = Val(dtname.Rows(0)(0).ToString)
            If NoeKeshavarzi <> 0 Then
                p3 = CInt((p3 / 30) * Math.Round((madahel / saat_roz) * RadifKargar, 2))
            End If
        End If
        '*******************************************************************************************
        dtname = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            ' This item goes into p10, not the next number in sequence, because the report
            ' parameter names follow these variables.
            p10 = Val(dtname.Rows(0)(0).ToString)
            If NoeKeshavarzi <> 0 Then
                p10 = CInt((p10 / 30) * Math.Round((madahel / saat_roz) * RadifKargar, 2))
            End If
        End If
        '***************************************************************************
        dtname = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            p4 = Val(dtname.Rows(0)(0).ToString)
            If NoeKeshavarzi <> 0 Then
                p4 = CInt((p4 / 30) * Math.Round((madahel / saat_roz) * RadifKargar, 2))
            End If
        End If
        '**********************************************************************************
        dtname = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dtname.Rows.Count > 0 Then
            ' Work type 0 passes the stored monthly amount through unchanged, as with every item
            ' here.
            p5 = Val(dtname.Rows(0)(0).ToString)
            If NoeKeshavarzi <> 0 Then
                p5 = CInt((p5 / 30) * Math.Round((madahel / saat_roz) * RadifKargar, 2))
            End If
        End If
        '*********************************************************************************
        dtname = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            p6 = Val(dtname.Rows(0)(0).ToString)
            If NoeKeshavarzi <> 0 Then
                p6 = CInt((p6 / 30) * Math.Round((madahel / saat_roz) * RadifKargar, 2))
            End If
        End If
        '**********************************************************************************
        dtname = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            p7 = Val(dtname.Rows(0)(0).ToString)
            If NoeKeshavarzi <> 0 Then
                p7 = CInt((p7 / 30) * Math.Round((madahel / saat_roz) * RadifKargar, 2))
            End If
        End If
        '********************************************************************************
        dtname = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
        End If
        '*******************************************************************************
        dtname = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtname.Rows.Count > 0 Then
            p9 = 0
            If NoeKeshavarzi <> 0 Then
                p9 = 0
            End If
        End If
        ' Report choice: employment code 1 with work type 0 prints rep_hokmA2, and code 1 with any
        ' other work type prints rep_hokmB2. These two conditions cannot both hold.
        If code_estekhdam = 1 And NoeKeshavarzi = 0 Then
            Dim report As New rep_hokmA2
            ' rep_set.seting is called on each new report before any parameter is set.
            rep_set.seting(report)
            report.SetParameterValue("TedadFarzand", str2)
            report.SetParameterValue("samat1", samat1)
            report.SetParameterValue("name1", name1)
            report.SetParameterValue("samat2", samat2)
            report.SetParameterValue("name2", name2)
            report.SetParameterValue("samat3", samat3)
            report.SetParameterValue("name3", name3)
            ' Province, county and district names come from the scope codes in columns 9, 10 and
            ' 11 of the first grid, not from set_data. Rows(0) is read directly, so a code with no
            ' matching name row raises an exception that this method does not catch.
            dtmahal = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("namea", dtmahal.Rows(0)(0).ToString.Trim)
            dtmahal = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("namesh", dtmahal.Rows(0)(0).ToString.Trim)
            dtmahal = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("nameb", dtmahal.Rows(0)(0).ToString.Trim)
            ' namedy is the text of column 0 of the first grid.
            report.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            report.SetParameterValue("name_madrak", name_madrak)
            report.SetParameterValue("name_reshte", name_reshte)
            report.SetParameterValue("vazhiet_nazam", vazhiet_nazam)

            ' Amounts are passed as Decimal values. The scaled ones already hold whole numbers
            ' from CInt.
            report.SetParameterValue("p1", p1)
            report.SetParameterValue("p2", p2)
            report.SetParameterValue("p3", p3)
            report.SetParameterValue("p4", p4)
            report.SetParameterValue("p5", p5)
            report.SetParameterValue("p6", p6)
            report.SetParameterValue("p7", p7)
            report.SetParameterValue("p8", p8)
            report.SetParameterValue("p9", p9)
            report.SetParameterValue("p10", p10)
            report.SetParameterValue("p11", p11)
            ' shb and dateb carry the year-dependent pair chosen from the execution year.
            report.SetParameterValue("shb", udate)
            report.SetParameterValue("dateb", streceivedate)
            ' Any exception from setting NoeK is discarded, so the report still prints if this
            ' parameter can't be set.
            Try
                report.SetParameterValue("NoeK", NoeKar)
            Catch ex As Exception
            End Try
            ' maha and DateEjra both come from column 3 of the second grid; maha is trimmed,
            ' DateEjra is not.
            report.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' mahb is the ruling row's column 2 date when shamsi_to_miliadi.tabdil turns it into
            ' text that IsDate accepts. Otherwise the issue year is combined with month 12: day 30
            ' is tried first, and day 29 is used when day 30 fails the same check.
            If dttahtekelati.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dttahtekelati.Rows(0)(2).ToString.Trim)) = True Then
                report.SetParameterValue("mahb", dttahtekelati.Rows(0)(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                    report.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    report.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If
            End If
            report.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            ' Limits the report's records to this person, this ruling number and the five scope
            ' codes from columns 9 to 13 of the first grid. Each value is placed inside a quoted
            ' literal in the formula.
            report.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = report

            ' The report is shown modally, so the lines after ShowDialog run only once the viewer
            ' closes.
            Form_gozaresh.ShowDialog()
            ' The viewer's source is cleared before the report is closed and disposed. The shared
            ' form therefore holds no reference to the released report when it is shown again.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()
        End If
        ' Same parameter set as the first report; only the report class differs, selected by a
        ' non-zero work type.
        If code_estekhdam = 1 And NoeKeshavarzi <> 0 Then
            Dim report As New rep_hokmB2
            rep_set.seting(report)
            report.SetParameterValue("TedadFarzand", str2)
            report.SetParameterValue("samat1", samat1)
            report.SetParameterValue("name1", name1)
            report.SetParameterValue("samat2", samat2)
            report.SetParameterValue("name2", name2)
            report.SetParameterValue("samat3", samat3)
            report.SetParameterValue("name3", name3)
            dtmahal = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("namea", dtmahal.Rows(0)(0).ToString.Trim)
            dtmahal = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("namesh", dtmahal.Rows(0)(0).ToString.Trim)
            dtmahal = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("nameb", dtmahal.Rows(0)(0).ToString.Trim)
            report.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            report.SetParameterValue("name_madrak", name_madrak)
            report.SetParameterValue("name_reshte", name_reshte)
            report.SetParameterValue("vazhiet_nazam", vazhiet_nazam)

            report.SetParameterValue("p1", p1)
            report.SetParameterValue("p2", p2)
            report.SetParameterValue("p3", p3)
            report.SetParameterValue("p4", p4)
            report.SetParameterValue("p5", p5)
            report.SetParameterValue("p6", p6)
            report.SetParameterValue("p7", p7)
            report.SetParameterValue("p8", p8)
            report.SetParameterValue("p9", p9)
            report.SetParameterValue("p10", p10)
            report.SetParameterValue("p11", p11)
            Try
                report.SetParameterValue("NoeK", NoeKar)
            Catch ex As Exception
            End Try

            report.SetParameterValue("shb", udate)
            report.SetParameterValue("dateb", streceivedate)
            report.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            If dttahtekelati.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dttahtekelati.Rows(0)(2).ToString.Trim)) = True Then
                report.SetParameterValue("mahb", dttahtekelati.Rows(0)(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                    report.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    report.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If
            End If
            report.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            report.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()
        End If
        ' Employment codes 3 and 4 with TedadDeh of 2 or more print rep_hokmD2. Work type plays no
        ' part in this choice.
        If (code_estekhdam = 3 Or code_estekhdam = 4) And TedadDeh > 1 Then
            Dim report As New rep_hokmD2
            rep_set.seting(report)
            report.SetParameterValue("TedadFarzand", str2)
            report.SetParameterValue("samat1", samat1)
            report.SetParameterValue("name1", name1)
            report.SetParameterValue("samat2", samat2)
            report.SetParameterValue("name2", name2)
            report.SetParameterValue("samat3", samat3)
            report.SetParameterValue("name3", name3)
            dtmahal = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("namea", dtmahal.Rows(0)(0).ToString.Trim)
            dtmahal = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("namesh", dtmahal.Rows(0)(0).ToString.Trim)
            dtmahal = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("nameb", dtmahal.Rows(0)(0).ToString.Trim)
            report.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            report.SetParameterValue("name_madrak", name_madrak)
            report.SetParameterValue("name_reshte", name_reshte)
            report.SetParameterValue("vazhiet_nazam", vazhiet_nazam)
            report.SetParameterValue("p1", p1)
            report.SetParameterValue("p2", p2)
            report.SetParameterValue("p3", p3)
            report.SetParameterValue("p4", p4)
            report.SetParameterValue("p5", p5)
            report.SetParameterValue("p6", p6)
            report.SetParameterValue("p7", p7)
            report.SetParameterValue("p8", p8)
            report.SetParameterValue("p9", p9)
            report.SetParameterValue("p10", p10)
            report.SetParameterValue("p11", p11)
            Try
                report.SetParameterValue("NoeK", NoeKar)
            Catch ex As Exception
            End Try
            report.SetParameterValue("shb", udate)
            report.SetParameterValue("dateb", streceivedate)
            report.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            If dttahtekelati.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dttahtekelati.Rows(0)(2).ToString.Trim)) = True Then
                report.SetParameterValue("mahb", dttahtekelati.Rows(0)(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                    report.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    report.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If
            End If
            report.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            report.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()
            ' Returning here keeps code 4 with work type 0 and TedadDeh above 1 out of the final
            ' condition, which would otherwise print a second report for it.
            Exit Sub
        End If
        ' And binds tighter than Or, so this reads: (code is neither 1 nor 3 and the work type is
        ' 0) or (code 3 with TedadDeh below 2). Code 3 with TedadDeh 1 prints rep_hokmC2 whatever
        ' the work type, while code 2 with work type 5 matches no block and nothing prints. A
        ' missing ruling row leaves code and work type both 0, which lands here.
        If (code_estekhdam <> 1 And code_estekhdam <> 3) And NoeKeshavarzi = 0 Or (code_estekhdam = 3 And TedadDeh < 2) Then
            Dim report As New rep_hokmC2
            rep_set.seting(report)
            report.SetParameterValue("TedadFarzand", str2)
            report.SetParameterValue("samat1", samat1)
            report.SetParameterValue("name1", name1)
            report.SetParameterValue("samat2", samat2)
            report.SetParameterValue("name2", name2)
            report.SetParameterValue("samat3", samat3)
            report.SetParameterValue("name3", name3)
            dtmahal = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("namea", dtmahal.Rows(0)(0).ToString.Trim)
            dtmahal = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("namesh", dtmahal.Rows(0)(0).ToString.Trim)
            dtmahal = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            report.SetParameterValue("nameb", dtmahal.Rows(0)(0).ToString.Trim)
            report.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            report.SetParameterValue("name_madrak", name_madrak)
            report.SetParameterValue("name_reshte", name_reshte)
            report.SetParameterValue("vazhiet_nazam", vazhiet_nazam)

            report.SetParameterValue("p1", p1)
            report.SetParameterValue("p2", p2)
            report.SetParameterValue("p3", p3)
            report.SetParameterValue("p4", p4)
            report.SetParameterValue("p5", p5)
            report.SetParameterValue("p6", p6)
            report.SetParameterValue("p7", p7)
            report.SetParameterValue("p8", p8)
            report.SetParameterValue("p9", p9)
            report.SetParameterValue("p10", p10)
            report.SetParameterValue("p11", p11)
            Try
                report.SetParameterValue("NoeK", NoeKar)
            Catch ex As Exception
            End Try

            report.SetParameterValue("shb", udate)
            report.SetParameterValue("dateb", streceivedate)
            report.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            If dttahtekelati.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dttahtekelati.Rows(0)(2).ToString.Trim)) = True Then
                report.SetParameterValue("mahb", dttahtekelati.Rows(0)(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                    report.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    report.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If
            End If
            report.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            ' Unlike the queries above, which filter on set_data, this formula takes its scope
            ' from the grid columns.
            report.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            ' The report is released the same way as in the other branches before the method ends.
            report.Dispose()
        End If

    End Sub
#End Region

    
End Class
