' Builds a monthly retirement-insurance list report for the current unit (code_a, code_sh, code_b,
' code_da, code_dy) when ToolStripButton2 is clicked. It fills the staging table
' p_M_Mohasebe_HogogShowKoliFuShow twice and runs the same set of SUM queries after each fill. The
' first fill copies the month's rows from p_M_Mohasebe_Hogog into the Mab*_1 amounts, and the
' second copies rows from the p_M_Mohasebe_Moavage_showFu function into the M* amounts. The two
' sets, their per-item totals, a headcount, the organisation details, a signer's name and the
' total written in words are then passed to a ListBazneshastagi report shown in Form_gozaresh.
' Every query is scoped by the same five unit codes, so each run replaces only this unit's staging
' rows.
Imports System.Data.SqlClient
Partial Public Class G_Frm_M_ListBimeBazneshashtegi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole report in one pass: six renaming updates, input checks, the two staging
    ''' passes with their sums, then the report build and display.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' ShKarkah and, below, jammazamazamashmolbadastmozd are reset at the start of each run;
        ' this method does not read either of them afterwards.
        ShKarkah = ""
        ' Each of these six updates rewrites name_taahodat or name_amalkar from the spelling with
        ' a single space after the first word to the spelling with two spaces, which is the form
        ' the third name in the '11 sums matches. The updates run on every click before any check
        ' and apply to all rows of each table, not only this unit's.
        Call objDbfunctions.FunQry("update   p_taahodat_estekhdam_hesab set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)
        Call objDbfunctions.FunQry("update  p_av_taahodat_khososiat set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)
        Call objDbfunctions.FunQry("update     p_av_moarefi_taahodat set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)
        Call objDbfunctions.FunQry("update   p_avtaahodat_mohasebat set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)
        Call objDbfunctions.FunQry("update   p_M_Mohasebe_Moavage set  name_amalkar=N'مقرری  ماه اول - معافیت کارکنان'  where  name_amalkar=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)

        Call objDbfunctions.FunQry("update   p_M_Mohasebe_Hogog set  name_amalkar=N'مقرری  ماه اول - معافیت کارکنان'  where  name_amalkar=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)

        ' Cleared before any early Exit Sub, so the reset happens even when the year check below
        ' fails.
        jammazamazamashmolbadastmozd = 0

        Dim rpt As ListBazneshastagi
        ' M1..M14 hold the second-pass sums, taken after the staging table is refilled from
        ' p_M_Mohasebe_Moavage_showFu; they are paired with the Mab*_1 values further down.
        Dim M1 As Double
        Dim M2 As Double
        Dim M3 As Double
        Dim M4 As Double
        Dim M5 As Double
        Dim M6 As Double
        Dim M7 As Double
        Dim M8 As Double
        Dim M9 As Double

        Dim M10 As Double
        Dim M11 As Double
        Dim M12 As Double
        Dim M13 As Double
        Dim M14 As Double


        ' Tables("ListBazneshastagi") returns Nothing when the dataset has no such table, and the
        ' resulting exception is swallowed, so a missing table does not stop the report.
        Try
            DataSetBime.Tables("ListBazneshastagi").Clear()
        Catch ex As Exception

        End Try

        ' The year must have at least four characters, all digits, and OrElse skips the scan when
        ' it is too short. Only ASCII digits are accepted, because Val and the sum queries, which
        ' compare t1.Text as typed, agree only for those.
        If t1.TextLength < 4 OrElse Not Array.TrueForAll(t1.Text.ToCharArray(), Function(ch) ch >= "0"c AndAlso ch <= "9"c) Then
            Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نماييد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' First staging pass: clears every staging row of this unit regardless of year and month,
        ' then copies the selected month's rows from p_M_Mohasebe_Hogog. The date check further
        ' down runs only after this, so an invalid date still leaves the staging table rewritten.
        Call objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        ' SelectedIndex is zero-based, so adding 1 gives months 1..12; with no selection it is -1
        ' and the filter uses month 0.
        objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_Hogog where sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' The text in t2 goes through shamsi_to_miliadi.tabdil, and only a result that IsDate
        ' accepts lets the report continue; otherwise the box is cleared and nothing else runs.
        If IsDate(shamsi_to_miliadi.tabdil(t2.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاريخ را صحيح وارد نماييد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Clear()
        Else


            ' The Mab*_1 values hold the first-pass sums, taken from the rows just copied from
            ' p_M_Mohasebe_Hogog.
            Dim Mab7_1, Mab6_1, Mab5_1, Mab4_1, Mab3_1, Mab2_1, Mab1_1 As Double
            Dim Mab9_1, Mab8_1 As Double
            Dim Mab10_1, Mab11_1, Mab12_1, Mab13_1, Mab14_1 As Double

            Mab1_1 = 0
            Mab2_1 = 0
            Mab3_1 = 0
            Mab4_1 = 0
            Mab5_1 = 0
            Mab6_1 = 0
            Mab7_1 = 0
            Mab8_1 = 0
            Mab9_1 = 0
            Mab10_1 = 0
            Mab11_1 = 0
            Mab12_1 = 0
            Mab13_1 = 0
            Mab14_1 = 0

            Dim tbl As DataTable

            M1 = 0
            M2 = 0
            M3 = 0
            M4 = 0
            M5 = 0
            M6 = 0
            M7 = 0
            M8 = 0
            M9 = 0
            M10 = 0
            M11 = 0

            M12 = 0
            M13 = 0
            M14 = 0
            '1
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'حقوق پايه'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            ' SUM over no rows still returns one row holding NULL. Its ToString gives an empty
            ' string and Val turns that into 0, so a missing pay item becomes 0 rather than an
            ' error.
            If tbl.Rows.Count > 0 Then
                ' Each first-pass sum adds the positive magdar values of one name_amalkar item. It
                ' counts only persons (code_p) who, in the same month and unit, also have a
                ' positive row with the name used in the subquery.
                Mab1_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '2
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده شغل'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Mab2_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '3
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده جذب'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Mab3_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '4
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده ويژه'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and magdar<>0  and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                ' The numbered markers do not follow the variable numbers: marker 4 fills Mab5_1,
                ' and so on down to marker 14, which fills Mab8_1. No query assigns Mab4_1, so it
                ' stays 0.
                Mab5_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '5
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'نوبت کاري'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Mab6_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '6
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'سختي شغل'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Mab7_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '7
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده تلاش'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Mab9_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '8
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'تفاوت حد اقل دريافتي'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Mab10_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '9
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده تطبيق'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Mab11_1 = Val(tbl.Rows(0)(0).ToString)
            End If

            '11
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (" & ClsFunction.toPersianSQL(" name_amalkar=N'مقرري ماه اول'  ") & " or " & ClsFunction.toPersianSQL(" name_amalkar=N'مقرري ماه اول-استقرار'  ") & " or " & ClsFunction.toPersianSQL(" name_amalkar=N'مقرری  ماه اول - معافیت کارکنان'  ") & ") and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'  and magdar<>0  and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            ' The filter accepts any of three names with OR, including the two-space spelling that
            ' the updates at the top produce, so rows written under either older spelling are not
            ' counted unless the renaming ran first.
            If tbl.Rows.Count > 0 Then
                Mab12_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '12
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'بيمه بازنشستگي سهم کارمند'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Mab13_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '13
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'بيمه بازنشستگي سهم کار فرما'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar<>0 and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Mab14_1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '14
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and magdar<>0    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & " ", ClsFunction.DataType.DataTable)

            ' The last query sums the positive rows that carry the subquery's name itself, which
            ' serves as the total for every included person.
            If tbl.Rows.Count > 0 Then
                ' Mab8_1 is the remainder of that total after items 1–11. Mab8_1 itself is still 0
                ' at this point and Mab4_1 is always 0, so neither changes the result, and items
                ' 12–14 are not subtracted. For example, a total of 10,000,000 minus 8,500,000 of
                ' listed items gives Mab8_1 = 1,500,000.
                Mab8_1 = Val(tbl.Rows(0)(0).ToString) - (Mab1_1 + Mab2_1 + Mab3_1 + Mab4_1 + Mab5_1 + Mab6_1 + Mab7_1 + Mab8_1 + Mab9_1 + Mab10_1 + Mab11_1)
            End If

            Dim NameDehyar As String
            Dim CodeDehyar As String

            Dim Adrasskar As String
            Dim tcel1 As DataTable
            Dim TEdad As String

            ' Headcount is the number of distinct code_p with a positive row carrying the same
            ' name used as the filter in the sums, taken from the first-pass data only.
            tcel1 = objDbfunctions.FunQry("select count(distinct code_p)   from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and magdar<>0  and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & "", ClsFunction.DataType.DataTable)
            Adrasskar = ""
            TEdad = ""
            CodeDehyar = ""
            If tcel1.Rows.Count > 0 Then
                ' Val yields a Double that is implicitly turned back into a string for TEdad; with
                ' no matching persons COUNT returns 0, so TEdad becomes "0".
                TEdad = Val(tcel1.Rows(0)(0).ToString)
            End If
            ' The report's organisation name comes from name_shercat, while the code and address
            ' below come from the percentage table.
            NameDehyar = name_shercat

            ' Picks the p_darsade_bazneshastegi rows with the latest tarikh_ejra not after the
            ' first day of the selected month. The comparison is on text, with the cutoff built as
            ' year/month/01 from t1.Text and set_mah's output. If no row qualifies, CodeDehyar and
            ' Adrasskar stay empty.
            tbl = objDbfunctions.FunQry("select * from p_darsade_bazneshastegi as b where  tarikh_ejra<='" & t1.Text & "/" & ClsFunction.set_mah(c1.SelectedIndex + 1).ToString & "/01'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_darsade_bazneshastegi as b where  tarikh_ejra<='" & t1.Text & "/" & ClsFunction.set_mah(c1.SelectedIndex + 1).ToString & "/01'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )   ", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                Try
                    ' A missing code_dastgah or Address column raises an exception that is
                    ' swallowed, leaving whichever value was not yet set empty.
                    CodeDehyar = Trim(tbl.Rows(0)("code_dastgah").ToString)
                    Adrasskar = Trim(tbl.Rows(0)("Address").ToString)
                Catch ex As Exception

                End Try
            End If

            ' Order matters here: all first-pass sums and the headcount are read before this
            ' delete, which again clears this unit's rows.
            Call objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

            ' Second staging pass: rows come from the p_M_Mohasebe_Moavage_showFu function with
            ' arguments code_da, code_dy, 0, year and month. sal_jari and mah_jari are overwritten
            ' with the selected year and month, so the sums below match them whatever the function
            ' returns in those columns.
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, '" & Val(t1.Text) & "' as  sal_jari, '" & Val(c1.SelectedIndex + 1) & "' as  mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_Moavage_showFu('" & code_da & "','" & code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            '1
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'حقوق پايه'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            ' The second-pass queries repeat the first-pass ones but drop the redundant magdar<>0
            ' term, because magdar>0 already excludes zero.
            If tbl.Rows.Count > 0 Then
                M1 = Val(tbl.Rows(0)(0).ToString)
            End If
            '2
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده شغل'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M2 = Val(tbl.Rows(0)(0).ToString)
            End If
            '3
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده جذب'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M3 = Val(tbl.Rows(0)(0).ToString)
            End If
            '4
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده ويژه'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                ' The markers are offset here as well: marker 4 fills M5, marker 7 fills M9 and
                ' marker 14 fills M8, while M4 is never assigned and stays 0.
                M5 = Val(tbl.Rows(0)(0).ToString)
            End If
            '5
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'نوبت کاري'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M6 = Val(tbl.Rows(0)(0).ToString)
            End If
            '6
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'سختي شغل'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M7 = Val(tbl.Rows(0)(0).ToString)
            End If
            '7
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده تلاش'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M9 = Val(tbl.Rows(0)(0).ToString)
            End If
            '8
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'تفاوت حد اقل دريافتي'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M10 = Val(tbl.Rows(0)(0).ToString)
            End If

            '9
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'فوق العاده تطبيق'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M11 = Val(tbl.Rows(0)(0).ToString)
            End If

            '11
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (" & ClsFunction.toPersianSQL(" name_amalkar=N'مقرري ماه اول'  ") & " or " & ClsFunction.toPersianSQL(" name_amalkar=N'مقرري ماه اول-استقرار'  ") & " or " & ClsFunction.toPersianSQL(" name_amalkar=N'مقرری  ماه اول - معافیت کارکنان'  ") & ") and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "'    and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M12 = Val(tbl.Rows(0)(0).ToString)
            End If
            '12
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'بيمه بازنشستگي سهم کارمند'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M13 = Val(tbl.Rows(0)(0).ToString)
            End If
            '13
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'بيمه بازنشستگي سهم کار فرما'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                M14 = Val(tbl.Rows(0)(0).ToString)
            End If
            '14
            tbl = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text & "' and mah_jari='" & c1.SelectedIndex + 1 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & " ", ClsFunction.DataType.DataTable)
            If tbl.Rows.Count > 0 Then
                ' M8 is the second-pass remainder, computed exactly as Mab8_1 was: the subject
                ' total minus items 1–11, with M4 and M8 contributing 0.
                M8 = Val(tbl.Rows(0)(0).ToString) - (M1 + M2 + M3 + M4 + M5 + M6 + M7 + M8 + M9 + M10 + M11)
            End If
            ' Each report parameter name must exist in the ListBazneshastagi report definition;
            ' SetParameterValue is called for every one before the report is shown.
            rpt = New ListBazneshastagi()
            ' Mab1..Mab14 carry the first-pass values, so Mab4 always receives 0.
            rpt.SetParameterValue("Mab1", Mab1_1)
            rpt.SetParameterValue("Mab2", Mab2_1)
            rpt.SetParameterValue("Mab3", Mab3_1)
            rpt.SetParameterValue("Mab4", Mab4_1)
            rpt.SetParameterValue("Mab5", Mab5_1)
            rpt.SetParameterValue("Mab6", Mab6_1)
            rpt.SetParameterValue("Mab7", Mab7_1)
            rpt.SetParameterValue("Mab8", Mab8_1)
            rpt.SetParameterValue("Mab9", Mab9_1)
            rpt.SetParameterValue("Mab10", Mab10_1)
            rpt.SetParameterValue("Mab11", Mab11_1)
            rpt.SetParameterValue("Mab12", Mab12_1)
            rpt.SetParameterValue("Mab13", Mab13_1)
            rpt.SetParameterValue("Mab14", Mab14_1)

            ' m1..m14 carry the second-pass values in the same item order.
            rpt.SetParameterValue("m1", M1)
            rpt.SetParameterValue("m2", M2)
            rpt.SetParameterValue("m3", M3)
            rpt.SetParameterValue("m4", M4)
            rpt.SetParameterValue("m5", M5)
            rpt.SetParameterValue("m6", M6)
            rpt.SetParameterValue("m7", M7)
            rpt.SetParameterValue("m8", M8)
            rpt.SetParameterValue("m9", M9)
            rpt.SetParameterValue("m10", M10)
            rpt.SetParameterValue("m11", M11)
            rpt.SetParameterValue("m12", M12)
            rpt.SetParameterValue("m13", M13)
            rpt.SetParameterValue("m14", M14)



            ' s1..s14 are the per-item totals of both passes, for example s8 = Mab8_1 + M8.
            rpt.SetParameterValue("s1", Mab1_1 + M1)
            rpt.SetParameterValue("s2", Mab2_1 + M2)
            rpt.SetParameterValue("s3", Mab3_1 + M3)
            rpt.SetParameterValue("s4", Mab4_1 + M4)
            rpt.SetParameterValue("s5", Mab5_1 + M5)
            rpt.SetParameterValue("s6", Mab6_1 + M6)
            rpt.SetParameterValue("s7", Mab7_1 + M7)
            rpt.SetParameterValue("s8", Mab8_1 + M8)
            rpt.SetParameterValue("s9", Mab9_1 + M9)
            rpt.SetParameterValue("s10", Mab10_1 + M10)
            rpt.SetParameterValue("s11", Mab11_1 + M11)
            rpt.SetParameterValue("s12", Mab12_1 + M12)
            rpt.SetParameterValue("s13", Mab13_1 + M13)
            rpt.SetParameterValue("s14", Mab14_1 + M14)
            ' The date text is passed as typed; only its validity was checked above.
            rpt.SetParameterValue("dateroz", t2.Text)

            rpt.SetParameterValue("CodeDastgah", CodeDehyar)
            rpt.SetParameterValue("NameDastgah", NameDehyar)
            rpt.SetParameterValue("Tadatd", TEdad)
            rpt.SetParameterValue("Sal", t1.Text)
            ' Sal is the year text as entered, and Mah is the month name that set_name_mah returns
            ' for the selected month number.
            rpt.SetParameterValue("Mah", ClsFunction.set_name_mah(c1.SelectedIndex + 1).ToString)
            rpt.SetParameterValue("Address", Adrasskar)
            TextBox5.Clear()
            ' The amount written out in words is the sum of items 12–14 over both passes.
            ' Assigning this Double to Text converts it to its string form, which the digit
            ' splitting below then works on.
            TextBox5.Text = Mab12_1 + Mab13_1 + Mab14_1 + M12 + M13 + M14
            Dim nomre As String

            nomre = ""
            ' Values longer than three characters are split into a leading part and the last three
            ' characters. For 1250300, Adad receives "1250" plus "000", that is "1250000", and
            ' Three receives "300", and the two wordings are joined with " و ".
            If Len(Trim(TextBox5.Text)) > 3 Then
                ' When Three returns blank for the last three characters, the connector and the
                ' second wording are left out, giving a single phrase followed by the currency
                ' word.
                If Trim(Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3))) = "" Then
                    nomre = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " ريال"
                Else
                    nomre = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3)) & " ريال"
                End If
            Else
                ' Values of up to three characters go straight to Three after a Val round-trip, so
                ' an empty box is read as 0.
                nomre = Three(Trim(CStr(Val(TextBox5.Text)))) & " ريال"
            End If
            ' The wording is embedded in a fixed Persian sentence that the report prints as its
            ' Mabh parameter.
            rpt.SetParameterValue("Mabh", "وصول مبلغ " & nomre & " بشرح فوق گواهی ميشود")
            Dim ds As New DataTable
            Dim masol As String

            masol = ""
            ' Looks up the signer rows of this unit whose amzakonade is N'دوم'. ORDER BY code DESC
            ' makes the first row the one with the highest code, and only its name column, index
            ' 1, is used.
            ds = objDbfunctions.FunQry("select semat,name from amzakonadegan where amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)

            If ds.Rows.Count > 0 Then
                ' With no signer row, masol stays empty and the report shows a blank Masol.
                masol = Trim(ds.Rows(0)(1).ToString)
                masol = masol.Replace("ي", "ي")
            End If
            rpt.SetParameterValue("Masol", masol)

            ' ShowDialog blocks until the viewer is closed, so the cleanup below runs only
            ' afterwards.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            ' The viewer's source is cleared before Close and Dispose, so the viewer no longer
            ' refers to the report once it has been released.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()

        End If
    End Sub

 
End Class
