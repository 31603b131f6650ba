' Prints a partnership contract report for the grid's current row, but only when
' set_narmafzar.NoeMali is 4. The row's account codes in columns 6 to 12 drive a chain of SQL
' queries through objDbfunctions.funqry. These queries find the receipt number and date, total the
' payments, load address data and the share value, and fill the report's parameters. Two
' instalment forms are run, one with today's date and one with the receipt date, and their column
' 10 totals become the msbj parameter. After the report dialog closes, the print counter on
' zirgroh_vabaste is incremented, and any exception ends in a message box.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports calriro.fensaroTexbox

Imports Bravara.utilities_ino_dehyari
Imports Bravara.utilities_InoDehyari_namayandegi
Imports mivirel.Form_HesabPardakhtani_Rokhdad
Partial Public Class Form_Kh_DaryaftListA
    Inherits System.Windows.Forms.Form

    Private Sub چاپقراردادبدونجریمهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپقراردادبدونجریمهToolStripMenuItem.Click
        Try

            ' This is the only branch, so any other NoeMali value leaves the click with no effect.
            If set_narmafzar.NoeMali = 4 Then
                ' Runs before any query reads PrintOragM, and its returned table is not used.
                objDbfunctions.funqry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                Dim dta1 As New DataTable
                Dim dta2 As New DataTable

                ' Val turns each cell into a number before it is stored as text, so a cell "007"
                ' becomes "7" and an empty cell becomes "0". These strings are pasted into every
                ' later WHERE clause. If no row is selected, CurrentRow is Nothing, and the
                ' failure here is handled by the catch block.
                Dim g As String = Val(GridEX1.CurrentRow.Cells(6).Value.ToString())
                Dim k As String = Val(GridEX1.CurrentRow.Cells(7).Value.ToString())
                Dim m As String = Val(GridEX1.CurrentRow.Cells(8).Value.ToString())
                Dim t As String = Val(GridEX1.CurrentRow.Cells(9).Value.ToString())
                Dim t2 As String = Val(GridEX1.CurrentRow.Cells(10).Value.ToString())
                Dim groh As String = Val(GridEX1.CurrentRow.Cells(11).Value.ToString())
                Dim zirgroh As String = Val(GridEX1.CurrentRow.Cells(12).Value.ToString())
                Dim daryaft_d As Integer = 0
                ' Starts as today's date, then is replaced by the receipt date and after that by
                ' the newest matching voucher date, whenever these exist.
                Dim date_d As String = set_data.date_roze
                Dim mab_d As Double = 0

                ' Finds the receipt header for the seven codes and uses only its first row. When
                ' nothing matches, daryaft_d stays 0, so the later code_d>0 filters match no rows.
                dta1 = objDbfunctions.funqry("select code_d,date from daryaft1  as a  where    a.code_d>0 and  a.salmali=" & Val(id_salmali) & "   and   a.code_g_daramad='" & g & "'  and  a.code_k_daramad='" & k & "'  and  a.code_m_daramad='" & m & "'  and  a.code_t_daramad='" & t & "'  and  a.code_t2_daramad='" & t2 & "'  and     a.code_gv_daramad='" & groh & "'  and   a.code_zv_daramad='" & zirgroh & "' ", ClsFunction.DataType.DataTable)
                If dta1.Rows.Count > 0 Then
                    daryaft_d = Val(dta1.Rows(0).Item(0).ToString())
                    date_d = dta1.Rows(0).Item(1).ToString().Trim()
                End If

                ' The newest voucher date overrides the receipt date because it is read afterwards
                ' and sorted descending. Only vouchers with positive mab_bas, noe other than 1 and
                ' 2 (or null) and an empty or null noe_atf count.
                dta1 = objDbfunctions.funqry("select top(1) date_s from sanad  as a  where    a.salmali=" & Val(id_salmali) & "   and   a.code_g='" & g & "'  and  a.code_k='" & k & "'  and  a.code_m='" & m & "'  and  a.code_t='" & t & "'  and  a.code_t2='" & t2 & "'  and     a.code_goroh='" & groh & "'  and   a.code_zirgoroh='" & zirgroh & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null ) ORDER BY date_s DESC   ", ClsFunction.DataType.DataTable)
                If dta1.Rows.Count > 0 Then
                    date_d = dta1.Rows(0).Item(0).ToString().Trim()
                End If

                ' SUM returns one row even with no matches; its null value reads as an empty
                ' string, and Val turns that into 0.
                dta1 = objDbfunctions.funqry("select sum(mablag_chek) from daryaft2  as a  where   a.code_d>0 and a.code_d=" & daryaft_d & "   and     a.salmali=" & Val(id_salmali) & "  ", ClsFunction.DataType.DataTable)
                If dta1.Rows.Count > 0 Then

                    mab_d = Val(dta1.Rows(0).Item(0).ToString())
                End If

                dta1 = objDbfunctions.funqry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and  code_groh='" & groh & "' and code_m='" & zirgroh & "'  ", ClsFunction.DataType.DataTable)

                dta1 = objDbfunctions.funqry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & groh & "' and code_m='" & zirgroh & "'  ", ClsFunction.DataType.DataTable)

                Dim rep1 As New mosharekatD()

                Dim darsad As String = "1"

                ' Limits the report to cheque rows (noe 3) with a positive amount for this
                ' receipt, in the current fiscal year and the current code_a.
                rep1.RecordSelectionFormula = " {daryaftmaliprint.noe}=3 and  {daryaftmaliprint.salmali}=" & Val(id_salmali) & "    and {daryaftmaliprint.mablag_chek}>0 and {daryaftmaliprint.code_d}=" & daryaft_d & " and {daryaftmaliprint.code_a}='" & set_data.code_a & "'   "

                ' Column 1 of the current row is passed to the report unchanged as noenoma.
                Dim noenoma As String = GridEX1.CurrentRow.Cells(1).Value.ToString.Trim

                rep1.SetParameterValue("noenoma", noenoma)

                Dim mab1 As Double = 0
                Dim mab2 As Double = 0

                dta1 = objDbfunctions.funqry("select   sum(mab_bad) from sanad where  salmali=" & Val(id_salmali) & "    and  code_dy='0'  and   code_goroh='" & groh & "' and code_zirgoroh='" & zirgroh & "'  ", ClsFunction.DataType.DataTable)
                If dta1.Rows.Count > 0 Then

                    mab1 = Val(dta1.Rows(0).Item(0).ToString())

                End If

                Dim sh As String = ""
                ' sh repeats the seven-code filter of the receipt query so it can be appended to
                ' the grouped query below.
                sh = "   and   a.code_g_daramad='" & g & "'  and  a.code_k_daramad='" & k & "'  and  a.code_m_daramad='" & m & "'  and  a.code_t_daramad='" & t & "'  and  a.code_t2_daramad='" & t2 & "'  and     a.code_gv_daramad='" & groh & "'  and   a.code_zv_daramad='" & zirgroh & "' "

                ' Both grouping columns are fixed by equality in sh, so there is at most one
                ' group. Row 0 therefore holds all the totals: non-cheque amounts in mabphish, and
                ' cheque amounts whose code_d is not '0' in mabChek.
                dta1 = objDbfunctions.funqry("SELECT SUM(case when a.noe<>3 then mablag_chek else 0 end ) AS mabphish, SUM(case when a.noe=3 and a.code_d<>'0'    then mablag_chek else 0 end) AS mabChek,code_gv_daramad,code_zv_daramad    FROM            daryaftmaliprint As a   where     a.code_a='" & set_data.code_a & "'  and a.code_sh='" & set_data.code_sh & "' and a.code_b='" & set_data.code_b & "' and a.code_da='" & set_data.code_da & "' and a.code_dy='" & set_data.code_dy & "' " & sh & " group by code_gv_daramad,code_zv_daramad  ", ClsFunction.DataType.DataTable)
                If dta1.Rows.Count > 0 Then

                    ' Example: mabphish 1000 and mabChek 500 give 1500. If this receipt's cheques
                    ' total 200, the subtraction below leaves mab2 at 1300.
                    mab2 = Val(dta1.Rows(0).Item(0).ToString()) + Val(dta1.Rows(0).Item(1).ToString())
                End If


                ' Removes this receipt's own cheques from mab2, using the same conditions as the
                ' report's selection formula.
                dta1 = objDbfunctions.funqry("select sum(mablag_chek) from  daryaftmaliprint where noe=3 and  salmali=" & Val(id_salmali) & "    and mablag_chek>0 and code_d=" & daryaft_d & " and code_a='" & set_data.code_a & "'  ", ClsFunction.DataType.DataTable)
                If dta1.Rows.Count > 0 Then

                    mab2 -= Val(dta1.Rows(0).Item(0).ToString())
                End If

                rep1.SetParameterValue("mab2", mab2)
                Dim ShMeli_M As String = ""
                Dim Address_M As String = ""
                Dim name_shahr_M As String = ""
                Dim code_post_M As String = ""
                Dim tell_M As String = ""
                Dim Mobile_M As String = ""
                Dim email_M As String = ""

                ' Only the first AddressAllShow match is used; when none matches, every address
                ' parameter stays an empty string.
                dta2 = objDbfunctions.funqry(" select ShMeli,name_shahr,Address,CodePOsti,Tel,Mobile,Email     FROM              AddressAllShow where v1='" & groh & "' and  v2='" & zirgroh & "'   ", ClsFunction.DataType.DataTable)
                If dta2.Rows.Count > 0 Then

                    ShMeli_M = dta2.Rows(0).Item("ShMeli").ToString().Trim()
                    name_shahr_M = dta2.Rows(0).Item("name_shahr").ToString().Trim
                    Address_M = dta2.Rows(0).Item("Address").ToString().Trim
                    code_post_M = dta2.Rows(0).Item("CodePOsti").ToString().Trim
                    tell_M = dta2.Rows(0).Item("Tel").ToString().Trim
                    Mobile_M = dta2.Rows(0).Item("Mobile").ToString().Trim
                    email_M = dta2.Rows(0).Item("Email").ToString().Trim
                End If

                Dim email As String = ""
                Dim gimat_gh As Double = 0
                ' Default value used unless the share is exactly 50, in which case it is halved to
                ' 290000000.
                Dim gimat_Kh As Double = 580000000


                ' Joins the link row (ertabat=1) for all seven codes with GimatGathe to get IdGa,
                ' GimatGA and the share percentage in column 2. Only the first row is read.
                dta2 = objDbfunctions.funqry("SELECT        GimatGathe.IdGa, GimatGathe.GimatGA,ertabat_zirgroh_vabaste.DarsadMoharekat  FROM            ertabat_zirgroh_vabaste INNER JOIN    GimatGathe ON ertabat_zirgroh_vabaste.ShomareGroh = GimatGathe.IdGo where  ertabat_zirgroh_vabaste.salmali=" & Val(id_salmali) & "    and  ertabat_zirgroh_vabaste.code_groh='" & groh & "' and  ertabat_zirgroh_vabaste.code_zirgroh='" & zirgroh & "'  and   ertabat_zirgroh_vabaste.code_g='" & g & "'  and  ertabat_zirgroh_vabaste.code_k='" & k & "'  and  ertabat_zirgroh_vabaste.code_m='" & m & "'  and  ertabat_zirgroh_vabaste.code_t='" & t & "'  and  ertabat_zirgroh_vabaste.code_t2='" & t2 & "' and  ertabat_zirgroh_vabaste.ertabat=1     ", ClsFunction.DataType.DataTable)

                If dta2.Rows.Count > 0 Then

                    ' IdGa is kept in email, and this value, not email_M, is what the Email
                    ' parameter receives.
                    email = dta2.Rows(0).Item("IdGa").ToString().Trim()
                    ' An empty GimatGA reads as 0; thousands separators are removed first.
                    gimat_gh = Val(Replace(dta2.Rows(0).Item("GimatGA").ToString().Trim, ",", ""))
                    ' Only an exact 50 halves both values. Math.Round rounds midpoints to even, so
                    ' a GimatGA of 1,000,001 becomes 500000, and darsad changes from "1" to the
                    ' half text.
                    If Val(dta2.Rows(0).Item(2).ToString()) = 50 Then
                        gimat_gh = Math.Round(gimat_gh / 2)
                        gimat_Kh = Math.Round(gimat_Kh / 2)
                        darsad = "نیم"
                    End If
                End If
                ' msbj adds column 10 of two instalment schedules. The first is worked out as of
                ' today and the second as of date_d. If either calculation fails, the error ends
                ' the print.
                Dim msbj As Double = 0
                Try
                    ' Both instalment forms get the same search text and codes and differ only in
                    ' the date placed in t1. Clearing dta before Mohasebe keeps rows from an
                    ' earlier run out of the total.
                    Form_Kh_Tarif_Agsatjarayem1.t2.Text = TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem1.code_g_daramad = g
                    Form_Kh_Tarif_Agsatjarayem1.code_k_daramad = k
                    Form_Kh_Tarif_Agsatjarayem1.code_m_daramad = m
                    Form_Kh_Tarif_Agsatjarayem1.code_t_daramad = t
                    Form_Kh_Tarif_Agsatjarayem1.code_t2_daramad = t2
                    Form_Kh_Tarif_Agsatjarayem1.t1.Text = set_data.date_roze
                    Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Clear()
                    ' CInt does not fail here on an empty cell, because groh and zirgroh already
                    ' went through Val.
                    Form_Kh_Tarif_Agsatjarayem1.Mohasebe(CInt(groh), CInt(zirgroh))
                    If Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count > 0 Then

                        For i As Integer = 0 To Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count - 1
                            ' Each row's column 10 is added, and a non-numeric cell contributes 0
                            ' through Val.
                            msbj += Val(Form_Kh_Tarif_Agsatjarayem1.dta.Rows(i).Item(10).ToString())
                        Next

                    End If
                Catch ex As Exception
                    Throw
                End Try
                Try
                    Form_Kh_Tarif_Agsatjarayem.t2.Text = TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem.code_g_daramad = g
                    Form_Kh_Tarif_Agsatjarayem.code_k_daramad = k
                    Form_Kh_Tarif_Agsatjarayem.code_m_daramad = m
                    Form_Kh_Tarif_Agsatjarayem.code_t_daramad = t
                    Form_Kh_Tarif_Agsatjarayem.code_t2_daramad = t2
                    ' The second schedule is computed as of date_d, which may be the voucher date
                    ' found earlier rather than the receipt date.
                    Form_Kh_Tarif_Agsatjarayem.t1.Text = date_d
                    Form_Kh_Tarif_Agsatjarayem.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem.Mohasebe(CInt(groh), CInt(zirgroh))
                    If Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count > 0 Then

                        For i As Integer = 0 To Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count - 1
                            msbj += Val(Form_Kh_Tarif_Agsatjarayem.dta.Rows(i).Item(10).ToString())
                        Next

                    End If
                Catch ex As Exception
                    Throw
                End Try
                rep1.SetParameterValue("msbj", msbj)

                ' The mab1 parameter receives gimat_gh, the possibly halved GimatGA, and GimatKh
                ' receives gimat_Kh.
                rep1.SetParameterValue("mab1", gimat_gh)
                rep1.SetParameterValue("GimatKh", gimat_Kh)
                rep1.SetParameterValue("ShMeli", ShMeli_M)
                rep1.SetParameterValue("name_shahr", name_shahr_M)
                rep1.SetParameterValue("Address", Address_M)
                rep1.SetParameterValue("CodePOsti", code_post_M)
                rep1.SetParameterValue("Tel", tell_M)
                rep1.SetParameterValue("Mobile", Mobile_M)
                rep1.SetParameterValue("Email", email)
                rep1.SetParameterValue("Darsad", darsad)

                ' ShowDialog blocks until the viewer closes. The source is then detached so the
                ' shared form holds no reference, and the report is closed and disposed.
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep1
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rep1.Close()
                rep1.Dispose()
                ' The counter grows only after a print that raised no exception, and the update is
                ' keyed on code_groh and code_m alone.
                objDbfunctions.funqry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & groh & "' and code_m='" & zirgroh & "'  ", ClsFunction.DataType.DataTable)
                Return

            End If

        Catch ex As Exception
            ' Checking CurrentRow tells a missing selection apart from other errors, since reading
            ' cell 6 is the first thing that fails when no row is selected.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End Try
    End Sub

End Class
