' Builds a month-by-month summary of ledger totals for every registered village unit and shows it
' as a Crystal report. PrintAmalgarMahaneShow2 empties the "Amalkarmahane" table in dtp. For each
' unit read from dehyari it gathers the unit's place names and current signatory, then runs three
' sums and one name lookup for each of the twelve months of id_salmali. Each unit therefore adds
' twelve rows. ToolStripButton1_Click opens SplashScreen as a modal dialog with noe set to 13,
' then binds whatever rows the table holds once that dialog closes to amalkardmahRp2 and shows it
' in Form_gozaresh.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security.AccessControl
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    Public Sub PrintAmalgarMahaneShow2()
        ' Clearing first makes every call rebuild the table from scratch, so running the report
        ' twice does not double the rows.
        dtp.Tables("Amalkarmahane").Rows.Clear()
        Dim dtk As DataTable
        Dim dt, d0, d1, d2 As New DataTable
        Dim dtem As New DataTable
        Dim ds As DataTable
        Dim nam_ostan, nam_bakhsh, nam_shahrestan, nam_dehestan, nam_dehyar As String

        Dim sh_om As String = ""

        ' The four Sabt flags are tried in a fixed order: SabtDy, then SabtDa, SabtBa and SabtSh.
        ' The first one that matches the current IdDeh sets sh_om. If none matches, sh_om stays an
        ' empty string.
        dt = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtDy='1'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            sh_om = "  where   Id='" & IdDeh & "' and  SabtDy='1'  "
        Else
            dt = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtDa='1'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                sh_om = "  where   Id='" & IdDeh & "' and  SabtDa='1'  "
            Else
                dt = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtBa='1'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    sh_om = "  where   Id='" & IdDeh & "' and  SabtBa='1'   "
                Else
                    dt = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtSh='1'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        sh_om = "  where  Id='" & IdDeh & "' and  SabtSh='1'   "
                    End If
                End If
            End If
        End If
        ' The sums below join only Coding rows with sabt='1'. If no row carries that mark, they
        ' would find nothing. So this update marks two kinds of rows: group 6 rows, and group 7
        ' rows outside kol 3, that have codet2>0; and group 7 kol 3 rows with codet1>0 and
        ' codet2=0.
        dt = objDbfunctions.FunQry("select  top(1) Sabt from Coding where  Sabt='1' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            objDbfunctions.FunQry("update Coding set Sabt='1' where ( ((codeg=6  or (codeg=7 and codek<>3) ) and codet2>0) or ( codeg=7 and codek=3 and codet1>0 and codet2=0))  ", ClsFunction.DataType.DataTable)
        End If

        ' Each distinct registered unit is read once. Later code reads its columns by position: 0
        ' code_a, 1 code_sh, 2 code_b, 3 code_da, 4 code_dy, 5 name_dy.
        dtk = objDbfunctions.FunQrychekad(" select distinct  code_a, code_sh, code_b, code_da, code_dy, name_dy from dehyari  where sabt=1   ", ClsFunction.DataType.DataTable)
        Dim sal_t As String = ""
        If dtk.Rows.Count > 0 Then
            For j As Integer = 0 To dtk.Rows.Count - 1
                nam_ostan = ""
                nam_bakhsh = ""
                ds = New DataTable
                Dim ss As String = ""
                ' Each name comes from the system database through FunQry_Sys. A lookup that finds
                ' no row leaves its name empty, so the report still gets a row for that unit. The
                ' bakhsh name is held in ss.
                ds = objDbfunctions.FunQry_Sys("select name_a from Ostan  where code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'   ", ClsFunction.DataType.DataTable)
                If ds.Rows.Count > 0 Then
                    nam_ostan = ds.Rows(0).Item(0).ToString.Trim
                End If

                ds = objDbfunctions.FunQry_Sys("select name_b from bakhsh  where code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and code_sh='" & Trim(dtk.Rows(j).Item(1).ToString) & "' and code_b='" & Trim(dtk.Rows(j).Item(2).ToString) & "'   ", ClsFunction.DataType.DataTable)
                If ds.Rows.Count > 0 Then
                    ss = ds.Rows(0).Item(0).ToString.Trim
                End If
                nam_shahrestan = ""
                ds = objDbfunctions.FunQry_Sys("select name_sh from shahrastan  where code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and code_sh='" & Trim(dtk.Rows(j).Item(1).ToString) & "'    ", ClsFunction.DataType.DataTable)
                If ds.Rows.Count > 0 Then
                    nam_shahrestan = ds.Rows(0).Item(0).ToString.Trim
                End If
                nam_dehestan = ""
                ds = objDbfunctions.FunQry_Sys("select name_da from dahastan  where code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and code_sh='" & Trim(dtk.Rows(j).Item(1).ToString) & "' and code_b='" & Trim(dtk.Rows(j).Item(2).ToString) & "' and code_da='" & Trim(dtk.Rows(j).Item(3).ToString) & "'    ", ClsFunction.DataType.DataTable)
                If ds.Rows.Count > 0 Then
                    nam_dehestan = ds.Rows(0).Item(0).ToString.Trim
                End If

                ' nam_ostan is reused as a caption of five lines: province, shahrestan, bakhsh,
                ' dehestan and the unit name. A level whose name was not found shows as an empty
                ' line.
                nam_ostan = nam_ostan & Environment.NewLine & nam_shahrestan & Environment.NewLine & ss & Environment.NewLine & nam_dehestan & Environment.NewLine & Trim(dtk.Rows(j).Item(5).ToString)
                sal_t = ""
                ' Only signatories marked سوم whose date_as..date_ta range contains date_roze, and
                ' whose codes match this unit, are read. ORDER BY code DESC makes row 0 the one
                ' with the highest code. Only its name, column 1, is used, with the Persian yeh
                ' replaced by the Arabic yeh. If there is no match, sal_t stays empty.
                dtem = objDbfunctions.FunQrychekad("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & date_roze & "' and date_ta>='" & date_roze & "' and  amzakonade=N'سوم' and code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and code_sh='" & Trim(dtk.Rows(j).Item(1).ToString) & "' and code_b='" & Trim(dtk.Rows(j).Item(2).ToString) & "' and code_da='" & Trim(dtk.Rows(j).Item(3).ToString) & "' and code_dy='" & Trim(dtk.Rows(j).Item(4).ToString) & "' ORDER BY code DESC ", ClsFunction.DataType.DataTable)
                If dtem.Rows.Count > 0 Then

                    sal_t = Trim(dtem.Rows(0).Item(1).ToString).Replace("ی", "ي")
                End If
                Dim date_s1, date_s2, sal_t1, code_mon As String
                ' Each month becomes a text range from day 01 to day 31 of id_salmali. For
                ' example, ma=3 with year 1400 gives '1400/03/01'..'1400/03/31'. This compares
                ' date_s as text, so it only matches dates stored in the same zero-padded
                ' year/month/day form. date_s2 keeps the month number as unpadded text, such as
                ' "3".
                For ma As Integer = 1 To 12
                    date_s1 = ""
                    date_s2 = ""
                    If ma = 1 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/01/01' and sanad1.date_s <='" & id_salmali & "/01/31' "
                        date_s2 = "1"
                    End If
                    If ma = 2 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/02/01' and sanad1.date_s <='" & id_salmali & "/02/31' "
                        date_s2 = "2"
                    End If
                    If ma = 3 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/03/01' and sanad1.date_s <='" & id_salmali & "/03/31' "
                        date_s2 = "3"
                    End If
                    If ma = 4 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/04/01' and sanad1.date_s <='" & id_salmali & "/04/31' "
                        date_s2 = "4"
                    End If
                    If ma = 5 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/05/01' and sanad1.date_s <='" & id_salmali & "/05/31' "
                        date_s2 = "5"
                    End If
                    If ma = 6 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/06/01' and sanad1.date_s <='" & id_salmali & "/06/31' "
                        date_s2 = "6"
                    End If
                    If ma = 7 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/07/01' and sanad1.date_s <='" & id_salmali & "/07/31' "
                        date_s2 = "7"
                    End If
                    If ma = 8 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/08/01' and sanad1.date_s <='" & id_salmali & "/08/31' "
                        date_s2 = "8"
                    End If
                    If ma = 9 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/09/01' and sanad1.date_s <='" & id_salmali & "/09/31' "
                        date_s2 = "9"
                    End If
                    If ma = 10 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/10/01' and sanad1.date_s <='" & id_salmali & "/10/31' "
                        date_s2 = "10"
                    End If
                    If ma = 11 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/11/01' and sanad1.date_s <='" & id_salmali & "/11/31' "
                        date_s2 = "11"
                    End If
                    If ma = 12 Then
                        date_s1 = " and sanad1.date_s >='" & id_salmali & "/12/01' and sanad1.date_s <='" & id_salmali & "/12/31' "
                        date_s2 = "12"
                    End If
                    ' The totals are reset every month so that one month's sum never carries into
                    ' the next.
                    Dim Jam_g6, Jam_g7, Jam_g7_k As Double
                    Jam_g6 = 0
                    Jam_g7 = 0
                    Jam_g7_k = 0


                    ' Jam_g6 sums mab_bas minus mab_bad over group 6 lines of this unit in this
                    ' year and month. Documents whose noe is 1 or 2 are skipped; a null noe is
                    ' kept. A Coding row can match in two ways: unit-specific rows for group 7 kol
                    ' 3, or rows shared through CodeDy='00' for group 6 and the rest of group 7.
                    ' code_t2 must match as well.
                    d0 = objDbfunctions.FunQry(" select sum(sanad2.mab_bas-sanad2.mab_bad) FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND  sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy INNER JOIN  Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND    sanad2.code_t = Coding.CodeT1 AND sanad2.code_t2 = Coding.CodeT2 AND ((sanad2.code_a = Coding.CodeA AND sanad2.code_sh = Coding.CodeSh AND   sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND sanad2.code_dy = Coding.CodeDy and   Coding.codeg =7   AND Coding.codek=3 ) or ( Coding.CodeDy='00' and ( Coding.codeg =6 or ( Coding.codeg =7 and  Coding.codek <>3 ) ) )) and Coding.sabt='1'  and  ( Coding.CodeT2 > 0 or Coding.CodeT1 > 0)  where (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=6 and   sanad2.salmali='" & id_salmali & "'  AND sanad2.code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and  sanad2.code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and sanad2.code_sh='" & Trim(dtk.Rows(j).Item(1).ToString) & "' and sanad2.code_b='" & Trim(dtk.Rows(j).Item(2).ToString) & "' and sanad2.code_da='" & Trim(dtk.Rows(j).Item(3).ToString) & "' and sanad2.code_dy='" & Trim(dtk.Rows(j).Item(4).ToString) & "'    " & date_s1 & "", ClsFunction.DataType.DataTable)

                    ' SUM over no rows still returns one row holding NULL. Its ToString is empty
                    ' and Val of that is 0, so a month with no entries records 0 instead of
                    ' failing.
                    If d0.Rows.Count > 0 Then
                        Jam_g6 = Val(d0.Rows(0).Item(0).ToString)
                    End If
                    ' Jam_g7 takes the opposite sign, mab_bad minus mab_bas, over group 7 kol 3
                    ' lines. This join ignores code_t2 and only accepts Coding rows specific to
                    ' this unit.
                    d1 = objDbfunctions.FunQry(" select sum(sanad2.mab_bad-sanad2.mab_bas) FROM          sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND  sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy INNER JOIN  Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND    sanad2.code_t = Coding.CodeT1  AND ((sanad2.code_a = Coding.CodeA AND sanad2.code_sh = Coding.CodeSh AND   sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND sanad2.code_dy = Coding.CodeDy and   Coding.codeg =7   AND Coding.codek=3 ) ) and Coding.sabt='1' and     ( Coding.CodeT2 = 0 or Coding.CodeT1 > 0) where  (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=7 and sanad2.code_k=3 and   sanad2.salmali='" & id_salmali & "'  AND sanad2.code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and  sanad2.code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and sanad2.code_sh='" & Trim(dtk.Rows(j).Item(1).ToString) & "' and sanad2.code_b='" & Trim(dtk.Rows(j).Item(2).ToString) & "' and sanad2.code_da='" & Trim(dtk.Rows(j).Item(3).ToString) & "' and sanad2.code_dy='" & Trim(dtk.Rows(j).Item(4).ToString) & "'  " & date_s1 & "", ClsFunction.DataType.DataTable)

                    If d1.Rows.Count > 0 Then
                        Jam_g7 = Val(d1.Rows(0).Item(0).ToString)
                    End If
                    ' Jam_g7_k sums group 7 kol 1 lines with the same sign as Jam_g7 and the same
                    ' join as Jam_g6. Because the unit-specific branch of that join requires kol
                    ' 3, only shared CodeDy='00' Coding rows can match here.
                    d2 = objDbfunctions.FunQry(" select sum(sanad2.mab_bad-sanad2.mab_bas) FROM            sanad1 INNER JOIN   sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND  sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND sanad1.code_dy = sanad2.code_dy INNER JOIN  Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND    sanad2.code_t = Coding.CodeT1 AND sanad2.code_t2 = Coding.CodeT2 AND ((sanad2.code_a = Coding.CodeA AND sanad2.code_sh = Coding.CodeSh AND   sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND sanad2.code_dy = Coding.CodeDy and   Coding.codeg =7   AND Coding.codek=3 ) or ( Coding.CodeDy='00' and ( Coding.codeg =6 or ( Coding.codeg =7 and  Coding.codek <>3 ) ) )) and Coding.sabt='1' and    ( Coding.CodeT2 > 0 or Coding.CodeT1 > 0) where  (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=7 and sanad2.code_k=1  and   sanad2.salmali='" & id_salmali & "'  AND sanad2.code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and  sanad2.code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and sanad2.code_sh='" & Trim(dtk.Rows(j).Item(1).ToString) & "' and sanad2.code_b='" & Trim(dtk.Rows(j).Item(2).ToString) & "' and sanad2.code_da='" & Trim(dtk.Rows(j).Item(3).ToString) & "' and sanad2.code_dy='" & Trim(dtk.Rows(j).Item(4).ToString) & "'  " & date_s1 & "", ClsFunction.DataType.DataTable)

                    If d2.Rows.Count > 0 Then
                        Jam_g7_k = Val(d2.Rows(0).Item(0).ToString)
                    End If
                    Dim d8 As DataTable
                    ' This collects the distinct name_t2 of the Codeing_t2 entries used by this
                    ' unit's group 7 lines in this month. An entry matches either by the unit's
                    ' own codes or as a shared entry with CodeDy='00'.
                    d8 = objDbfunctions.FunQry(" SELECT      distinct   Codeing_t2.name_t2 FROM             sanad1 INNER JOIN sanad2 ON  sanad1.code_dy =  sanad2.code_dy AND  sanad1.salmali =  sanad2.salmali AND  sanad1.code_s =  sanad2.code_s AND  sanad1.code_da =  sanad2.code_da AND   sanad1.code_b =  sanad2.code_b AND  sanad1.code_sh =  sanad2.code_sh AND  sanad1.code_a =  sanad2.code_a INNER JOIN   Codeing_t2 ON  ((sanad2.code_a =  Codeing_t2.CodeA AND  sanad2.code_sh =  Codeing_t2.CodeSh AND  sanad2.code_b =  Codeing_t2.CodeB AND  sanad2.code_da =  Codeing_t2.CodeDa AND   sanad2.code_dy =  Codeing_t2.CodeDy) or Codeing_t2.CodeDy='00')  AND  sanad2.code_g =  Codeing_t2.CodeG AND  sanad2.code_k =  Codeing_t2.CodeK AND  sanad2.code_m =  Codeing_t2.CodeM AND   sanad2.code_t =  Codeing_t2.CodeT1 AND  sanad2.code_t2 =  Codeing_t2.codet2   where  (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=7  and   sanad2.salmali='" & id_salmali & "'  AND sanad2.code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and  sanad2.code_a='" & Trim(dtk.Rows(j).Item(0).ToString) & "'  and sanad2.code_sh='" & Trim(dtk.Rows(j).Item(1).ToString) & "' and sanad2.code_b='" & Trim(dtk.Rows(j).Item(2).ToString) & "' and sanad2.code_da='" & Trim(dtk.Rows(j).Item(3).ToString) & "' and sanad2.code_dy='" & Trim(dtk.Rows(j).Item(4).ToString) & "'  " & date_s1 & "", ClsFunction.DataType.DataTable)

                    code_mon = ""
                    ' The names are joined with " - ". For example, two names A and B give "A -
                    ' B". The order is whatever the query returns, since it has no ORDER BY. When
                    ' nothing is found, code_mon stays empty.
                    If d8.Rows.Count > 0 Then
                        For i As Integer = 0 To d8.Rows.Count - 1
                            If i = 0 Then
                                code_mon = d8.Rows(i).Item(0).ToString.Trim
                            Else
                                code_mon = code_mon & " - " & d8.Rows(i).Item(0).ToString.Trim
                            End If
                        Next

                    End If

                    ' The values are added by position, so their order must match the columns of
                    ' Amalkarmahane. There are thirteen: the five codes, the caption, the
                    ' signatory name, the month as text, the three sums, the month as an integer
                    ' and the joined names.
                    dtp.Tables("Amalkarmahane").Rows.Add(Trim(dtk.Rows(j).Item(0).ToString), Trim(dtk.Rows(j).Item(1).ToString), Trim(dtk.Rows(j).Item(2).ToString), Trim(dtk.Rows(j).Item(3).ToString), Trim(dtk.Rows(j).Item(4).ToString), nam_ostan, sal_t, date_s2, Jam_g6, Jam_g7, Jam_g7_k, ma, code_mon)


                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' The splash dialog runs modally with noe set to 13 before the report is built. The report
    ''' therefore uses the table as it stands when that dialog closes.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click


        SplashScreen.noe = 13

        SplashScreen.ShowDialog()


        Dim rp As New amalkardmahRp2
        chap_samat = False
        ' The report reads the Amalkarmahane table directly, so the rows added in
        ' PrintAmalgarMahaneShow2 become its data. rep_set.seting then applies its settings to the
        ' report object before the "sal" parameter gets the year prefix plus set_data.id_salmali.
        rp.SetDataSource(dtp.Tables("Amalkarmahane"))
        rep_set.seting(rp)
        chap_samat = False
        rp.SetParameterValue("sal", "سال " & set_data.id_salmali)
        Form_gozaresh.CrystalReportViewer1.ReportSource = rp
        ' ShowDialog blocks until the viewer is closed, so the report is closed and disposed only
        ' after the user has finished with it.
        Form_gozaresh.ShowDialog()
        rp.Close()
        rp.Dispose()
    End Sub
End Class
