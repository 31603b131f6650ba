' Builds and shows a Crystal Reports document for the current income group and subgroup, but only
' when NoeMali equals 4; for any other value the method does nothing. It collects values from
' several queries: receipt totals, contact details, a price row, instalment totals computed by two
' other forms, and summed rows from a temporary table. Each value is passed to the report as a
' parameter. The report is then shown modally, and afterwards a print counter on zirgroh_vabaste
' is incremented. The shared form fields, including the code_*_daramad chain, id_salmali, code_a
' and the textboxes, must be set before the call.
Option Compare Text

Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

    Public Sub printsotodeh2_1()
        ' Any failure below, including those rethrown from the two instalment forms, lands in the
        ' single Catch at the end. In that case the report is not shown and the print counter is
        ' not incremented.
        Try
            'sakn**************


            If NoeMali = 4 Then
                '*!!مشارکتC2!*
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                ' dta is reused for several unrelated queries in turn; each assignment replaces
                ' the previous result.
                Dim dta As New DataTable
                Dim dtb As New DataTable
                '======================================================================================
                dta = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If dta.Rows.Count > 0 Then

                End If
                '======================================================================================
                dta = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If dta.Rows.Count > 0 Then

                End If
                '=========================================
                Dim mosharekatC22 As New mosharekatC2

                '=======================================================================================
                mosharekatC22.RecordSelectionFormula = " {daryaftmaliprint.noe}=3 and  {daryaftmaliprint.salmali}=" & Val(id_salmali) & "    and {daryaftmaliprint.mablag_chek}>0 and {daryaftmaliprint.code_d}=" & Val(t1.Text) & " and {daryaftmaliprint.code_a}='" & code_a & "'   "
                '=======================================================================================
                Dim noenoma As String = t12.Text.Trim
                ' The report's noenoma parameter takes the t12 text, falling back to t10 when t12
                ' is blank after trimming.
                If noenoma = "" Then
                    noenoma = t10.Text.Trim
                End If
                '=======================================================================================
                mosharekatC22.SetParameterValue("noenoma", noenoma)

                '=======================================================================================
                Dim msb As Double
                ' mab2 starts at zero, so if a query below returns no rows the value simply keeps
                ' what was accumulated so far.
                Dim mab2 As Double = 0
                dta = objDbfunctions.FunQry("select   sum(mab_bad) from sanad where  salmali=" & Val(id_salmali) & "    and  code_dy='0'  and   code_goroh='" & code_gv_daramad & "' and code_zirgoroh='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)

                If dta.Rows.Count > 0 Then msb = Val(dta.Rows(0).Item(0).ToString)
                '=======================================================================================
                Dim str As String = "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' "

                ' Splits the daryaftmaliprint rows for the current codes into two sums in one
                ' pass. Rows with noe other than 3 go to mabphish, and rows with noe 3 and a
                ' nonzero code_d go to mabChek. Grouping by group and subgroup gives one row per
                ' pair, and only the first row is read.
                dta = objDbfunctions.FunQry("SELECT SUM(case when a.noe<>3 then mablag_chek else 0 end ) AS mabphish, SUM(case when a.noe=3 and a.code_d<>'0'     then mablag_chek else 0 end) AS mabChek,code_gv_daramad,code_zv_daramad    FROM            daryaftmaliprint As a   where     a.code_a='" & code_a & "'  and a.code_sh='" & code_sh & "' and a.code_b='" & code_b & "' and a.code_da='" & code_da & "' and a.code_dy='" & code_dy & "' " & str & " group by code_gv_daramad,code_zv_daramad  ", ClsFunction.DataType.DataTable)
                ' mab2 is mabphish plus mabChek. For example, 1,000,000 in earlier receipts plus
                ' 400,000 in cheques gives 1,400,000.
                If dta.Rows.Count > 0 Then mab2 = Val(dta.Rows(0).Item(0).ToString) + Val(dta.Rows(0).Item(1).ToString)


                ' Subtracts the cheque total matching the report's RecordSelectionFormula filter:
                ' noe 3, same fiscal year, code_d from t1 and the same code_a. Continuing the
                ' example, 300,000 here leaves mab2 at 1,100,000.
                dta = objDbfunctions.FunQry("select sum(mablag_chek) from  daryaftmaliprint where noe=3 and  salmali=" & Val(id_salmali) & "    and mablag_chek>0 and code_d=" & Val(t1.Text) & " and code_a='" & code_a & "'  ", ClsFunction.DataType.DataTable)
                If dta.Rows.Count > 0 Then mab2 -= Val(dta.Rows(0).Item(0).ToString)

                ' The report receives the net figure after that subtraction.
                mosharekatC22.SetParameterValue("mab2", mab2)
                '=======================================================================================
                Dim shMeli, Address, name_shahr, CodePOsti, Tel, Mobile, Email As String
                ' Contact fields start blank, so the parameters at the end receive empty text when
                ' AddressAllShow has no row for this group and subgroup.
                shMeli = ""
                Address = ""
                name_shahr = ""
                CodePOsti = ""
                Tel = ""
                Mobile = ""
                Email = ""
                dtb = objDbfunctions.FunQry(" select ShMeli,name_shahr,Address,CodePOsti,Tel,Mobile,Email     FROM              AddressAllShow where v1='" & code_gv_daramad & "' and  v2='" & code_zv_daramad & "'   ", ClsFunction.DataType.DataTable)
                ' Only the first matching address row is read.
                If dtb.Rows.Count > 0 Then
                    shMeli = dtb.Rows(0).Item("ShMeli").ToString.Trim
                    name_shahr = dtb.Rows(0).Item("name_shahr").ToString.Trim
                    Address = dtb.Rows(0).Item("Address").ToString.Trim
                    CodePOsti = dtb.Rows(0).Item("CodePOsti").ToString.Trim
                    Tel = dtb.Rows(0).Item("Tel").ToString.Trim
                    Mobile = dtb.Rows(0).Item("Mobile").ToString.Trim
                    Email = dtb.Rows(0).Item("Email").ToString.Trim
                End If
                '=======================================================================================*
                Dim ID_ga As String = ""
                Dim mab1 As Double = 0
                ' GimatKh starts from a fixed amount and, like mab1, is halved only when the
                ' linked share read below is 50.
                Dim GimatKh As Double = 580000000
                ' Joins the group link table to GimatGathe on the group number. The join is
                ' limited to the current fiscal year, the full account chain, this group and
                ' subgroup, and ertabat=1, to find the price row for this member.
                dtb = objDbfunctions.FunQry("SELECT        GimatGathe.IdGa, GimatGathe.GimatGA,ertabat_zirgroh_vabaste.DarsadMoharekat  " & _
                                         " FROM            ertabat_zirgroh_vabaste INNER JOIN    GimatGathe ON ertabat_zirgroh_vabaste.ShomareGroh = GimatGathe.IdGo " & _
                                         " where  ertabat_zirgroh_vabaste.salmali=" & Val(id_salmali) & "    " & _
                                         " and  ertabat_zirgroh_vabaste.code_groh='" & code_gv_daramad & "' and  ertabat_zirgroh_vabaste.code_zirgroh='" & code_zv_daramad & "'  " & _
                                         " and   ertabat_zirgroh_vabaste.code_g='" & code_g_daramad & "'  and  ertabat_zirgroh_vabaste.code_k='" & code_k_daramad & "'  " & _
                                         " and  ertabat_zirgroh_vabaste.code_m='" & code_m_daramad & "'  and  ertabat_zirgroh_vabaste.code_t='" & code_t_daramad & "'  and  ertabat_zirgroh_vabaste.code_t2='" & code_t2_daramad & "' and  ertabat_zirgroh_vabaste.ertabat=1     ", ClsFunction.DataType.DataTable)
                If dtb.Rows.Count > 0 Then
                    ID_ga = dtb.Rows(0).Item("IdGa").ToString.Trim
                    ' Commas are stripped before Val because Val stops at the first non-numeric
                    ' character. Without this, "1,200,000" would read as 1.
                    mab1 = Val(Replace(dtb.Rows(0).Item("GimatGA").ToString.Trim, ",", ""))
                    ' Column 2 is DarsadMoharekat, and only a value of exactly 50 halves both
                    ' amounts. Math.Round rounds midpoints to even by default, so 1,000,001 / 2 =
                    ' 500,000.5 becomes 500,000.
                    If Val(dtb.Rows(0).Item(2).ToString) = 50 Then
                        mab1 = Math.Round(mab1 / 2)
                        GimatKh = Math.Round(GimatKh / 2)

                    End If
                End If
                'إ=========================================2
                Dim msbj As Double = 0
                Try
                    ' Loads the default instance of Form_Kh_Tarif_Agsatjarayem1 with the fensaro
                    ' text, the account chain and set_data.date_roze as its date. It then calls
                    ' Mohasebe for this group and subgroup, and column 10 of every row left in
                    ' that form's dta is added to msbj.
                    Form_Kh_Tarif_Agsatjarayem1.t2.Text = TextboxX_fensaro1.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem1.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t2_daramad = code_t2_daramad
                    Form_Kh_Tarif_Agsatjarayem1.t1.Text = set_data.date_roze
                    ' dta is cleared first so that rows remaining from an earlier call are not
                    ' added again by the loop below.
                    Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem1.Mohasebe(code_gv_daramad, code_zv_daramad)
                    If Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count - 1
                            msbj += Val(Form_Kh_Tarif_Agsatjarayem1.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    ' Rethrowing passes the error to the outer handler, which abandons the whole
                    ' print.
                    Throw


                End Try

                Try
                    ' Repeats the same procedure on Form_Kh_Tarif_Agsatjarayem, except that its t1
                    ' takes this form's t2 date. Its column 10 values are added to the same msbj,
                    ' which therefore holds the total of both forms.
                    Form_Kh_Tarif_Agsatjarayem.t2.Text = TextboxX_fensaro1.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t2_daramad = code_t2_daramad
                    Form_Kh_Tarif_Agsatjarayem.t1.Text = t2.Text
                    Form_Kh_Tarif_Agsatjarayem.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem.Mohasebe(code_gv_daramad, code_zv_daramad)
                    If Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count - 1
                            msbj += Val(Form_Kh_Tarif_Agsatjarayem.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw


                End Try
                '============================================
                Dim where_omoomi As String
                where_omoomi = ""

                ' The group and subgroup codes are concatenated without quotes, so they are
                ' compared as numbers against the int columns of #TempUsers.
                where_omoomi = "  and code_gv_daramad=" & code_gv_daramad & "and  (code_zv_daramad=" & code_zv_daramad & " ) "
                '============================================*!!C2!*

                Dim strsql2 As String
                ' #TempUsers is dropped first so that a copy left on the same connection by an
                ' earlier print does not block the create below; SQL Server temporary tables live
                ' for the session.
                objDbfunctions.FunQry("drop table #TempUsers ", ClsFunction.DataType.DataTable)
                ' One batch creates #TempUsers and fills it from four sources joined with union
                ' all: collected cheques, cheques settled in cash, cash receipts, and ledger
                ' entries. Every source is filtered by the same description text, a date no later
                ' than t2, and the current account chain.
                strsql2 = "create table #TempUsers([mablag_chek]  numeric(15,0) ,[code_gv_daramad] int ,[code_zv_daramad]int,[date] nvarchar(10) );"
                ' Single quotes in t2 are doubled so the date stays inside its SQL literal. It is
                ' compared as text, so the year-first format of t2 keeps the <= comparison in date
                ' order.
                strsql2 += " insert into #TempUsers  SELECT        daryaft2.mablag_chek ,daryaft_daramad.code_gv_daramad,daryaft_daramad.code_zv_daramad,vosol_bargashti1.date   FROM            daryaft_daramad INNER JOIN   daryaft2 ON daryaft_daramad.salmali = daryaft2.salmali AND daryaft_daramad.id = daryaft2.id AND daryaft_daramad.code_dy = daryaft2.code_dy INNER JOIN   vosol_bargashti2 ON daryaft2.salmali = vosol_bargashti2.salmali AND daryaft2.id = vosol_bargashti2.id_chek INNER JOIN  vosol_bargashti1 ON vosol_bargashti2.salmali = vosol_bargashti1.salmali AND vosol_bargashti2.code = vosol_bargashti1.code AND vosol_bargashti2.code_dy = vosol_bargashti1.code_dy  WHERE      daryaft2.SharhChek = N'بابت ديرکرد' and  vosol_bargashti1.date<='" & t2.Text.Replace("'", "''") & "' and code_g_daramad='" & code_g_daramad & "' and code_k_daramad='" & code_k_daramad & "' and  code_m_daramad='" & code_m_daramad & "' and code_t_daramad='" & code_t_daramad & "' and code_t2_daramad='" & code_t2_daramad & "'  and    (vosol_bargashti1.vosol = 1) "
                strsql2 += " union all "
                strsql2 += " SELECT        daryaft2.mablag_chek,daryaft_daramad.code_gv_daramad,daryaft_daramad.code_zv_daramad,nagde_vagozari_daryafty1.date FROM            daryaft_daramad INNER JOIN   daryaft2 ON daryaft_daramad.salmali = daryaft2.salmali AND daryaft_daramad.id = daryaft2.id AND daryaft_daramad.code_dy = daryaft2.code_dy INNER JOIN   nagde_vagozari_daryafty2 ON daryaft2.salmali = nagde_vagozari_daryafty2.salmali AND daryaft2.id = nagde_vagozari_daryafty2.id_chek INNER JOIN  nagde_vagozari_daryafty1 ON nagde_vagozari_daryafty2.salmali = nagde_vagozari_daryafty1.salmali AND nagde_vagozari_daryafty2.code = nagde_vagozari_daryafty1.code AND nagde_vagozari_daryafty2.code_dy = nagde_vagozari_daryafty1.code_dy WHERE      daryaft2.SharhChek = N'بابت ديرکرد' and   nagde_vagozari_daryafty1.date<='" & t2.Text.Replace("'", "''") & "'  and code_g_daramad='" & code_g_daramad & "' and code_k_daramad='" & code_k_daramad & "' and  code_m_daramad='" & code_m_daramad & "' and code_t_daramad='" & code_t_daramad & "' and code_t2_daramad='" & code_t2_daramad & "'     and    (nagde_vagozari_daryafty1.nagde = 1)"
                strsql2 += " union all "
                strsql2 += " select         mablag_nagd,code_gv_daramad,code_zv_daramad,date  from daryaft1  where     daryaft1.sharh = N'بابت ديرکرد' and  daryaft1.date<='" & t2.Text.Replace("'", "''") & "'   and code_g_daramad='" & code_g_daramad & "' and code_k_daramad='" & code_k_daramad & "' and  code_m_daramad='" & code_m_daramad & "' and code_t_daramad='" & code_t_daramad & "' and code_t2_daramad='" & code_t2_daramad & "'     and mablag_nagd>0  "
                strsql2 += " union all "
                ' Ledger rows use mab_bas and code_goroh/code_zirgoroh in place of the receipt
                ' columns. They exclude noe 1 and 2, rows with a non-empty noe_atf, and
                ' non-positive amounts.
                strsql2 += " select         mab_bas,code_goroh,code_zirgoroh,date_s from sanad where    sharh_articl = N'بابت ديرکرد' and    date_s<='" & t2.Text.Replace("'", "''") & "'  and code_g='" & code_g_daramad & "' and code_k='" & code_k_daramad & "' and  code_m='" & code_m_daramad & "' and code_t='" & code_t_daramad & "' and code_t2='" & code_t2_daramad & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null )   "

                '==========================================================================================================================================================================================================================================
                strsql2 += " select sum(mablag_chek) as mabv,code_gv_daramad,code_zv_daramad,date, ROW_NUMBER() OVER(ORDER BY code_gv_daramad ASC,code_zv_daramad ASC,date ASC) AS R   from  #TempUsers as a where code_gv_daramad>0   " & where_omoomi & " group by code_gv_daramad,code_zv_daramad,date order by  code_gv_daramad,code_zv_daramad,date "

                ' The final select groups #TempUsers by group, subgroup and date, so the result
                ' holds one summed row per date. The R column numbers those rows but is not read
                ' here.
                dtb = objDbfunctions.FunQry(strsql2, ClsFunction.DataType.DataTable)
                If dtb.Rows.Count > 0 Then
                    Dim mabdj As Double = 0
                    For Each r As DataRow In dtb.Rows
                        ' For example, two dates summing to 150,000 and 250,000 give a mabdj of
                        ' 400,000. The N0 format in the message shows this with group separators
                        ' in the current culture.
                        mabdj += Val(r.Item(0).ToString)
                    Next
                    mosharekatC22.SetParameterValue("mabdj", "مبلغ " & mabdj.ToString("N0") & " بابت ديرکرد دریافت شد")
                Else
                    ' With no matching rows, the report still receives a value for mabdj, as empty
                    ' text.
                    mosharekatC22.SetParameterValue("mabdj", "")
                End If

                mosharekatC22.SetParameterValue("ShDaftar", Form_Kh_Daryaft2PrintSotodeh.t1.Text.Trim)
                ' Rebuilds the t2 date of Form_Kh_Daryaft2PrintSotodeh by character position,
                ' taking characters 9-10, 6-7 and 1-4. This turns yyyy/mm/dd into dd/mm/yyyy and
                ' assumes that fixed ten-character layout.
                mosharekatC22.SetParameterValue("DateDaftar", Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 9, 2) & "/" & Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 6, 2) & "/" & Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 1, 4))
                mosharekatC22.SetParameterValue("NameDaftar", Form_Kh_Daryaft2PrintSotodeh.t15.Text.Trim)
                '=======================================================================================
                dta = objDbfunctions.FunQry("select * from zirgroh_vabasteashgas where  code_m=" & code_zv_daramad & " and  code_groh=" & code_gv_daramad & " and salmali=" & Trim(id_salmali.ToString) & " and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by R ", ClsFunction.DataType.DataTable)
                ' Only the number of linked person rows is passed, followed by " _ "; the row
                ' contents are not used here.
                mosharekatC22.SetParameterValue("count", dta.Rows.Count.ToString & " _ ")

                '=======================================================================================
                mosharekatC22.SetParameterValue("msbj", msbj)
                mosharekatC22.SetParameterValue("mab1", mab1)
                mosharekatC22.SetParameterValue("GimatKh", GimatKh)
                '=======================================================================================
                mosharekatC22.SetParameterValue("ShMeli", shMeli)
                mosharekatC22.SetParameterValue("name_shahr", name_shahr)
                mosharekatC22.SetParameterValue("Address", Address)
                mosharekatC22.SetParameterValue("CodePOsti", CodePOsti)
                mosharekatC22.SetParameterValue("Tel", Tel)
                mosharekatC22.SetParameterValue("Mobile", Mobile)
                mosharekatC22.SetParameterValue("Email", ID_ga)
                '=======================================================================================
                Form_gozaresh.CrystalReportViewer1.ReportSource = mosharekatC22
                ' ShowDialog blocks until the viewer closes. The report is therefore released, and
                ' the counter updated, only after the user has finished with it.
                Form_gozaresh.ShowDialog()
                ' The report source is detached before Close and Dispose so the viewer on the
                ' default Form_gozaresh instance no longer points at the disposed document.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                mosharekatC22.Close()
                mosharekatC22.Dispose()
                '=======================================================================================
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)

                Exit Sub


            End If

        Catch ex As Exception

            ' Shows the exception message right-aligned through Pmsgbox, then returns normally to
            ' the caller.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
