' Builds and shows a participation contract report for the grid's selected row, but only when the
' software mode NoeMali equals 4. The row's seven account codes drive a chain of queries: the
' receipt id and date from daryaft1, the latest posted date from sanad, paid totals from
' daryaftmaliprint, address details, and the group price from GimatGathe. Two installment-tariff
' forms are loaded with the same codes, and their computed rows are summed into a penalty amount.
' After the modal report viewer closes, the report is released and the print counter for the group
' in zirgroh_vabaste is incremented. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Fensaro
Imports fensaroTexbox
Imports combochekad
Imports CrystalDecisions.Shared
Partial Public Class Form_Kh_DaryaftList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every failure in the body, including a missing current row, ends in the outer Catch. A
    ''' failure before the viewer opens prevents both the report and the counter update.
    ''' </summary>
    Private Sub چاپقراردادبدونجریمهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپقراردادبدونجریمهToolStripMenuItem.Click


        Try




            ' For any other mode the whole flow is skipped and the click does nothing visible.
            If set_narmafzar.NoeMali = 4 Then

                ' Adds the PrintOragM counter column with default 0, so that the PrintOragM lookup
                ' and the final increment have a column to work on. It runs on every click.
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)


                Dim dt, dt2 As New DataTable

                ' Each code passes through Val before becoming a string, so leading zeros and
                ' trailing non-digits are dropped and an empty cell becomes "0"; for example, "
                ' 012" becomes "12". These normalized strings are compared in every later query.
                ' Cells 6 to 12 hold g, k, m, t, t2, gv and zv.
                Dim code_g_daramad As String = Val(GridEX1.CurrentRow.Cells(6).Value.ToString), code_gv_daramad As String = Val(GridEX1.CurrentRow.Cells(11).Value.ToString)
                Dim code_k_daramad As String = Val(GridEX1.CurrentRow.Cells(7).Value.ToString), code_zv_daramad As String = Val(GridEX1.CurrentRow.Cells(12).Value.ToString)
                Dim code_m_daramad As String = Val(GridEX1.CurrentRow.Cells(8).Value.ToString)
                Dim code_t_daramad As String = Val(GridEX1.CurrentRow.Cells(9).Value.ToString)
                Dim code_t2_daramad As String = Val(GridEX1.CurrentRow.Cells(10).Value.ToString)

                Dim id_Daryaft As Integer = 0
                Dim date_s As String = set_data.date_roze

                Dim mab1_cont As Double = 0


                ' Finds the receipt header matching all seven codes in the current fiscal year. If
                ' none exists, id_Daryaft stays 0 and the daryaft2 sum below matches no rows.
                dt = objDbfunctions.FunQry("select code_d,date from daryaft1  as a  where    a.code_d>0 and  a.salmali=" & Val(set_data.id_salmali) & "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then

                    id_Daryaft = Val(dt.Rows(0)(0).ToString)

                    ' date_s starts as today's date, is replaced here by the receipt date, and is
                    ' replaced again by the latest sanad date if one exists, so the last available
                    ' source wins.
                    date_s = dt.Rows(0)(1).ToString.Trim
                End If

                ' Only documents with a positive group code and positive mab_bas, with noe other
                ' than 1 or 2 (or null), and with empty noe_atf are counted. top(1) with ORDER BY
                ' date_s DESC takes the most recent date.
                dt = objDbfunctions.FunQry("select top(1) date_s from sanad  as a  where    a.salmali=" & Val(set_data.id_salmali) & "   and   a.code_g='" & code_g_daramad & "'  and  a.code_k='" & code_k_daramad & "'  and  a.code_m='" & code_m_daramad & "'  and  a.code_t='" & code_t_daramad & "'  and  a.code_t2='" & code_t2_daramad & "'  and     a.code_goroh='" & code_gv_daramad & "'  and   a.code_zirgoroh='" & code_zv_daramad & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null ) ORDER BY date_s DESC   ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then


                    date_s = dt.Rows(0)(0).ToString.Trim

                End If

                ' SUM without GROUP BY always returns one row. When nothing matches, the value is
                ' DBNull, whose ToString is empty, and Val turns that into 0.
                dt = objDbfunctions.FunQry("select sum(mablag_chek) from daryaft2  as a  where   a.code_d>0 and a.code_d=" & id_Daryaft & "   and     a.salmali=" & Val(set_data.id_salmali) & "  ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then


                    mab1_cont = Val(dt.Rows(0)(0).ToString)

                End If

                dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then
                End If


                dt = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then
                End If

                ' Darsad is passed to the report as "1" unless the partnership percentage read
                ' below is 50.
                Dim Darsad As String = "1"


                Dim rpt_mosharekat As New mosharekatD

                ' Restricts the report to check rows (noe=3) with a positive amount for this
                ' receipt id, fiscal year and code_a.
                rpt_mosharekat.RecordSelectionFormula = " {daryaftmaliprint.noe}=3 and  {daryaftmaliprint.salmali}=" & Val(set_data.id_salmali) & "    and {daryaftmaliprint.mablag_chek}>0 and {daryaftmaliprint.code_d}=" & id_Daryaft & " and {daryaftmaliprint.code_a}='" & set_data.code_a & "'   "

                ' Cell 1 of the selected row supplies the noenoma report parameter.
                Dim noenoma As String = GridEX1.CurrentRow.Cells(1).Value.ToString.Trim

                rpt_mosharekat.SetParameterValue("noenoma", noenoma)

                Dim Mab1_adamcont As Double = 0
                Dim mab2_cont As Double = 0

                dt = objDbfunctions.FunQry("select   sum(mab_bad) from sanad where  salmali=" & Val(set_data.id_salmali) & "    and  code_dy='0'  and   code_goroh='" & code_gv_daramad & "' and code_zirgoroh='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then


                    Mab1_adamcont = Val(dt.Rows(0)(0).ToString)

                End If

                ' Shared filter fragment built from the same seven codes. It starts with "and"
                ' because it is appended after the daryaftmaliprint location conditions.
                Dim s As String = "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' "


                ' mabphish sums non-check rows, and mabChek sums check rows with a nonzero code_d,
                ' both filtered by the location codes from set_data. Because s fixes gv and zv,
                ' the GROUP BY yields at most one row.
                dt = objDbfunctions.FunQry("SELECT SUM(case when a.noe<>3 then mablag_chek else 0 end ) AS mabphish, SUM(case when a.noe=3 and a.code_d<>'0'    then mablag_chek else 0 end) AS mabChek,code_gv_daramad,code_zv_daramad    FROM            daryaftmaliprint As a   where     a.code_a='" & set_data.code_a & "'  and a.code_sh='" & set_data.code_sh & "' and a.code_b='" & set_data.code_b & "' and a.code_da='" & set_data.code_da & "' and a.code_dy='" & set_data.code_dy & "' " & s & " group by code_gv_daramad,code_zv_daramad  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    ' If there are no matching rows, mab2_cont stays 0.
                    mab2_cont = Val(dt.Rows(0)(0).ToString) + Val(dt.Rows(0)(1).ToString)
                End If


                dt = objDbfunctions.FunQry("select sum(mablag_chek) from  daryaftmaliprint where noe=3 and  salmali=" & Val(set_data.id_salmali) & "    and mablag_chek>0 and code_d=" & id_Daryaft & " and code_a='" & set_data.code_a & "'  ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then

                    ' This receipt's own checks are subtracted, so mab2 shows what was paid
                    ' outside it. For example, mabphish 200 plus mabChek 300, less 100 in this
                    ' receipt's checks, gives 400.
                    mab2_cont -= Val(dt.Rows(0)(0).ToString)

                End If

                rpt_mosharekat.SetParameterValue("mab2", mab2_cont)
                Dim meli_maskon As String = ""
                Dim address_saken As String = ""
                Dim name_shahr As String = ""
                Dim codePOsti As String = ""
                Dim tel As String = ""
                Dim Mobile As String = ""


                Dim email As String = ""

                ' Address details come from the first AddressAllShow row keyed by v1 = gv and v2 =
                ' zv. Without a match, all fields stay empty strings.
                dt = objDbfunctions.FunQry(" select ShMeli,name_shahr,Address,CodePOsti,Tel,Mobile,Email     FROM              AddressAllShow where v1='" & code_gv_daramad & "' and  v2='" & code_zv_daramad & "'   ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then

                    meli_maskon = dt.Rows(0)("ShMeli").ToString.Trim
                    name_shahr = dt.Rows(0)("name_shahr").ToString.Trim
                    address_saken = dt.Rows(0)("Address").ToString.Trim
                    codePOsti = dt.Rows(0)("CodePOsti").ToString.Trim
                    tel = dt.Rows(0)("Tel").ToString.Trim
                    Mobile = dt.Rows(0)("Mobile").ToString.Trim
                    email = dt.Rows(0)("Email").ToString.Trim


                End If


                Dim IdGroohGa As String = ""
                Dim GimatGa As Double = 0
                ' GimatKh starts as a fixed 580,000,000 (500,000,000 × 1.16) whatever the query
                ' below returns.
                Dim GimatKh As Double = 500000000 * 1.16

                ' Only links with ertabat=1 for this year and all seven codes are read. The first
                ' joined row supplies the group id, the price and the participation percentage.
                dt = objDbfunctions.FunQry("SELECT        GimatGathe.IdGa, GimatGathe.GimatGA,ertabat_zirgroh_vabaste.DarsadMoharekat  FROM            ertabat_zirgroh_vabaste INNER JOIN    GimatGathe ON ertabat_zirgroh_vabaste.ShomareGroh = GimatGathe.IdGo where  ertabat_zirgroh_vabaste.salmali=" & Val(set_data.id_salmali) & "    and  ertabat_zirgroh_vabaste.code_groh='" & code_gv_daramad & "' and  ertabat_zirgroh_vabaste.code_zirgroh='" & code_zv_daramad & "'  and   ertabat_zirgroh_vabaste.code_g='" & code_g_daramad & "'  and  ertabat_zirgroh_vabaste.code_k='" & code_k_daramad & "'  and  ertabat_zirgroh_vabaste.code_m='" & code_m_daramad & "'  and  ertabat_zirgroh_vabaste.code_t='" & code_t_daramad & "'  and  ertabat_zirgroh_vabaste.code_t2='" & code_t2_daramad & "' and  ertabat_zirgroh_vabaste.ertabat=1     ", ClsFunction.DataType.DataTable)

                If dt.Rows.Count > 0 Then

                    IdGroohGa = dt.Rows(0)("IdGa").ToString.Trim

                    ' Thousands separators are removed before Val because Val stops at the first
                    ' comma; "1,200,000" would otherwise read as 1.
                    GimatGa = Val(Replace(dt.Rows(0)("GimatGA").ToString.Trim, ",", ""))

                    ' A percentage of exactly 50 halves both prices with rounding. For example,
                    ' 1,200,000 becomes 600,000 and GimatKh becomes 290,000,000; Darsad then
                    ' carries the word for half.
                    If Val(dt.Rows(0)(2).ToString) = 50 Then

                        GimatGa = Math.Round(GimatGa / 2)

                        GimatKh = Math.Round(GimatKh / 2)
                        Darsad = "نیم"
                    End If
                End If

                Dim mablagSmt_jarayem As Double = 0

                ' The first tariff form is computed as of today (t1 = date_roze). Column 10 of
                ' each of its dta rows is added to mablagSmt_jarayem. Clearing dta before Mohasebe
                ' limits the sum to the rows added by this call.
                Try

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

                        For i = 0 To Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count - 1
                            mablagSmt_jarayem += Val(Form_Kh_Tarif_Agsatjarayem1.dta.Rows(i)(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    ' Rethrowing hands any error to the outer Catch, so a failed calculation
                    ' aborts the print.
                    Throw
                End Try
                Try
                    Form_Kh_Tarif_Agsatjarayem.t2.Text = TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t2_daramad = code_t2_daramad
                    ' The second tariff form uses date_s instead of today. Its column 10 values
                    ' are added to the same total, so msbj combines both calculations.
                    Form_Kh_Tarif_Agsatjarayem.t1.Text = date_s
                    Form_Kh_Tarif_Agsatjarayem.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem.Mohasebe(code_gv_daramad, code_zv_daramad)

                    If Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count > 0 Then

                        For i = 0 To Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count - 1
                            mablagSmt_jarayem += Val(Form_Kh_Tarif_Agsatjarayem.dta.Rows(i)(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try

                rpt_mosharekat.SetParameterValue("msbj", mablagSmt_jarayem)

                rpt_mosharekat.SetParameterValue("mab1", GimatGa)
                rpt_mosharekat.SetParameterValue("GimatKh", GimatKh)
                rpt_mosharekat.SetParameterValue("Darsad", Darsad)




                rpt_mosharekat.SetParameterValue("ShMeli", meli_maskon)
                rpt_mosharekat.SetParameterValue("name_shahr", name_shahr)
                rpt_mosharekat.SetParameterValue("Address", address_saken)
                rpt_mosharekat.SetParameterValue("CodePOsti", codePOsti)
                rpt_mosharekat.SetParameterValue("Tel", tel)
                rpt_mosharekat.SetParameterValue("Mobile", Mobile)
                ' The Email parameter receives IdGroohGa, not the email read from AddressAllShow.
                rpt_mosharekat.SetParameterValue("Email", IdGroohGa)


                ' ShowDialog blocks until the viewer closes. Afterwards, the source is detached
                ' before Close and Dispose, so the viewer holds no reference to the disposed
                ' report.
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt_mosharekat
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rpt_mosharekat.Close()
                rpt_mosharekat.Dispose()

                ' The counter is incremented only after the viewer has closed without an
                ' exception. It counts per gv/zv pair, matching the condition of the PrintOragM
                ' lookup above.
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & (code_gv_daramad) & "' and code_m='" & (code_zv_daramad) & "'  ", ClsFunction.DataType.DataTable)

            End If

        Catch ex As Exception
            ' With no selection, the CurrentRow reads throw, so that case gets the select-a-row
            ' message instead of the raw exception text.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub
End Class
