' Builds and shows a Crystal report for the grid's current row, but only when NoeMali is 4. Seven
' codes read from cells 6 to 12 of that row serve as filters for a chain of queries. These queries
' find the receipt code and payment date, sum earlier amounts, read contact and group-value data,
' and total the fixed-description amounts gathered in a temporary table. Two tariff forms are
' loaded with the same codes and run Mohasebe, and column 10 of their results is summed.
' Everything is passed to the report as parameters, the report is shown modally and released, and
' the PrintOragM counter is then incremented.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Math
Imports TextboxX_fensaroAll.TextboxX_fensaro
Imports Janus.Windows.GridEX

Partial Public Class Form_Kh_DaryaftList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Report values come from the current GridEX1 row and from form-level values such as
    ''' id_salmali, code_a, code_sh, code_b, code_da and code_dy. Any exception anywhere in the body
    ''' goes to the final Catch.
    ''' </summary>
    Public Sub printsotodeh1()

        Try
            ' For any other NoeMali value the method does nothing and shows no message.
            If NoeMali = 4 Then
                ' This is issued on every call, before the PrintOragM query and the final update
                ' that use the column.
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                Dim dt As New DataTable
                Dim dtashkhas As New DataTable
                Dim code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_gv_daramad, code_zv_daramad As String
                ' Val turns the cell text into a number and the String variable receives it back
                ' as text. So a cell "012" becomes "12", and an empty or non-numeric cell becomes
                ' "0". If no row is selected, CurrentRow is Nothing and this line throws, which
                ' leads to the select-a-row message.
                code_g_daramad = Val(GridEX1.CurrentRow.Cells(6).Value.ToString)
                code_k_daramad = Val(GridEX1.CurrentRow.Cells(7).Value.ToString)
                code_m_daramad = Val(GridEX1.CurrentRow.Cells(8).Value.ToString)
                code_t_daramad = Val(GridEX1.CurrentRow.Cells(9).Value.ToString)
                code_t2_daramad = Val(GridEX1.CurrentRow.Cells(10).Value.ToString)
                code_gv_daramad = Val(GridEX1.CurrentRow.Cells(11).Value.ToString)
                code_zv_daramad = Val(GridEX1.CurrentRow.Cells(12).Value.ToString)
                ' daryaft1_code_d stays 0 when no daryaft1 row matches, and date_pardakht starts
                ' as today's date from set_data.date_roze.
                Dim daryaft1_code_d As Integer = 0
                Dim date_pardakht As String = set_data.date_roze
                Dim mab_pardakhti As Double = 0
                ' Only the first returned row is used. The query has no ORDER BY, so if several
                ' daryaft1 rows match the seven codes, which one is taken is not fixed.
                dt = objDbfunctions.FunQry("select code_d,date from daryaft1  as a  where     a.code_d>0 and a.salmali=" & Val(id_salmali) & "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    daryaft1_code_d = Val(dt.Rows(0)(0).ToString)
                    date_pardakht = dt.Rows(0)(1).ToString.Trim
                End If
                ' When a matching sanad row exists, its latest date_s (ORDER BY DESC with top(1))
                ' overrides the daryaft1 date. The result is that date_pardakht takes the sanad
                ' date if there is one, otherwise the daryaft1 date, otherwise today.
                dt = objDbfunctions.FunQry("select top(1) date_s from sanad  as a  where    a.salmali=" & Val(id_salmali) & "   and   a.code_g='" & code_g_daramad & "'  and  a.code_k='" & code_k_daramad & "'  and  a.code_m='" & code_m_daramad & "'  and  a.code_t='" & code_t_daramad & "'  and  a.code_t2='" & code_t2_daramad & "'  and     a.code_goroh='" & code_gv_daramad & "'  and   a.code_zirgoroh='" & code_zv_daramad & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null ) ORDER BY date_s DESC   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    date_pardakht = dt.Rows(0)(0).ToString.Trim
                End If
                ' SUM over no rows returns one row holding NULL. Its text is empty and Val gives
                ' 0, so the Rows.Count check alone does not separate "no cheques" from "zero".
                dt = objDbfunctions.FunQry("select sum(mablag_chek) from daryaft2  as a  where   a.code_d>0 and  a.code_d=" & daryaft1_code_d & "   and     a.salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    mab_pardakhti = Val(dt.Rows(0)(0).ToString)
                End If
                dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                End If
                dt = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                End If

                ' Darsad is "1" unless the share found below is exactly 50.
                Dim Darsad As String = "1"
                Dim RP1 As New mosharekatC2
                ' The report lists only noe 3 rows with positive mablag_chek for the receipt code
                ' found above and the current code_a. If no daryaft1 row matched, it selects
                ' code_d 0.
                RP1.RecordSelectionFormula = " {daryaftmaliprint.noe}=3 and  {daryaftmaliprint.salmali}=" & Val(id_salmali) & "    and {daryaftmaliprint.mablag_chek}>0 and {daryaftmaliprint.code_d}=" & daryaft1_code_d & " and {daryaftmaliprint.code_a}='" & code_a & "'   "
                Dim noenoma As String = GridEX1.CurrentRow.Cells(1).Value.ToString.Trim
                RP1.SetParameterValue("noenoma", noenoma)
                ' Only the row count of this result is used. For example, 3 rows give the count
                ' parameter "3 _ ".
                dt = objDbfunctions.FunQry("select * from zirgroh_vabasteashgas where  code_m=" & code_zv_daramad & " and  code_groh=" & code_gv_daramad & " and salmali=" & Trim(id_salmali.ToString) & " and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by R ", ClsFunction.DataType.DataTable)
                RP1.SetParameterValue("count", (dt.Rows.Count.ToString) + " _ ")
                Dim mab2, mab1 As Double
                mab2 = 0
                mab1 = 0
                dt = objDbfunctions.FunQry("select   sum(mab_bad) from sanad where  salmali=" & Val(id_salmali) & "    and  code_dy='0'  and   code_goroh='" & code_gv_daramad & "' and code_zirgoroh='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then mab1 = Val(dt.Rows(0)(0).ToString)
                Dim st As String
                ' st repeats the seven-code filter so the daryaftmaliprint query below matches the
                ' same group and subgroup as the other queries.
                st = "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' "


                ' mabphish totals rows whose noe is not 3, and mabChek totals noe 3 rows with a
                ' nonzero code_d. Because st fixes both grouped columns, at most one row returns,
                ' and mab2 is the sum of its two columns.
                dt = objDbfunctions.FunQry("SELECT SUM(case when a.noe<>3 then mablag_chek else 0 end ) AS mabphish, SUM(case when a.noe=3 and a.code_d<>'0'  then mablag_chek else 0 end) AS mabChek,code_gv_daramad,code_zv_daramad" _
 & "    FROM            daryaftmaliprint As a   where     a.code_a='" & code_a & "'  and a.code_sh='" & code_sh & "' and a.code_b='" & code_b & "' and a.code_da='" & code_da & "' and a.code_dy='" & code_dy & "' " & st & " group by code_gv_daramad,code_zv_daramad  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    mab2 = Val(dt.Rows(0)(0).ToString) + Val(dt.Rows(0)(1).ToString)
                End If
                ' This subtraction uses the same noe, salmali, code_d, code_a and positive-amount
                ' filters as the report's selection formula, so the amount the report itself lists
                ' is taken out of mab2. For example, 1,000,000 plus 400,000 minus 150,000 gives
                ' 1,250,000.
                dt = objDbfunctions.FunQry("select sum(mablag_chek) from  daryaftmaliprint where noe=3 and  salmali=" & Val(id_salmali) & "    and mablag_chek>0 and code_d=" & daryaft1_code_d & " and code_a='" & code_a & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    mab2 = mab2 - Val(dt.Rows(0)(0).ToString)
                End If
                RP1.SetParameterValue("mab2", mab2)
                Dim ShMeli, name_shahr, Address, CodePOsti, Tel, Mobile As String
                ShMeli = "" : name_shahr = "" : Address = "" : CodePOsti = "" : Tel = "" : Mobile = ""
                Dim Email, IdGarp As String
                Email = "" : IdGarp = ""
                ' Only the first matching address row is read. Without a match, every contact
                ' field passed to the report stays empty.
                dtashkhas = objDbfunctions.FunQry(" select ShMeli,name_shahr,Address,CodePOsti,Tel,Mobile,Email     FROM              AddressAllShow where v1='" & code_gv_daramad & "' and  v2='" & code_zv_daramad & "'   ", ClsFunction.DataType.DataTable)
                If dtashkhas.Rows.Count > 0 Then
                    ShMeli = dtashkhas.Rows(0)("ShMeli").ToString.Trim
                    name_shahr = dtashkhas.Rows(0)("name_shahr").ToString.Trim
                    Address = dtashkhas.Rows(0)("Address").ToString.Trim
                    CodePOsti = dtashkhas.Rows(0)("CodePOsti").ToString.Trim
                    Tel = dtashkhas.Rows(0)("Tel").ToString.Trim
                    Mobile = dtashkhas.Rows(0)("Mobile").ToString.Trim
                    Email = dtashkhas.Rows(0)("Email").ToString.Trim
                End If
                Dim mab_gr, DaraGoroh As Double
                mab_gr = 0
                ' DaraGoroh starts at this fixed amount. It is changed only by the halving below.
                DaraGoroh = 580000000
                ' Only link rows with ertabat=1 for the same year and all seven codes are joined
                ' to GimatGathe, and only the first row is used. If nothing matches, mab_gr stays
                ' 0, IdGarp stays empty and DaraGoroh keeps its fixed value.
                dt = objDbfunctions.FunQry("SELECT        GimatGathe.IdGa, GimatGathe.GimatGA,ertabat_zirgroh_vabaste.DarsadMoharekat  FROM            ertabat_zirgroh_vabaste INNER JOIN    GimatGathe ON ertabat_zirgroh_vabaste.ShomareGroh " _
& "= GimatGathe.IdGo where  ertabat_zirgroh_vabaste.salmali=" & Val(id_salmali) & "    and  ertabat_zirgroh_vabaste.code_groh='" & code_gv_daramad & "' and  ertabat_zirgroh_vabaste.code_zirgroh='" & code_zv_daramad & "'  and   ertabat_zirgroh_vabaste.code_g='" & code_g_daramad & "'  and  ertabat_zirgroh_vabaste.code_k='" & code_k_daramad & "'  and  ertabat_zirgroh_vabaste.code_m='" & code_m_daramad & "'  and  ertabat_zirgroh_vabaste.code_t='" & code_t_daramad & "'" _
& "  and  ertabat_zirgroh_vabaste.code_t2='" & code_t2_daramad & "' and  ertabat_zirgroh_vabaste.ertabat=1     ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    IdGarp = dt.Rows(0)("IdGa").ToString.Trim
                    ' Thousands separators are removed before Val, because Val stops at the first
                    ' comma. For example, "1,200,000" gives 1200000, while without the Replace it
                    ' would give 1.
                    mab_gr = Val(Replace(dt.Rows(0)("GimatGA").ToString.Trim, ",", ""))
                    If Val(dt.Rows(0)(2).ToString) = 50 Then
                        ' Math.Round uses banker's rounding by default. So 7 / 2 = 3.5 rounds to
                        ' 4, but 5 / 2 = 2.5 rounds to 2. mab_gr and DaraGoroh are halved together, and
                        ' Darsad is replaced, only when the share is exactly 50.
                        mab_gr = Round(mab_gr / 2)
                        ' With the fixed starting value, halving gives 290000000 exactly, so
                        ' rounding only affects mab_gr.
                        DaraGoroh = Round(DaraGoroh / 2)
                        Darsad = "نیم"
                    End If

                End If

                Dim mab_qest As Double = 0

                ' Both calculation forms add column 10 of their result into the same mab_qest. The
                ' first form uses today's date and the second uses date_pardakht. An exception
                ' inside either block ends the print with its message.
                Try
                    ' Each form is given the field text, the five account codes and a date in t1.
                    ' The dta rows are cleared first so rows left from an earlier Mohasebe call
                    ' are not summed again.
                    Form_Kh_Tarif_Agsatjarayem1.t2.Text = TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem1.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t2_daramad = code_t2_daramad
                    Form_Kh_Tarif_Agsatjarayem1.t1.Text = set_data.date_roze
                    Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem1.Mohasebe(code_gv_daramad, code_zv_daramad)
                    If Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count > 0 Then
                        For i As Integer = 0 To Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count - 1
                            ' Column 10 is read by position from every dta row, and a non-numeric
                            ' value adds 0 through Val.
                            mab_qest += Val(Form_Kh_Tarif_Agsatjarayem1.dta.Rows(i)(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try
                Try
                    ' This is the same setup as above on the second form object, with
                    ' date_pardakht instead of today's date.
                    Form_Kh_Tarif_Agsatjarayem.t2.Text = TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t2_daramad = code_t2_daramad
                    Form_Kh_Tarif_Agsatjarayem.t1.Text = date_pardakht
                    Form_Kh_Tarif_Agsatjarayem.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem.Mohasebe(code_gv_daramad, code_zv_daramad)
                    If Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count > 0 Then
                        For i As Integer = 0 To Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count - 1
                            mab_qest += Val(Form_Kh_Tarif_Agsatjarayem.dta.Rows(i)(10).ToString)
                        Next
                    End If

                Catch ex As Exception
                    Throw
                End Try

                Dim strshashkhas As String = ""
                ' The group and subgroup codes are inserted unquoted. This works because they were
                ' produced by Val and are always numeric text.
                strshashkhas = "  and code_gv_daramad=" & code_gv_daramad & "and  (code_zv_daramad=" & code_zv_daramad & " ) "

                ' The temporary table is dropped before it is created again, so a #TempUsers table
                ' left from an earlier print is not reused.
                objDbfunctions.FunQry("drop table #TempUsers ", ClsFunction.DataType.DataTable)

                Dim str_union1 As String = "create table #TempUsers([mablag_chek]  numeric(15,0) ,[code_gv_daramad] int ,[code_zv_daramad]int,[date] nvarchar(10) );"

                ' The first source is daryaft2 cheque amounts with the fixed description text
                ' whose cheques are marked collected (vosol = 1) in a vosol_bargashti1 record
                ' dated on or before date_pardakht.
                str_union1 = str_union1 & " insert into #TempUsers " & " SELECT        daryaft2.mablag_chek ,daryaft_daramad.code_gv_daramad,daryaft_daramad.code_zv_daramad,vosol_bargashti1.date " & _
            "  FROM            daryaft_daramad INNER JOIN   daryaft2 ON daryaft_daramad.salmali = daryaft2.salmali AND daryaft_daramad.id = daryaft2.id AND daryaft_daramad.code_dy = daryaft2.code_dy " & _
            "INNER JOIN   vosol_bargashti2 ON daryaft2.salmali = vosol_bargashti2.salmali AND daryaft2.id = vosol_bargashti2.id_chek INNER JOIN " & _
           " vosol_bargashti1 ON vosol_bargashti2.salmali = vosol_bargashti1.salmali AND vosol_bargashti2.code = vosol_bargashti1.code AND vosol_bargashti2.code_dy = vosol_bargashti1.code_dy " & _
            " WHERE      daryaft2.SharhChek = N'بابت ديرکرد' and  vosol_bargashti1.date<='" & date_pardakht & "' and code_g_daramad='" & code_g_daramad & "' and code_k_daramad='" & code_k_daramad & "' and  code_m_daramad='" & code_m_daramad & "' and code_t_daramad='" & code_t_daramad & "' and code_t2_daramad='" & code_t2_daramad & "'  and    (vosol_bargashti1.vosol = 1) "

                ' UNION ALL keeps duplicate rows. Two identical 50,000 amounts from different
                ' sources therefore add up to 100,000.
                str_union1 = str_union1 & " union all "

                ' The second source is the same kind of daryaft2 amounts reached through
                ' nagde_vagozari_daryafty records with nagde = 1, limited by the same date and
                ' account codes.
                str_union1 = str_union1 & " SELECT        daryaft2.mablag_chek,daryaft_daramad.code_gv_daramad,daryaft_daramad.code_zv_daramad,nagde_vagozari_daryafty1.date FROM            daryaft_daramad INNER JOIN " _
                                                  & "  daryaft2 ON daryaft_daramad.salmali = daryaft2.salmali AND daryaft_daramad.id = daryaft2.id AND daryaft_daramad.code_dy = daryaft2.code_dy INNER JOIN " _
                                                  & "  nagde_vagozari_daryafty2 ON daryaft2.salmali = nagde_vagozari_daryafty2.salmali AND daryaft2.id = nagde_vagozari_daryafty2.id_chek INNER JOIN " _
                                                  & " nagde_vagozari_daryafty1 ON nagde_vagozari_daryafty2.salmali = nagde_vagozari_daryafty1.salmali AND nagde_vagozari_daryafty2.code = nagde_vagozari_daryafty1.code AND nagde_vagozari_daryafty2.code_dy = nagde_vagozari_daryafty1.code_dy" _
                                                  & " WHERE      daryaft2.SharhChek = N'بابت ديرکرد' and   nagde_vagozari_daryafty1.date<='" & date_pardakht & "' " _
                                                                            & " and code_g_daramad='" & code_g_daramad & "' and code_k_daramad='" & code_k_daramad & "' and  code_m_daramad='" & code_m_daramad & "' and code_t_daramad='" & code_t_daramad & "' and code_t2_daramad='" & code_t2_daramad & "'" _
                                            & "     and    (nagde_vagozari_daryafty1.nagde = 1)"

                str_union1 = str_union1 & " union all "

                ' The third source is the cash part of daryaft1 records with the same description.
                ' Only positive mablag_nagd is taken.
                str_union1 = str_union1 & " select         mablag_nagd,code_gv_daramad,code_zv_daramad,date  from daryaft1  where     daryaft1.sharh = N'بابت ديرکرد' and  daryaft1.date<='" & date_pardakht & "'   and code_g_daramad='" & code_g_daramad & "' and code_k_daramad='" & code_k_daramad & "' and  code_m_daramad='" & code_m_daramad & "' and code_t_daramad='" & code_t_daramad & "' and code_t2_daramad='" & code_t2_daramad & "'     and mablag_nagd>0  "

                str_union1 = str_union1 & " union all "

                ' The fourth source is sanad articles with the same description. They use the same
                ' noe and noe_atf exclusions as the payment-date query, so both read the same kind
                ' of sanad rows.
                str_union1 = str_union1 & " select         mab_bas,code_goroh,code_zirgoroh,date_s from sanad where    sharh_articl = N'بابت ديرکرد' and    date_s<='" & date_pardakht & "'  and code_g='" & code_g_daramad & "' and code_k='" & code_k_daramad & "' and  code_m='" & code_m_daramad & "' and code_t='" & code_t_daramad & "' and code_t2='" & code_t2_daramad & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null )   "

                ' Only row 0 of this result reaches the report. It is the total over all dates
                ' for the group and subgroup, because rows are grouped per group and subgroup.
                str_union1 = str_union1 & " select sum(mablag_chek) as mabv,code_gv_daramad,code_zv_daramad, ROW_NUMBER() OVER(ORDER BY code_gv_daramad ASC,code_zv_daramad ASC) AS R   from  #TempUsers as a where code_gv_daramad>0   " & strshashkhas & " group by code_gv_daramad,code_zv_daramad order by  code_gv_daramad,code_zv_daramad "

                dtashkhas = objDbfunctions.FunQry(str_union1, ClsFunction.DataType.DataTable)
                If dtashkhas.Rows.Count > 0 Then
                    ' N0 formats the total with group separators and no decimals, for example
                    ' 1234567 becomes "1,234,567" under a culture that uses commas. The parameter
                    ' is empty when no row exists.
                    RP1.SetParameterValue("mabdj", "مبلغ " & Val(dtashkhas.Rows(0)(0).ToString).ToString("N0") & " بابت ديرکرد دریافت شد")
                Else
                    RP1.SetParameterValue("mabdj", "")
                End If
                ' msbj gets the combined column-10 total from both tariff forms, and mab1 and
                ' GimatKh get the full or halved values found above.
                RP1.SetParameterValue("msbj", mab_qest)
                RP1.SetParameterValue("mab1", mab_gr)
                RP1.SetParameterValue("GimatKh", DaraGoroh)
                RP1.SetParameterValue("ShMeli", ShMeli)
                RP1.SetParameterValue("name_shahr", name_shahr)
                RP1.SetParameterValue("Address", Address)
                RP1.SetParameterValue("CodePOsti", CodePOsti)
                RP1.SetParameterValue("Tel", Tel)
                RP1.SetParameterValue("Mobile", Mobile)
                RP1.SetParameterValue("Darsad", Darsad)
                RP1.SetParameterValue("ShDaftar", Form_Kh_Daryaft2PrintSotodeh.t1.Text.Trim)
                ' The t2 text is rearranged from characters 1–4, 6–7 and 9–10 into the order
                ' 9–10/6–7/1–4. For example, "AAAA-BB-CC" becomes "CC/BB/AAAA". Shorter text gives
                ' shorter or empty parts instead of an error.
                RP1.SetParameterValue("DateDaftar", Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 9, 2) & "/" & Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 6, 2) & "/" & Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 1, 4))
                RP1.SetParameterValue("NameDaftar", Form_Kh_Daryaft2PrintSotodeh.t15.Text.Trim)
                ' The Email parameter is filled with IdGarp, the IdGa value from the group-value
                ' query.
                RP1.SetParameterValue("Email", IdGarp)
                Form_gozaresh.CrystalReportViewer1.ReportSource = RP1
                ' ShowDialog blocks until the viewer is closed, so none of the steps below run
                ' while the report is on screen.
                Form_gozaresh.ShowDialog()
                ' The viewer's source is cleared before the report is closed and disposed, so the
                ' shared viewer form keeps no reference to a disposed report.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                RP1.Close()
                RP1.Dispose()

                ' The counter is raised only after the report has been shown without an exception.
                ' It is keyed only on group and subgroup, so prints from every financial year add
                ' to the same count.
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
            End If
        Catch ex As Exception
            ' A missing selection shows the select-a-row message; any other failure shows its
            ' own message. Nothing is counted as printed.
            If GridEX1.CurrentRow Is Nothing Then
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End Try
    End Sub
End Class
