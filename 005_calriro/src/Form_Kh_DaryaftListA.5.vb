' Prints a contract report with penalties for the group and subgroup of the row selected in
' GridEX1. The menu handler looks up the receipt for the row's seven income codes and opens the
' print dialog in mode 3. printobsavo2 repeats that lookup and gathers amounts, address fields, a
' share value and two penalty totals from several tables and two penalty forms. It passes them as
' parameters to a Crystal report, shows the report in a modal viewer and then raises a
' per-subgroup print counter. Both methods read cells 6 to 12 of the current grid row, and both
' send every exception to one message box.
Imports System.Drawing.Printing
Imports System.DateTime
Imports Janus
Imports Microsoft.SqlServer.Server
Imports Microsoft.SqlServer
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Partial Public Class Form_Kh_DaryaftListA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the receipt that matches the selected row and opens Form_Kh_Daryaft2PrintObsavo with
    ''' that receipt code and print mode 3.
    ''' </summary>
    Private Sub چاپقراردادباجریمهفرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپقراردادباجریمهفرمت2ToolStripMenuItem.Click
        ' If there is no current row, no dialog opens and the catch below says why.
        Try
            ' Val turns each cell into a number, and the result is stored back as a String, so
            ' leading zeros and text are dropped: "012" becomes "12" and a non-numeric cell
            ' becomes "0". An empty (Nothing) cell throws on ToString and goes to the catch.
            Dim code_g_daramad As String = Val(GridEX1.CurrentRow.Cells(6).Value.ToString)
            Dim code_k_daramad As String = Val(GridEX1.CurrentRow.Cells(7).Value.ToString)
            Dim code_m_daramad As String = Val(GridEX1.CurrentRow.Cells(8).Value.ToString)
            Dim code_t_daramad As String = Val(GridEX1.CurrentRow.Cells(9).Value.ToString)
            Dim code_t2_daramad As String = Val(GridEX1.CurrentRow.Cells(10).Value.ToString)
            Dim code_gv_daramad As String = Val(GridEX1.CurrentRow.Cells(11).Value.ToString)
            Dim code_zv_daramad As String = Val(GridEX1.CurrentRow.Cells(12).Value.ToString)

            Dim dta As New DataTable
            ' Matches all seven income codes within the current fiscal year (salmali), and counts
            ' only receipts with code_d>0. If several rows match, only the first one returned is
            ' used.
            dta = DirectCast(objDbfunctions.FunQry("select code_d,date from daryaft1  as a  where    a.code_d>0 and  a.salmali=" & Val(set_data.id_salmali) & "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' ", ClsFunction.DataType.DataTable), DataTable)

            ' Reset to 0 first, so a code left over from an earlier click is not carried into a
            ' row that has no receipt.
            Form_Kh_Daryaft2PrintObsavo.code_d = 0
            If dta.Rows.Count > 0 Then
                Form_Kh_Daryaft2PrintObsavo.code_d = Val(dta.Rows(0).Item(0).ToString)

            End If

            ' Set before ShowDialog because the dialog is modal: any value set after this call
            ' would reach the form only after it has closed.
            Form_Kh_Daryaft2PrintObsavo.Noeprintobsavo2 = 3

            Form_Kh_Daryaft2PrintObsavo.ShowDialog()


        Catch ex As Exception
            ' This check runs after the failure, so a missing row gives the select-row prompt
            ' instead of the raw exception text.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Builds and shows the report, but does nothing unless set_narmafzar.NoeMali is 4. Besides the
    ''' current grid row, it reads the t1, t2 and t15 text of Form_Kh_Daryaft2PrintObsavo, so those
    ''' must hold values when it runs.
    ''' </summary>
    Public Sub printobsavo2()
        Try
            Dim noena As Boolean = (set_narmafzar.NoeMali = 4)
            If noena = True Then
                ' Adds the PrintOragM column with a default of 0; the update at the end of this
                ' method increments it.
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)

                Dim dta, dtawh As New DataTable
                ' Same conversion as in the menu handler: each cell goes through Val, so "012"
                ' becomes "12", and a Nothing cell throws to the outer catch.
                Dim code_g_daramad As String = Val(GridEX1.CurrentRow.Cells(6).Value.ToString)
                Dim code_k_daramad As String = Val(GridEX1.CurrentRow.Cells(7).Value.ToString)
                Dim code_m_daramad As String = Val(GridEX1.CurrentRow.Cells(8).Value.ToString)
                Dim code_t_daramad As String = Val(GridEX1.CurrentRow.Cells(9).Value.ToString)
                Dim code_t2_daramad As String = Val(GridEX1.CurrentRow.Cells(10).Value.ToString)
                Dim code_gv_daramad As String = Val(GridEX1.CurrentRow.Cells(11).Value.ToString)
                Dim code_zv_daramad As String = Val(GridEX1.CurrentRow.Cells(12).Value.ToString)

                Dim code_d As Integer = 0
                ' dateh starts as today's date and can be replaced twice: first by the receipt
                ' date, then by the latest qualifying voucher date. The last value found is the
                ' one used by the second penalty run.
                Dim dateh As String = set_data.date_roze
                Dim msbj As Double = 0
                dta = DirectCast(objDbfunctions.FunQry("select code_d,date from daryaft1  as a  where    a.code_d>0 and  a.salmali=" & Val(set_data.id_salmali) & "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' ", ClsFunction.DataType.DataTable), DataTable)
                If dta.Rows.Count > 0 Then
                    code_d = Val(dta.Rows(0).Item(0).ToString)
                    dateh = dta.Rows(0).Item(1).ToString.Trim
                End If
                ' Takes the newest sanad date for the same codes, counting only rows with
                ' mab_bas>0, noe not 1 or 2 (or null) and an empty or null noe_atf. When such a
                ' row exists it overrides the receipt date.
                dta = DirectCast(objDbfunctions.FunQry("select top(1) date_s from sanad  as a  where    a.salmali=" & Val(set_data.id_salmali) & "   and   a.code_g='" & code_g_daramad & "'  and  a.code_k='" & code_k_daramad & "'  and  a.code_m='" & code_m_daramad & "'  and  a.code_t='" & code_t_daramad & "'  and  a.code_t2='" & code_t2_daramad & "'  and     a.code_goroh='" & code_gv_daramad & "'  and   a.code_zirgoroh='" & code_zv_daramad & "'   and code_goroh>0 and  mab_bas>0 and    (( noe<>2 and noe<>1 )   or  noe  is null) and (noe_atf='' or noe_atf is null ) ORDER BY date_s DESC   ", ClsFunction.DataType.DataTable), DataTable)
                If dta.Rows.Count > 0 Then

                    dateh = dta.Rows(0).Item(0).ToString.Trim
                End If


                dta = DirectCast(objDbfunctions.FunQry("select sum(mablag_chek) from daryaft2  as a  where   a.code_d>0 and a.code_d=" & code_d & "   and     a.salmali=" & Val(set_data.id_salmali) & "  ", ClsFunction.DataType.DataTable), DataTable)
                If dta.Rows.Count > 0 Then
                    msbj = Val(dta.Rows(0).Item(0).ToString)

                End If


                dta = DirectCast(objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable), DataTable)
                If dta.Rows.Count > 0 Then

                End If
                dta = DirectCast(objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable), DataTable)
                If dta.Rows.Count > 0 Then

                End If

                Dim crd As New mosharekatD2
                Dim MohamadDakhliModi As String = "1"
                ' The report filter keeps check rows (noe=3) with a positive amount for this
                ' receipt and code_a. If no receipt was found, code_d is still 0, so the filter
                ' selects rows whose code_d is 0.
                crd.RecordSelectionFormula = " {daryaftmaliprint.noe}=3 and  {daryaftmaliprint.salmali}=" & Val(set_data.id_salmali) & "    and {daryaftmaliprint.mablag_chek}>0 and {daryaftmaliprint.code_d}=" & code_d & " and {daryaftmaliprint.code_a}='" & set_data.code_a & "'   "
                Dim noenoma As String = GridEX1.CurrentRow.Cells(1).Value.ToString.Trim
                crd.SetParameterValue("noenoma", noenoma)
                ' Only the row count is used: for example, three matching rows give the parameter
                ' "3 _ ".
                dta = DirectCast(objDbfunctions.FunQry("select * from zirgroh_vabasteashgas where  code_m=" & code_zv_daramad & " and  code_groh=" & code_gv_daramad & " and salmali=" & Trim(set_data.id_salmali.ToString) & " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by R ", ClsFunction.DataType.DataTable), DataTable)
                crd.SetParameterValue("count", dta.Rows.Count.ToString & " _ ")
                Dim msbj1 As Double = 0
                Dim msbj2 As Double = 0
                dta = DirectCast(objDbfunctions.FunQry("select   sum(mab_bad) from sanad where  salmali=" & Val(set_data.id_salmali) & "    and  code_dy='0'  and   code_goroh='" & code_gv_daramad & "' and code_zirgoroh='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable), DataTable)
                If dta.Rows.Count > 0 Then
                    msbj1 = Val(dta.Rows(0).Item(0).ToString)
                End If
                Dim where1 As String = "   and   a.code_g_daramad='" & code_g_daramad & "'  and  a.code_k_daramad='" & code_k_daramad & "'  and  a.code_m_daramad='" & code_m_daramad & "'  and  a.code_t_daramad='" & code_t_daramad & "'  and  a.code_t2_daramad='" & code_t2_daramad & "'  and     a.code_gv_daramad='" & code_gv_daramad & "'  and   a.code_zv_daramad='" & code_zv_daramad & "' "
                ' msbj2 adds the non-check amounts (noe<>3) to the check amounts that belong to a
                ' receipt (code_d<>'0'). where1 already fixes the group and subgroup, so the GROUP
                ' BY gives at most one row.
                dta = DirectCast(objDbfunctions.FunQry("SELECT SUM(case when a.noe<>3 then mablag_chek else 0 end ) AS mabphish, SUM(case when a.noe=3 and a.code_d<>'0'  then mablag_chek else 0 end) AS mabChek,code_gv_daramad,code_zv_daramad    FROM            daryaftmaliprint As a   where     a.code_a='" & set_data.code_a & "'  and a.code_sh='" & set_data.code_sh & "' and a.code_b='" & set_data.code_b & "' and a.code_da='" & set_data.code_da & "' and a.code_dy='" & set_data.code_dy & "' " & where1 & " group by code_gv_daramad,code_zv_daramad  ", ClsFunction.DataType.DataTable), DataTable)
                ' Val of an empty or DBNull cell gives 0, so when there are no rows or a sum is
                ' null, nothing is added.
                If dta.Rows.Count > 0 Then
                    msbj2 = Val(dta.Rows(0).Item(0).ToString) + Val(dta.Rows(0).Item(1).ToString)
                End If

                ' Subtracts the positive check amounts of this receipt. For example, with mabphish
                ' 100 and mabChek 40, msbj2 is 140; if this receipt's checks total 40, mab2
                ' becomes 100. A SUM with no matching rows still returns one row holding NULL,
                ' which Val reads as 0.
                dta = DirectCast(objDbfunctions.FunQry("select sum(mablag_chek) from  daryaftmaliprint where noe=3 and  salmali=" & Val(set_data.id_salmali) & "    and mablag_chek>0 and code_d=" & code_d & " and code_a='" & set_data.code_a & "'  ", ClsFunction.DataType.DataTable), DataTable)
                If dta.Rows.Count > 0 Then
                    msbj2 = msbj2 - Val(dta.Rows(0).Item(0).ToString)
                End If
                crd.SetParameterValue("mab2", msbj2)
                Dim adressmeli As String = ""
                Dim address As String = ""
                Dim ShahreMoahaser As String = ""

                Dim CodePOsti As String = ""
                Dim Tel As String = ""
                Dim Mobile As String = ""
                Dim Email As String = ""


                ' Address details come from the first row that matches the group (v1) and subgroup
                ' (v2). If nothing matches, every field stays an empty string.
                dtawh = DirectCast(objDbfunctions.FunQry(" select ShMeli,name_shahr,Address,CodePOsti,Tel,Mobile,Email     FROM              AddressAllShow where v1='" & code_gv_daramad & "' and  v2='" & code_zv_daramad & "'   ", ClsFunction.DataType.DataTable), DataTable)
                If dtawh.Rows.Count > 0 Then
                    adressmeli = (dtawh.Rows(0).Item("ShMeli").ToString).Trim
                    ShahreMoahaser = (dtawh.Rows(0).Item("name_shahr").ToString).Trim

                    address = (dtawh.Rows(0).Item("Address").ToString).Trim
                    CodePOsti = (dtawh.Rows(0).Item("CodePOsti").ToString).Trim
                    Tel = (dtawh.Rows(0).Item("Tel").ToString).Trim
                    Mobile = (dtawh.Rows(0).Item("Mobile").ToString).Trim
                    Email = (dtawh.Rows(0).Item("Email").ToString).Trim

                End If
                Dim code_GA_REF As String = ""
                Dim mab1 As Double = 0
                ' GimatKh is passed to the report as it stands unless the 50 share rule below
                ' halves it.
                Dim GimatKh As Double = 580000000
                ' Joins the subgroup link rows that have ertabat=1 to GimatGathe by group number,
                ' filtered by fiscal year and all seven codes. Only the first row supplies IdGa,
                ' GimatGA and DarsadMoharekat.
                dtawh = DirectCast(objDbfunctions.FunQry("SELECT        GimatGathe.IdGa, GimatGathe.GimatGA,ertabat_zirgroh_vabaste.DarsadMoharekat  FROM            ertabat_zirgroh_vabaste INNER JOIN    GimatGathe ON ertabat_zirgroh_vabaste.ShomareGroh = GimatGathe.IdGo where  ertabat_zirgroh_vabaste.salmali=" & Val(set_data.id_salmali) & "    and  ertabat_zirgroh_vabaste.code_groh='" & code_gv_daramad & "' and  ertabat_zirgroh_vabaste.code_zirgroh='" & code_zv_daramad & "'  and   ertabat_zirgroh_vabaste.code_g='" & code_g_daramad & "'  and  ertabat_zirgroh_vabaste.code_k='" & code_k_daramad & "'  and  ertabat_zirgroh_vabaste.code_m='" & code_m_daramad & "'  and  ertabat_zirgroh_vabaste.code_t='" & code_t_daramad & "'  and  ertabat_zirgroh_vabaste.code_t2='" & code_t2_daramad & "' and  ertabat_zirgroh_vabaste.ertabat=1     ", ClsFunction.DataType.DataTable), DataTable)
                If dtawh.Rows.Count > 0 Then
                    code_GA_REF = (dtawh.Rows(0).Item("IdGa").ToString).Trim
                    ' Commas are removed first because Val stops at the first comma: "1,200,000"
                    ' gives 1200000 rather than 1.
                    mab1 = Val(Replace(dtawh.Rows(0).Item("GimatGA").ToString.Trim, ",", ""))

                    ' When DarsadMoharekat (the third column) equals 50, mab1 and GimatKh are
                    ' halved, and the Darsad parameter gets the text below instead of "1".
                    ' Math.Round rounds halves to even: 1200001 / 2 = 600000.5 gives 600000.
                    If Val(dtawh.Rows(0).Item(2).ToString) = 50 Then
                        mab1 = Math.Round(mab1 / 2)
                        GimatKh = Math.Round(GimatKh / 2)
                        MohamadDakhliModi = "نیم"
                    End If

                End If
                Dim msbj3 As Double = 0

                ' Penalties are worked out twice and added together: once on this form with
                ' today's date, and once on the second form with dateh. If either run fails, the
                ' error ends the print.
                Try
                    ' Both penalty forms get the same t2 text and the same five codes. This one
                    ' gets today's date in t1, while the second form gets dateh.
                    Form_Kh_Tarif_Agsatjarayem1.t2.Text = TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem1.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem1.code_t2_daramad = code_t2_daramad
                    Form_Kh_Tarif_Agsatjarayem1.t1.Text = set_data.date_roze
                    ' Clearing dta before Mohasebe keeps rows from an earlier call out of msbj3.
                    ' The loop then adds column 10 of every row.
                    Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem1.Mohasebe(code_gv_daramad, code_zv_daramad)

                    If Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem1.dta.Rows.Count - 1
                            msbj3 = msbj3 + Val(Form_Kh_Tarif_Agsatjarayem1.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try
                Try
                    Form_Kh_Tarif_Agsatjarayem.t2.Text = TextboxX_fensaro2.Text.Trim
                    Form_Kh_Tarif_Agsatjarayem.code_g_daramad = code_g_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_k_daramad = code_k_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_m_daramad = code_m_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t_daramad = code_t_daramad
                    Form_Kh_Tarif_Agsatjarayem.code_t2_daramad = code_t2_daramad
                    ' This is the only input that differs from the first run: dateh is the voucher
                    ' date, the receipt date or today, in that order of preference.
                    Form_Kh_Tarif_Agsatjarayem.t1.Text = dateh
                    ' Cleared for the same reason as the first form's table, so only this run's
                    ' rows are added to msbj3.
                    Form_Kh_Tarif_Agsatjarayem.dta.Rows.Clear()
                    Form_Kh_Tarif_Agsatjarayem.Mohasebe(code_gv_daramad, code_zv_daramad)

                    If Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count > 0 Then
                        For i = 0 To Form_Kh_Tarif_Agsatjarayem.dta.Rows.Count - 1
                            msbj3 = msbj3 + Val(Form_Kh_Tarif_Agsatjarayem.dta.Rows(i).Item(10).ToString)
                        Next
                    End If
                Catch ex As Exception
                    Throw
                End Try


                crd.SetParameterValue("ShDaftar", Form_Kh_Daryaft2PrintObsavo.t1.Text.Trim)
                ' Mid is 1-based: characters 9-10, 6-7 and 1-4 are reordered, so text laid out as
                ' "AAAA/BB/CC" becomes "CC/BB/AAAA". Shorter text yields shorter or empty pieces,
                ' because Mid returns an empty string past the end.
                crd.SetParameterValue("DateDaftar", Mid(Form_Kh_Daryaft2PrintObsavo.t2.Text.Trim, 9, 2) & "/" & Mid(Form_Kh_Daryaft2PrintObsavo.t2.Text.Trim, 6, 2) & "/" & Mid(Form_Kh_Daryaft2PrintObsavo.t2.Text.Trim, 1, 4))
                crd.SetParameterValue("NameDaftar", Form_Kh_Daryaft2PrintObsavo.t15.Text.Trim)

                crd.SetParameterValue("Darsad", MohamadDakhliModi)


                ' The msbj parameter receives the combined penalty total msbj3 from both forms.
                crd.SetParameterValue("msbj", msbj3)

                crd.SetParameterValue("mab1", mab1)
                crd.SetParameterValue("GimatKh", GimatKh)


                crd.SetParameterValue("ShMeli", adressmeli)

                crd.SetParameterValue("name_shahr", ShahreMoahaser)

                crd.SetParameterValue("Address", address)

                crd.SetParameterValue("CodePOsti", CodePOsti)
                crd.SetParameterValue("Tel", Tel)

                crd.SetParameterValue("Mobile", Mobile)

                ' The Email parameter receives code_GA_REF, which is the IdGa of the matched
                ' GimatGathe row, or an empty string when there was none.
                crd.SetParameterValue("Email", code_GA_REF)

                ' ShowDialog blocks until the viewer closes. After that the source is detached and
                ' the report is closed and disposed, so the viewer holds no reference to a
                ' disposed report.
                Form_gozaresh.CrystalReportViewer1.ReportSource = crd
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                crd.Close()
                crd.Dispose()

                ' The counter is raised only after the viewer returns, so any earlier exception
                ' skips it. It increments every zirgroh_vabaste row with this group and subgroup.
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & code_gv_daramad & "' and code_m='" & code_zv_daramad & "'  ", ClsFunction.DataType.DataTable)


            End If

        Catch ex As Exception
            ' Same handling as the menu handler: with no current row the select-row prompt is
            ' shown, and otherwise the exception text is shown.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End Try
    End Sub

End Class
