' Builds a printable appointment-order form for the employee selected in DataGridView1 and the
' order selected in DataGridView2, then shows it in a modal Crystal Reports viewer. A single click
' handler reads keys from both grids into class-level fields and runs a chain of string-built
' queries, each filtered by the set_data location codes. Those queries fetch daily working hours,
' three signatories, education, military status, order details, child count and each salary
' component. Every component is then scaled by the work-type ratio before being passed as a report
' parameter. The report is built and shown only when the order's code_estekhdam is 3.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports DevComponents.DotNetBar
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole pipeline in one pass: read grid keys, fetch lookups, compute the hours ratio,
    ''' scale the amounts, then fill and show rep_hokmF. Later steps rely on values set earlier,
    ''' such as saat_roz, noekar, p8 and code_Sh.
    ''' </summary>
    Private Sub فرمتمسئولمالیتماموقتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمتمسئولمالیتماموقتToolStripMenuItem.Click
        ' These are class-level fields, so they are cleared first; if reading the grid fails, no
        ' values from an earlier click remain.
        code_ph = "" : code_Sh = "" : DateSodor = ""
        dateEjra = ""
        Try
            ' If either grid has no current row, CurrentRow is Nothing and this block throws; the
            ' catch then shows the selection message and leaves the handler.
            code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim

            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim
        Catch ex As Exception
            ' Any failure while reading the keys, including an empty cell whose Value is Nothing,
            ' ends here before any query runs.
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' This is the default hours-per-day divisor, used when no calendar row matches below. It
        ' is the shared field that later divides CbeAsli in every scaling step.
        saat_roz = 7.33 ' 44 / 6

        Dim dtsaat_tanzim As New DataTable

        ' Looks up the hours and minutes set for the order's month. Characters 6–7 of DateSodor
        ' give the month and characters 1–4 give the year. The subquery picks the salmali code
        ' whose shoro..payan range contains the first day of that year and month. The employment
        ' code comes from DataGridView2 cell 5.
        dtsaat_tanzim = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & _
            "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' " & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & _
            "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  payan>='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", ClsFunction.DataType.DataTable)

        If dtsaat_tanzim.Rows.Count > 0 Then

            ' Converts hours and minutes to decimal hours rounded to two places. For example, saat
            ' 7 and dagige 20 give 7 + 20/60 = 7.333, which rounds to 7.33. Only the first
            ' returned row is used.
            saat_roz = Math.Round(Val(dtsaat_tanzim.Rows(0).Item(0).ToString) + (Val(dtsaat_tanzim.Rows(0).Item(1).ToString) / 60), 2)

        End If

        ' Three signature slots for the report. Each stays an empty string when its query returns
        ' no row.
        Dim samatSh1 As String = "", samatSh2 As String = "", samatSh3 As String = ""
        Dim NameSh1 As String = "", NameSh2 As String = "", NameSh3 As String = ""
        Dim Dt As New DataTable
        Dim satr As String

        satr = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/" & "01"
        ' The signatory queries compare against set_data.date_roze. Because the dates are stored
        ' as strings, date_as <= satr <= date_ta is a text comparison, which only orders correctly
        ' when every value uses the same fixed-width format.
        satr = set_data.date_roze
        ' The first slot takes its position title from the matching signatory row. Its name,
        ' however, comes from DataGridView1 cells 3 and 4.
        Dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & satr & "' and date_ta>='" & satr & "' and amzakonade=N'سوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & _
                                   set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            samatSh1 = Trim(Dt.Rows(0).Item(0).ToString)
            ' The two cells are joined with a single space, and each is trimmed first.
            NameSh1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim + " " + DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
        End If

        ' The second slot takes both the position and the name from the first matching row.
        Dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & satr & "' and date_ta>='" & satr & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & _
                         set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            samatSh2 = Trim(Dt.Rows(0).Item(0).ToString)
            NameSh2 = Trim(Dt.Rows(0).Item(1).ToString)
        End If



        ' The third slot is filled the same way, from the row with this amzakonade value.
        Dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & satr & "' and date_ta>='" & satr & "' and amzakonade=N'پنجم'  and code_a='" & set_data.code_a & "'  and code_sh='" & _
                    set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            samatSh3 = Trim(Dt.Rows(0).Item(0).ToString)
            NameSh3 = Trim(Dt.Rows(0).Item(1).ToString)
        End If


        Dim NameMadrak As String = "", NameReshte As String = ""
        ' Fetches the row flagged balatarin='1' for the employee. Quotes in code_ph are doubled
        ' only in this query.
        Dt = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & code_ph.Replace("'", "''") & "' and balatarin='1'   and code_a='" & set_data.code_a & "'  and code_sh='" & _
            set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If Dt.Rows.Count > 0 Then
            NameMadrak = Dt.Rows(0).Item(0).ToString.Trim
            NameReshte = Dt.Rows(0).Item(1).ToString.Trim
        End If

        ' Reads the employee's vazhiet_nazam code to map it to a display label below.
        Dt = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & _
        set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim vazhiet_nazam As String = ""

        If Dt.Rows.Count > 0 Then

            ' Codes 0 to 6 each map to one fixed label. Any other code, or a missing row, leaves
            ' the label empty. Val turns an empty or non-numeric value into 0, which selects the
            ' first label.
            If Val(Dt.Rows(0).Item(0).ToString) = 0 Then vazhiet_nazam = "غیر مشمول"
            If Val(Dt.Rows(0).Item(0).ToString) = 1 Then vazhiet_nazam = "انجام داده"
            If Val(Dt.Rows(0).Item(0).ToString) = 2 Then vazhiet_nazam = "انجام نداده"
            If Val(Dt.Rows(0).Item(0).ToString) = 3 Then vazhiet_nazam = "معافیت پزشکی"
            If Val(Dt.Rows(0).Item(0).ToString) = 4 Then vazhiet_nazam = "سایر معافیت ها"
            If Val(Dt.Rows(0).Item(0).ToString) = 5 Then vazhiet_nazam = "آماده به خدمت"
            If Val(Dt.Rows(0).Item(0).ToString) = 6 Then vazhiet_nazam = "خرید خدمت"
        End If


        Dim dts1 As New DataTable
        Dim TedadDeh As Integer = 0
        Dim dtenghta As New DataTable
        Dim noekar As Integer = 0
        Dim code_estekhdam As Integer = 0
        ' shb and dateb default to runs of spaces. They keep those spaces for any year not listed
        ' below.
        Dim shb As String = "       "
        Dim dateb As String = "         "
        Dim dateSalEshteghal As String = ""
        Dim dateSodorHokm As String
        Dim p8 As Decimal = 0
        Dim Shogl As String = "مسئول امور مالی/فنی"
        ' Reads the selected order's details for the employee. If no row matches, noekar and
        ' code_estekhdam stay 0, and the report is then never built.
        dtenghta = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar, code_estekhdam,TedadDeh,name_shogl FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" + Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) + "'  and  sh_hokm =N'" + code_Sh + "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dtenghta.Rows.Count > 0 Then
            dateSodorHokm = Trim(dtenghta.Rows(0).Item(0).ToString)
            noekar = Val(dtenghta.Rows(0).Item(1).ToString)
            code_estekhdam = Val(dtenghta.Rows(0).Item("code_estekhdam").ToString)
            TedadDeh = Val(dtenghta.Rows(0).Item("TedadDeh").ToString)
            ' The first four characters of date_ejra are taken as the year, so this Substring
            ' throws if the value is shorter than four characters.
            dateSalEshteghal = Trim(dtenghta.Rows(0).Item(0).ToString).Substring(0, 4)
            Shogl = Trim(dtenghta.Rows(0).Item("name_shogl").ToString)

        End If

        Dim tedadizar As New DataTable
        ' Troz is read into p8. When noekar is 12 it serves as the number of days, and when noekar
        ' is 13 as the number of hours per day.
        tedadizar = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" + Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) + "'  and  sh_hokm =N'" + code_Sh + "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If tedadizar.Rows.Count > 0 Then
            p8 = Val(tedadizar.Rows(0).Item(0).ToString)
        End If


        ' Each listed year fixes its own pair of report strings, and 1398 clears them to empty.
        ' The comparison is an exact string match on the four-character year.
        If dateSalEshteghal = "1398" Then
            shb = ""
            dateb = ""
        End If
        If dateSalEshteghal = "1399" Then
            shb = "59372"
            dateb = "16/11/1398"
        End If
        If dateSalEshteghal = "1400" Then
            shb = "2132"
            dateb = "23/01/1400"
        End If
        If dateSalEshteghal = "1401" Then
            shb = "265344"
            dateb = "22/12/1400"
        End If

        Dim dtTedadF As New DataTable
        Dim tedadFarzand As String = ""
        ' Takes the child count from the latest social-insurance row whose tarikh_ejra is on or
        ' before the order's date_ejra, chosen by matching max(tarikh_ejra).
        dtTedadF = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" + Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) + "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & dateSodorHokm & "' and " & _
            " a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & dateSodorHokm & "' )  ", ClsFunction.DataType.DataTable)
        If dtTedadF.Rows.Count > 0 Then
            tedadFarzand = Val(dtTedadF.Rows(0).Item(0).ToString)
        Else
            ' If no social-insurance row exists, the count falls back to tabai2 from the latest
            ' matching medical-insurance row. With neither row, tedadFarzand stays an empty
            ' string. Otherwise Val's number is stored as its string form, such as "2".
            dtTedadF = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" + Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) + "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & dateSodorHokm & "' and " & _
                " a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & dateSodorHokm & "' )  ", ClsFunction.DataType.DataTable)
            If dtTedadF.Rows.Count > 0 Then
                tedadFarzand = Val(dtTedadF.Rows(0).Item(0).ToString)
            End If
        End If

        Dim p1 As Decimal = 0, p2 As Decimal = 0, p3 As Decimal = 0, p4 As Decimal = 0, p5 As Decimal = 0, p6 As Decimal = 0, p7 As Decimal = 0, p8Param As Decimal = 0
        Dim p9 As Decimal = 0, p10 As Decimal = 0, p11 As Decimal = 0
        ' This is the numerator of the hours ratio, later multiplied by CbeAsli/saat_roz. It keeps
        ' 7.33 for noekar 0 and any unlisted code, along with the full-time label.
        Dim saatRozmah As Double = 7.33 ' 44 / 6
        Dim NoeKarStr As String = "نوع کار : تمام وقت"


        ' In VB's single-line If, every colon-separated statement belongs to the Then. So the
        ' label changes only together with the hours.
        If noekar = 1 Then saatRozmah = 4 : NoeKarStr = "نوع کار : روزانه 4 ساعت"
        If noekar = 2 Then saatRozmah = 3.5 : NoeKarStr = "نوع کار : روزانه 3.5 ساعت"
        If noekar = 3 Then saatRozmah = 3 : NoeKarStr = "نوع کار : روزانه 3 ساعت"
        If noekar = 4 Then saatRozmah = 2.5 : NoeKarStr = "نوع کار : روزانه 2.5 ساعت"
        If noekar = 5 Then saatRozmah = 2 : NoeKarStr = "نوع کار : روزانه 2 ساعت"
        If noekar = 6 Then saatRozmah = 1.5 : NoeKarStr = "نوع کار : روزانه 1.5 ساعت"
        If noekar = 7 Then saatRozmah = 1 : NoeKarStr = "نوع کار : روزانه 1 ساعت"

        If noekar = 8 Then saatRozmah = 0.5 : NoeKarStr = "نوع کار : روزانه 0.5 ساعت"
        ' Codes 9 to 11 use fractional hours that do not follow the half-hour steps of codes 1 to
        ' 8.
        If noekar = 9 Then saatRozmah = 3.66 : NoeKarStr = "نوع کار : روزانه 3.66 ساعت"
        If noekar = 10 Then saatRozmah = 1.16 : NoeKarStr = "نوع کار : روزانه 1.16 ساعت"
        If noekar = 11 Then saatRozmah = 1.66 : NoeKarStr = "نوع کار : روزانه 1.66 ساعت"


        ' These are the default day bases for the ratio. RojMahanekari is set here and for noekar
        ' 12 but is not read later in this handler.
        Dim CbeAsli As Integer = 30
        Dim RojMahanekari As Integer = 31
        ' For monthly work, the ratio becomes a day count. With saat_roz and saatRozmah both 1,
        ' the factor equals p8. For example, p8 = 15 gives an amount of p/30 × 15, which is half
        ' of the stored amount.
        If noekar = 12 Then
            CbeAsli = p8 : RojMahanekari = p8 : saat_roz = 1 : saatRozmah = 1 : NoeKarStr = " نوع کار : ماهانه " & p8 & " روز "
        End If

        ' For noekar 13 the hours per day come from p8, while saat_roz stays as set by the
        ' calendar lookup.
        If noekar = 13 Then
            saatRozmah = p8 : NoeKarStr = "نوع کار : روزانه " & p8 & " ساعت"
        End If


        ' Uses sum(mablag), so several rows for this benefit are added together. An aggregate
        ' always returns one row, so the Rows.Count check passes even with no match, and Val of
        ' the NULL result gives 0.
        Dt = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حق ایثارگری'   ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            p11 = Val(Dt.Rows(0).Item(0).ToString)

            If noekar <> 0 Then
                ' The scaling is amount/30 × Round(CbeAsli/saat_roz × saatRozmah, 2), and CInt
                ' then rounds to a whole number. For example, with noekar 1, 30/7.33 × 4 = 16.37,
                ' so 1,000,000/30 × 16.37 becomes 545,667. When noekar is 0, the stored amount is
                ' left unscaled.
                p11 = CInt((p11 / 30) * (Math.Round((CbeAsli / saat_roz) * saatRozmah, 2)))
            End If
        End If


        ' The base component is also summed across matching rows, then scaled with the same ratio.
        Dt = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            p1 = Val(Dt.Rows(0).Item(0).ToString)

            If noekar <> 0 Then
                p1 = CInt((p1 / 30) * (Math.Round((CbeAsli / saat_roz) * saatRozmah, 2)))
            End If
        End If

        ' From here on each component selects mablag without an aggregate, so only the first
        ' returned row is used. With no row, the component stays 0.
        Dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            p2 = Val(Dt.Rows(0).Item(0).ToString)
            If noekar <> 0 Then
                p2 = CInt((p2 / 30) * (Math.Round((CbeAsli / saat_roz) * saatRozmah, 2)))
            End If
        End If
        Dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            p3 = Val(Dt.Rows(0).Item(0).ToString)
            If noekar <> 0 Then
                p3 = CInt((p3 / 30) * (Math.Round((CbeAsli / saat_roz) * saatRozmah, 2)))
            End If
        End If

        Dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If Dt.Rows.Count > 0 Then
            p10 = Val(Dt.Rows(0).Item(0).ToString)
            If noekar <> 0 Then
                p10 = CInt((p10 / 30) * (Math.Round((CbeAsli / saat_roz) * saatRozmah, 2)))
            End If
        End If
        Dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            p4 = Val(Dt.Rows(0).Item(0).ToString)
            If noekar <> 0 Then
                p4 = CInt((p4 / 30) * (Math.Round((CbeAsli / saat_roz) * saatRozmah, 2)))
            End If
        End If

        Dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            p5 = Val(Dt.Rows(0).Item(0).ToString)
            If noekar <> 0 Then
                p5 = CInt((p5 / 30) * (Math.Round((CbeAsli / saat_roz) * saatRozmah, 2)))
            End If
        End If

        Dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            p6 = Val(Dt.Rows(0).Item(0).ToString)
            If noekar <> 0 Then
                p6 = CInt((p6 / 30) * (Math.Round((CbeAsli / saat_roz) * saatRozmah, 2)))
            End If
        End If
        Dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            p7 = Val(Dt.Rows(0).Item(0).ToString)
            If noekar <> 0 Then
                p7 = CInt((p7 / 30) * (Math.Round((CbeAsli / saat_roz) * saatRozmah, 2)))
            End If
        End If
        ' This query's result is not read; the Dt table is simply replaced by the next query.
        Dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then


        End If

        ' When a row is found, p9 is set to 0 whether or not noekar is 0, so this component is
        ' always 0 in the report.
        Dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and " & "code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If Dt.Rows.Count > 0 Then
            p9 = 0
            If noekar <> 0 Then
                p9 = 0
            End If

        End If

        ' The report is built only for employment code 3. For any other value the handler ends
        ' without showing anything.
        If code_estekhdam = 3 Then

            Dim rp As New rep_hokmF 'Formraport

            ' rep_set.seting is called on the new report before any parameter is set.
            Call rep_set.seting(rp)
            rp.SetParameterValue("name_shogl", Shogl)
            rp.SetParameterValue("TedadFarzand", tedadFarzand)

            rp.SetParameterValue("samat1", samatSh1)
            rp.SetParameterValue("name1", NameSh1)

            rp.SetParameterValue("samat2", samatSh2)
            rp.SetParameterValue("name2", NameSh2)


            rp.SetParameterValue("samat3", samatSh3)
            rp.SetParameterValue("name3", NameSh3)

            ' The province, county and district names are looked up from DataGridView1 cells 9, 10
            ' and 11. Rows(0) throws if a code has no matching row.
            dts1 = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            rp.SetParameterValue("namea", dts1.Rows(0).Item(0).ToString.Trim)

            dts1 = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)

            rp.SetParameterValue("namesh", dts1.Rows(0).Item(0).ToString.Trim)

            dts1 = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            rp.SetParameterValue("nameb", dts1.Rows(0).Item(0).ToString.Trim)

            rp.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            rp.SetParameterValue("name_madrak", NameMadrak)
            rp.SetParameterValue("name_reshte", NameReshte)

            rp.SetParameterValue("vazhiet_nazam", vazhiet_nazam)


            rp.SetParameterValue("p1", p1) 'p1
            rp.SetParameterValue("p2", p2) 'p2
            rp.SetParameterValue("p3", p3) 'p3
            rp.SetParameterValue("p4", p4) 'p4
            rp.SetParameterValue("p5", p5) 'p5
            rp.SetParameterValue("p6", p6) 'p6
            rp.SetParameterValue("p7", p7)
            rp.SetParameterValue("p8", p8Param)
            rp.SetParameterValue("p9", p9)
            rp.SetParameterValue("p10", p10)
            rp.SetParameterValue("p11", p11)

            ' Any exception from setting NoeK is swallowed, so the remaining parameters are still
            ' set and the report still opens.
            Try
                rp.SetParameterValue("NoeK", NoeKarStr)
            Catch ex As Exception

            End Try

            rp.SetParameterValue("shb", shb)
            rp.SetParameterValue("dateb", dateb)

            rp.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' mahb takes date_atabar when shamsi_to_miliadi.tabdil turns it into a value IsDate
            ' accepts. Otherwise it falls back to the last day of the order-date year from the
            ' grid.
            If dtenghta.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dtenghta.Rows(0).Item(2).ToString.Trim)) Then
                rp.SetParameterValue("mahb", dtenghta.Rows(0).Item(2).ToString.Trim)
            Else
                ' Day 30 of month 12 is tried first. If that date does not convert to a valid
                ' date, day 29 is used instead.
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) + "/12/30")) Then
                    rp.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) + "/12/30")
                Else
                    rp.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) + "/12/29")
                End If

            End If

            rp.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)

            ' The selection formula limits the report rows to this employee and order number, plus
            ' the five location codes from DataGridView1 cells 9 to 13.
            rp.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "

            ' ShowDialog blocks until the viewer closes, so the cleanup lines run only after the
            ' user dismisses the report.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()
            ' The viewer's source is detached before the report is closed and disposed, so the
            ' shared Form_gozaresh does not keep a reference to a disposed report.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rp.Close()
            rp.Dispose()
        End If
    End Sub


End Class
