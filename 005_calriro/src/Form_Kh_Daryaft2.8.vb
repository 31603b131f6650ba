' Builds and shows a report for the current group and subgroup codes, then counts the print. The
' click handler runs several queries through objDbfunctions.FunQry, with form values joined into
' the SQL text, and reads amounts, address fields and a price row. It also has two tariff forms
' compute rows whose column 10 is summed. All of these become parameters of a mosharekatD report,
' which is shown modally in Form_gozaresh. The PrintOragM counter is raised only after the dialog
' closes, so a failure in an earlier step leaves the counter unchanged.
Option Compare Text
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when NoeMali is 4. The outer Try shows any error, and a failing step ends the
    ''' handler without showing or counting the print.
    ''' </summary>
    Private Sub چاپقراردادبدونجریمهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپقراردادبدونجریمهToolStripMenuItem.Click
        Try
            If set_narmafzar.NoeMali = 4 Then
                ' Adds the PrintOragM counter column, defaulting to 0, which the later select and
                ' the final update rely on; this runs on every click, before any read.
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

                Dim ds1, ds2 As New DataTable

                ds1 = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)

                ds1 = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)

                Dim rpt As New mosharekatD

                ' Keeps only rows with noe 3 and a positive mablag_chek, whose salmali matches
                ' set_data.id_salmali and whose code_d equals the numeric value of t1; Val turns a
                ' blank or non-numeric t1 into 0.
                rpt.RecordSelectionFormula = " {daryaftmaliprint.noe}=3 and  {daryaftmaliprint.salmali}=" & Val(set_data.id_salmali) & " " & _
                    "   and {daryaftmaliprint.mablag_chek}>0 and {daryaftmaliprint.code_d}=" & Val(t1.Text) & " and {daryaftmaliprint.code_a}='" & set_data.code_a & "'   "

                ' t12 takes precedence, and t10 is used only when t12 is blank after trimming.
                Dim noeNoma As String = t12.Text.Trim
                If noeNoma = "" Then
                    noeNoma = t10.Text.Trim
                End If
                rpt.SetParameterValue("noenoma", noeNoma)


                Dim mab1 As Double = 0
                Dim mab2 As Double = 0

                ' Sums mab_bad in sanad for this year, group and subgroup, where code_dy is '0'.
                ds1 = objDbfunctions.FunQry("select   sum(mab_bad) from sanad where  salmali=" & Val(set_data.id_salmali) & "    and  code_dy='0'  and   code_goroh='" & code_gv_daramad & "' and code_zirgoroh='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)
                If ds1.Rows.Count > 0 Then
                    ' A SUM over no rows still returns one row holding NULL, which ToString turns
                    ' into an empty string and Val turns into 0.
                    mab1 = Val(ds1.Rows(0)(0).ToString)
                End If

                Dim WhereForoosh As String = "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' "

                ' For each group and subgroup pair, mabphish totals the amounts whose noe is not
                ' 3, and mabChek totals the noe 3 amounts whose code_d is not '0'; WhereForoosh
                ' already limits the result to the current pair, and only the first row is read.
                ds1 = objDbfunctions.FunQry("SELECT SUM(case when a.noe<>3   then mablag_chek else 0 end ) AS mabphish, SUM(case when a.noe=3 and code_d<>'0'    then mablag_chek else 0 end) AS mabChek,code_gv_daramad,code_zv_daramad    FROM            daryaftmaliprint As a   where     a.code_a='" & set_data.code_a & "'  and a.code_sh='" & set_data.code_sh & "' and a.code_b='" & set_data.code_b & "' and a.code_da='" & set_data.code_da & "' and a.code_dy='" & set_data.code_dy & "' " & WhereForoosh & " group by code_gv_daramad,code_zv_daramad  ", ClsFunction.DataType.DataTable)
                If ds1.Rows.Count > 0 Then

                    ' For example, a mabphish of 1000000 and a mabChek of 400000 give a mab2 of
                    ' 1400000.
                    mab2 = Val(ds1.Rows(0)(0).ToString) + Val(ds1.Rows(0)(1).ToString)
                End If


                ' Subtracts the same noe 3 set that the report filter selects for the code_d in
                ' t1; with 1400000 above and 300000 here, mab2 becomes 1100000.
                ds1 = objDbfunctions.FunQry("select sum(mablag_chek) from  daryaftmaliprint where noe=3 and  salmali=" & Val(set_data.id_salmali) & "    and mablag_chek>0 and code_d=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  ", ClsFunction.DataType.DataTable)
                If ds1.Rows.Count > 0 Then
                    mab2 -= Val(ds1.Rows(0)(0).ToString)
                End If
                rpt.SetParameterValue("mab2", mab2)

                Dim ShMeli As String = ""
                Dim name_shahr As String = ""
                Dim Address As String = ""
                Dim CodePOsti As String = ""
                Dim Tel As String = ""
                Dim Mobile As String = ""
                Dim Email As String = ""

                ' Only the first matching address row is used; when there is no row, every field
                ' stays an empty string.
                ds2 = objDbfunctions.FunQry(" select ShMeli,name_shahr,Address,CodePOsti,Tel,Mobile,Email     FROM              AddressAllShow where v1='" & code_gv_daramad & "' and  v2='" & code_zv_daramad & "'   ", ClsFunction.DataType.DataTable)
                If ds2.Rows.Count > 0 Then
                    ShMeli = ds2.Rows(0).Item("ShMeli").ToString.Trim
                    name_shahr = ds2.Rows(0).Item("name_shahr").ToString.Trim
                    Address = ds2.Rows(0).Item("Address").ToString.Trim
                    CodePOsti = ds2.Rows(0).Item("CodePOsti").ToString.Trim
                    Tel = ds2.Rows(0).Item("Tel").ToString.Trim
                    Mobile = ds2.Rows(0).Item("Mobile").ToString.Trim
                    Email = ds2.Rows(0).Item("Email").ToString.Trim

                End If

                Dim IdGa As String = ""
                Dim GimatGa As Double = 0
                Dim GimatKh As Double = 580000000

                ' Joins the price table through ShomareGroh = IdGo for the current year, the full
                ' code chain and ertabat 1; only the first row counts, and with no row GimatGa
                ' stays 0 while GimatKh keeps its starting value.
                ds2 = objDbfunctions.FunQry("SELECT        GimatGathe.IdGa, GimatGathe.GimatGA,ertabat_zirgroh_vabaste.DarsadMoharekat  FROM            ertabat_zirgroh_vabaste INNER JOIN    GimatGathe ON ertabat_zirgroh_vabaste.ShomareGroh = GimatGathe.IdGo where  ertabat_zirgroh_vabaste.salmali=" & Val(set_data.id_salmali) & "    and  ertabat_zirgroh_vabaste.code_groh='" & code_gv_daramad & "' and  ertabat_zirgroh_vabaste.code_zirgroh='" & code_zv_daramad & "'  and   ertabat_zirgroh_vabaste.code_g='" & code_g_daramad & "'  and  ertabat_zirgroh_vabaste.code_k='" & code_k_daramad & "'  and  ertabat_zirgroh_vabaste.code_m='" & code_m_daramad & "'  and  ertabat_zirgroh_vabaste.code_t='" & code_t_daramad & "'  and  ertabat_zirgroh_vabaste.code_t2='" & code_t2_daramad & "' and  ertabat_zirgroh_vabaste.ertabat=1     ", ClsFunction.DataType.DataTable)
                If ds2.Rows.Count > 0 Then
                    IdGa = ds2.Rows(0).Item("IdGa").ToString.Trim
                    ' An empty GimatGA reads as 0; thousands separators are removed first.
                    GimatGa = Val(Replace(ds2.Rows(0).Item("GimatGA").ToString.Trim, ",", ""))
                    ' A third-column value of exactly 50 halves both amounts with rounding, for
                    ' example GimatKh 580000000 becomes 290000000; any other value leaves both
                    ' whole.
                    If Val(ds2.Rows(0)(2).ToString) = 50 Then
                        GimatGa = Math.Round(GimatGa / 2)
                        GimatKh = Math.Round(GimatKh / 2)
                    End If
                End If

                ' msbj totals column 10 of both tariff forms. The first is computed at today's
                ' date and the second at the t2 date. If either fails, the error ends the handler
                ' before the report is shown.
                Dim msbj As Double = 0
                Try
                    ' Each tariff form gets the same t2 text and code chain before Mohasebe runs
                    ' with the subgroup codes.
                    Form_Kh_Tarif_Agsatjarayem1.t2.Text = TextboxX_fensaro1.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem1.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t2_daramad = code_t2_daramad
                    Form_Kh_Tarif_Agsatjarayem1.t1.Text = set_data.date_roze
                    ' Clearing dta first stops rows left from an earlier run of this shared form
                    ' from being summed again.
                    Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem1.Mohasebe(code_gv_daramad, code_zv_daramad)
                    If Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count - 1
                            ' Val turns blank or non-numeric cells into 0, so such rows add
                            ' nothing to msbj.
                            msbj += Val(Form_Kh_Tarif_Agsatjarayem1.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    ' Rethrowing passes the exception unchanged to the outer Catch, which shows
                    ' its message.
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
                    Form_Kh_Tarif_Agsatjarayem.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem.Mohasebe(code_gv_daramad, code_zv_daramad)
                    If Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count - 1
                            ' Rows from both forms go into one total, so for example 200000 from
                            ' the first form and 50000 from the second give an msbj of 250000.
                            msbj += Val(Form_Kh_Tarif_Agsatjarayem.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try

                rpt.SetParameterValue("msbj", msbj)
                rpt.SetParameterValue("mab1", GimatGa)
                rpt.SetParameterValue("GimatKh", GimatKh)
                rpt.SetParameterValue("ShMeli", ShMeli)
                rpt.SetParameterValue("name_shahr", name_shahr)
                rpt.SetParameterValue("Address", Address)
                rpt.SetParameterValue("CodePOsti", CodePOsti)
                rpt.SetParameterValue("Tel", Tel)
                rpt.SetParameterValue("Mobile", Mobile)
                rpt.SetParameterValue("Email", IdGa)


                ' ShowDialog blocks until the viewer closes; after that the source is detached
                ' before the report is closed and disposed.
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rpt.Close()
                rpt.Dispose()

                ' Runs only after the dialog returns, adding one to PrintOragM on every
                ' zirgroh_vabaste row that matches this group and code_m.
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)



            End If
        Catch ex As Exception
            ' Only the exception message reaches the user, in a right-aligned box with an error
            ' icon; the counter update is skipped when anything before it fails.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
