' Builds and shows a printed installment and payment report for the payer in GridEX1's current
' row, and only when set_narmafzar.NoeMali is 4. Seven account codes read from the row drive a
' series of queries that gather the receipt number and date, printed totals, contact details and a
' share value. Two installment forms are each primed with the codes and a date, then run through
' Mohasebe, and their results are added together. A temp-table batch totals late-fee entries up to
' the chosen date. All results become parameters of a mosharekatC2 report shown modally in
' Form_gozaresh, after which the print counter in zirgroh_vabaste is raised.
Option Compare Text
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math
Imports Janus.Windows.UI.CommandBars
Partial Public Class Form_Kh_DaryaftListA
    Inherits System.Windows.Forms.Form

#Region " Collapse "
   
    'گزارش اقساط جاری و مصوب
    Public Sub printsotodeh1()
        ' Any exception in the body ends in the Catch below and is shown as a message, not
        ' propagated. This includes a missing current row and the rethrows from the two inner Try
        ' blocks.
        Try
            If set_narmafzar.NoeMali = 4 Then
                ' Adds the PrintOragM counter column, default 0, that the update at the end of the
                ' method increments; the statement is issued on every call.
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                Dim dt As New DataTable
                Dim DtZir As New DataTable
                Dim code_gD As String, code_kD As String, code_mD As String, code_tD As String, code_t2 As String, code_gvd As String, code_zvd As String
                ' Cells 6 to 12 hold the seven codes used as filters in nearly every query below.
                ' Val turns each cell into a number and the String keeps its text form, so a cell
                ' "007" becomes "7" and an empty cell becomes "0".
                code_gD = Val(Me.GridEX1.CurrentRow.Cells(6).Value.ToString)
                code_kD = Val(Me.GridEX1.CurrentRow.Cells(7).Value.ToString)
                code_mD = Val(Me.GridEX1.CurrentRow.Cells(8).Value.ToString)
                code_tD = Val(Me.GridEX1.CurrentRow.Cells(9).Value.ToString)
                code_t2 = Val(Me.GridEX1.CurrentRow.Cells(10).Value.ToString)
                code_gvd = Val(Me.GridEX1.CurrentRow.Cells(11).Value.ToString)
                code_zvd = Val(Me.GridEX1.CurrentRow.Cells(12).Value.ToString)
                ' These defaults stand when the lookups below return no rows: receipt number 0,
                ' and today's date from set_data.date_roze.
                Dim shD As Integer = 0
                Dim date_asal As String = set_data.date_roze
                Dim mab_nagd As Double = 0
                ' Only the first row returned is used, with no ordering applied. It supplies the
                ' receipt number shD and its date.
                Dt = objDbfunctions.FunQry("select code_d,date from daryaft1  as a  where     a.code_d>0 and a.salmali=" & Val(set_data.id_salmali) & "   and   a.code_g_daramad='" & code_gD & "'  and  a.code_k_daramad='" & code_kD & "'  and  a.code_m_daramad='" & code_mD & "'  and  a.code_t_daramad='" & code_tD & "'  and  a.code_t2_daramad='" & code_t2 & "'  and     a.code_gv_daramad='" & code_gvd & "'  and   a.code_zv_daramad='" & code_zvd & "' ", ClsFunction.DataType.DataTable)
                If Dt.Rows.Count > 0 Then
                    shD = Val(Dt.Rows(0).Item(0).ToString)
                    date_asal = Dt.Rows(0).Item(1).ToString.Trim
                End If
                ' If any matching voucher exists, its latest date_s replaces the receipt date.
                ' That date_asal later bounds the late-fee batch and is the date handed to
                ' Form_Kh_Tarif_Agsatjarayem.
                Dt = objDbfunctions.FunQry("select top(1) date_s from sanad  as a  where    a.salmali=" & Val(set_data.id_salmali) & "   and   a.code_g='" & code_gD & "'  and  a.code_k='" & code_kD & "'  and  a.code_m='" & code_mD & "'  and  a.code_t='" & code_tD & "'  and  a.code_t2='" & code_t2 & "'  and     a.code_goroh='" & code_gvd & "'  and   a.code_zirgoroh='" & code_zvd & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null ) ORDER BY date_s DESC   ", ClsFunction.DataType.DataTable)
                If Dt.Rows.Count > 0 Then
                    date_asal = Dt.Rows(0).Item(0).ToString.Trim
                End If
                Dt = objDbfunctions.FunQry("select sum(mablag_chek) from daryaft2  as a  where   a.code_d>0 and  a.code_d=" & shD & "   and     a.salmali=" & Val(set_data.id_salmali) & "  ", ClsFunction.DataType.DataTable)
                If Dt.Rows.Count > 0 Then
                    mab_nagd = Val(Dt.Rows(0).Item(0).ToString)
                End If
                Dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and  code_groh='" & code_gvd & "' and code_m='" & code_zvd & "'  ", ClsFunction.DataType.DataTable)
                If Dt.Rows.Count > 0 Then
                End If
                Dt = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & code_gvd & "' and code_m='" & code_zvd & "'  ", ClsFunction.DataType.DataTable)
                If Dt.Rows.Count > 0 Then
                End If
                ' tadaddaftar starts as "1" and is replaced only when the share percentage found
                ' below is 50. The selection formula limits report rows to noe 3, this year,
                ' positive amounts, receipt shD and the current code_a.
                Dim Crpt As New mosharekatC2
                Dim tadaddaftar As String = "1"
                Crpt.RecordSelectionFormula = " {daryaftmaliprint.noe}=3 and  {daryaftmaliprint.salmali}=" & Val(set_data.id_salmali) & "    and {daryaftmaliprint.mablag_chek}>0 and {daryaftmaliprint.code_d}=" & shD & " and {daryaftmaliprint.code_a}='" & set_data.code_a & "'   "
                Dim noenoma As String
                noenoma = Me.GridEX1.CurrentRow.Cells(1).Value.ToString.Trim
                Crpt.SetParameterValue("noenoma", noenoma)
                ' Only the row count of this query is used, printed with a trailing " _ "; for
                ' example, 3 rows give "3 _ ".
                Dt = objDbfunctions.FunQry("select * from zirgroh_vabasteashgas where  code_m=" & code_zvd & " and  code_groh=" & code_gvd & " and salmali=" & Trim(set_data.id_salmali.ToString) & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by R ", ClsFunction.DataType.DataTable)
                Crpt.SetParameterValue("count", Dt.Rows.Count.ToString + " _ ")
                Dim bedehi As Double = 0
                Dim mabprint1 As Double = 0
                Dt = objDbfunctions.FunQry("select   sum(mab_bad) from sanad where  salmali=" & Val(set_data.id_salmali) & "    and  code_dy='0'  and   code_goroh='" & code_gvd & "' and code_zirgoroh='" & code_zvd & "'  ", ClsFunction.DataType.DataTable)
                If Dt.Rows.Count > 0 Then
                    bedehi = Val(Dt.Rows(0).Item(0).ToString)
                End If
                Dim sh_where1 As String
                ' sh_where1 repeats the seven code filters under alias a and is appended to the
                ' grouped query on the next line.
                sh_where1 = "   and   a.code_g_daramad='" & code_gD & "'  and  a.code_k_daramad='" & code_kD & "'  and  a.code_m_daramad='" & code_mD & "'  and  a.code_t_daramad='" & code_tD & "'  and  a.code_t2_daramad='" & code_t2 & "'  and     a.code_gv_daramad='" & code_gvd & "'  and   a.code_zv_daramad='" & code_zvd & "' "
                ' The code filters already fix both grouping codes, so only the first returned
                ' group is read. Its non-noe-3 total plus its noe-3 total with nonzero code_d
                ' forms mabprint1; for example, 1,000 + 4,000 = 5,000.
                Dt = objDbfunctions.FunQry("SELECT SUM(case when a.noe<>3 then mablag_chek else 0 end ) AS mabphish, SUM(case when a.noe=3 and a.code_d<>'0'  then mablag_chek else 0 end) AS mabChek,code_gv_daramad,code_zv_daramad    FROM            daryaftmaliprint As a   where     a.code_a='" & set_data.code_a & "'  and a.code_sh='" & set_data.code_sh & "' and a.code_b='" & set_data.code_b & "' and a.code_da='" & set_data.code_da & "' and a.code_dy='" & set_data.code_dy & "' " & sh_where1 & " group by code_gv_daramad,code_zv_daramad  ", ClsFunction.DataType.DataTable)
                If Dt.Rows.Count > 0 Then
                    mabprint1 = Val(Dt.Rows(0).Item(0).ToString) + Val(Dt.Rows(0).Item(1).ToString)
                End If
                ' Subtracts the noe 3 amounts on receipt shD, the same rows the selection formula
                ' prints, so mab2 leaves them out. Continuing the example, if all 4,000 sit on
                ' shD, mab2 is 1,000.
                Dt = objDbfunctions.FunQry("select sum(mablag_chek) from  daryaftmaliprint where noe=3 and  salmali=" & Val(set_data.id_salmali) & "    and mablag_chek>0 and code_d=" & shD & " and code_a='" & set_data.code_a & "'  ", ClsFunction.DataType.DataTable)
                If Dt.Rows.Count > 0 Then
                    mabprint1 = mabprint1 - Val(Dt.Rows(0).Item(0).ToString)
                End If
                Crpt.SetParameterValue("mab2", mabprint1)
                Dim selCode_DV As String
                Dim selSharh_DV As String, selSharh_DV2 As String, DTDV As DataTable, DTDV1 As DataTable, tel As String = "", mobile As String = "", email As String = ""
                selCode_DV = ""
                selSharh_DV = ""
                selSharh_DV2 = ""
                tel = ""
                mobile = ""
                email = ""
                Dim codepost As String = ""
                ' Contact details come from the first AddressAllShow row for the two group codes.
                ' With no match, every field stays an empty string and is passed to the report as
                ' such.
                DTDV = objDbfunctions.FunQry(" select ShMeli,name_shahr,Address,CodePOsti,Tel,Mobile,Email     FROM              AddressAllShow where v1='" & code_gvd & "' and  v2='" & code_zvd & "'   ", ClsFunction.DataType.DataTable)
                If DTDV.Rows.Count > 0 Then
                    selCode_DV = DTDV.Rows(0).Item("ShMeli").ToString.Trim
                    selSharh_DV = DTDV.Rows(0).Item("name_shahr").ToString.Trim
                    selSharh_DV2 = DTDV.Rows(0).Item("Address").ToString.Trim
                    codepost = DTDV.Rows(0).Item("CodePOsti").ToString.Trim
                    tel = DTDV.Rows(0).Item("Tel").ToString.Trim
                    mobile = DTDV.Rows(0).Item("Mobile").ToString.Trim
                    email = DTDV.Rows(0).Item("Email").ToString.Trim
                End If

                Dim IdGa As String = ""
                Dim GimatGA As Double = 0
                ' DaraGoroh starts at a fixed amount and goes to the GimatKh parameter. IdGa and
                ' GimatGA come from the first GimatGathe row linked through
                ' ertabat_zirgroh_vabaste with ertabat = 1.
                Dim DaraGoroh As Double = 580000000
                DTDV1 = objDbfunctions.FunQry("SELECT        GimatGathe.IdGa, GimatGathe.GimatGA,ertabat_zirgroh_vabaste.DarsadMoharekat  FROM            ertabat_zirgroh_vabaste INNER JOIN    GimatGathe ON ertabat_zirgroh_vabaste.ShomareGroh = GimatGathe.IdGo where  ertabat_zirgroh_vabaste.salmali=" & Val(set_data.id_salmali) & "    and  ertabat_zirgroh_vabaste.code_groh='" & code_gvd & "' and  ertabat_zirgroh_vabaste.code_zirgroh='" & code_zvd & "'  and   ertabat_zirgroh_vabaste.code_g='" & code_gD & "'  and  ertabat_zirgroh_vabaste.code_k='" & code_kD & "'  and  ertabat_zirgroh_vabaste.code_m='" & code_mD & "'  and  ertabat_zirgroh_vabaste.code_t='" & code_tD & "'  and  ertabat_zirgroh_vabaste.code_t2='" & code_t2 & "' and  ertabat_zirgroh_vabaste.ertabat=1     ", ClsFunction.DataType.DataTable)
                If DTDV1.Rows.Count > 0 Then
                    IdGa = DTDV1.Rows(0).Item("IdGa").ToString.Trim
                    ' Commas are stripped before Val because Val stops at the first comma:
                    ' "1,250,000" would otherwise read as 1.
                    GimatGA = Val(Replace(DTDV1.Rows(0).Item("GimatGA").ToString.Trim, ",", ""))
                    ' Item(2) is DarsadMoharekat. At exactly 50, both GimatGA and DaraGoroh are
                    ' halved and then rounded by Math.Round, which rounds halves to even, so
                    ' 1,000,001 becomes 500,000. tadaddaftar also takes its alternative text.
                    If Val(DTDV1.Rows(0).Item(2).ToString) = 50 Then
                        GimatGA = Round(GimatGA / 2)
                        DaraGoroh = Round(DaraGoroh / 2)
                        tadaddaftar = "نیم"
                    End If
                End If
                Dim mab_qest As Double = 0
                Try
                    ' The form receives the fensaro2 text, five income codes and today's date. Its
                    ' dta table is cleared so rows from an earlier run are not counted again, then
                    ' Mohasebe fills dta for the two group codes. Column 10 of each row is added
                    ' to mab_qest.
                    Form_Kh_Tarif_Agsatjarayem1.t2.Text = Me.TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem1.code_g_daramad = code_gD
                    Form_Kh_Tarif_Agsatjarayem1.code_k_daramad = code_kD
                    Form_Kh_Tarif_Agsatjarayem1.code_m_daramad = code_mD
                    Form_Kh_Tarif_Agsatjarayem1.code_t_daramad = code_tD
                    Form_Kh_Tarif_Agsatjarayem1.code_t2_daramad = code_t2
                    Form_Kh_Tarif_Agsatjarayem1.t1.Text = set_data.date_roze
                    Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem1.Mohasebe(code_gvd, code_zvd)
                    If Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count > 0 Then
                        For n = 0 To Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count - 1
                            mab_qest = mab_qest + Val(Form_Kh_Tarif_Agsatjarayem1.dta.Rows(n).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    ' Rethrows to the outer Catch, so a failure here skips the second calculation,
                    ' the report and the counter update.
                    Throw
                End Try
                Try
                    ' Repeats the same steps on Form_Kh_Tarif_Agsatjarayem, but with date_asal as
                    ' the date. Both sums go into the same mab_qest, so 2,000,000 from the first
                    ' form plus 3,000,000 here gives msbj 5,000,000.
                    Form_Kh_Tarif_Agsatjarayem.t2.Text = Me.TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem.code_g_daramad = code_gD
                    Form_Kh_Tarif_Agsatjarayem.code_k_daramad = code_kD
                    Form_Kh_Tarif_Agsatjarayem.code_m_daramad = code_mD
                    Form_Kh_Tarif_Agsatjarayem.code_t_daramad = code_tD
                    Form_Kh_Tarif_Agsatjarayem.code_t2_daramad = code_t2
                    Form_Kh_Tarif_Agsatjarayem.t1.Text = date_asal
                    Form_Kh_Tarif_Agsatjarayem.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem.Mohasebe(code_gvd, code_zvd)
                    If Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count > 0 Then
                        For n = 0 To Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count - 1
                            mab_qest = mab_qest + Val(Form_Kh_Tarif_Agsatjarayem.dta.Rows(n).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try
                Dim sh_nkd As String = ""
                ' sh_nkd is appended to the final SELECT over #TempUsers to keep only this payer's
                ' two group codes, which are inserted unquoted as numbers.
                sh_nkd = "  and code_gv_daramad=" & code_gvd & "and  (code_zv_daramad=" & code_zvd & " ) "
                ' Drops any leftover #TempUsers so the create statement at the start of the next
                ' batch does not meet an existing table.
                objDbfunctions.FunQry("drop table #TempUsers ", ClsFunction.DataType.DataTable)

                Dim sqldaramadd As String
                ' A single batch creates #TempUsers and then fills it. It joins four sources with
                ' union all: collected cheques (vosol = 1), cashed cheques (nagde = 1), cash
                ' receipts with mablag_nagd > 0, and vouchers. Each source matches the same fixed
                ' description text and a date no later than date_asal.
                sqldaramadd = "create table #TempUsers([mablag_chek]  numeric(15,0) ,[code_gv_daramad] int ,[code_zv_daramad]int,[date] nvarchar(10) );"
                sqldaramadd = sqldaramadd & " insert into #TempUsers  SELECT        daryaft2.mablag_chek ,daryaft_daramad.code_gv_daramad,daryaft_daramad.code_zv_daramad,vosol_bargashti1.date   FROM            daryaft_daramad INNER JOIN   daryaft2 ON daryaft_daramad.salmali = daryaft2.salmali AND daryaft_daramad.id = daryaft2.id AND daryaft_daramad.code_dy = daryaft2.code_dy INNER JOIN   vosol_bargashti2 ON daryaft2.salmali = vosol_bargashti2.salmali AND daryaft2.id = vosol_bargashti2.id_chek INNER JOIN  vosol_bargashti1 ON vosol_bargashti2.salmali = vosol_bargashti1.salmali AND vosol_bargashti2.code = vosol_bargashti1.code AND vosol_bargashti2.code_dy = vosol_bargashti1.code_dy " _
                     & " WHERE      daryaft2.SharhChek = N'بابت ديرکرد' and  vosol_bargashti1.date<='" & date_asal & "' and code_g_daramad='" & code_gD & "' and code_k_daramad='" & code_kD & "' and  code_m_daramad='" & code_mD & "' and code_t_daramad='" & code_tD & "' and code_t2_daramad='" & code_t2 & "'  and    (vosol_bargashti1.vosol = 1) "
                sqldaramadd = sqldaramadd & " union all "
                sqldaramadd = sqldaramadd & " SELECT        daryaft2.mablag_chek,daryaft_daramad.code_gv_daramad,daryaft_daramad.code_zv_daramad,nagde_vagozari_daryafty1.date FROM            daryaft_daramad INNER JOIN   daryaft2 ON daryaft_daramad.salmali = daryaft2.salmali AND daryaft_daramad.id = daryaft2.id AND daryaft_daramad.code_dy = daryaft2.code_dy INNER JOIN   nagde_vagozari_daryafty2 ON daryaft2.salmali = nagde_vagozari_daryafty2.salmali AND daryaft2.id = nagde_vagozari_daryafty2.id_chek INNER JOIN  nagde_vagozari_daryafty1 ON nagde_vagozari_daryafty2.salmali = nagde_vagozari_daryafty1.salmali AND nagde_vagozari_daryafty2.code = nagde_vagozari_daryafty1.code AND nagde_vagozari_daryafty2.code_dy = nagde_vagozari_daryafty1.code_dy WHERE      daryaft2.SharhChek = N'بابت ديرکرد' and   nagde_vagozari_daryafty1.date<='" & date_asal & "'  and code_g_daramad='" & code_gD & "' and code_k_daramad='" & code_kD & "' and  code_m_daramad='" & code_mD & "' and code_t_daramad='" & code_tD & "' and code_t2_daramad='" & code_t2 & "'     and    (nagde_vagozari_daryafty1.nagde = 1)"
                sqldaramadd = sqldaramadd & " union all "
                sqldaramadd = sqldaramadd & " select         mablag_nagd,code_gv_daramad,code_zv_daramad,date  from daryaft1  where     daryaft1.sharh = N'بابت ديرکرد' and  daryaft1.date<='" & date_asal & "'   and code_g_daramad='" & code_gD & "' and code_k_daramad='" & code_kD & "' and  code_m_daramad='" & code_mD & "' and code_t_daramad='" & code_tD & "' and code_t2_daramad='" & code_t2 & "'     and mablag_nagd>0  "
                sqldaramadd = sqldaramadd & " union all "
                ' The voucher source uses the same sanad filters as the date lookup above:
                ' positive mab_bas, group code above 0, noe other than 1 or 2 or null, and empty
                ' or null noe_atf.
                sqldaramadd = sqldaramadd & " select         mab_bas,code_goroh,code_zirgoroh,date_s from sanad where    sharh_articl = N'بابت ديرکرد' and    date_s<='" & date_asal & "'  and code_g='" & code_gD & "' and code_k='" & code_kD & "' and  code_m='" & code_mD & "' and code_t='" & code_tD & "' and code_t2='" & code_t2 & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null )   "
                ' The closing SELECT of the batch groups the temp rows by the two group codes and
                ' date and numbers them as R. Only mabv is used afterwards.
                sqldaramadd = sqldaramadd & " select sum(mablag_chek) as mabv,code_gv_daramad,code_zv_daramad,date, ROW_NUMBER() OVER(ORDER BY code_gv_daramad ASC,code_zv_daramad ASC,date ASC) AS R   from  #TempUsers as a where code_gv_daramad>0   " & sh_nkd & " group by code_gv_daramad,code_zv_daramad,date order by  code_gv_daramad,code_zv_daramad,date "
                Dim dtcrpt4daramad As DataTable
                dtcrpt4daramad = objDbfunctions.FunQry(sqldaramadd, ClsFunction.DataType.DataTable)
                If dtcrpt4daramad.Rows.Count > 0 Then
                    ' Compute sums mabv over all returned rows, and N0 formats the total with
                    ' thousand separators inside the fixed message; for example, rows of 150,000
                    ' and 50,000 print as 200,000. With no rows, the parameter is an empty string.
                    Crpt.SetParameterValue("mabdj", "مبلغ " & Val(dtcrpt4daramad.Compute("Sum(mabv)", "").ToString).ToString("N0") & " بابت ديرکرد دریافت شد")
                Else
                    Crpt.SetParameterValue("mabdj", "")
                End If
                Crpt.SetParameterValue("msbj", mab_qest)
                Crpt.SetParameterValue("mab1", GimatGA)
                Crpt.SetParameterValue("GimatKh", DaraGoroh)

                Crpt.SetParameterValue("ShMeli", selCode_DV)
                Crpt.SetParameterValue("name_shahr", selSharh_DV)
                Crpt.SetParameterValue("Address", selSharh_DV2)
                Crpt.SetParameterValue("CodePOsti", codepost)
                Crpt.SetParameterValue("Tel", tel)
                Crpt.SetParameterValue("Mobile", mobile)
                Crpt.SetParameterValue("Darsad", tadaddaftar)

                ' These three parameters read whatever Form_Kh_Daryaft2PrintSotodeh's text boxes
                ' hold at call time. DateDaftar reorders text shaped AAAA/BB/CC into CC/BB/AAAA by
                ' taking Mid at positions 9, 6 and 1.
                Crpt.SetParameterValue("ShDaftar", Form_Kh_Daryaft2PrintSotodeh.t1.Text.Trim)
                Crpt.SetParameterValue("DateDaftar", Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 9, 2) & "/" & Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 6, 2) & "/" & Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 1, 4))
                Crpt.SetParameterValue("NameDaftar", Form_Kh_Daryaft2PrintSotodeh.t15.Text.Trim)

                ' The report's Email parameter carries IdGa from the GimatGathe lookup.
                Crpt.SetParameterValue("Email", IdGa)
                Form_gozaresh.CrystalReportViewer1.ReportSource = Crpt
                ' ShowDialog blocks until the viewer closes. The shared viewer's source is then
                ' cleared before Crpt is closed and disposed, so the viewer no longer points at a
                ' disposed report.
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                Crpt.Close()
                Crpt.Dispose()

                ' Runs only after the viewer closes with no earlier exception. The update is keyed
                ' by the two group codes alone, so every zirgroh_vabaste row with those codes is
                ' incremented.
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & code_gvd & "' and code_m='" & code_zvd & "'  ", ClsFunction.DataType.DataTable)
            End If
        Catch ex As Exception
            ' With no current row, the first Cells access throws and a fixed select-a-row message
            ' is shown; any other error shows its own text.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub
 
#End Region


End Class
