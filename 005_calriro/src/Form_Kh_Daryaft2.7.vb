' Builds a participation report for one subscriber from the receipt form, but only when the
' financial mode is 4. The click handler collects amounts from the receipt, ledger and late-fee
' tables, the subscriber's address and a value-group price. It also sums a column from two tariff
' calculation forms, whose shared default instances it fills, clears and runs. Every figure goes
' to the report as a parameter, the report is shown modally, and the subscriber's print counter is
' raised only after it closes. Option Compare Text makes string comparisons in this file, such as
' the blank test on noe_noma, ignore case.
Option Compare Text

Imports Janus.Windows.GridEX
Imports System.Data.SqlClient

Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and shows the participation report for the subscriber chosen by code_gv_daramad and
    ''' code_zv_daramad, then adds one to that subscriber's print count. The daramad code fields
    ''' must be set before the click. Any exception ends the method with its message, without
    ''' showing the report.
    ''' </summary>
    Private Sub چاپفرمت3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپفرمت3ToolStripMenuItem.Click
        Try


            ' For any other NoeMali the handler does nothing: it shows no report and leaves the
            ' counter unchanged.
            If set_narmafzar.NoeMali = 4 Then
                ' Adds the PrintOragM counter column, starting at 0, which the update at the end
                ' of the handler increments.
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)


                Dim dtadam1 As New DataTable
                Dim dt2 As New DataTable
                dtadam1 = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If dtadam1.Rows.Count > 0 Then
                End If
                dtadam1 = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If dtadam1.Rows.Count > 0 Then
                End If


                ' The report's rows are filtered to noe 3 cheques with a positive amount for the
                ' current fiscal year, the receipt number in t1 and the current code_a. Val turns
                ' a blank or non-numeric t1 into 0.
                Dim r As New mosharekatC
                r.RecordSelectionFormula = " {daryaftmaliprint.noe}=" & 3 & " and  {daryaftmaliprint.salmali}=" & Val(set_data.id_salmali) & "    and {daryaftmaliprint.mablag_chek}>0 and {daryaftmaliprint.code_d}=" & Val(t1.Text) & " and {daryaftmaliprint.code_a}='" & Replace(set_data.code_a, "'", "''") & "'   "
                Dim noe_noma As String

                ' The type text comes from t12 and falls back to t10 when t12 is blank after
                ' trimming.
                noe_noma = t12.Text.Trim
                If noe_noma = "" Then noe_noma = t10.Text.Trim

                r.SetParameterValue("noenoma", noe_noma)
                Dim mab2 As Double = 0
                Dim mabsal As Double = 0
                dtadam1 = objDbfunctions.FunQry("select   sum(mab_bad) from sanad where  salmali=" & Val(set_data.id_salmali) & "    and  code_dy='0'  and   code_goroh='" & code_gv_daramad & "' and code_zirgoroh='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If dtadam1.Rows.Count > 0 Then
                    mabsal = Val(dtadam1.Rows(0).Item(0).ToString)
                End If

                Dim strwhere As String
                ' Shared filter on all seven daramad codes. It is used by the next query and later
                ' overwritten when the temp-table batch is built.
                strwhere = "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' "
                ' For the subscriber's codes and the current location codes, mabphish sums every
                ' non-cheque row (noe not 3) and mabChek sums cheque rows with a non-zero code_d.
                ' Grouping by the two subscriber codes, which the filter fixes, gives at most one
                ' row.
                dtadam1 = objDbfunctions.FunQry("SELECT SUM(case when a.noe<>3 then mablag_chek else 0 end ) AS mabphish, SUM(case when a.noe=3 and a.code_d<>'0'     then mablag_chek else 0 end) AS mabChek,code_gv_daramad,code_zv_daramad    FROM            daryaftmaliprint As a   where     a.code_a='" & Replace(set_data.code_a, "'", "''") & "'  and a.code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and a.code_b='" & Replace(set_data.code_b, "'", "''") & "' and a.code_da='" & Replace(set_data.code_da, "'", "''") & "' and a.code_dy='" & Replace(set_data.code_dy, "'", "''") & "' " & strwhere & " group by code_gv_daramad,code_zv_daramad  ", ClsFunction.DataType.DataTable)
                If dtadam1.Rows.Count > 0 Then
                    ' mab2 is both sums together, e.g. 1,000,000 paid plus 400,000 in cheques
                    ' gives 1,400,000; with no row it stays 0.
                    mab2 = Val(dtadam1.Rows(0).Item(0).ToString) + Val(dtadam1.Rows(0).Item(1).ToString)
                End If


                ' Subtracts the cheques that the report itself lists (same noe, year, receipt
                ' number and code_a), so they are not counted twice: 1,400,000 less 300,000 gives
                ' 1,100,000. A SUM over no rows returns NULL, which Val reads as 0.
                dtadam1 = objDbfunctions.FunQry("select sum(mablag_chek) from  daryaftmaliprint where noe=3 and  salmali=" & Val(set_data.id_salmali) & "    and mablag_chek>0 and code_d=" & Val(t1.Text) & " and code_a='" & Replace(set_data.code_a, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                If dtadam1.Rows.Count > 0 Then
                    mab2 = mab2 - Val(dtadam1.Rows(0).Item(0).ToString)
                End If
                r.SetParameterValue("mab2", mab2)
                Dim Sh_meli_vabaste, Address, codeposti, name_shahr, tel, mobile, email, darsad As String
                Sh_meli_vabaste = ""
                Address = ""
                name_shahr = ""
                codeposti = ""
                tel = ""
                mobile = ""
                ' The participation label defaults to "1" and changes only for a 50 percent share
                ' below.
                darsad = "1"
                email = ""


                ' Contact fields come from the first matching address row; without one they stay
                ' empty strings.
                dt2 = objDbfunctions.FunQry(" select ShMeli,name_shahr,Address,CodePOsti,Tel,Mobile,Email     FROM              AddressAllShow where v1='" & code_gv_daramad & "' and  v2='" & code_zv_daramad & "'   ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    Sh_meli_vabaste = dt2.Rows(0).Item("ShMeli").ToString.Trim
                    name_shahr = dt2.Rows(0).Item("name_shahr").ToString.Trim
                    Address = dt2.Rows(0).Item("Address").ToString.Trim
                    codeposti = dt2.Rows(0).Item("CodePOsti").ToString.Trim
                    tel = dt2.Rows(0).Item("Tel").ToString.Trim
                    mobile = dt2.Rows(0).Item("Mobile").ToString.Trim
                    email = dt2.Rows(0).Item("Email").ToString.Trim
                End If


                Dim idGimatGA As String = ""
                Dim gimatga As Double = 0
                ' Fixed figure passed as GimatKh, halved together with the group price for a half
                ' share.
                Dim Ghmt_Khal As Double = 580000000

                ' Joins the subscriber's active link (ertabat=1) for the current year and daramad
                ' codes to its value group; only the first row is used.
                dt2 = objDbfunctions.FunQry("SELECT        GimatGathe.IdGa, GimatGathe.GimatGA,ertabat_zirgroh_vabaste.DarsadMoharekat  FROM            ertabat_zirgroh_vabaste INNER JOIN    GimatGathe ON ertabat_zirgroh_vabaste.ShomareGroh = GimatGathe.IdGo where  ertabat_zirgroh_vabaste.salmali=" & Val(set_data.id_salmali) & "    and  ertabat_zirgroh_vabaste.code_groh='" & code_gv_daramad & "' and  ertabat_zirgroh_vabaste.code_zirgroh='" & code_zv_daramad & "'  and   ertabat_zirgroh_vabaste.code_g='" & code_g_daramad & "'  and  ertabat_zirgroh_vabaste.code_k='" & code_k_daramad & "'  and  ertabat_zirgroh_vabaste.code_m='" & code_m_daramad & "'  and  ertabat_zirgroh_vabaste.code_t='" & code_t_daramad & "'  and  ertabat_zirgroh_vabaste.code_t2='" & code_t2_daramad & "' and  ertabat_zirgroh_vabaste.ertabat=1     ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    idGimatGA = dt2.Rows(0).Item("IdGa").ToString.Trim
                    ' Commas are removed first because Val stops at the first comma: "1,250,000"
                    ' would read as 1.
                    gimatga = Val(Replace(dt2.Rows(0).Item("GimatGA").ToString.Trim, ",", ""))
                    ' Column 2 is DarsadMoharekat. Only exactly 50 triggers halving; any other
                    ' value keeps the full amounts and darsad "1".
                    If Val(dt2.Rows(0).Item(2).ToString) = 50 Then
                        ' Math.Round rounds halves to even, so 1,250,001 / 2 = 625,000.5 becomes
                        ' 625,000.
                        gimatga = Math.Round(gimatga / 2)
                        Ghmt_Khal = Math.Round(Ghmt_Khal / 2)
                        darsad = "نیم"
                    End If
                End If
                Dim msbj As Double
                msbj = 0
                ' msbj adds column 10 of both calculation forms; if either fails, the error ends
                ' the print. The first form is calculated up to date_roze and the second up to the
                ' date in t2.
                Try
                    ' The shared default instance keeps its fields between calls, so every input
                    ' is reassigned before each run.
                    Form_Kh_Tarif_Agsatjarayem1.t2.Text = TextboxX_fensaro1.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem1.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t2_daramad = code_t2_daramad
                    Form_Kh_Tarif_Agsatjarayem1.t1.Text = set_data.date_roze
                    ' Clearing dta first keeps rows from an earlier calculation out of the sum.
                    Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem1.Mohasebe(code_gv_daramad, code_zv_daramad)
                    If Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count - 1
                            ' Val maps a blank or DBNull cell in column 10 to 0.
                            msbj = msbj + Val(Form_Kh_Tarif_Agsatjarayem1.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try

                Try
                    Form_Kh_Tarif_Agsatjarayem.t2.Text = TextboxX_fensaro1.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t2_daramad = code_t2_daramad
                    Form_Kh_Tarif_Agsatjarayem.t1.Text = t2.Text
                    ' The second form is cleared the same way, and its rows are added to the same
                    ' msbj total.
                    Form_Kh_Tarif_Agsatjarayem.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem.Mohasebe(code_gv_daramad, code_zv_daramad)
                    If Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count - 1
                            msbj = msbj + Val(Form_Kh_Tarif_Agsatjarayem.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try
                Dim whereRds As String = ""
                ' Subscriber codes go in unquoted, as numbers, to filter the grouped temp-table
                ' rows.
                whereRds = "  and code_gv_daramad=" & code_gv_daramad & _
                     "and  (code_zv_daramad=" & code_zv_daramad & " ) "

                ' Drops any copy of the session temp table left by an earlier print, so the create
                ' in the batch can succeed.
                objDbfunctions.FunQry("drop table #TempUsers ", ClsFunction.DataType.DataTable)
                ' The whole batch below (create, insert and final select) is sent as one command,
                ' so the temp table lives in the same session as the select that reads it.
                strwhere = "create table #TempUsers([mablag_chek]  numeric(15,0) ,[code_gv_daramad] int ,[code_zv_daramad]int,[date] nvarchar(10) );"
                ' First source: late-fee cheques whose bounced-cheque collection (vosol = 1) is
                ' dated on or before the date in t2. Dates are compared as text, which orders
                ' correctly only for fixed-width date strings.
                strwhere = strwhere & " insert into #TempUsers  SELECT        daryaft2.mablag_chek ,daryaft_daramad.code_gv_daramad,daryaft_daramad.code_zv_daramad,vosol_bargashti1.date   FROM            daryaft_daramad INNER JOIN   daryaft2 ON daryaft_daramad.salmali = daryaft2.salmali AND daryaft_daramad.id = daryaft2.id AND daryaft_daramad.code_dy = daryaft2.code_dy INNER JOIN   vosol_bargashti2 ON daryaft2.salmali = vosol_bargashti2.salmali AND daryaft2.id = vosol_bargashti2.id_chek INNER JOIN  vosol_bargashti1 ON vosol_bargashti2.salmali = vosol_bargashti1.salmali AND vosol_bargashti2.code = vosol_bargashti1.code AND vosol_bargashti2.code_dy = vosol_bargashti1.code_dy  WHERE      daryaft2.SharhChek = N'بابت ديرکرد' and  vosol_bargashti1.date<='" & Replace(t2.Text, "'", "''") & "' and code_g_daramad='" & code_g_daramad & "' and code_k_daramad='" & code_k_daramad & "' and  code_m_daramad='" & code_m_daramad & "' and code_t_daramad='" & code_t_daramad & "' and code_t2_daramad='" & code_t2_daramad & "'  and    (vosol_bargashti1.vosol = 1) "
                ' Second source: late-fee cheques cashed through a cash-settlement document (nagde
                ' = 1) up to the same date.
                strwhere = strwhere & " union all " & _
                    " SELECT        daryaft2.mablag_chek,daryaft_daramad.code_gv_daramad,daryaft_daramad.code_zv_daramad,nagde_vagozari_daryafty1.date FROM            daryaft_daramad INNER JOIN   daryaft2 ON daryaft_daramad.salmali = daryaft2.salmali AND daryaft_daramad.id = daryaft2.id AND daryaft_daramad.code_dy = daryaft2.code_dy INNER JOIN   nagde_vagozari_daryafty2 ON daryaft2.salmali = nagde_vagozari_daryafty2.salmali AND daryaft2.id = nagde_vagozari_daryafty2.id_chek INNER JOIN  nagde_vagozari_daryafty1 ON nagde_vagozari_daryafty2.salmali = nagde_vagozari_daryafty1.salmali AND nagde_vagozari_daryafty2.code = nagde_vagozari_daryafty1.code AND nagde_vagozari_daryafty2.code_dy = nagde_vagozari_daryafty1.code_dy WHERE      daryaft2.SharhChek = N'بابت ديرکرد' and   nagde_vagozari_daryafty1.date<='" & Replace(t2.Text, "'", "''") & "'  and code_g_daramad='" & code_g_daramad & "' and code_k_daramad='" & code_k_daramad & "' and  code_m_daramad='" & code_m_daramad & "' and code_t_daramad='" & code_t_daramad & "' and code_t2_daramad='" & code_t2_daramad & "'     and    (nagde_vagozari_daryafty1.nagde = 1)"
                ' Third source: direct cash receipts with the late-fee description and a positive
                ' cash amount.
                strwhere = strwhere & " union all " & _
                     " select         mablag_nagd,code_gv_daramad,code_zv_daramad,date  from daryaft1  where     daryaft1.sharh = N'بابت ديرکرد' and  daryaft1.date<='" & Replace(t2.Text, "'", "''") & "'   and code_g_daramad='" & code_g_daramad & "' and code_k_daramad='" & code_k_daramad & "' and  code_m_daramad='" & code_m_daramad & "' and code_t_daramad='" & code_t_daramad & "' and code_t2_daramad='" & code_t2_daramad & "'     and mablag_nagd>0  "
                ' Fourth source: ledger articles with the late-fee description and a positive
                ' mab_bas, excluding noe 1 and 2 and any row with a non-blank noe_atf. The ledger
                ' uses code_goroh and code_zirgoroh for the subscriber codes.
                strwhere = strwhere & " union all " & _
                  " select         mab_bas,code_goroh,code_zirgoroh,date_s from sanad where    sharh_articl = N'بابت ديرکرد' and    date_s<='" & Replace(t2.Text, "'", "''") & "'  and code_g='" & code_g_daramad & "' and code_k='" & code_k_daramad & "' and  code_m='" & code_m_daramad & "' and code_t='" & code_t_daramad & "' and code_t2='" & code_t2_daramad & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null )   "
                ' One row comes back for the subscriber, holding the total over all late-fee
                ' dates, and only row 0 is read.
                strwhere = strwhere & " select sum(mablag_chek) as mabv,code_gv_daramad,code_zv_daramad   from  #TempUsers as a where code_gv_daramad>0   " & whereRds & " group by code_gv_daramad,code_zv_daramad order by  code_gv_daramad,code_zv_daramad "
                ' The returned table is the final select; the filters on the other daramad codes
                ' were already applied in each source query.
                dt2 = objDbfunctions.FunQry(strwhere, ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    ' The total is formatted with thousands separators inside the sentence shown
                    ' on the report, e.g. 2500000 becomes 2,500,000.
                    r.SetParameterValue("mabdj", "مبلغ " & Val(dt2.Rows(0).Item(0).ToString).ToString("N0") & " بابت ديرکرد دریافت شد")
                Else
                    ' The parameter is still set when nothing was found, so the report shows an
                    ' empty line rather than lacking a value.
                    r.SetParameterValue("mabdj", "")
                End If


                ' msbj is the sum over both tariff forms and mab1 is the possibly halved
                ' value-group price.
                r.SetParameterValue("msbj", msbj)
                r.SetParameterValue("mab1", gimatga)
                r.SetParameterValue("GimatKh", Ghmt_Khal)
                r.SetParameterValue("ShMeli", Sh_meli_vabaste)
                r.SetParameterValue("name_shahr", name_shahr)
                r.SetParameterValue("Address", Address)
                r.SetParameterValue("CodePOsti", codeposti)
                r.SetParameterValue("Tel", tel)
                r.SetParameterValue("Mobile", mobile)
                r.SetParameterValue("Darsad", darsad)
                r.SetParameterValue("Email", idGimatGA)
                ' Form_gozaresh is a shared default instance, so the report is attached for this
                ' showing and detached afterwards.
                Form_gozaresh.CrystalReportViewer1.ReportSource = r

                ' ShowDialog blocks until the viewer closes, so the cleanup and the counter update
                ' run only after that.
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                ' The report is closed and disposed once the viewer no longer references it.
                r.Close()
                r.Dispose()

                ' The counter rises each time the report is shown, whether or not it was sent to a
                ' printer. Any exception before this point leaves it unchanged.
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
            End If
        Catch ex As Exception
            ' Shows the message right-aligned with an error icon. Statements already sent, such as
            ' the ALTER, stay applied; nothing is rolled back.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
End Class
