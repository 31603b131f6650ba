' Builds and prints a per-unit summary of account totals for the year in id_salmali, and sets up
' the form's report choices when the form is shown. PrintAmalgarMahane3Show refills the
' ListEtebaratDeh table of the dtp dataset. It reads each distinct dehyari row marked sabt=1,
' looks up its bakhsh name, runs five SUM queries over sanad1 and sanad2, and adds one row per
' unit. The ToolStripButton3 handler binds that table, as it stands, to an amalkard Crystal report
' and shows it in Form_gozaresh, so the table must be filled first for the report to have rows.
' The Shown handler picks one of two entry lists for c2 from id_salmali and shows or hides
' LabelX1, t1 and t2 to match.
Imports System.Data.OleDb

Imports Microsoft.Office.Interop


Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds ListEtebaratDeh for the year id_salmali by issuing one name lookup and five SUM
    ''' queries per unit, so run time grows with the number of units.
    ''' </summary>
    Sub PrintAmalgarMahane3Show()
        ' Clearing first makes a repeated run replace the report data instead of appending to it;
        ' the Rows.Add calls below rely on starting from an empty table.
        dtp.Tables("ListEtebaratDeh").Rows.Clear()
        Dim dtselect As New DataTable
        Dim dtet As New DataTable
        Dim dtpr As New DataTable
        Dim dtku As New DataTable
        Dim dtcp As New DataTable
        Dim noesabt As String
        Dim wher As String = ""
        dtselect = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtDy='1'  ", DataType.DataTable)
        If dtselect.Rows.Count > 0 Then
            wher = "  where   Id='" & IdDeh & "' and  SabtDy='1'  "
        Else
            dtselect = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtDa='1'  ", DataType.DataTable)
            If dtselect.Rows.Count > 0 Then
                wher = "  where   Id='" & IdDeh & "' and  SabtDa='1'  "
            Else
                dtselect = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtBa='1'  ", DataType.DataTable)
                If dtselect.Rows.Count > 0 Then
                    wher = "  where   Id='" & IdDeh & "' and  SabtBa='1'   "
                Else
                    dtselect = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtSh='1'  ", DataType.DataTable)
                    If dtselect.Rows.Count > 0 Then
                        wher = "  where  Id='" & IdDeh & "' and  SabtSh='1'   "
                    End If
                End If
            End If
        End If


        ' The sum queries keep only Coding rows with sabt='1', so if no row carries that flag
        ' every total would come out 0. In that case this flags a default set: group 6 rows with
        ' codet2>0, group 7 rows outside codek 3 with codet2>0, and group 7 codek 3 rows with
        ' codet1>0 and codet2=0. Once any row is flagged, existing flags are left as they are.
        dtselect = objDbfunctions.FunQry("select  top(1) Sabt from Coding where  Sabt='1' ", DataType.DataTable)
        If dtselect.Rows.Count < 1 Then
            objDbfunctions.FunQry("update Coding set Sabt='1' where ( ((codeg=6  or (codeg=7 and codek<>3) ) and codet2>0) or ( codeg=7 and codek=3 and codet1>0 and codet2=0))  ", DataType.DataTable)
        End If
        noesabt = ""
        ' Each distinct combination of the five codes plus name_dy among sabt=1 rows becomes one
        ' report row. Columns 0 to 4 are read by position below, so their order here matters. This
        ' query goes through FunQrychekad, not FunQry.
        dtselect = objDbfunctions.FunQrychekad(" select distinct  code_a, code_sh, code_b, code_da, code_dy, name_dy from dehyari  where sabt=1   ", DataType.DataTable)


        ' With no matching rows the loop is skipped and ListEtebaratDeh stays empty.
        If dtselect.Rows.Count > 0 Then
            For ic As Integer = 0 To dtselect.Rows.Count - 1
                Dim dtname As New DataTable
                Dim nam_bakhsh As String = ""
                ' The name lookup goes through FunQry_Sys and uses only the first three codes.
                ' When no bakhsh row matches, nam_bakhsh stays empty and the row is still added.
                dtname = objDbfunctions.FunQry_Sys("select name_b from bakhsh  where code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and code_sh='" & Trim(dtselect.Rows(ic)(1).ToString) & "' and code_b='" & Trim(dtselect.Rows(ic)(2).ToString) & "'   ", DataType.DataTable)
                If dtname.Rows.Count > 0 Then
                    nam_bakhsh = dtname.Rows(0)(0).ToString.Trim
                End If

                Dim jam11 As Double = 0
                Dim jam12 As Double = 0
                Dim jam13 As Double = 0
                Dim jam21 As Double = 0
                Dim jam22 As Double = 0

                ' The four group 6 sums share one join. A sanad2 line counts only if a Coding row
                ' with sabt='1' and a positive CodeT1 or CodeT2 has the same account codes. That
                ' Coding row must also either match all five location codes with codeg 7 and codek
                ' 3, or have CodeDy='00' with codeg 6 or codeg 7 outside codek 3. Documents whose
                ' sanad1.noe is 1 or 2 are excluded, while a null noe is kept. This query sums
                ' mab_bas minus mab_bad for account 6-1-1-1-1 in this unit and year.
                dtet = objDbfunctions.FunQry(" select sum(sanad2.mab_bas-sanad2.mab_bad) FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND  sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy INNER JOIN  Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND    sanad2.code_t = Coding.CodeT1 AND sanad2.code_t2 = Coding.CodeT2 AND ((sanad2.code_a = Coding.CodeA AND sanad2.code_sh = Coding.CodeSh AND   sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND sanad2.code_dy = Coding.CodeDy and   Coding.codeg =7   AND Coding.codek=3 ) or ( Coding.CodeDy='00' and ( Coding.codeg =6 or ( Coding.codeg =7 and  Coding.codek <>3 ) ) )) and Coding.sabt='1'  and  ( Coding.CodeT2 > 0 or Coding.CodeT1 > 0)  where (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=6 and sanad2.code_k=1 and sanad2.code_m=1 and sanad2.code_t=1 and sanad2.code_t2=1  and   sanad2.salmali='" & id_salmali & "'  AND sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and  sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and sanad2.code_sh='" & Trim(dtselect.Rows(ic)(1).ToString) & "' and sanad2.code_b='" & Trim(dtselect.Rows(ic)(2).ToString) & "' and sanad2.code_da='" & Trim(dtselect.Rows(ic)(3).ToString) & "' and sanad2.code_dy='" & Trim(dtselect.Rows(ic)(4).ToString) & "'    ", DataType.DataTable)

                If dtet.Rows.Count > 0 Then
                    ' SUM over no lines returns one row holding NULL; its ToString is empty and
                    ' Val gives 0, so a unit without postings shows 0. Example: lines (mab_bas
                    ' 500, mab_bad 200) and (0, 100) give 300 + (-100) = 200.
                    jam11 = Val(dtet.Rows(0)(0).ToString)
                End If
                ' Same query, but for account 6-1-2-2-1.
                dtpr = objDbfunctions.FunQry(" select sum(sanad2.mab_bas-sanad2.mab_bad) FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND  sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy INNER JOIN  Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND    sanad2.code_t = Coding.CodeT1 AND sanad2.code_t2 = Coding.CodeT2 AND ((sanad2.code_a = Coding.CodeA AND sanad2.code_sh = Coding.CodeSh AND   sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND sanad2.code_dy = Coding.CodeDy and   Coding.codeg =7   AND Coding.codek=3 ) or ( Coding.CodeDy='00' and ( Coding.codeg =6 or ( Coding.codeg =7 and  Coding.codek <>3 ) ) )) and Coding.sabt='1'  and  ( Coding.CodeT2 > 0 or Coding.CodeT1 > 0)  where (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=6 and sanad2.code_k=1 and sanad2.code_m=2 and sanad2.code_t=2 and sanad2.code_t2=1  and   sanad2.salmali='" & id_salmali & "'  AND sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and  sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and sanad2.code_sh='" & Trim(dtselect.Rows(ic)(1).ToString) & "' and sanad2.code_b='" & Trim(dtselect.Rows(ic)(2).ToString) & "' and sanad2.code_da='" & Trim(dtselect.Rows(ic)(3).ToString) & "' and sanad2.code_dy='" & Trim(dtselect.Rows(ic)(4).ToString) & "'    ", DataType.DataTable)

                If dtpr.Rows.Count > 0 Then
                    jam12 = Val(dtpr.Rows(0)(0).ToString)
                End If
                ' Same query, but for account 6-1-5-1-2; dtku is reused by the next query, so its
                ' value is read before that query runs.
                dtku = objDbfunctions.FunQry(" select sum(sanad2.mab_bas-sanad2.mab_bad) FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND  sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy INNER JOIN  Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND    sanad2.code_t = Coding.CodeT1 AND sanad2.code_t2 = Coding.CodeT2 AND ((sanad2.code_a = Coding.CodeA AND sanad2.code_sh = Coding.CodeSh AND   sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND sanad2.code_dy = Coding.CodeDy and   Coding.codeg =7   AND Coding.codek=3 ) or ( Coding.CodeDy='00' and ( Coding.codeg =6 or ( Coding.codeg =7 and  Coding.codek <>3 ) ) )) and Coding.sabt='1'  and  ( Coding.CodeT2 > 0 or Coding.CodeT1 > 0)  where (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=6 and sanad2.code_k=1 and sanad2.code_m=5 and sanad2.code_t=1 and sanad2.code_t2=2  and   sanad2.salmali='" & id_salmali & "'  AND sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and  sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and sanad2.code_sh='" & Trim(dtselect.Rows(ic)(1).ToString) & "' and sanad2.code_b='" & Trim(dtselect.Rows(ic)(2).ToString) & "' and sanad2.code_da='" & Trim(dtselect.Rows(ic)(3).ToString) & "' and sanad2.code_dy='" & Trim(dtselect.Rows(ic)(4).ToString) & "'    ", DataType.DataTable)
                If dtku.Rows.Count > 0 Then
                    jam13 = Val(dtku.Rows(0)(0).ToString)
                End If

                ' This covers the rest of group 6. The three NOT clauses remove exactly the
                ' accounts summed into jam11, jam12 and jam13, so the four group 6 figures do not
                ' overlap.
                dtku = objDbfunctions.FunQry(" select sum(sanad2.mab_bas-sanad2.mab_bad) FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND  sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy INNER JOIN  Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND    sanad2.code_t = Coding.CodeT1 AND sanad2.code_t2 = Coding.CodeT2 AND ((sanad2.code_a = Coding.CodeA AND sanad2.code_sh = Coding.CodeSh AND   sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND sanad2.code_dy = Coding.CodeDy and   Coding.codeg =7   AND Coding.codek=3 ) or ( Coding.CodeDy='00' and ( Coding.codeg =6 or ( Coding.codeg =7 and  Coding.codek <>3 ) ) )) and Coding.sabt='1'  and  ( Coding.CodeT2 > 0 or Coding.CodeT1 > 0)  where (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )  and sanad2.code_g=6  and  not(sanad2.code_g=6 and sanad2.code_k=1 and sanad2.code_m=5 and sanad2.code_t=1 and sanad2.code_t2=2)   and  not(sanad2.code_g=6 and sanad2.code_k=1 and sanad2.code_m=1 and sanad2.code_t=1 and sanad2.code_t2=1)   and  not(sanad2.code_g=6 and sanad2.code_k=1 and sanad2.code_m=2 and sanad2.code_t=2 and sanad2.code_t2=1)   and   sanad2.salmali='" & id_salmali & "'  AND sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and  sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and sanad2.code_sh='" & Trim(dtselect.Rows(ic)(1).ToString) & "' and sanad2.code_b='" & Trim(dtselect.Rows(ic)(2).ToString) & "' and sanad2.code_da='" & Trim(dtselect.Rows(ic)(3).ToString) & "' and sanad2.code_dy='" & Trim(dtselect.Rows(ic)(4).ToString) & "'    ", DataType.DataTable)
                If dtku.Rows.Count > 0 Then
                    jam21 = Val(dtku.Rows(0)(0).ToString)
                End If
                ' Group 7 uses the opposite sign, mab_bad minus mab_bas, and has no Coding join.
                ' Every group 7 line of the unit therefore counts regardless of Coding flags,
                ' though the noe filter still applies.
                dtpr = objDbfunctions.FunQry(" select sum(sanad2.mab_bad-sanad2.mab_bas) FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND  sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy  where (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=7  and   sanad2.salmali='" & id_salmali & "'  AND sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and  sanad2.code_a='" & Trim(dtselect.Rows(ic)(0).ToString) & "'  and sanad2.code_sh='" & Trim(dtselect.Rows(ic)(1).ToString) & "' and sanad2.code_b='" & Trim(dtselect.Rows(ic)(2).ToString) & "' and sanad2.code_da='" & Trim(dtselect.Rows(ic)(3).ToString) & "' and sanad2.code_dy='" & Trim(dtselect.Rows(ic)(4).ToString) & "'    ", DataType.DataTable)

                If dtpr.Rows.Count > 0 Then
                    jam22 = Val(dtpr.Rows(0)(0).ToString)
                End If


                ' Values are added by position: a row number starting at 1, the bakhsh name, the
                ' unit name, then the five totals. The order must match the column order of
                ' ListEtebaratDeh.
                dtp.Tables("ListEtebaratDeh").Rows.Add(ic + 1, nam_bakhsh, Trim(dtselect.Rows(ic)("name_dy").ToString), jam11, jam12, jam13, jam21, jam22)

            Next

        End If
    End Sub
    ''' <summary>
    ''' Prints whatever rows ListEtebaratDeh holds at click time; this handler does not refill the
    ''' table itself.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' SplashScreen is shown modally with noe set to 12, so the report code below runs only
        ' after it closes.
        SplashScreen.noe = 12
        SplashScreen.ShowDialog()
        Dim rpt As New amalkard
        chap_samat = False
        rpt.SetDataSource(dtp.Tables("ListEtebaratDeh"))
        rep_set.seting(rpt)
        chap_samat = False
        ' The sal parameter receives the text "سال " followed by id_salmali.
        rpt.SetParameterValue("sal", "سال " & id_salmali)
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        Form_gozaresh.ShowDialog()
        ' Form_gozaresh.ShowDialog blocks until the viewer closes, so the report is closed and
        ' disposed only after it is no longer displayed.
        rpt.Close()
        rpt.Dispose()

    End Sub
    Private Sub Frm_GozareshTajmi_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown


        ' Clearing first keeps entries from piling up if the form is shown again.
        c2.Items.Clear()
        ' CDbl throws if id_salmali is not numeric. Below 1402 the combo gets eight numbered
        ' entries and LabelX1, t1 and t2 are shown; from 1402 on it gets four entries and those
        ' controls are hidden. Example: "1401" takes the first branch and "1402" the second.
        If CDbl(id_salmali) < 1402 Then
            c2.Items.Add("1- درآمد ها و منابع تامین اعتبار دهیاری")
            c2.Items.Add("2- جدول تعیین سهم اعتبارات جاری و عمرانی از درآمدها و منابع تامین اعتبار")
            c2.Items.Add("3- وظیفه خدمات اداری ")
            c2.Items.Add("4- وظیفه خدمات روستایی  ")
            c2.Items.Add("5- برآورد مجموع اعتبارات جاری")
            c2.Items.Add("6- برآورد اعتبار اجرای پروژه ها ، طرح ها و برنامه های وظیفه عمران روستایی")
            c2.Items.Add("7- فرم مشخصات پروژه ها")
            c2.Items.Add("8- خلاصه کل درآمدها و اعتبارات دهیاری")
            LabelX1.Visible = True
            t1.Visible = True
            t2.Visible = True
        Else

            c2.Items.Add("درآمد ")
            c2.Items.Add("هزینه ")
            c2.Items.Add("تملک دارایی های سرمایه ای ")
            c2.Items.Add("تملک دارایی های مالی ")
            LabelX1.Visible = False
            t1.Visible = False
            t2.Visible = False
        End If


        ' Index 0 exists in either list. Setting SelectedIndex raises SelectedIndexChanged, so any
        ' handler for it runs for the first entry.
        c2.SelectedIndex = 0


    End Sub
End Class
