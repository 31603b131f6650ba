' Builds and shows one report for the employee row selected in DataGridView1 and the entry
' selected in DataGridView2. The single click handler reads key values from both grids into form
' fields and runs a series of lookup queries through objDbfunctions.FunQry. Most of those queries
' are filtered by the code_a, set_data.code_sh, code_b, code_da and code_dy values. It then
' derives a daily-hours figure and a work-type caption from the entry's NoeKar value, and prorates
' each named amount from p_Ev_Ahkam_Hogog into a p and an s figure. All results are pushed into
' the report as parameters, a record selection formula is set, and the report is shown modally in
' Form_gozaresh and then released.
Option Strict Off
Option Explicit On

Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports System.Resources
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs from top to bottom with no early returns except the one after the selection check, so
    ''' every report parameter is set before the viewer opens. The order matters: NoeKar and
    ''' date_ejra from tb3 must be read before the child-count lookup and the amount scaling that
    ''' depend on them. Any exception after the selection check is caught by the outer handler,
    ''' which shows its message, so the viewer is never reached.
    ''' </summary>
    Private Sub ناظرToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ناظرToolStripMenuItem.Click
        Try


            ' These four fields are not locals. Clearing them first means that if a cell read
            ' below fails partway, no value from an earlier click is left mixed with values from
            ' the new selection.
            code_ph = ""
            code_Sh = ""
            DateSodor = ""
            dateEjra = ""

            Try

                ' code_ph comes from column 2 of the selected DataGridView1 row. The other three
                ' come from columns 1, 2 and 3 of the selected DataGridView2 row. DateSodor is
                ' later sliced by position, so it is expected in yyyy/mm/dd form.
                code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim
                code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
                DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
                dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim

            Catch ex As Exception

                ' A missing current row or a null cell makes the reads above throw. The user is
                ' then shown the selection prompt and no query runs.
                Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            ' This is the fallback daily-hours divisor, used when no p_tagvim_datagrid row matches
            ' below. Every later proration divides by saat_roz, so it must not end up zero.
            saat_roz = 7.33
            Dim tb As New DataTable


            ' Looks up the hours and minutes for the employment code in column 5 of DataGridView2
            ' and the month of DateSodor. Mid(DateSodor, 6, 2) takes the two-digit month, so "05"
            ' gives 5. The salmali subquery keeps only year codes whose shoro..payan range
            ' contains the first day of that month, built from the year in Mid(DateSodor, 1, 4).
            tb = objDbfunctions.FunQry(" SELECT saat,dagige " & _
                                                       "from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01'       and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  payan>='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then


                ' Converts hours plus minutes to decimal hours rounded to two places. For example,
                ' saat 7 and dagige 20 give 7 + 20/60 = 7.333, which rounds to 7.33. Only the
                ' first returned row is used.
                saat_roz = Math.Round(Val(tb.Rows(0)(0).ToString) + (Val(tb.Rows(0)(1).ToString) / 60), 2)
            End If
            Dim rep As New rep_hokmMaliNazer
            rep_set.seting(rep)


            Dim objNam As New DataTable
            ' The three place-name lookups use columns 9, 10 and 11 of the DataGridView1 row, not
            ' the form-level code fields. Each lookup falls back to an empty string, so its
            ' parameter is always given a value.
            objNam = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            If objNam.Rows.Count > 0 Then
                rep.SetParameterValue("namea", objNam.Rows(0)(0).ToString.Trim)
            Else
                rep.SetParameterValue("namea", "")

            End If

            objNam = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            If objNam.Rows.Count > 0 Then
                rep.SetParameterValue("namesh", objNam.Rows(0)(0).ToString.Trim)
            Else
                rep.SetParameterValue("namesh", "")

            End If

            objNam = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            If objNam.Rows.Count > 0 Then
                rep.SetParameterValue("nameb", objNam.Rows(0)(0).ToString.Trim)
            Else
                rep.SetParameterValue("nameb", "")

            End If

            ' Column 0 of the selected DataGridView1 row is passed through as namedy, trimmed and
            ' without any lookup.
            rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            Dim s1 As String = ""
            Dim s2 As String = ""
            Dim s3 As String = ""
            Dim name1 As String = ""
            Dim name2 As String = ""
            Dim name3 As String = ""
            Dim objtrm As New DataTable
            Dim tarikh As String = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) + "/" + DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString + "/01"


            ' From here on, tarikh holds date_roze, and the three signer queries compare it as a
            ' string with date_as and date_ta. That comparison only orders correctly when dates
            ' are zero-padded yyyy/mm/dd.
            tarikh = date_roze
            ' The first signer slot gets a fixed label, and its name is built from columns 3 and 4
            ' of the selected DataGridView1 row. Both are filled only when a matching
            ' amzakonadegan row exists; otherwise the slot stays empty.
            objtrm = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم'  and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then
                s1 = "ناظر فنی"

                name1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim + " " + DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
            End If
            ' The second slot takes semat and name from the first row returned. When there are no
            ' rows, s2 and name2 stay empty strings.
            objtrm = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم'  and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then
                s2 = Trim(objtrm.Rows(0)(0).ToString)
                name2 = Trim(objtrm.Rows(0)(1).ToString)
            End If
            ' The third slot works the same way, using a different amzakonade value in the filter.
            objtrm = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم'  and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then
                s3 = Trim(objtrm.Rows(0)(0).ToString)
                name3 = Trim(objtrm.Rows(0)(1).ToString)
            End If


            Dim name_madrak As String = ""
            Dim name_reshte As String = ""
            ' Only the record flagged balatarin='1' for this person is used. If several match, the
            ' first row returned wins. With no match, both parameters are sent as empty strings.
            objtrm = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & code_ph & "' and balatarin='1'   and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then
                name_madrak = objtrm.Rows(0)(0).ToString.Trim
                name_reshte = objtrm.Rows(0)(1).ToString.Trim
            End If
            objtrm = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            Dim vazhiet_nazam As String = ""
            If objtrm.Rows.Count > 0 Then
                ' Maps the numeric code 0 through 6 to one of seven fixed labels. Val turns a null
                ' or non-numeric value into 0, so such a value gets the label for 0. A code
                ' outside 0–6 leaves vazhiet_nazam empty.
                If Val(objtrm.Rows(0)(0).ToString) = 0 Then
                    vazhiet_nazam = "غیر مشمول"
                End If
                If Val(objtrm.Rows(0)(0).ToString) = 1 Then
                    vazhiet_nazam = "انجام داده"
                End If
                If Val(objtrm.Rows(0)(0).ToString) = 2 Then
                    vazhiet_nazam = "انجام نداده"
                End If
                If Val(objtrm.Rows(0)(0).ToString) = 3 Then
                    vazhiet_nazam = "معافیت پزشکی"
                End If
                If Val(objtrm.Rows(0)(0).ToString) = 4 Then
                    vazhiet_nazam = "سایر معافیت ها"
                End If

                If Val(objtrm.Rows(0)(0).ToString) = 5 Then
                    vazhiet_nazam = "آماده به خدمت"
                End If
                If Val(objtrm.Rows(0)(0).ToString) = 6 Then
                    vazhiet_nazam = "خرید خدمت"
                End If

            End If
            rep.SetParameterValue("name_madrak", name_madrak)
            rep.SetParameterValue("name_reshte", name_reshte)
            rep.SetParameterValue("vazhiet_nazam", vazhiet_nazam)
            Dim tb3 As New DataTable

            Dim noeKar As Integer = 0
            Dim tarikh_ejra As String = ""

            ' tb3 is kept for later use. Column 0 gives tarikh_ejra, the cutoff for the
            ' child-count lookup. Column 1 gives noeKar, which drives all the scaling below.
            ' Column 2 is tested again when mahb is set. With no row, noeKar stays 0 and
            ' tarikh_ejra stays empty.
            tb3 = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If tb3.Rows.Count > 0 Then
                tarikh_ejra = Trim(tb3.Rows(0)(0).ToString)
                noeKar = Val(tb3.Rows(0)(1).ToString)
            End If

            Dim tb2 As New DataTable
            Dim TedadFarzand As String = ""

            ' The correlated subquery finds the latest tarikh_ejra for the same code_p that is not
            ' after the cutoff. The outer filter then returns the rows with exactly that date,
            ' giving the most recent record in effect at the entry's date_ejra.
            tb2 = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & _
                                 Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & code_a & _
                                 "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & _
                                 "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & tarikh_ejra & _
                                 "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & _
                                 "' and code_b='" & code_b & "' and code_da='" & code_da & _
                                 "' and code_dy='" & code_dy & "'  " & _
                                 "and b.tarikh_ejra <= '" & tarikh_ejra & "' )  ", ClsFunction.DataType.DataTable)
            If tb2.Rows.Count > 0 Then
                ' Val yields a Double, which Option Strict Off converts silently to a String. A
                ' stored value of 2 therefore becomes "2".
                TedadFarzand = Val(tb2.Rows(0)(0).ToString)

            Else
                ' Used only when p_ep_bime_Ejtemai has no qualifying row. It applies the same
                ' latest-on-or-before rule to p_ep_bime_darmani and reads tabai2 instead. If both
                ' tables are empty, TedadFarzand is sent as an empty string.
                tb2 = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & _
                                 Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & code_a & _
                                 "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & _
                                 "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & tarikh_ejra & _
                                 "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & _
                                 "' and code_b='" & code_b & "' and code_da='" & code_da & _
                                 "' and code_dy='" & code_dy & "'  " & _
                                 "and b.tarikh_ejra <= '" & tarikh_ejra & "' )  ", ClsFunction.DataType.DataTable)
                If tb2.Rows.Count > 0 Then
                    TedadFarzand = Val(tb2.Rows(0)(0).ToString)

                End If

            End If
            rep.SetParameterValue("TedadFarzand", TedadFarzand)
            rep.SetParameterValue("samat1", s1)
            rep.SetParameterValue("name1", name1)

            rep.SetParameterValue("samat2", s2)
            rep.SetParameterValue("name2", name2)

            rep.SetParameterValue("samat3", s3)
            rep.SetParameterValue("name3", name3)


            ' Each pN/s0N pair holds two versions of one named amount. The p values are scaled to
            ' a 30-day month (tedad_sa) and the s values to a 31-day month (tedad_sb). Any pair
            ' whose query finds no row is sent as 0.
            Dim p1 As Decimal = 0
            Dim p2 As Decimal = 0
            Dim p3 As Decimal = 0
            Dim p4 As Decimal = 0
            Dim p5 As Decimal = 0
            Dim p6 As Decimal = 0
            Dim p7 As Decimal = 0
            Dim p8 As Decimal = 0
            Dim p9 As Decimal = 0
            Dim p10 As Decimal = 0
            Dim p11 As Decimal = 0

            Dim s01 As Decimal = 0
            Dim S02 As Decimal = 0
            Dim s03 As Decimal = 0
            Dim s04 As Decimal = 0
            Dim s05 As Decimal = 0
            Dim s06 As Decimal = 0
            Dim s07 As Decimal = 0
            Dim s08 As Decimal = 0
            Dim s09 As Decimal = 0
            Dim s010 As Decimal = 0
            Dim s011 As Decimal = 0

            Dim tb4 As New DataTable

            Dim troz As Decimal = 0

            ' Troz is read from the base table for the same person and entry. It only matters when
            ' noeKar is 12, where it is a day count, or 13, where it is an hour count.
            tb4 = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If tb4.Rows.Count > 0 Then
                troz = Val(tb4.Rows(0)(0).ToString)
            End If

            ' saat_rozm is the daily hours actually worked, and strsaat is the matching caption
            ' for the NoeK parameter. noeKar 0, or any value not listed, keeps 7.33 hours and the
            ' full-time caption.
            Dim saat_rozm As Double = 7.33
            Dim strsaat As String = "نوع کار : تمام وقت"
            If noeKar = 1 Then
                saat_rozm = 4
                strsaat = "نوع کار : روزانه 4 ساعت"
            End If
            If noeKar = 2 Then
                saat_rozm = 3.5
                strsaat = "نوع کار : روزانه 3.5 ساعت"
            End If
            If noeKar = 3 Then
                saat_rozm = 3
                strsaat = "نوع کار : روزانه 3 ساعت"
            End If
            If noeKar = 4 Then
                saat_rozm = 2.5
                strsaat = "نوع کار : روزانه 2.5 ساعت"
            End If
            If noeKar = 5 Then
                saat_rozm = 2
                strsaat = "نوع کار : روزانه 2 ساعت"
            End If
            If noeKar = 6 Then
                saat_rozm = 1.5
                strsaat = "نوع کار : روزانه 1.5 ساعت"
            End If
            If noeKar = 7 Then
                saat_rozm = 1
                strsaat = "نوع کار : روزانه 1 ساعت"
            End If
            If noeKar = 8 Then
                saat_rozm = 0.5
                strsaat = "نوع کار : روزانه 0.5 ساعت"
            End If
            If noeKar = 9 Then
                saat_rozm = 3.66
                strsaat = "نوع کار : روزانه 3.66 ساعت"
            End If
            If noeKar = 10 Then
                saat_rozm = 1.16
                strsaat = "نوع کار : روزانه 1.16 ساعت"
            End If
            If noeKar = 11 Then
                saat_rozm = 1.66
                strsaat = "نوع کار : روزانه 1.66 ساعت"
            End If


            ' These are the month lengths that amounts are spread over: 30 days for p values and
            ' 31 for s values.
            Dim tedad_sa As Integer = 30
            Dim tedad_sb As Integer = 31
            ' For monthly day-count work, both month lengths become troz and both hour figures
            ' become 1. The scaling factor (tedad / saat_roz) * saat_rozm then reduces to troz.
            ' For example, troz 20 turns an amount into amount / 30 * 20. CInt rounds a fractional
            ' troz to the nearest integer, with ties going to the even number.
            If noeKar = 12 Then
                tedad_sa = CInt(troz)
                tedad_sb = CInt(troz)
                saat_roz = 1
                saat_rozm = 1
                strsaat = " نوع کار : ماهانه " & CStr(troz) & " روز "
            End If


            ' For this type, troz is used directly as the daily hours, while saat_roz stays as
            ' looked up. For example, troz 5 with saat_roz 7.33 gives a p factor of Round(30 /
            ' 7.33 * 5, 2) = 20.46.
            If noeKar = 13 Then
                saat_rozm = CDbl(troz)
                strsaat = "نوع کار : روزانه " & CStr(troz) & " ساعت"
            End If

            ' This first amount uses sum(mablag), so several matching rows are added together. Its
            ' pattern repeats for most amounts below. When noeKar is 0, p keeps the raw amount and
            ' s becomes amount / 30 * Round(31 / saat_roz * saat_roz, 2) = amount / 30 * 31. For
            ' example, 3,000,000 gives p 3,000,000 and s 3,100,000.
            objtrm = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حق ایثارگری'   ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then

                p11 = Val(objtrm.Rows(0)(0).ToString)
                s011 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round((tedad_sb / saat_roz * saat_roz), 2))

                If noeKar <> 0 Then
                    ' For part-time types, both values are rescaled by hours. With noeKar 1,
                    ' saat_roz 7.33 and an amount of 3,000,000, the p factor is Round(30 / 7.33 *
                    ' 4, 2) = 16.37, giving 1,637,000. The s factor is Round(31 / 7.33 * 4, 2) =
                    ' 16.92, giving 1,692,000. CInt rounds each result to a whole number.
                    p11 = CInt((p11 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    s011 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round(((tedad_sb / saat_roz) * saat_rozm), 2))

                End If


            End If
            ' This uses the same sum-then-scale pattern as the previous block, feeding p1 and s01.
            objtrm = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then


                p1 = Val(objtrm.Rows(0)(0).ToString)
                s01 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round((tedad_sb / saat_roz * saat_roz), 2))

                If noeKar <> 0 Then
                    p1 = CInt((p1 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    s01 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round(((tedad_sb / saat_roz) * saat_rozm), 2))
                End If


            End If
            ' From here on the queries select mablag without sum. When several rows match, only
            ' the first row returned is used.
            objtrm = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then

                p2 = Val(objtrm.Rows(0)(0).ToString)
                S02 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round((tedad_sb / saat_roz * saat_roz), 2))
                If noeKar <> 0 Then
                    p2 = CInt((p2 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    S02 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round(((tedad_sb / saat_roz) * saat_rozm), 2))

                End If


            End If
            objtrm = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then

                p3 = Val(objtrm.Rows(0)(0).ToString)
                s03 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round((tedad_sb / saat_roz * saat_roz), 2))
                If noeKar <> 0 Then
                    p3 = CInt((p3 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    s03 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round(((tedad_sb / saat_roz) * saat_rozm), 2))

                End If


            End If
            objtrm = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then

                p10 = Val(objtrm.Rows(0)(0).ToString)
                s010 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round((tedad_sb / saat_roz * saat_roz), 2))
                If noeKar <> 0 Then
                    p10 = CInt((p10 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    s010 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round(((tedad_sb / saat_roz) * saat_rozm), 2))

                End If


            End If
            objtrm = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then

                p4 = Val(objtrm.Rows(0)(0).ToString)

                s04 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round((tedad_sb / saat_roz * saat_roz), 2))
                If noeKar <> 0 Then
                    p4 = CInt((p4 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    s04 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round(((tedad_sb / saat_roz) * saat_rozm), 2))

                End If


            End If
            objtrm = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then

                p5 = Val(objtrm.Rows(0)(0).ToString)
                ' Unlike the other amounts, s05 is not stretched to 31 days under full time; it
                ' equals the raw amount. Under part time, both p5 and s05 are scaled with
                ' tedad_sa, so they come out equal. The next two amounts follow this same rule.
                s05 = Val(objtrm.Rows(0)(0).ToString)

                If noeKar <> 0 Then
                    p5 = CInt((p5 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    s05 = CInt((s05 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                End If


            End If
            objtrm = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then

                p6 = Val(objtrm.Rows(0)(0).ToString)
                s06 = Val(objtrm.Rows(0)(0).ToString)
                If noeKar <> 0 Then
                    p6 = CInt((p6 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    s06 = CInt((s06 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                End If


            End If
            objtrm = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then
                p7 = Val(objtrm.Rows(0)(0).ToString)
                s07 = Val(objtrm.Rows(0)(0).ToString)
                If noeKar <> 0 Then
                    p7 = CInt((p7 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    s07 = CInt((s07 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                End If

            End If
            objtrm = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then

            End If
            objtrm = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If objtrm.Rows.Count > 0 Then
                ' This amount uses the common 30/31 pattern again, feeding p9 and s09.
                p9 = Val(objtrm.Rows(0)(0).ToString)
                s09 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round((tedad_sb / saat_roz * saat_roz), 2))
                If noeKar <> 0 Then
                    p9 = CInt((p9 / 30) * Math.Round(((tedad_sa / saat_roz) * saat_rozm), 2))
                    s09 = CInt(Val(objtrm.Rows(0)(0).ToString) / 30 * Math.Round(((tedad_sb / saat_roz) * saat_rozm), 2))

                End If

            End If
            ' Every p and s parameter is set whether or not its query found a row. Values that
            ' were never found are passed as 0.
            rep.SetParameterValue("p1", p1)

            Try
                ' Setting NoeK is wrapped so that a failure on this one parameter does not abort
                ' the report through the outer handler.
                rep.SetParameterValue("NoeK", strsaat)
            Catch ex As Exception

            End Try

            rep.SetParameterValue("p2", p2)
            rep.SetParameterValue("p3", p3)
            rep.SetParameterValue("p4", p4)
            rep.SetParameterValue("p5", p5)
            rep.SetParameterValue("p6", p6)
            rep.SetParameterValue("p7", p7)
            rep.SetParameterValue("p8", p8)
            rep.SetParameterValue("p9", p9)
            rep.SetParameterValue("p10", p10)
            rep.SetParameterValue("p11", p11)

            rep.SetParameterValue("s1", s01)
            rep.SetParameterValue("s2", S02)
            rep.SetParameterValue("s3", s03)
            rep.SetParameterValue("s4", s04)
            rep.SetParameterValue("s5", s05)
            rep.SetParameterValue("s6", s06)
            rep.SetParameterValue("s7", s07)
            rep.SetParameterValue("s8", s08)
            rep.SetParameterValue("s9", s09)
            rep.SetParameterValue("s10", s010)
            rep.SetParameterValue("s11", s011)


            Try

                rep.SetParameterValue("NoeK", strsaat)
            Catch ex As Exception

            End Try
            ' maha takes column 3 of the DataGridView2 row, the same cell as dateEjra, trimmed.
            rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' mahb uses date_atabar from tb3 when it converts to a valid date. Otherwise it uses
            ' the last day of month 12 of the year taken from DataGridView2 column 2. Day 30 is
            ' tried first, and day 29 is used when that conversion fails.
            If tb3.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(tb3.Rows(0)(2).ToString.Trim)) = True Then
                rep.SetParameterValue("mahb", tb3.Rows(0)(2).ToString.Trim)
            ElseIf IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) = True Then
                rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
            Else
                rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")

            End If
            ' DateEjra is passed untrimmed, unlike maha, which reads the same cell.
            rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)
            ' This is a Crystal Reports selection formula with fields in braces. It limits the
            ' report's rows to the selected person and entry, plus the location codes from
            ' DataGridView1 columns 9–13 of the current row.
            rep.RecordSelectionFormula = ("{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    ")


            ' ShowDialog blocks until the viewer is closed. Only then is the viewer's source
            ' cleared and the report closed and disposed, so the report is not released while it
            ' is still on screen.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()

        Catch ex As Exception
            ' Any failure after the selection check, whether in a query, a parameter or the
            ' viewer, ends up here and is shown as the exception's own message.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


End Class
