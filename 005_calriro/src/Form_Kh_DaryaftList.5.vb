' Two printing paths for the income record selected in GridEX1, both keyed on the seven codes read
' from cells 6 to 12 of the current row. The menu handler finds the first matching daryaft1
' receipt and passes its code_d, with print type 3, to Form_Kh_Daryaft2PrintSotodeh before showing
' that form modally. printsotodeh2 acts only when set_narmafzar.NoeMali is 4. It repeats the same
' receipt lookup, gathers dates, totals, contact and valuation data from several tables and the
' two instalment calculator forms, and passes them as parameters to the mosharekatD2 report. It
' reads ShDaftar, DateDaftar and NameDaftar from the text boxes of Form_Kh_Daryaft2PrintSotodeh,
' so those must be filled before it runs, and after the viewer closes it increments PrintOragM for
' the group and subgroup. Both methods handle errors the same way: a missing current row gets a
' select-a-row message, and any other error shows the exception text.
Imports calriro.modPublic
Imports calriro.ClsFunction
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports Janus.Data
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.TypeCode
Imports Janus.Windows.CommandBars
Imports Janus.Windows.UI.Tab
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Tab.UITabPageCollection
Imports Janus.Windows.UI
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.GridEX.GridEXExporter
Imports Microsoft.VisualBasic

Partial Public Class Form_Kh_DaryaftList
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens Form_Kh_Daryaft2PrintSotodeh for the selected row with print type 3 and the first
    ''' matching receipt code, or 0 when no receipt matches.
    ''' </summary>
    Private Sub چاپقراردادباجریمهفرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپقراردادباجریمهفرمت2ToolStripMenuItem.Click
        Try
            Dim code_g, code_k, code_m, code_t, code_t2, code_gv, code_zv As String

            ' Val turns each cell into a number before it is stored as a string, so a blank or
            ' non-numeric cell yields "0" and leading zeros drop, e.g. "012" becomes "12". The
            ' queries then compare these strings with the stored codes.
            code_g = Val(GridEX1.CurrentRow.Cells(6).Value.ToString)
            code_k = Val(GridEX1.CurrentRow.Cells(7).Value.ToString)
            code_m = Val(GridEX1.CurrentRow.Cells(8).Value.ToString)
            code_t = Val(GridEX1.CurrentRow.Cells(9).Value.ToString)
            code_t2 = Val(GridEX1.CurrentRow.Cells(10).Value.ToString)
            code_gv = Val(GridEX1.CurrentRow.Cells(11).Value.ToString)
            code_zv = Val(GridEX1.CurrentRow.Cells(12).Value.ToString)

            Dim dte As New DataTable
            ' The receipt is matched on the fiscal year and all seven codes. Only the first
            ' returned row is used and there is no ORDER BY, so when several rows match, the
            ' database decides which one comes first.
            dte = objDbfunctions.FunQry("select code_d,date from daryaft1  as a  where    a.code_d>0 and  a.salmali=" & Val(set_data.id_salmali) & _
                                        "   and   a.code_g_daramad='" & code_g & "'  and  a.code_k_daramad='" & code_k & "'  and  a.code_m_daramad='" & code_m & "'  and  a.code_t_daramad='" & code_t & "'  and  a.code_t2_daramad='" & code_t2 & "'  and     a.code_gv_daramad='" & code_gv & "'  and   a.code_zv_daramad='" & code_zv & "' ", DataType.DataTable)

            ' Reset first so that a code left from an earlier selection is not reused when nothing
            ' matches.
            Form_Kh_Daryaft2PrintSotodeh.code_d = 0
            If dte.Rows.Count > 0 Then
                Form_Kh_Daryaft2PrintSotodeh.code_d = Val(dte.Rows(0).Item(0).ToString)
            End If

            Form_Kh_Daryaft2PrintSotodeh.Noeprintsotodeh2 = 3
            Form_Kh_Daryaft2PrintSotodeh.ShowDialog()

        Catch ex As Exception
            ' Reading CurrentRow.Cells throws when no row is selected, so this branch separates
            ' that case from other errors.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Collects every value the mosharekatD2 report needs for the selected row, shows the report,
    ''' then increments PrintOragM. Nothing runs unless NoeMali is 4.
    ''' </summary>
    Sub printsotodeh2()
        Try
            If set_narmafzar.NoeMali = 4 Then
                Dim code_g, code_k, code_m, code_t, code_t2, code_gv, code_zv As String
                ' Adds the PrintOragM counter column that the later select and update statements
                ' rely on.
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", DataType.DataTable)

                Dim dte As New DataTable
                Dim dt3 As New DataTable


                code_g = Val(GridEX1.CurrentRow.Cells(6).Value.ToString)
                code_k = Val(GridEX1.CurrentRow.Cells(7).Value.ToString)
                code_m = Val(GridEX1.CurrentRow.Cells(8).Value.ToString)
                code_t = Val(GridEX1.CurrentRow.Cells(9).Value.ToString)
                code_t2 = Val(GridEX1.CurrentRow.Cells(10).Value.ToString)
                code_gv = Val(GridEX1.CurrentRow.Cells(11).Value.ToString)
                code_zv = Val(GridEX1.CurrentRow.Cells(12).Value.ToString)
                Dim ch_k_d As Integer
                Dim noechk As String
                Dim mabayanatasanad As Double
                ch_k_d = 0
                ' Datesotodeh starts as the current working date. It is overwritten first by the
                ' receipt's date and then by the latest matching sanad date, so the last one found
                ' wins.
                Dim Datesotodeh As String = set_data.date_roze
                mabayanatasanad = 0
                dte = objDbfunctions.FunQry("select code_d,date from daryaft1  as a  where    a.code_d>0 and  a.salmali=" & Val(set_data.id_salmali) & _
                            "   and   a.code_g_daramad='" & code_g & "'  and  a.code_k_daramad='" & code_k & "'  and  a.code_m_daramad='" & code_m & "'  and  a.code_t_daramad='" & code_t & "'  and  a.code_t2_daramad='" & code_t2 & "'  and     a.code_gv_daramad='" & code_gv & "'  and   a.code_zv_daramad='" & code_zv & "' ", DataType.DataTable)
                If dte.Rows.Count > 0 Then
                    ch_k_d = Val(dte.Rows(0).Item(0).ToString)
                    Datesotodeh = dte.Rows(0).Item(1).ToString.Trim
                End If
                ' Takes the most recent date_s among sanad rows for these codes that have a
                ' positive mab_bas, a nonzero group, a noe other than 1 or 2 (or null) and no
                ' noe_atf value.
                dte = objDbfunctions.FunQry("select top(1) date_s from sanad  as a  where    a.salmali=" & Val(set_data.id_salmali) & _
                            "   and   a.code_g='" & code_g & "'  and  a.code_k='" & code_k & "'  and  a.code_m='" & code_m & "'  and  a.code_t='" & code_t & "'  and  a.code_t2='" & code_t2 & "'  and     a.code_goroh='" & code_gv & "'  and   a.code_zirgoroh='" & code_zv & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null ) ORDER BY date_s DESC   ", DataType.DataTable)
                If dte.Rows.Count > 0 Then
                    Datesotodeh = dte.Rows(0).Item(0).ToString.Trim
                End If

                dte = objDbfunctions.FunQry("select sum(mablag_chek) from daryaft2  as a  where   a.code_d>0 and a.code_d=" & ch_k_d & "   and     a.salmali=" & Val(set_data.id_salmali) & "  ", DataType.DataTable)
                If dte.Rows.Count > 0 Then
                    mabayanatasanad = Val(dte.Rows(0).Item(0).ToString)
                End If


                dte = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and  code_groh='" & code_gv & "' and code_m='" & code_zv & "'  ", DataType.DataTable)
                If dte.Rows.Count > 0 Then
                End If
                dte = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & code_gv & "' and code_m='" & code_zv & "'  ", DataType.DataTable)
                If dte.Rows.Count > 0 Then
                End If
                ' Default share label, replaced further down when the partnership percentage is
                ' 50.
                noechk = "1"
                Dim frp2 As New mosharekatD2

                ' Limits the report to cheque rows (noe 3) with a positive amount for this receipt
                ' and the current code_a. When no receipt was found, ch_k_d is 0 and the filter
                ' asks for code_d 0.
                frp2.RecordSelectionFormula = " {daryaftmaliprint.noe}=3 and  {daryaftmaliprint.salmali}=" & Val(set_data.id_salmali) & " " & _
                "   and {daryaftmaliprint.mablag_chek}>0 and {daryaftmaliprint.code_d}=" & ch_k_d & " and {daryaftmaliprint.code_a}='" & set_data.code_a & "'   "

                Dim noeno As String = GridEX1.CurrentRow.Cells(1).Value.ToString.Trim
                frp2.SetParameterValue("noenoma", noeno)

                ' count becomes the number of zirgroh_vabasteashgas rows for this group and
                ' subgroup followed by " _ ", e.g. three rows give "3 _ ".
                dte = objDbfunctions.FunQry("select * from zirgroh_vabasteashgas where  code_m=" & code_zv & " and  code_groh=" & code_gv & " and salmali=" & Trim(set_data.id_salmali.ToString) & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by R ", DataType.DataTable)
                frp2.SetParameterValue("count", dte.Rows.Count.ToString + " _ ")


                Dim mabad1, mabbas1 As Double
                mabad1 = 0
                mabbas1 = 0
                dte = objDbfunctions.FunQry("select   sum(mab_bad) from sanad where  salmali=" & Val(set_data.id_salmali) & _
                                            "    and  code_dy='0'  and   code_goroh='" & code_gv & "' and code_zirgoroh='" & code_zv & "'  ", DataType.DataTable)
                If dte.Rows.Count > 0 Then
                    mabad1 = Val(dte.Rows(0).Item(0).ToString)
                End If


                ' The same seven-code filter as above, reused against daryaftmaliprint.
                Dim wherq As String = "   and   a.code_g_daramad='" & code_g & "'  and  a.code_k_daramad='" & code_k & "'  and  a.code_m_daramad='" & code_m & "'  and  a.code_t_daramad='" & code_t & "'  and  a.code_t2_daramad='" & code_t2 & "'  and     a.code_gv_daramad='" & code_gv & "'  and   a.code_zv_daramad='" & code_zv & "' "

                ' The where clause already fixes the group and subgroup, so grouping returns at
                ' most one row. mabbas1 adds its non-cheque total to its total of cheques with a
                ' nonzero code_d.
                dte = objDbfunctions.FunQry("SELECT SUM(case when a.noe<>3 then mablag_chek else 0 end ) AS mabphish, SUM(case when a.noe=3 and a.code_d<>'0'  then mablag_chek else 0 end) AS mabChek,code_gv_daramad,code_zv_daramad    FROM            daryaftmaliprint As a   where     a.code_a='" & set_data.code_a & "'  and a.code_sh='" & set_data.code_sh & "' and a.code_b='" & set_data.code_b & "' and a.code_da='" & set_data.code_da & "' and a.code_dy='" & set_data.code_dy & "' " & wherq & " group by code_gv_daramad,code_zv_daramad  ", DataType.DataTable)
                If dte.Rows.Count > 0 Then
                    mabbas1 = Val(dte.Rows(0).Item(0).ToString) + Val(dte.Rows(0).Item(1).ToString)
                End If

                ' Subtracts the cheques this report lists itself, so mab2 is what was received
                ' outside them. For example, 200 non-cheque plus 500 cheque minus 300 for this
                ' receipt gives 400.
                dte = objDbfunctions.FunQry("select sum(mablag_chek) from  daryaftmaliprint where noe=3 and  salmali=" & Val(set_data.id_salmali) & _
                            "    and mablag_chek>0 and code_d=" & ch_k_d & " and code_a='" & set_data.code_a & "'  ", DataType.DataTable)
                If dte.Rows.Count > 0 Then
                    mabbas1 = mabbas1 - Val(dte.Rows(0).Item(0).ToString)
                End If

                frp2.SetParameterValue("mab2", mabbas1)

                Dim ShMeli, Address, name_shahr, CodePOsti, Tel1, Mobile, Email As String


                ShMeli = ""
                Address = ""
                name_shahr = ""
                CodePOsti = ""
                Tel1 = ""
                Mobile = ""
                Email = ""
                ' The contact fields stay empty strings when no address row matches, so the report
                ' parameters are still set.
                dt3 = objDbfunctions.FunQry(" select ShMeli,name_shahr,Address,CodePOsti,Tel,Mobile,Email     FROM              AddressAllShow where v1='" & code_gv & "' and  v2='" & code_zv & "'   ", DataType.DataTable)
                If dt3.Rows.Count > 0 Then


                    ShMeli = dt3.Rows(0).Item("ShMeli").ToString.Trim
                    name_shahr = dt3.Rows(0).Item("name_shahr").ToString.Trim
                    Address = dt3.Rows(0).Item("Address").ToString.Trim
                    CodePOsti = dt3.Rows(0).Item("CodePOsti").ToString.Trim
                    Tel1 = dt3.Rows(0).Item("Tel").ToString.Trim
                    Mobile = dt3.Rows(0).Item("Mobile").ToString.Trim
                    Email = dt3.Rows(0).Item("Email").ToString.Trim
                End If

                Dim IdGa As String = ""
                Dim gimatGa As Double
                gimatGa = 0
                ' Evaluates to 580,000,000 before any halving.
                Dim gimatkh As Double = 500000000 * 1.16
                dt3 = objDbfunctions.FunQry("SELECT        GimatGathe.IdGa, GimatGathe.GimatGA,ertabat_zirgroh_vabaste.DarsadMoharekat  FROM            ertabat_zirgroh_vabaste INNER JOIN    GimatGathe ON ertabat_zirgroh_vabaste.ShomareGroh = GimatGathe.IdGo where  ertabat_zirgroh_vabaste.salmali=" & Val(set_data.id_salmali) & _
                            "    and  ertabat_zirgroh_vabaste.code_groh='" & code_gv & "' and  ertabat_zirgroh_vabaste.code_zirgroh='" & code_zv & "'  and   ertabat_zirgroh_vabaste.code_g='" & code_g & "'  and  ertabat_zirgroh_vabaste.code_k='" & code_k & "'  and  ertabat_zirgroh_vabaste.code_m='" & code_m & "'  and  ertabat_zirgroh_vabaste.code_t='" & code_t & "'  and  ertabat_zirgroh_vabaste.code_t2='" & code_t2 & "' and  ertabat_zirgroh_vabaste.ertabat=1     ", DataType.DataTable)
                If dt3.Rows.Count > 0 Then
                    IdGa = dt3.Rows(0).Item("IdGa").ToString.Trim
                    ' Commas are stripped first because Val stops at the first character it cannot
                    ' read, so "1,250,000" would otherwise give 1.
                    gimatGa = Val(Replace(dt3.Rows(0).Item("GimatGA").ToString.Trim, ",", ""))
                    ' A DarsadMoharekat of 50 halves and rounds both the valuation and gimatkh
                    ' (gimatkh drops to 290,000,000) and switches the share label to the half
                    ' wording.
                    If Val(dt3.Rows(0).Item(2).ToString) = 50 Then
                        gimatGa = Math.Round(gimatGa / 2)
                        gimatkh = Math.Round(gimatkh / 2)
                        noechk = "نیم"
                    End If
                End If
                ' msbj adds up column 10 from both calculator forms. Each runs in its own Try, and
                ' if one fails the exception is passed on, so no contract is shown.
                Dim msbj As Double
                msbj = 0
                Try
                    ' The first calculator runs with t1 set to the current working date, while the
                    ' second one below uses Datesotodeh.
                    Form_Kh_Tarif_Agsatjarayem1.t2.Text = TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem1.code_g_daramad = code_g
                    Form_Kh_Tarif_Agsatjarayem1.code_k_daramad = code_k
                    Form_Kh_Tarif_Agsatjarayem1.code_m_daramad = code_m
                    Form_Kh_Tarif_Agsatjarayem1.code_t_daramad = code_t
                    Form_Kh_Tarif_Agsatjarayem1.code_t2_daramad = code_t2
                    Form_Kh_Tarif_Agsatjarayem1.t1.Text = set_data.date_roze
                    ' Clearing dta before Mohasebe keeps rows from an earlier run out of the sum.
                    Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Clear()
                    Dim i As Integer
                    Form_Kh_Tarif_Agsatjarayem1.Mohasebe(code_gv, code_zv)


                    If Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count - 1

                            ' Val reads a blank or non-numeric cell as 0, so such rows add
                            ' nothing.
                            msbj = msbj + Val(Form_Kh_Tarif_Agsatjarayem1.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try

                Try
                    ' The same inputs as the first calculator, except that t1 is set from
                    ' Datesotodeh.
                    Form_Kh_Tarif_Agsatjarayem.t2.Text = TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem.code_g_daramad = code_g
                    Form_Kh_Tarif_Agsatjarayem.code_k_daramad = code_k
                    Form_Kh_Tarif_Agsatjarayem.code_m_daramad = code_m
                    Form_Kh_Tarif_Agsatjarayem.code_t_daramad = code_t
                    Form_Kh_Tarif_Agsatjarayem.code_t2_daramad = code_t2
                    Form_Kh_Tarif_Agsatjarayem.t1.Text = Datesotodeh
                    Form_Kh_Tarif_Agsatjarayem.dta.Rows.Clear()
                    Dim i As Integer
                    Form_Kh_Tarif_Agsatjarayem.Mohasebe(code_gv, code_zv)


                    If Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count - 1

                            msbj = msbj + Val(Form_Kh_Tarif_Agsatjarayem.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try

                frp2.SetParameterValue("ShDaftar", Form_Kh_Daryaft2PrintSotodeh.t1.Text.Trim)
                ' Reorders t2 from year/month/day to day/month/year with Mid, taking characters
                ' 9-10, 6-7 and 1-4. This assumes a ten-character yyyy/mm/dd text, so "aaaa/bb/cc"
                ' becomes "cc/bb/aaaa".
                frp2.SetParameterValue("DateDaftar", Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 9, 2) & "/" & Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 6, 2) & "/" & Mid(Form_Kh_Daryaft2PrintSotodeh.t2.Text.Trim, 1, 4))

                frp2.SetParameterValue("NameDaftar", Form_Kh_Daryaft2PrintSotodeh.t15.Text.Trim)
                frp2.SetParameterValue("Darsad", noechk)
                frp2.SetParameterValue("msbj", msbj)
                frp2.SetParameterValue("mab1", gimatGa)
                frp2.SetParameterValue("GimatKh", gimatkh)

                frp2.SetParameterValue("ShMeli", ShMeli)
                frp2.SetParameterValue("name_shahr", name_shahr)
                frp2.SetParameterValue("Address", Address)
                frp2.SetParameterValue("CodePOsti", CodePOsti)
                frp2.SetParameterValue("Tel", Tel1)
                frp2.SetParameterValue("Mobile", Mobile)
                frp2.SetParameterValue("Email", IdGa)


                ' ShowDialog blocks until the viewer closes. The report source is detached before
                ' the report is closed and disposed.
                Form_gozaresh.CrystalReportViewer1.ReportSource = frp2
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                frp2.Close()
                frp2.Dispose()
                ' The counter rises only after the report has been shown. Any earlier exception
                ' jumps to the Catch and leaves the counter unchanged.
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & code_gv & "' and code_m='" & code_zv & "'  ", DataType.DataTable)
            End If

        Catch ex As Exception
            ' The same split as in the menu handler: no selected row versus any other failure,
            ' including those rethrown by the calculator blocks.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub

End Class
