' Builds a month-by-month table of account totals for each unit in the fiscal year id_salmali and
' shows it as a Crystal report. PrintAmalgarMahaneShow empties the shared dtp "Amalkarmahane"
' table. It then reads the units marked sabt=1 from dehyari and, for every unit and each of the 12
' months, runs three sum queries over sanad1/sanad2 joined to Coding and adds one row.
' PrintAmalgarMahane then binds that same table to the amalkardmahRp report, sets the year
' parameter and shows it modally in Form_gozaresh. Both methods rely on the shared dtp dataset,
' id_salmali and objDbfunctions.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Frm_GozareshTajmi
  
    Inherits System.Windows.Forms.Form

    Public Sub PrintAmalgarMahaneShow()
        ' Clearing first means each call rebuilds the table from scratch instead of appending to
        ' rows left from an earlier run.
        dtp.Tables("Amalkarmahane").Rows.Clear()
        Dim dtpp As New DataTable
        Dim dt_ad1, dt_ad2, dt_ad3 As DataTable
        Dim dt_ax As DataTable, dtg As New DataTable
        dt_ad1 = New DataTable
        dt_ad2 = New DataTable
        dt_ad3 = New DataTable
        Dim s_where As String = ""
        Dim j As Integer
        ' The flags are checked in the order SabtDy, SabtDa, SabtBa, SabtSh, and the first one set
        ' wins. If none is set, s_where stays "".
        dtpp = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtDy='1'  ", ClsFunction.DataType.DataTable)
        If dtpp.Rows.Count > 0 Then
            s_where = "  where   Id='" & IdDeh & "' and  SabtDy='1'  "
        Else
            dtpp = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtDa='1'  ", ClsFunction.DataType.DataTable)
            If dtpp.Rows.Count > 0 Then
                s_where = "  where   Id='" & IdDeh & "' and  SabtDa='1'  "
            Else
                dtpp = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtBa='1'  ", ClsFunction.DataType.DataTable)
                If dtpp.Rows.Count > 0 Then
                    s_where = "  where   Id='" & IdDeh & "' and  SabtBa='1'   "
                Else
                    dtpp = objDbfunctions.FunQry("select top(1) id from dehyariShow where  Id='" & IdDeh & "' and SabtSh='1'  ", ClsFunction.DataType.DataTable)
                    If dtpp.Rows.Count > 0 Then
                        s_where = "  where  Id='" & IdDeh & "' and  SabtSh='1'   "
                    End If
                End If
            End If
        End If

        ' The three sum queries below join only Coding rows with sabt='1', so if none are marked
        ' every month would total 0. In that case the update marks these rows: code_g 6, or code_g
        ' 7 with code_k other than 3, that have codet2>0; and code_g 7/code_k 3 rows with codet1>0
        ' and codet2=0. The update runs only when no row at all is marked; a single marked row
        ' skips it.
        dtpp = objDbfunctions.FunQry("select  top(1) Sabt from Coding where  Sabt='1' ", ClsFunction.DataType.DataTable)
        If dtpp.Rows.Count < 1 Then
            objDbfunctions.FunQry("update Coding set Sabt='1' where ( ((codeg=6  or (codeg=7 and codek<>3) ) and codet2>0) or ( codeg=7 and codek=3 and codet1>0 and codet2=0))  ", ClsFunction.DataType.DataTable)
        End If
        ' Each distinct combination of the five unit codes plus name_dy becomes one group of 12
        ' report rows. The Item(0)..Item(5) reads below depend on this column order: code_a,
        ' code_sh, code_b, code_da, code_dy, name_dy.
        dt_ax = objDbfunctions.FunQrychekad(" select distinct  code_a, code_sh, code_b, code_da, code_dy, name_dy from dehyari  where sabt=1   ", ClsFunction.DataType.DataTable)
        Dim OstanName As String = ""
      
        ' When no unit is marked, the table stays empty after the clear above and the report has
        ' no rows.
        If dt_ax.Rows.Count > 0 Then
            For z As Integer = 0 To dt_ax.Rows.Count - 1

                ' Reset for each unit so that a name found for one unit never carries over to a
                ' following unit that has no match.
                OstanName = ""
                ' Keeps signer rows whose date_as..date_ta range contains set_data.date_roze, with
                ' the fixed amzakonade value, for this unit's five codes. ORDER BY code DESC makes
                ' row 0 the one with the highest code. Its name column (index 1) is kept with
                ' Persian ye replaced by Arabic ye.
                dtg = objDbfunctions.FunQrychekad("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & set_data.date_roze & "' and date_ta>='" & set_data.date_roze & "' and  amzakonade=N'سوم' and code_a='" & Trim(dt_ax.Rows(z).Item(0).ToString) & "'  and code_sh='" & Trim(dt_ax.Rows(z).Item(1).ToString) & "' and code_b='" & Trim(dt_ax.Rows(z).Item(2).ToString) & "' and code_da='" & Trim(dt_ax.Rows(z).Item(3).ToString) & "' and code_dy='" & Trim(dt_ax.Rows(z).Item(4).ToString) & "' ORDER BY code DESC ", ClsFunction.DataType.DataTable)
                If dtg.Rows.Count > 0 Then
                    OstanName = Trim(dtg.Rows(0).Item(1).ToString).Replace("ی", "ي")
                End If

                ' j is both the month used to build the date filter and the month number stored in
                ' the row's second-to-last column.
                For j = 1 To 12
                    Dim FilterString As String = ""
                    Dim MahNamesh As String = ""

                    ' The bounds are compared as strings, so with date_s held as yyyy/MM/dd the
                    ' /31 upper bound covers every day of any month, including 29- or 30-day ones.
                    ' For j=2 the filter keeps id_salmali/02/01 through id_salmali/02/31, which is
                    ' the whole second month.
                    If j = 1 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/01/01' and sanad1.date_s <='" & id_salmali & "/01/31' "
                        MahNamesh = "فروردین"
                    End If
                    If j = 2 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/02/01' and sanad1.date_s <='" & id_salmali & "/02/31' "
                        MahNamesh = "اردیبهشت"
                    End If
                    If j = 3 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/03/01' and sanad1.date_s <='" & id_salmali & "/03/31' "
                        MahNamesh = "خرداد"
                    End If
                    If j = 4 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/04/01' and sanad1.date_s <='" & id_salmali & "/04/31' "
                        MahNamesh = "تیر"
                    End If
                    If j = 5 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/05/01' and sanad1.date_s <='" & id_salmali & "/05/31' "
                        MahNamesh = "مرداد"
                    End If
                    If j = 6 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/06/01' and sanad1.date_s <='" & id_salmali & "/06/31' "
                        MahNamesh = "شهریور"
                    End If
                    If j = 7 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/07/01' and sanad1.date_s <='" & id_salmali & "/07/31' "
                        MahNamesh = "مهر"
                    End If
                    If j = 8 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/08/01' and sanad1.date_s <='" & id_salmali & "/08/31' "
                        MahNamesh = "آبان"
                    End If
                    If j = 9 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/09/01' and sanad1.date_s <='" & id_salmali & "/09/31' "
                        MahNamesh = "آذر"
                    End If
                    If j = 10 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/10/01' and sanad1.date_s <='" & id_salmali & "/10/31' "
                        MahNamesh = "دی"
                    End If
                    If j = 11 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/11/01' and sanad1.date_s <='" & id_salmali & "/11/31' "
                        MahNamesh = "بهمن"
                    End If
                    If j = 12 Then
                        FilterString = " and sanad1.date_s >='" & id_salmali & "/12/01' and sanad1.date_s <='" & id_salmali & "/12/31' "
                        MahNamesh = "اسفند"
                    End If

                    ' Each value stays 0 unless its query returns a number.
                    Dim val7 As Double = 0
                    Dim val2 As Double = 0
                    Dim val3 As Double = 0

                    ' val7 is mab_bas minus mab_bad over code_g 6 lines of this unit and month.
                    ' Documents whose noe is 1 or 2 are excluded, while a null noe is counted.
                    ' Because sanad2.code_g must equal Coding.CodeG, only the second OR branch can
                    ' match, so the lines match Coding rows with CodeDy='00' and codeg 6 rather
                    ' than the unit's own coding rows.
                    dt_ad1 = objDbfunctions.FunQry(" select sum(sanad2.mab_bas-sanad2.mab_bad) " _
                & "FROM            sanad1 INNER JOIN " _
                & "  sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND " _
                & "sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND " _
                & " sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND " _
                & "sanad1.code_dy = sanad2.code_dy INNER JOIN  " _
                & "Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND " _
                & "sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND   " _
                & " sanad2.code_t = Coding.CodeT1 AND sanad2.code_t2 = Coding.CodeT2 AND ((sanad2.code_a = Coding.CodeA AND " _
                & "sanad2.code_sh = Coding.CodeSh AND  " _
                & " sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND" _
                 & " sanad2.code_dy = Coding.CodeDy and  " _
                 & " Coding.codeg =7   AND Coding.codek=3 ) or ( Coding.CodeDy='00' and ( Coding.codeg =6 or ( Coding.codeg =7 and  Coding.codek <>3 ) ) )) and Coding.sabt='1'  and  ( Coding.CodeT2 > 0 or Coding.CodeT1 > 0)" _
                & "  where (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=6 and  " _
                & " sanad2.salmali='" & id_salmali & "' " _
                & " AND sanad2.code_a='" & dt_ax.Rows(z).Item(0).ToString & "' " _
                & " and  sanad2.code_a='" & dt_ax.Rows(z).Item(0).ToString & "' " _
                 & " and sanad2.code_sh='" & dt_ax.Rows(z).Item(1).ToString & "'" _
                & " and sanad2.code_b='" & dt_ax.Rows(z).Item(2).ToString & "'" _
                & " and sanad2.code_da='" & dt_ax.Rows(z).Item(3).ToString & "'" _
                & " and sanad2.code_dy='" & dt_ax.Rows(z).Item(4).ToString & "'    " _
                & FilterString, ClsFunction.DataType.DataTable)
                    ' SUM over no lines still returns one row holding NULL. Its ToString is empty
                    ' and Val turns that into 0, so a month with no documents shows 0.
                    If dt_ad1.Rows.Count > 0 Then
                        val7 = Val(dt_ad1.Rows(0).Item(0).ToString)
                    End If

                    ' val2 uses the opposite sign, mab_bad minus mab_bas, over code_g 7/code_k 3
                    ' lines. Here the Coding row must carry the same five unit codes as the line,
                    ' and code_t2 is not part of the join, so lines match on code_t against CodeT1
                    ' only.
                    dt_ad2 = objDbfunctions.FunQry(" select sum(sanad2.mab_bad-sanad2.mab_bas) " _
               & "FROM          sanad1 INNER JOIN " _
               & "  sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND " _
               & "sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND " _
               & " sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND " _
               & "sanad1.code_dy = sanad2.code_dy INNER JOIN  " _
               & "Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND " _
               & "sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND   " _
               & " sanad2.code_t = Coding.CodeT1  AND ((sanad2.code_a = Coding.CodeA AND " _
               & "sanad2.code_sh = Coding.CodeSh AND  " _
               & " sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND" _
                & " sanad2.code_dy = Coding.CodeDy and  " _
                & " Coding.codeg =7   AND Coding.codek=3 ) ) and Coding.sabt='1' and    " _
                & " ( Coding.CodeT2 = 0 or Coding.CodeT1 > 0)" _
                & " where  (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=7 and sanad2.code_k=3 and   " _
               & "sanad2.salmali='" & id_salmali & "' " _
               & " AND sanad2.code_a='" & dt_ax.Rows(z).Item(0).ToString & "' " _
               & " and  sanad2.code_a='" & dt_ax.Rows(z).Item(0).ToString & "' " _
                & " and sanad2.code_sh='" & dt_ax.Rows(z).Item(1).ToString & "'" _
               & " and sanad2.code_b='" & dt_ax.Rows(z).Item(2).ToString & "'" _
               & " and sanad2.code_da='" & dt_ax.Rows(z).Item(3).ToString & "'" _
               & " and sanad2.code_dy='" & dt_ax.Rows(z).Item(4).ToString & "'  " _
               & FilterString, ClsFunction.DataType.DataTable)
                    If dt_ad2.Rows.Count > 0 Then
                        val2 = Val(dt_ad2.Rows(0).Item(0).ToString)
                    End If

                    ' val3 is mab_bad minus mab_bas over code_g 7/code_k 1 lines. Since code_k 1
                    ' can never meet the codek=3 branch, these lines match only Coding rows with
                    ' CodeDy='00', codeg 7 and codek other than 3.
                    dt_ad3 = objDbfunctions.FunQry(" select sum(sanad2.mab_bad-sanad2.mab_bas) " _
               & "FROM            sanad1 INNER JOIN " _
               & "  sanad2 ON sanad1.salmali = sanad2.salmali AND sanad1.code_s = sanad2.code_s AND " _
               & "sanad1.code_a = sanad2.code_a AND sanad1.code_sh = sanad2.code_sh AND " _
               & " sanad1.code_b = sanad2.code_b AND sanad1.code_da = sanad2.code_da AND " _
               & "sanad1.code_dy = sanad2.code_dy INNER JOIN  " _
               & "Coding ON sanad2.salmali = Coding.Salmali AND sanad2.code_g = Coding.CodeG AND " _
               & "sanad2.code_k = Coding.CodeK AND sanad2.code_m = Coding.CodeM AND   " _
               & " sanad2.code_t = Coding.CodeT1 AND sanad2.code_t2 = Coding.CodeT2 AND ((sanad2.code_a = Coding.CodeA AND " _
               & "sanad2.code_sh = Coding.CodeSh AND  " _
               & " sanad2.code_b = Coding.CodeB AND sanad2.code_da = Coding.CodeDa AND" _
                & " sanad2.code_dy = Coding.CodeDy and  " _
                & " Coding.codeg =7   AND Coding.codek=3 ) or ( Coding.CodeDy='00' and ( Coding.codeg =6 or ( Coding.codeg =7 and  Coding.codek <>3 ) ) )) and Coding.sabt='1' and    " _
                & "( Coding.CodeT2 > 0 or Coding.CodeT1 > 0)" _
                & " where  (  ( (sanad1.noe <> 1) AND (sanad1.noe <> 2))or sanad1.noe is null  )   and sanad2.code_g=7 and sanad2.code_k=1  and   " _
               & "sanad2.salmali='" & id_salmali & "' " _
               & " AND sanad2.code_a='" & dt_ax.Rows(z).Item(0).ToString & "' " _
               & " and  sanad2.code_a='" & dt_ax.Rows(z).Item(0).ToString & "' " _
                & " and sanad2.code_sh='" & Trim(dt_ax.Rows(z).Item(1).ToString) & "'" _
               & " and sanad2.code_b='" & dt_ax.Rows(z).Item(2).ToString & "'" _
               & " and sanad2.code_da='" & dt_ax.Rows(z).Item(3).ToString & "'" _
               & " and sanad2.code_dy='" & dt_ax.Rows(z).Item(4).ToString & "'  " _
               & FilterString, ClsFunction.DataType.DataTable)
                    If dt_ad3.Rows.Count > 0 Then
                        val3 = Val(dt_ad3.Rows(0).Item(0).ToString)
                    End If

                    ' The argument order must match the Amalkarmahane columns: the five trimmed
                    ' codes, name_dy, signer name, month name, val7, val2, val3, month number and
                    ' an empty last value. Every unit gets one row per month, so 5 units give 60
                    ' rows.
                    dtp.Tables("Amalkarmahane").Rows.Add(
                        Trim(dt_ax.Rows(z).Item(0).ToString),
                        Trim(dt_ax.Rows(z).Item(1).ToString),
                        Trim(dt_ax.Rows(z).Item(2).ToString),
                        Trim(dt_ax.Rows(z).Item(3).ToString),
                        Trim(dt_ax.Rows(z).Item(4).ToString),
                        Trim(dt_ax.Rows(z).Item(5).ToString),
                        OstanName,
                        MahNamesh,
                        val7,
                        val2,
                        val3,
                        j, "")
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Shows the rows that PrintAmalgarMahaneShow last put in dtp "Amalkarmahane", so that table
    ''' must be filled before this runs.
    ''' </summary>
    Private Sub PrintAmalgarMahane()
        ' The splash is shown modally with noe set to 11, so the report below is built only after
        ' the splash closes.
        SplashScreen.noe = 11
        SplashScreen.ShowDialog()
        Dim frm As New amalkardmahRp
        chap_samat = False

        ' The report reads the shared table directly, so it shows exactly the rows the table holds
        ' at this moment.
        frm.SetDataSource(dtp.Tables("Amalkarmahane"))
        seting(frm)
        ' chap_samat is set to False both before and after seting(frm) is called.
        chap_samat = False
        ' The sal parameter receives the fixed prefix followed by the fiscal year from id_salmali.
        frm.SetParameterValue("sal", "سال " & id_salmali)
        Form_gozaresh.CrystalReportViewer1.ReportSource = frm
        ' ShowDialog blocks until the viewer is closed. Only then are the report object closed and
        ' disposed, so the viewer keeps a live report while it is open.
        Form_gozaresh.ShowDialog()
        frm.Close()
        frm.Dispose()

    End Sub
End Class
