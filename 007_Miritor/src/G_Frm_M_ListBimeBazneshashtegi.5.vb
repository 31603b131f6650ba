' Builds the monthly pension-insurance list for the year in t1, the month in c1 and the current
' organization unit held in set_data's code_a, code_sh, code_b, code_da and code_dy, and writes it
' into sheet 1 of an Excel template. The click handler first rewrites one allowance label across
' six tables and checks the inputs. It then loads the driver rows from p_M_Mohasebe_Hogog and
' refills the p_M_Mohasebe_HogogShowKoliFuShow snapshot from p_M_Mohasebe_Moavage_showFu. Under
' en-US culture it opens Excel and, for each driver row, runs per-person lookups and pay-item
' sums, filling columns 1 to 69 from row 3 down. If anything fails, Excel is quit and the failing
' loop index is shown; the thread culture is restored in every case.
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports Microsoft.Office.Interop
Partial Public Class G_Frm_M_ListBimeBazneshashtegi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the pension list in Excel, one sheet row per driver row. Every query is filtered by
    ''' the same five set_data organization codes, so the list only covers the unit currently
    ''' selected in the application.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Mirrors the current loop index so the Catch message can report which driver row
        ' (0-based) was being processed when an exception occurred.
        Dim s1 As Integer = 0
        ' Captured before the Try so the Finally block has a culture to restore even if the
        ' handler fails before the culture is switched.
        Dim ci As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Kept Nothing until Excel is started, so the Catch block can tell whether there is an
        ' Excel instance to quit and release.
        Dim oExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try

            ShKarkah = ""

            ' This update and the five after it rewrite the single-space spelling of this
            ' first-month allowance label to the double-space spelling in each table that stores
            ' it. The eyareh query further down matches only the double-space form, so this
            ' rewrite must run before that query for the amount to be found.
            objDbfunctions.FunQry("update   p_taahodat_estekhdam_hesab set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry("update  p_av_taahodat_khososiat set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry("update     p_av_moarefi_taahodat set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)


            objDbfunctions.FunQry("update   p_avtaahodat_mohasebat set  name_taahodat=N'مقرری  ماه اول - معافیت کارکنان'  where  name_taahodat=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)


            objDbfunctions.FunQry("update   p_M_Mohasebe_Moavage set  name_amalkar=N'مقرری  ماه اول - معافیت کارکنان'  where  name_amalkar=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)


            objDbfunctions.FunQry("update   p_M_Mohasebe_Hogog set  name_amalkar=N'مقرری  ماه اول - معافیت کارکنان'  where  name_amalkar=N'مقرری ماه اول - معافیت کارکنان' ", ClsFunction.DataType.DataTable)


            jammazamazamashmolbadastmozd = 0
            Try
                ' The failure of Clear is swallowed, so a missing ListBazneshastagi table in
                ' DataSetBime does not stop the report.
                DataSetBime.Tables("ListBazneshastagi").Clear()
            Catch ex As Exception

            End Try

            ' The year must be at least four characters long. Val(t1.Text) is later put into
            ' numeric SQL filters, and t1.Text is also used to build the "year/month/31" cutoff
            ' dates.
            If t1.TextLength < 4 Then
                Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نماييد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim tabl_pmonbasta As New DataTable
            Dim tab_eteats As New DataTable
            Dim table As New DataTable
            Dim tabgostaresh As New DataTable
            ' Driver query: one row per positive pension-eligible pay record for the chosen year
            ' and month, where month = SelectedIndex + 1 (index 0 gives month 1). Each returned
            ' row becomes one sheet row. A person with two such records would therefore appear
            ' twice.
            tabl_pmonbasta = objDbfunctions.FunQry(" select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_Hogog where sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & "  and  magdar>0    ", ClsFunction.DataType.DataTable)


            ' The date in t2 is converted through shamsi_to_miliadi.tabdil and must parse as a
            ' date. If it does not, the box is cleared and nothing is written to the database or
            ' Excel.
            If IsDate(shamsi_to_miliadi.tabdil(t2.Text)) = False Then
                Pmsgbox.ShowMessage(1, "لطفا تاريخ را صحيح وارد نماييد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Clear()
                Exit Sub
            End If
            ' Stops before any snapshot or Excel work when no person has a positive
            ' pension-eligible amount for the period.
            If tabl_pmonbasta.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "پرسنل مشمول بیمه موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Clear()
                Exit Sub

            End If

            ' Clears the whole snapshot for this organization unit, for every year and month.
            ' Without this, the insert below would add a second copy, and the sums at the end of
            ' each loop pass would count those amounts twice.
            objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)


            ' Refills the snapshot from the table-valued function, called with code_da, code_dy,
            ' 0, the year and the month. The year and month are forced onto every inserted row as
            ' literals, so the per-person sums further down can filter on sal_jari and mah_jari.
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, '" & Val(t1.Text) & "' as  sal_jari, '" & Val(c1.SelectedIndex + 1) & "' as  mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_Moavage_showFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


            ' Excel interop calls can fail when the thread culture differs from Excel's own, so
            ' the thread runs as en-US while the workbook is built. The Finally block puts the
            ' saved culture back.
            ci = System.Threading.Thread.CurrentThread.CurrentCulture
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            oExcel = New Microsoft.Office.Interop.Excel.Application
            ' Opens the DiskBazneshastegi.xltx template from the folder in set_data.buffer.
            ' UserControl = True leaves the Excel instance under user control, so it stays open
            ' after the code lets go of it.
            oExcel.Workbooks.Open(set_data.buffer & "\DiskBazneshastegi.xltx")
            oExcel.UserControl = True

            ' Declared without a type, so every cells(...) assignment below is late-bound through
            ' COM.
            Dim oSheet
            oSheet = oExcel.Sheets(1)
            ' Data starts at sheet row 3: driver row 0 goes to Excel row 3, and rows 1 and 2 of
            ' the template are not written.
            For ss As Integer = 0 To tabl_pmonbasta.Rows.Count - 1
                s1 = ss
                ' Rows(0) of tab_eteats is read without a count check. If a person has no
                ' p_etlate_persnel_show row, the exception ends the whole export through the Catch
                ' block.
                tab_eteats = objDbfunctions.FunQry(" select *  from  p_etlate_persnel_show where code_p=" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "   and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", ClsFunction.DataType.DataTable)
                ' Holds monbaile for column 32, which is written near the end of the row. An empty
                ' result there throws in the same way.
                table = objDbfunctions.FunQry(" select monbaile  from  p_etlate_persnel where code_p=" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "   and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", ClsFunction.DataType.DataTable)

                oSheet.cells(ss + 3, 1) = tab_eteats.Rows(0)("name_p").ToString.Trim
                oSheet.cells(ss + 3, 2) = tab_eteats.Rows(0)("family_p").ToString.Trim
                oSheet.cells(ss + 3, 3) = tab_eteats.Rows(0)("jansiat").ToString.Trim
                oSheet.cells(ss + 3, 4) = tab_eteats.Rows(0)("name_padar").ToString.Trim
                oSheet.cells(ss + 3, 5) = tab_eteats.Rows(0)("code_mali").ToString.Trim
                oSheet.cells(ss + 3, 6) = tab_eteats.Rows(0)("sh_shanasname").ToString.Trim


                ' The issuing province is looked up by code. An unknown code writes an empty cell
                ' instead of failing.
                tabgostaresh = objDbfunctions.FunQry(" select  name_ostan from  p_ostan where code_ostan='" & tab_eteats.Rows(0)("code_ostan_sodor").ToString.Trim & "'", ClsFunction.DataType.DataTable)
                If tabgostaresh.Rows.Count > 0 Then
                    oSheet.cells(ss + 3, 7) = tabgostaresh.Rows(0)(0).ToString.Trim
                Else
                    oSheet.cells(ss + 3, 7) = ""

                End If
                oSheet.cells(ss + 3, 8) = tab_eteats.Rows(0)("name_shahr_sodor").ToString.Trim
                oSheet.cells(ss + 3, 9) = tab_eteats.Rows(0)("tarikh_tavalod").ToString.Trim
                oSheet.cells(ss + 3, 10) = tabl_pmonbasta.Rows(ss)("code_p").ToString.Trim

                ' Only the record flagged balatarin='1' supplies the degree and field for columns
                ' 11 and 12. With no such record, both cells are left blank.
                tabgostaresh = objDbfunctions.FunQry(" select  name_madrak, name_reshte from      p_ep_tahsilat_show where balatarin='1' and  code_p='" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'", ClsFunction.DataType.DataTable)
                If tabgostaresh.Rows.Count > 0 Then
                    oSheet.cells(ss + 3, 11) = tabgostaresh.Rows(0)(0).ToString.Trim
                    oSheet.cells(ss + 3, 12) = tabgostaresh.Rows(0)(1).ToString.Trim
                Else
                    oSheet.cells(ss + 3, 11) = ""
                    oSheet.cells(ss + 3, 12) = ""

                End If

                Dim vaz As String = ""
                tabgostaresh = objDbfunctions.FunQry(" select   vazhiet_nazam from        p_Ep_sayer  where  code_p='" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'", ClsFunction.DataType.DataTable)
                If tabgostaresh.Rows.Count > 0 Then
                    ' Maps the numeric vazhiet_nazam code to a text label. Codes 0 and 1 share one
                    ' label, and codes 3, 4 and 6 share another. Any other value, or a missing
                    ' p_Ep_sayer row, leaves column 13 as an empty string.
                    Dim y = Val(tabgostaresh.Rows(0)(0).ToString)
                    If y = 0 Then
                        vaz = "پايان خدمت"
                    ElseIf y = 1 Then
                        vaz = "پايان خدمت"
                    ElseIf y = 2 Then
                        vaz = "انجام نداده"
                    ElseIf y = 3 Then
                        vaz = "معاف"

                    ElseIf y = 4 Then
                        vaz = "معاف"
                    ElseIf y = 5 Then
                        vaz = "آماده به خدمت"
                    ElseIf y = 6 Then
                        vaz = "معاف"
                    End If

                End If

                oSheet.cells(ss + 3, 13) = vaz
                ' Takes name_raste from the tax record with the latest tarikh_ejra for this person
                ' and unit. The same value is written to both column 14 and column 16.
                tabgostaresh = objDbfunctions.FunQry(" select    name_raste   from            p_ep_maliat_show  where name_raste is not null and   code_p='" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     and tarikh_ejra in (select max(tarikh_ejra) from  p_ep_maliat_show where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and   code_p='" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'   ) ", ClsFunction.DataType.DataTable)


                Dim vaziet As String = ""

                If tabgostaresh.Rows.Count > 0 Then
                    vaziet = tabgostaresh.Rows(0)(0).ToString.Trim

                End If

                oSheet.cells(ss + 3, 14) = vaziet

                ' Loads the salary-type decree with the highest olaviat for this person.
                ' tabgostaresh must keep this result until column 31, so the lookups that follow
                ' use tab_eftet and tab_estekhdam instead. If no decree exists, Rows(0) throws and
                ' the export stops.
                tabgostaresh = objDbfunctions.FunQry(" select   *  from        p_Ev_Ahkam_Moshakhasat_show  where  code_p='" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and " & ClsFunction.toPersianSQL(" noe_hokm=N'حقوق' ") & "  and olaviat in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat_show where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and   code_p='" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and " & ClsFunction.toPersianSQL(" noe_hokm=N'حقوق' ") & " ) ", ClsFunction.DataType.DataTable)

                oSheet.cells(ss + 3, 15) = tabgostaresh.Rows(0)("name_post").ToString.Trim
                oSheet.cells(ss + 3, 16) = vaziet
                oSheet.cells(ss + 3, 17) = tabgostaresh.Rows(0)("Tabage").ToString.Trim
                oSheet.cells(ss + 3, 18) = tabgostaresh.Rows(0)("code_markaz_hazine").ToString.Trim
                oSheet.cells(ss + 3, 19) = tab_eteats.Rows(0)("tahol").ToString.Trim

                Dim tedad_farzand As Integer = 0
                Dim tab_eftet As New DataTable

                ' Child count from the latest social-insurance record whose tarikh_ejra, compared
                ' as a string, is on or before "year/month/31" for the chosen month. The
                ' comparison is only right when stored dates use the same zero-padded
                ' year/month/day text form.
                tab_eftet = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & t1.Text.Trim.Replace("'", "''") & "/" & ClsFunction.set_mah(c1.SelectedIndex) & "/31'   and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & t1.Text.Trim.Replace("'", "''") & "/" & ClsFunction.set_mah(c1.SelectedIndex) & "/31' )  ", ClsFunction.DataType.DataTable)
                If tab_eftet.Rows.Count > 0 Then
                    tedad_farzand = CInt(Val(tab_eftet.Rows(0)(0).ToString))
                Else
                    ' Fallback: when there is no social-insurance record up to that cutoff, tabai2
                    ' from the latest medical-insurance record up to the same cutoff is used. With
                    ' neither record, column 20 is 0.
                    tab_eftet = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & t1.Text.Trim.Replace("'", "''") & "/" & ClsFunction.set_mah(c1.SelectedIndex) & "/31' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & t1.Text.Trim.Replace("'", "''") & "/" & ClsFunction.set_mah(c1.SelectedIndex) & "/31' )  ", ClsFunction.DataType.DataTable)
                    If tab_eftet.Rows.Count > 0 Then
                        tedad_farzand = CInt(Val(tab_eftet.Rows(0)(0).ToString))
                    End If
                End If
                oSheet.cells(ss + 3, 20) = tedad_farzand

                Dim tab_estekhdam As New DataTable
                ' The employment code comes from the decree row, not from the driver row. Column
                ' 21 shows NoeEstekhdamAsli unless the decree's noe_estekhdam is the
                ' trial-official label, in which case the shorter trial label replaces it.
                tab_estekhdam = objDbfunctions.FunQry(" select   NoeEstekhdamAsli  from        p_estekhdam  where  code_estekhdam='" & Trim(tabgostaresh.Rows(0)("code_estakhdam").ToString) & "'  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 21) = tab_estekhdam.Rows(0)("NoeEstekhdamAsli").ToString.Trim
                If Trim(tabgostaresh.Rows(0)("noe_estekhdam").ToString) = "کارمندان رسمی آزمایشی" Then
                    oSheet.cells(ss + 3, 21) = "آزمایشی"
                End If
                ' Constant and blank cells keep every later value in its fixed template column.
                ' Removing one would shift all following columns.
                oSheet.cells(ss + 3, 22) = "شاغل"
                oSheet.cells(ss + 3, 23) = tabgostaresh.Rows(0)("date_estakhdam").ToString.Trim
                oSheet.cells(ss + 3, 24) = ""
                oSheet.cells(ss + 3, 25) = ""
                oSheet.cells(ss + 3, 26) = ""

                Dim sanavat As String = ""
                ' Service length is built as year/month/day. Each part goes through set_mah on
                ' G_Frm_M_gozaresh_Hogog_M0A before joining, so sanavatsal 5, sanavatmah 3 and
                ' sanavatroz 12 become set_mah("5") & "/" & set_mah("3") & "/" & set_mah("12").
                sanavat = My.Forms.G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(tabgostaresh.Rows(0)("sanavatsal").ToString).ToString)
                sanavat = sanavat & "/" & My.Forms.G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(tabgostaresh.Rows(0)("sanavatmah").ToString).ToString)
                sanavat = sanavat & "/" & My.Forms.G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(tabgostaresh.Rows(0)("sanavatroz").ToString).ToString)
                oSheet.cells(ss + 3, 27) = sanavat
                oSheet.cells(ss + 3, 28) = ""
                oSheet.cells(ss + 3, 29) = ""
                oSheet.cells(ss + 3, 30) = tabgostaresh.Rows(0)("date_estakhdam").ToString.Trim
                oSheet.cells(ss + 3, 31) = tabgostaresh.Rows(0)("noe_hokm").ToString.Trim
                oSheet.cells(ss + 3, 32) = table.Rows(0)(0).ToString.Trim


                ' Each pay-item query wraps sum in isnull(...,0), so it always returns exactly one
                ' row and Rows(0) is safe. A person without the item gets 0.
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'حقوق پایه' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 33) = Val(tab_eftet.Rows(0)(0).ToString)
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'افزایش سنواتی' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 34) = Val(tab_eftet.Rows(0)(0).ToString)
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'فوق العاده شغل' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 35) = Val(tab_eftet.Rows(0)(0).ToString)


                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'فوق العاده جذب' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 36) = Val(tab_eftet.Rows(0)(0).ToString)
                ' Several item names are summed together into one column. The same pattern is used
                ' for the hardship, shift-work, adjustment and court-ruling groups below.
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where  ( name_amalkar=N'فوق العاده ویژه (ارشد و خبره)' or name_amalkar=N'فوق العاده ویژه' or name_amalkar=N'فوق العاده خاص') and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 37) = Val(tab_eftet.Rows(0)(0).ToString)

                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'فوق العاده تلاش' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)

                oSheet.cells(ss + 3, 38) = Val(tab_eftet.Rows(0)(0).ToString)
                oSheet.cells(ss + 3, 39) = 0

                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'فوق العاده برجستگی'   and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 40) = Val(tab_eftet.Rows(0)(0).ToString)
                oSheet.cells(ss + 3, 41) = 0
                oSheet.cells(ss + 3, 42) = 0
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   (name_amalkar=N'فوق العاده سختی شرایط محیط کار' or name_amalkar=N'سختی شغل') and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 43) = Val(tab_eftet.Rows(0)(0).ToString)
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   (name_amalkar=N'نوبتکاری' or name_amalkar=N'نوبت کاری')  and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 44) = Val(tab_eftet.Rows(0)(0).ToString)

                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   (name_amalkar=N'فوق العاده تطبیق' or  name_amalkar=N'تفاوت تطبیق بند الف'  or  name_amalkar=N'تفاوت تطبیق') and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 45) = Val(tab_eftet.Rows(0)(0).ToString)
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'تفاوت حد اقل دریافتی' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 46) = Val(tab_eftet.Rows(0)(0).ToString)
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'بهره وری' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 47) = Val(tab_eftet.Rows(0)(0).ToString)
                oSheet.cells(ss + 3, 48) = 0
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'فوق العاده تعدیل' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 49) = Val(tab_eftet.Rows(0)(0).ToString)

                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   (name_amalkar=N'تفاوت بند (ی) تایید شده با رای دیوان' or name_amalkar=N'فوق العاده خاص تایید شده با رای دیوان' or name_amalkar=N'بند الف وی'  or name_amalkar=N'فوق العاده ویژه تأیید شده با رای دیوان' or name_amalkar=N'مبلغ تفاون بند ی تبصره 12') and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 50) = Val(tab_eftet.Rows(0)(0).ToString)
                oSheet.cells(ss + 3, 51) = 0
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where  ( name_amalkar=N'تفاوت جزء یک بند الف تایید شده با رای دیوان'  or name_amalkar=N'تفاوت جزء یک بند الف'  or name_amalkar=N'تفاوت جز ی 1 بند الف 12'   or name_amalkar=N'')  and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 52) = Val(tab_eftet.Rows(0)(0).ToString)
                ' The reducing amount is kept in kaheshi because it is both shown in column 53 and
                ' subtracted from the pension base in column 55.
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'کاهشی تفاوت جزء یک بند الف' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                Dim kaheshi As Double = 0
                kaheshi = Val(tab_eftet.Rows(0)(0).ToString)
                oSheet.cells(ss + 3, 53) = Val(tab_eftet.Rows(0)(0).ToString)
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'ترمیم حقوق' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 54) = Val(tab_eftet.Rows(0)(0).ToString)

                ' eyareh sums the three first-month allowance spellings, counting only periods in
                ' which the person also has a positive pension-eligible record. This sum has no
                ' isnull, so when nothing matches the empty result goes through Val("") and
                ' becomes 0.
                tab_eftet = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_Hogog as b where  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  magdar>0 and   sal_jari='" & t1.Text.Replace("'", "''") & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (" & ClsFunction.toPersianSQL(" name_amalkar=N'مقرري ماه اول'  ") & " or " & ClsFunction.toPersianSQL(" name_amalkar=N'مقرري ماه اول-استقرار'  ") & " or " & ClsFunction.toPersianSQL(" name_amalkar=N'مقرری  ماه اول - معافیت کارکنان'  ") & ") and code_p in (select code_p from p_M_Mohasebe_Hogog as b where magdar>0 and   sal_jari='" & t1.Text.Replace("'", "''") & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'  and magdar<>0  and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)


                Dim eyareh As Double = 0
                eyareh = Val(tab_eftet.Rows(0)(0).ToString)
                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'مشمول بازنشستگی' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                ' Column 55 = pension-eligible amount + eyareh − kaheshi. For example, 50,000,000
                ' + 2,000,000 − 500,000 writes 51,500,000.
                oSheet.cells(ss + 3, 55) = Val(tab_eftet.Rows(0)(0).ToString) + eyareh - kaheshi

                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'بیمه بازنشستگی سهم کارمند' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 56) = Val(tab_eftet.Rows(0)(0).ToString)

                tab_eftet = objDbfunctions.FunQry(" select isnull( sum(magdar),0) from  p_M_Mohasebe_Hogog where   name_amalkar=N'بیمه بازنشستگی سهم کار فرما' and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 57) = Val(tab_eftet.Rows(0)(0).ToString)


                ' These three totals come from the snapshot table filled before the loop, not from
                ' p_M_Mohasebe_Hogog. That refill therefore has to happen before this point.
                Dim tbal_anvaee As New DataTable
                Dim shat1_bimeh As Double = 0
                Dim shat1_bimehkar As Double = 0
                Dim shat1_bimemostamar As Double = 0

                ' Sums the snapshot's employee-share pension amount for the period, counted only
                ' if the person has a positive pension-eligible snapshot row. A NULL sum is turned
                ' into 0 by Val. The result is written to column 59.
                tbal_anvaee = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  magdar>0 and   sal_jari='" & t1.Text.Replace("'", "''") & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'بيمه بازنشستگي سهم کارمند'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text.Replace("'", "''") & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)

                If tbal_anvaee.Rows.Count > 0 Then
                    shat1_bimehkar = Val(tbal_anvaee.Rows(0)(0).ToString)
                End If

                ' Same query for the employer share, written to column 60.
                tbal_anvaee = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  magdar>0 and   sal_jari='" & t1.Text.Replace("'", "''") & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and " & ClsFunction.toPersianSQL(" name_amalkar=N'بيمه بازنشستگي سهم کار فرما'  ") & " and code_p in (select code_p from p_M_Mohasebe_HogogShowKoliFuShow as b where magdar>0 and   sal_jari='" & t1.Text.Replace("'", "''") & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & ")", ClsFunction.DataType.DataTable)

                If tbal_anvaee.Rows.Count > 0 Then
                    shat1_bimemostamar = Val(tbal_anvaee.Rows(0)(0).ToString)
                End If
                ' Snapshot pension-eligible amount for the period, written to column 58.
                tbal_anvaee = objDbfunctions.FunQry("select sum(magdar) from p_M_Mohasebe_HogogShowKoliFuShow as b where code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and   magdar>0 and   sal_jari='" & t1.Text.Replace("'", "''") & "' and mah_jari='" & (c1.SelectedIndex + 1).ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     and " & ClsFunction.toPersianSQL(" name_amalkar=N'مشمول بازنشستگی'  ") & " ", ClsFunction.DataType.DataTable)
                If tbal_anvaee.Rows.Count > 0 Then
                    shat1_bimeh = Val(tbal_anvaee.Rows(0)(0).ToString)
                End If

                oSheet.cells(ss + 3, 58) = shat1_bimeh
                oSheet.cells(ss + 3, 59) = shat1_bimehkar
                oSheet.cells(ss + 3, 60) = shat1_bimemostamar
                oSheet.cells(ss + 3, 61) = 0
                oSheet.cells(ss + 3, 62) = 0
                oSheet.cells(ss + 3, 63) = 0
                ' Column 64 repeats eyareh on its own, separate from its share of column 55.
                oSheet.cells(ss + 3, 64) = eyareh
                oSheet.cells(ss + 3, 65) = 0
                oSheet.cells(ss + 3, 66) = 0
                oSheet.cells(ss + 3, 67) = 0
                oSheet.cells(ss + 3, 68) = 0

                ' Column 69 is the grand total: employee + employer pension shares from
                ' p_M_Mohasebe_Hogog + eyareh + both snapshot shares. For example, 7,000,000 +
                ' 2,000,000 + 1,500,000 + 500,000 gives 11,000,000.
                tab_eftet = objDbfunctions.FunQry(" select isnull(sum( magdar),0) from  p_M_Mohasebe_Hogog where   (name_amalkar=N'بیمه بازنشستگی سهم کارمند' or name_amalkar=N'بیمه بازنشستگی سهم کار فرما' ) and  code_p=N'" & Trim(tabl_pmonbasta.Rows(ss)("code_p").ToString) & "'  and  sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'       ", ClsFunction.DataType.DataTable)
                oSheet.cells(ss + 3, 69) = Val(tab_eftet.Rows(0)(0).ToString) + eyareh + shat1_bimehkar + shat1_bimemostamar

            Next
            ' After the loop the sheet reference is dropped, columns and rows are auto-fitted, and
            ' Excel is made visible. The workbook is left open and unsaved for the user.
            oSheet = Nothing
            oExcel.Columns.AutoFit()
            oExcel.Rows.AutoFit()
            oExcel.Visible = True
        Catch ex As Exception
            ' On failure the half-filled workbook is discarded: alerts are switched off so Quit
            ' does not ask to save, and the COM object is released. Errors during this cleanup are
            ' ignored so the message below still shows.
            If oExcel IsNot Nothing Then
                Try
                    oExcel.DisplayAlerts = False
                    oExcel.Quit()
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcel)
                Catch
                End Try
            End If
            ' Shows the 0-based driver-row index next to the error. For example, "0 : ..." means
            ' the first person failed.
            MessageBox.Show(s1 & " : " & ex.Message)
        Finally
            ' Runs on success, on the early Exit Sub paths and after errors, so the UI thread
            ' never stays in en-US.
            System.Threading.Thread.CurrentThread.CurrentCulture = ci
        End Try
    End Sub

End Class
