' Previews or prints one accounting document through a Crystal Reports layout chosen at run time,
' then logs the print. The single method first checks a permission and that the document is
' registered. It then turns the amount in TextBox5 into words and reads NoeChepSanad from samat to
' pick the layout, falling back to 1 when no row matches. Some layouts get a DataSetSanad filled
' here from the shared connection; the others receive only parameters and a record selection
' formula. Every layout then goes through rep_set.seting with chap_samat raised, is shown in
' Form_gozaresh or printed depending on noe, and is disposed before a g_karbaran row is written.
' Option Compare Text makes the = string comparisons in this file case-insensitive.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fensaro
Imports Janus.Windows.GridEX
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices


Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds, previews or prints the document whose number is in TextBox1, for the unit given by
    ''' set_data.code_a, code_sh, code_b, code_da and code_dy and the year set_data.id_salmali. noe
    ''' selects the output: 0 opens Form_gozaresh as a modal preview, and any other value prints
    ''' without a preview. Each Exit Sub skips the g_karbaran log at the bottom, so only a run that
    ''' reaches the end is recorded. An exception thrown by a report call also leaves the method
    ''' with nothing logged.
    ''' </summary>
    Private Sub print(ByVal noe As Integer)

3:
        ' Permission gate for printing. On a False result the method returns at once, with no
        ' message from this code, no report built and no log row. The three strings are the area,
        ' form and action that set_data.TestDastrasi is asked about.
        If set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "چاپ") = False Then
            Exit Sub
        End If
4:
        ' A document whose CheckBox2 is unchecked is refused with an error box that quotes the
        ' number from TextBox1, and nothing after this runs. The check comes before the samat
        ' lookup and every report query below, so a refused document reaches none of them.
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
5:
        ' Both class fields receive the same trimmed date from TextBox2, so together they describe
        ' a range that starts and ends on the document date. The signature queries further down
        ' read TextBox2 directly rather than these fields.
        date_as = Trim(TextBox2.Text)
        date_ta = Trim(TextBox2.Text)

        ' mab holds the amount in words that every layout receives as its mab parameter. It is
        ' built once here from TextBox5 and reused by whichever branch runs.
        Dim mab As String = ""
6:
        ' Amounts longer than three characters are split into a leading part and the last three
        ' characters, so Three is only ever called here with at most three digits and Adad gets
        ' the full magnitude with the tail zeroed. Length is measured on the trimmed text, so
        ' surrounding spaces do not move the split point.
        If Len(Trim(TextBox5.Text)) > 3 Then

            ' The last three characters go through CInt and Three, and the case-insensitive
            ' comparison with an empty string decides whether a joining part is needed. Example:
            ' "1250000" has length 7, so Mid starts at position 5 and takes "000"; CInt gives 0,
            ' and the text Three returns for 0 picks the branch. A non-digit among those three
            ' characters makes CInt throw, and the exception leaves the method unlogged.
            If Trim(Three(CInt(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3)))) = "" Then
                ' Blank tail: only the leading part is spelled. Mid(…, 1, Len - 3) keeps
                ' everything before the tail, and "000" is appended so Adad receives the original
                ' magnitude. For "1250000" that is "1250" & "000" = "1250000", followed by the
                ' currency word.
                mab = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " ریال"
            Else
                ' Non-blank tail: the spelled leading part and the spelled tail are joined with a
                ' joining word, and the currency word is added. Example: "1250345" sends "1250000"
                ' to Adad and 345 to Three, and the two results are joined in that order.
                mab = Adad(Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3) & "000") & " و " & Three(CInt(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3))) & " ریال"
            End If

        Else
            ' Short amounts, including an empty box, are spelled by Three alone. Val turns the
            ' text into a number, so empty or non-numeric text becomes 0. Trim turns that number
            ' back into text, and CInt gives Three its integer. Example: "75" becomes Val 75, then
            ' "75", then Three(75); "ab" becomes Three(0).
            mab = Three(CInt(Trim(Val(TextBox5.Text)))) & " ریال"


            '_________________________________

        End If
7:
        Dim noechep As New DataTable


        ' noe_chep_sanad picks the layout and starts at 1, so a unit with no samat row prints with
        ' the first layout below.
        Dim noe_chep_sanad As Integer = 1
        ' The samat row is found by the five unit codes in set_data. Only its NoeChepSanad column
        ' is read.
        noechep = objDbfunctions.FunQry(" select NoeChepSanad from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' When rows come back, only the first one counts. Val of its value replaces the default,
        ' so an empty, DBNull or non-numeric value becomes 0 and selects the layout in the
        ' noe_chep_sanad = 0 branch.
        If noechep.Rows.Count > 0 Then noe_chep_sanad = Val(noechep.Rows(0).Item(0).ToString)

        ' Each layout has its own If on noe_chep_sanad rather than an ElseIf chain. Because the
        ' value does not change between the tests, at most one branch runs. A value that matches
        ' none of them, such as 17, prints nothing, yet the method still falls through to the
        ' g_karbaran log at the end.
        If noe_chep_sanad = 1 Then

            ' Layout 1 gets its data from this method. It is one of the branches (1, 8, 10, 11,
            ' 12, 15) that fill a DataSetSanad and pass it with SetDataSource. The parameter-only
            ' branches further down pass no dataset.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste_a4S

            Try
                ' An error opening the connection is shown and the print stops there, before
                ' anything is built or logged.
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try

            ' DataSetSanad supplies the tables chap_sanad, dehyari, samat and Emza, which the
            ' adapters below fill by name and the report reads after SetDataSource.
            Dim dataset As New DataSetSanad

            ' Document lines come from chap_sanad over the shared set_data.con, filtered by
            ' document number, year and the five unit codes. The number is Val of TextBox1, so a
            ' non-numeric box queries document 0.
            Dim adapter As New SqlClient.SqlDataAdapter("select  * from  chap_sanad  where code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
            Dim ds As New DataTable

            Try
                ' A failure at this step is the only fatal data error in this branch. The message
                ' is shown and the report object is released before the method leaves. The header
                ' and samat fills below swallow their errors and let printing continue with
                ' whatever was loaded.
                adapter.Fill(dataset.Tables("chap_sanad"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try

            '______________________________________________

            If set_narmafzar.NoeMali <> 3 Then
                ' When NoeMali is not 3, a row shaped like dehyari is built from shercat on the
                ' system connection con_Sys. Its unit codes are '0' padded with spaces, its text
                ' fields are empty, arm comes from shercat, and the bit and flag columns are
                ' fixed. The aliases give the row the same column names as the dehyari table,
                ' which is how Fill places the values.
                Dim adapter2 As New SqlClient.SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & set_data.id_shercat & "'  ", Fensaro.set_data.con_Sys)
                Dim ds2 As New DataTable

                Try
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            Else
                ' With NoeMali = 3, the real dehyari row for the current unit is read from
                ' set_data.con instead.
                Dim adapter2 As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
                Dim ds2 As New DataTable

                Try
                    ' Empty Catch: if the header query fails, dehyari stays empty and the report
                    ' prints without header data rather than stopping.
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            End If
            '______________________________________________


            Dim adapter3 As New SqlClient.SqlDataAdapter("select  * from  samat  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
            Dim ds3 As New DataTable

            Try
                ' The unit's samat rows are loaded for the report too. A failure is ignored and
                ' leaves the table empty.
                adapter3.Fill(dataset.Tables("samat"))
            Catch ex As Exception
            End Try
            '______________________________________________
            Dim showemza1 As Integer = 0
            ' Each showemza flag becomes 1 only after its signature image has been read into the
            ' matching emza variable. Otherwise it stays 0 and the layout is told to hide that
            ' signature.
            Dim showemza2 As Integer = 0
            Dim showemza3 As Integer = 0

            ' Declared without a value, so each variable stays Nothing unless its query returns a
            ' row whose image can be assigned.
            Dim emza1 As Byte()
            Dim emza2 As Byte()
            Dim emza3 As Byte()

            Dim dt_emza As New DataTable
            ' Looks up the image for the first signer slot whose validity range contains the
            ' document date. The range test compares text, so TextBox2 and date_as/date_ta need a
            ' shared format that sorts in date order. ORDER BY code DESC makes Rows(0) the
            ' matching record with the highest code. The date has its quotes doubled before it
            ' goes into the query.
            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and   amzakonade=N'اول'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then

                Try
                    ' Assigning the column value to a Byte array throws when the value is DBNull
                    ' or another type. The empty Catch then leaves emza1 as Nothing and showemza1
                    ' at 0, so an unusable image hides the signature instead of stopping the
                    ' print.
                    emza1 = dt_emza.Rows(0).Item(0)
                    showemza1 = 1
                Catch ex As Exception
                End Try

            End If

            ' Same lookup for the second signer slot, reusing dt_emza. Only the amzakonade value
            ' differs.
            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and amzakonade=N'دوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then


                Try
                    emza2 = dt_emza.Rows(0).Item(0)
                    showemza2 = 1
                Catch ex As Exception
                End Try

            End If

            ' Third signer slot, same pattern and the same handling of a missing or unusable
            ' image.
            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and  amzakonade=N'سوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then


                Try
                    emza3 = dt_emza.Rows(0).Item(0)
                    showemza3 = 1
                Catch ex As Exception
                End Try

            End If
            ' A single Emza row carries the three images in column order. An image that was not
            ' found is passed as Nothing.
            dataset.Tables("Emza").Rows.Add(emza1, emza2, emza3)



            ' SetDataSource runs before rep_set.seting and before any parameter is set, so the
            ' report already holds the filled tables when those later calls run.
            report.SetDataSource(dataset)

            ' chap_samat is raised only for the duration of rep_set.seting and lowered right after
            ' it. Code that reads the flag therefore sees True during that one call.
            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            ' The flags tell the layout which signature images to show. Here they are set without
            ' a fallback, whereas layouts 8, 10, 11 and 15 wrap the same calls in Try and retry
            ' with 0.
            report.SetParameterValue("showemza1", showemza1)
            report.SetParameterValue("showemza2", showemza2)
            report.SetParameterValue("showemza3", showemza3)

            report.SetParameterValue("mab", mab)

            ' moshakhasat carries name_a, name_sh, name_b and name_da on separate lines when
            ' NoeMali is 3, and an empty string for any other NoeMali. The parameter is set on
            ' both paths of the If.
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If



            report.SetParameterValue("name_sh", set_data.name_shercat)


            ' EmzaSanad is taken from objDbfunctions and passed unchanged.
            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)

            ' The selection formula repeats the SQL filter in Crystal syntax: year and number go
            ' in unquoted as numbers, and the codes are trimmed and quoted. Example: id_salmali 5,
            ' TextBox1 "37" and code_a "12 " give {chap_sanad.salmali}=5 and
            ' {chap_sanad.code_s}=37 and {chap_sanad.code_a}='12', and so on for the other codes.
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"

            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            ' noe = 0 shows the shared Form_gozaresh modally with this report in its viewer, and
            ' execution waits here until the dialog closes. Any other value prints without opening
            ' the viewer.
            If noe = 0 Then

                Form_gozaresh.ShowDialog()
            Else

                ' PrintToPrinter(1, True, 1, 1000) sends one collated copy of pages 1 through 1000
                ' to the report's printer. Pages after 1000 are not printed.
                report.PrintToPrinter(1, True, 1, 1000)
            End If
            ' The viewer's source is cleared before the report is closed and disposed, so the
            ' shared Form_gozaresh does not keep a disposed report for the next print.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()

        End If
        '________________________________________________
11:
        ' Layout 14 gets no DataSetSanad and no signature flags from this method. It receives only
        ' parameters and a selection formula.
        If noe_chep_sanad = 14 Then

            Dim report As New sanad_motabege_sanadd

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            report.SetParameterValue("mab", mab)

            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)


            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)

            ' This formula targets sanad_kol fields instead of chap_sanad. The values and the
            ' trimming are the same as in the chap_sanad branches.
            report.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(set_data.code_a) & "' and {sanad_kol.code_sh}='" & Trim(set_data.code_sh) & "' and {sanad_kol.code_b}='" & Trim(set_data.code_b) & "' and {sanad_kol.code_da}='" & Trim(set_data.code_da) & "' and {sanad_kol.code_dy}='" & Trim(set_data.code_dy) & "'"

            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()

        End If
        '_____________________________________________________________________
        If noe_chep_sanad = 12 Then

            ' Layout 12 loads chap_sanad, the header row and the signatures as layout 1 does, but
            ' it never fills samat, so that table reaches the report empty.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste_a4S_2


            Try

                ' Opens set_data.con only when it is closed. Nothing in this method closes it, so
                ' it stays open for the adapters below and for later calls.
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try

            ' A new DataSetSanad for each print, so no rows from an earlier run carry over.
            Dim dataset As New DataSetSanad

            ' Same chap_sanad query as layout 1. A failure below is shown and ends the print.
            Dim adapter As New SqlClient.SqlDataAdapter("select  * from  chap_sanad  where code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
            Dim ds As New DataTable
            Try
                adapter.Fill(dataset.Tables("chap_sanad"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try
            '______________________________________________

            If set_narmafzar.NoeMali <> 3 Then
                ' Same shercat-based header row as layout 1 for NoeMali other than 3. Errors leave
                ' dehyari empty.
                Dim adapter2 As New SqlClient.SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & set_data.id_shercat & "'  ", Fensaro.set_data.con_Sys)
                Dim ds2 As New DataTable
                Try
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            Else
                ' The NoeMali = 3 path reads the unit's own dehyari row.
                Dim adapter2 As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
                Dim ds2 As New DataTable
                Try
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            End If
            '______________________________________________


            Dim showemza1 As Integer = 0
            Dim showemza2 As Integer = 0
            Dim showemza3 As Integer = 0

            Dim emza1 As Byte()
            Dim emza2 As Byte()
            Dim emza3 As Byte()

            Dim dt_emza As New DataTable
            ' The signature lookups match layout 1. Rows(0) after ORDER BY code DESC is the
            ' matching record with the highest code.
            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and   amzakonade=N'اول'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try

                    emza1 = dt_emza.Rows(0).Item(0)
                    showemza1 = 1
                Catch ex As Exception
                End Try

            End If

            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and amzakonade=N'دوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then


                Try
                    emza2 = dt_emza.Rows(0).Item(0)
                    showemza2 = 1
                Catch ex As Exception
                End Try

            End If

            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and  amzakonade=N'سوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then


                Try
                    emza3 = dt_emza.Rows(0).Item(0)
                    showemza3 = 1
                Catch ex As Exception
                End Try

            End If
            ' The three images go into one Emza row, with Nothing for any image not read.
            dataset.Tables("Emza").Rows.Add(emza1, emza2, emza3)


            ' This dataset holds chap_sanad, dehyari and Emza. samat was never filled in this
            ' branch.
            report.SetDataSource(dataset)

            ' The flag is raised around rep_set.seting only, as in every branch.
            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            ' Set without Try, as in layout 1.
            report.SetParameterValue("showemza1", showemza1)
            report.SetParameterValue("showemza2", showemza2)
            report.SetParameterValue("showemza3", showemza3)

            report.SetParameterValue("mab", mab)

            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If


            report.SetParameterValue("name_sh", set_data.name_shercat)
            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)

            ' Same trimmed chap_sanad formula as layout 1.
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"

            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            ' 0 previews modally, and any other noe prints directly.
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            ' The viewer is detached before the report is released.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()

        End If


        ' Layout 13 is parameter-only like layout 14, with the same sanad_kol selection formula
        ' and no data passed from here.
        If noe_chep_sanad = 13 Then
            Dim report As New sanad_motabege_sanadc

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            report.SetParameterValue("mab", mab)

            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)


            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)

            ' Codes are trimmed, and year and number stay unquoted.
            report.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(set_data.code_a) & "' and {sanad_kol.code_sh}='" & Trim(set_data.code_sh) & "' and {sanad_kol.code_b}='" & Trim(set_data.code_b) & "' and {sanad_kol.code_da}='" & Trim(set_data.code_da) & "' and {sanad_kol.code_dy}='" & Trim(set_data.code_dy) & "'"
            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()

        End If

        '_______________________________________

        If noe_chep_sanad = 9 Then
            ' Layout 9 is parameter-only with the chap_sanad formula. No signature flags and no
            ' dataset are passed.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste_a5

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If


            report.SetParameterValue("name_sh", set_data.name_shercat)
            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
            ' Same trimmed chap_sanad formula as layout 1.
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"
            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()


        End If
        If noe_chep_sanad = 16 Then
            ' Layout 16 uses the same parameters and chap_sanad formula as layout 9 with a
            ' different report class.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste_a5_2

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)
            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"
            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()


        End If

        If noe_chep_sanad = 7 Then
            ' Layout 7 repeats the steps of layouts 9 and 16 with its own report class.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste_a4_3

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)
            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"
            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()


        End If
        '________________________________
        If noe_chep_sanad = 6 Then
            ' Layout 6 sets the usual parameters and adds p1, which holds a joined list of Sharh
            ' values from sanadmadarekpayvast.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste_a4Madrak


            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)
            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
            Dim dt_madrak As New DataTable

            ' Sharh values for this document, year and unit are read ordered by r, so p1 lists
            ' them in that order.
            dt_madrak = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by r ", ClsFunction.DataType.DataTable)
            If dt_madrak.Rows.Count > 0 Then

                Dim reportSharh As String = ""
                ' Each If overwrites reportSharh with a longer join, so the last test that passes
                ' decides the text. At most the first eight rows are used, and a ninth row or
                ' later is dropped. Values are trimmed and separated by " - ". Example: rows "A ",
                ' "B" and " C" pass the first three tests and give "A - B - C".
                If dt_madrak.Rows.Count >= 1 Then
                    reportSharh = dt_madrak.Rows(0).Item(0).ToString.Trim
                End If

                If dt_madrak.Rows.Count >= 2 Then
                    reportSharh = dt_madrak.Rows(0).Item(0).ToString.Trim & " - " & dt_madrak.Rows(1).Item(0).ToString.Trim
                End If

                If dt_madrak.Rows.Count >= 3 Then
                    reportSharh = dt_madrak.Rows(0).Item(0).ToString.Trim & " - " & dt_madrak.Rows(1).Item(0).ToString.Trim & " - " & dt_madrak.Rows(2).Item(0).ToString.Trim
                End If

                If dt_madrak.Rows.Count >= 4 Then
                    reportSharh = dt_madrak.Rows(0).Item(0).ToString.Trim & " - " & dt_madrak.Rows(1).Item(0).ToString.Trim & " - " & dt_madrak.Rows(2).Item(0).ToString.Trim & " - " & dt_madrak.Rows(3).Item(0).ToString.Trim
                End If

                If dt_madrak.Rows.Count >= 5 Then
                    reportSharh = dt_madrak.Rows(0).Item(0).ToString.Trim & " - " & dt_madrak.Rows(1).Item(0).ToString.Trim & " - " & dt_madrak.Rows(2).Item(0).ToString.Trim & " - " & dt_madrak.Rows(3).Item(0).ToString.Trim & " - " & dt_madrak.Rows(4).Item(0).ToString.Trim
                End If

                If dt_madrak.Rows.Count >= 6 Then
                    reportSharh = dt_madrak.Rows(0).Item(0).ToString.Trim & " - " & dt_madrak.Rows(1).Item(0).ToString.Trim & " - " & dt_madrak.Rows(2).Item(0).ToString.Trim & " - " & dt_madrak.Rows(3).Item(0).ToString.Trim & " - " & dt_madrak.Rows(4).Item(0).ToString.Trim & " - " & dt_madrak.Rows(5).Item(0).ToString.Trim
                End If

                If dt_madrak.Rows.Count >= 7 Then
                    reportSharh = dt_madrak.Rows(0).Item(0).ToString.Trim & " - " & dt_madrak.Rows(1).Item(0).ToString.Trim & " - " & dt_madrak.Rows(2).Item(0).ToString.Trim & " - " & dt_madrak.Rows(3).Item(0).ToString.Trim & " - " & dt_madrak.Rows(4).Item(0).ToString.Trim & " - " & dt_madrak.Rows(5).Item(0).ToString.Trim & " - " & dt_madrak.Rows(6).Item(0).ToString.Trim
                End If

                If dt_madrak.Rows.Count >= 8 Then
                    reportSharh = dt_madrak.Rows(0).Item(0).ToString.Trim & " - " & dt_madrak.Rows(1).Item(0).ToString.Trim & " - " & dt_madrak.Rows(2).Item(0).ToString.Trim & " - " & dt_madrak.Rows(3).Item(0).ToString.Trim & " - " & dt_madrak.Rows(4).Item(0).ToString.Trim & " - " & dt_madrak.Rows(5).Item(0).ToString.Trim & " - " & dt_madrak.Rows(6).Item(0).ToString.Trim & " - " & dt_madrak.Rows(7).Item(0).ToString.Trim
                End If

                ' p1 gets the joined text here. When there are no rows, it gets an empty string
                ' instead, so the parameter is set either way.
                report.SetParameterValue("p1", reportSharh)
            Else
                report.SetParameterValue("p1", "")
            End If
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"
            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()


        End If

        '_______________________

        If noe_chep_sanad = 0 Then

            ' Layout 0 is also chosen when samat's NoeChepSanad is empty or non-numeric. It is
            ' parameter-only. EmzaSanad is set before mab here, which has no effect on the result
            ' because each parameter is set by name.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False


            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)


            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)

            ' Unlike the trimmed formulas elsewhere, the codes are embedded as stored in set_data,
            ' so trailing spaces become part of the compared strings. Year and number still go in
            ' unquoted.
            report.RecordSelectionFormula = "{chap_sanad.code_a}='" & set_data.code_a & "' and {chap_sanad.code_sh}='" & set_data.code_sh & "' and {chap_sanad.code_b}='" & set_data.code_b & "' and {chap_sanad.code_da}='" & set_data.code_da & "' and {chap_sanad.code_dy}='" & set_data.code_dy & "' and  {chap_sanad.salmali}=" & set_data.id_salmali & " and {chap_sanad.code_s}=" & Val(TextBox1.Text)

            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()


        End If
        If noe_chep_sanad = 2 Then

            ' Layout 2 reads from chap_sanadRadif, so its selection formula names those fields.
            ' Values are untrimmed, as in layout 0.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste_a4Radif

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False


            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)


            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)

            ' Same field order as layout 0, applied to chap_sanadRadif.
            report.RecordSelectionFormula = "{chap_sanadRadif.code_a}='" & set_data.code_a & "' and {chap_sanadRadif.code_sh}='" & set_data.code_sh & "' and {chap_sanadRadif.code_b}='" & set_data.code_b & "' and {chap_sanadRadif.code_da}='" & set_data.code_da & "' and {chap_sanadRadif.code_dy}='" & set_data.code_dy & "' and  {chap_sanadRadif.salmali}=" & set_data.id_salmali & " and {chap_sanadRadif.code_s}=" & Val(TextBox1.Text)

            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()


        End If
        If noe_chep_sanad = 3 Then

            ' Layout 3 filters on sanad1 fields, untrimmed, and otherwise sets the same parameters
            ' as layout 0.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste_a4Jam

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False


            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)


            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)

            report.RecordSelectionFormula = "{sanad1.code_a}='" & set_data.code_a & "' and {sanad1.code_sh}='" & set_data.code_sh & "' and {sanad1.code_b}='" & set_data.code_b & "' and {sanad1.code_da}='" & set_data.code_da & "' and {sanad1.code_dy}='" & set_data.code_dy & "' and  {sanad1.salmali}=" & set_data.id_salmali & " and {sanad1.code_s}=" & Val(TextBox1.Text)

            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()


        End If

        '___________________________________________________
        '_______________________________________________________________________________________________________
15:
        If noe_chep_sanad = 4 Then

            ' Layout 4 is parameter-only with the trimmed chap_sanad formula.
            Dim report As New Sanad_kol_moein_tafsily_asli_vabaste_a4_2

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If
            report.SetParameterValue("name_sh", set_data.name_shercat)
            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"


            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then

                Form_gozaresh.ShowDialog()
            Else
                report.PrintToPrinter(1, True, 1, 1000)

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()

        End If
16:
        If noe_chep_sanad = 8 Then

            ' Layout 8 loads the same four tables as layout 1 and differs in wrapping the
            ' signature flags in Try blocks.
            Dim report As New Sanad_kol_moein_tafsily_asli_vabaste_a4_4

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try

            ' A new dataset per print, filled in the same order as layout 1.
            Dim dataset As New DataSetSanad

            ' The chap_sanad fill is the fatal step here, as in layout 1.
            Dim adapter As New SqlClient.SqlDataAdapter("select  * from  chap_sanad  where code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
            Dim ds As New DataTable
            Try
                adapter.Fill(dataset.Tables("chap_sanad"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try
            '______________________________________________

            If set_narmafzar.NoeMali <> 3 Then
                ' Header row built from shercat when NoeMali is not 3. Failures are ignored.
                Dim adapter2 As New SqlClient.SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & set_data.id_shercat & "'  ", Fensaro.set_data.con_Sys)
                Dim ds2 As New DataTable
                Try
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            Else
                Dim adapter2 As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
                Dim ds2 As New DataTable
                Try
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            End If
            '______________________________________________


            Dim adapter3 As New SqlClient.SqlDataAdapter("select  * from  samat  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
            ' samat is filled for this layout, unlike layout 12.
            Dim ds3 As New DataTable
            Try
                adapter3.Fill(dataset.Tables("samat"))
            Catch ex As Exception
            End Try
            '______________________________________________
            Dim showemza1 As Integer = 0
            Dim showemza2 As Integer = 0
            Dim showemza3 As Integer = 0

            Dim emza1 As Byte()
            Dim emza2 As Byte()
            Dim emza3 As Byte()

            Dim dt_emza As New DataTable
            ' First-slot signature as in layout 1. An unusable image leaves showemza1 at 0.
            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and   amzakonade=N'اول'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try

                    emza1 = dt_emza.Rows(0).Item(0)
                    showemza1 = 1
                Catch ex As Exception

                End Try
            End If

            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and amzakonade=N'دوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try
                    emza2 = dt_emza.Rows(0).Item(0)
                    showemza2 = 1
                Catch ex As Exception

                End Try
            End If

            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and  amzakonade=N'سوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try
                    emza3 = dt_emza.Rows(0).Item(0)
                    showemza3 = 1
                Catch ex As Exception

                End Try
            End If
            ' One Emza row holds all three images.
            dataset.Tables("Emza").Rows.Add(emza1, emza2, emza3)

            ' The data is attached before rep_set.seting, as in layout 1.
            report.SetDataSource(dataset)

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            ' If setting the flag throws, 0 is set instead so the signature stays hidden. If that
            ' second call also throws, the exception leaves the method unlogged.
            Try
                report.SetParameterValue("showemza1", showemza1)
            Catch ex As Exception
                report.SetParameterValue("showemza1", 0)
            End Try

            Try
                report.SetParameterValue("showemza2", showemza2)
            Catch ex As Exception
                report.SetParameterValue("showemza2", 0)

            End Try

            Try
                report.SetParameterValue("showemza3", showemza3)
            Catch ex As Exception
                report.SetParameterValue("showemza3", 0)

            End Try

            ' mab, moshakhasat, name_sh and EmzaSanad are set without Try here.
            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)
            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
            ' Same trimmed chap_sanad formula as layout 1.
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"

            '_________________________


            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then


                Form_gozaresh.ShowDialog()
            Else
                ' Direct print for any noe other than 0.
                report.PrintToPrinter(1, True, 1, 1000)


            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()

        End If
        '____________________________________________
18:
        If noe_chep_sanad = 10 Then

            ' Layout 10 uses the same data loading and guarded signature flags as layout 8, with
            ' another report class.
            Dim report As New Sanad_kol_moein_tafsily_asli_vabaste_a4_5

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try

            Dim dataset As New DataSetSanad

            ' Same chap_sanad query, and a failure ends the print.
            Dim adapter As New SqlClient.SqlDataAdapter("select  * from  chap_sanad  where code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
            Dim ds As New DataTable
            Try
                adapter.Fill(dataset.Tables("chap_sanad"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try
            '______________________________________________

            If set_narmafzar.NoeMali <> 3 Then
                ' Same header-row choice by NoeMali.
                Dim adapter2 As New SqlClient.SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & set_data.id_shercat & "'  ", Fensaro.set_data.con_Sys)
                Dim ds2 As New DataTable
                Try
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            Else
                Dim adapter2 As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
                Dim ds2 As New DataTable
                Try
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            End If
            '______________________________________________


            Dim adapter3 As New SqlClient.SqlDataAdapter("select  * from  samat  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
            Dim ds3 As New DataTable
            Try
                adapter3.Fill(dataset.Tables("samat"))
            Catch ex As Exception
            End Try
            '______________________________________________
            Dim showemza1 As Integer = 0
            Dim showemza2 As Integer = 0
            Dim showemza3 As Integer = 0

            Dim emza1 As Byte()
            Dim emza2 As Byte()
            Dim emza3 As Byte()

            Dim dt_emza As New DataTable
            ' Same three signature lookups, keyed on the document date in TextBox2.
            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and   amzakonade=N'اول'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try
                    emza1 = dt_emza.Rows(0).Item(0)
                    showemza1 = 1
                Catch ex As Exception
                End Try
            End If

            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and amzakonade=N'دوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try
                    emza2 = dt_emza.Rows(0).Item(0)
                    showemza2 = 1
                Catch ex As Exception
                End Try
            End If

            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and  amzakonade=N'سوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try
                    emza3 = dt_emza.Rows(0).Item(0)
                    showemza3 = 1
                Catch ex As Exception
                End Try
            End If
            dataset.Tables("Emza").Rows.Add(emza1, emza2, emza3)

            ' The dataset is attached before rep_set.seting.
            report.SetDataSource(dataset)

            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            Try
                ' Falls back to 0 when the flag cannot be set.
                report.SetParameterValue("showemza1", showemza1)
            Catch ex As Exception
                report.SetParameterValue("showemza1", 0)


            End Try


            Try
                report.SetParameterValue("showemza2", showemza2)
            Catch ex As Exception
                report.SetParameterValue("showemza2", 0)

            End Try


            Try
                report.SetParameterValue("showemza3", showemza3)
            Catch ex As Exception
                report.SetParameterValue("showemza3", 0)


            End Try

            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If

            report.SetParameterValue("name_sh", set_data.name_shercat)
            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
            ' Same trimmed chap_sanad formula.
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"

            '_________________________


            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                report.PrintToPrinter(1, True, 1, 1000)

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()


        End If
        '____________________________________________

        If noe_chep_sanad = 5 Then

            ' Layout 5 is parameter-only with the sanad_kol formula, like layouts 13 and 14.
            Dim report As New sanad_motabege_sanadKoli


            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If


            report.SetParameterValue("name_sh", set_data.name_shercat)


            report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)

            ' Codes are trimmed, and year and number stay unquoted.
            report.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(set_data.code_a) & "' and {sanad_kol.code_sh}='" & Trim(set_data.code_sh) & "' and {sanad_kol.code_b}='" & Trim(set_data.code_b) & "' and {sanad_kol.code_da}='" & Trim(set_data.code_da) & "' and {sanad_kol.code_dy}='" & Trim(set_data.code_dy) & "'"

            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else

                report.PrintToPrinter(1, True, 1, 1000)
            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()

        End If

        '_______________________________________

        If noe_chep_sanad = 11 Or noe_chep_sanad = 15 Then

            ' Layouts 11 and 15 share one report class. They fill chap_sanad from a query built
            ' here rather than from the chap_sanad source, and they differ only in the optional
            ' exclusion below.
            Dim report As New sanad_kol_moein_tafsily_asli_vabaste_a4SV

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try

            Dim dataset As New DataSetSanad

            Dim sql_tabaghebandi As String
            sql_tabaghebandi = ""
            ' For layout 15 with NoeMali = 1, a leading condition removes lines whose code_g is 3,
            ' code_k 1, code_m 1 and code_goroh 4. It ends with "and" so it can sit in front of a
            ' WHERE condition. It goes into every part except the first kol-total SELECT and the
            ' final sanad2markazhazine join. In all other cases it stays empty.
            If noe_chep_sanad = 15 And set_narmafzar.NoeMali = 1 Then
                sql_tabaghebandi = "  not(code_g=3 and code_k=1 and code_m=1 and code_goroh=4 ) and "
            End If

            Dim sqla As String
            sqla = ""
            ' The query stacks the document's lines at several levels, labelled by sath (kol,
            ' moein, t1, t2, vabaste). UNION matches columns by position and takes their names
            ' from this first SELECT, so each later SELECT must keep its 25 columns in the same
            ' order. UNION also merges rows that are identical in every column.
            sqla += " SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_hk, name_k, '0' AS code_m, '0' AS code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'kol' AS sath, '0' AS shomare, "
            sqla += "    sharh, '0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r"
            ' Grouped parts report SUM(mab_bad) - SUM(mab_bas), so debits count positive: 500
            ' debit and 200 credit give 300. The groups include sharh and noe_bad_bas, so debit
            ' and credit lines on the same account total separately.
            sqla += "  FROM sanad_kol  where code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            sqla += " GROUP BY salmali, code_s, date_s, code_g, code_k, code_hk, name_k, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas"

            sqla += "  UNION "
            ' Moein totals come only from lines that have a code_t above '0', or that have no
            ' code_t but a code_goroh above '0'. Both are compared as text, with '0' marking an
            ' absent code.
            sqla += " SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_hm, name_mh, code_m, '0' AS code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'moein' AS sath, '0' AS shomare, sharh, "
            sqla += " '0' AS sh_fish, code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r"
            sqla += " FROM             sanad_kol AS sanad_kol_1 "
            sqla += " WHERE    " & sql_tabaghebandi & "    (  (code_t > '0') OR"
            sqla += "     (code_t = '0') AND (code_goroh > '0'))  and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sqla += " GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_hm, name_mh, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas"

            sqla += "     UNION"
            ' Lines with neither a code_t nor a code_goroh are listed one by one with their own
            ' amount and row fields (shomare, sh_fish, sharh_articl, r). They are labelled 'kol'
            ' and carry code_hm and name_m.
            sqla += " SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_hm, name_m, code_m, '0' AS code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 'kol' AS sath, shomare, sharh, sh_fish, code_a, "
            sqla += " code_sh, code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r"
            sqla += " FROM             sanad_kol AS sanad_kol_2"
            sqla += " WHERE         " & sql_tabaghebandi & "    (code_t = '0') AND (code_goroh = '0')   and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

            sqla += "     UNION "
            ' t1 totals per code_t for lines that go deeper, meaning those with a code_t2, or with
            ' a code_goroh and no code_t2. The fifteenth column is aliased Expr1 here but takes
            ' its name from the first SELECT.
            sqla += " SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_ht, name_ht, code_m, code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't1' AS sath, '0' AS Expr1, sharh, '0' AS sh_fish, "
            sqla += "        code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r"
            sqla += " FROM             sanad_kol AS sanad_kol_1"
            sqla += " WHERE       " & sql_tabaghebandi & "  (    (code_t2 > '0') OR"
            sqla += "    (code_t2 = '0') AND (code_goroh > '0') )  and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sqla += " GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, code_ht, name_ht, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas"
            ' Groups whose code_ht is NULL are dropped, so lines without that code produce no t1
            ' total.
            sqla += "   HAVING(code_ht Is Not NULL)"
            sqla += "   UNION "
            ' t1 leaf lines are those with a code_t and no code_t2 or code_goroh. Each is listed
            ' with its own amount.
            sqla += " SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_ht, name_ht, code_m, code_t, '0' AS code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't1' AS sath, shomare, sharh, sh_fish, code_a, code_sh, "
            sqla += " code_b, code_da, code_dy, sharh_articl, noe_bad_bas, r"
            sqla += " FROM             sanad_kol AS sanad_kol_1"
            sqla += " WHERE         " & sql_tabaghebandi & "    (code_t2 = '0') AND (code_t > 0) AND (code_goroh = '0')   and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

            sqla += "      UNION "
            ' t2 totals for lines that carry both a code_t2 and a code_goroh, labelled 't2'.
            sqla += " SELECT        salmali, code_s, date_s, SUM(mab_bad) - SUM(mab_bas) AS mab, code_g, code_k, code_h, name_m, code_m, code_t, code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't2' AS sath, '0' AS Expr1, sharh, '0' AS sh_fish, "
            sqla += "          code_a, code_sh, code_b, code_da, code_dy, '' AS sharh_articl, noe_bad_bas, '0' AS r"
            sqla += " FROM             sanad_kol AS sanad_kol_1"
            sqla += " WHERE        " & sql_tabaghebandi & "    (code_t2 > '0') AND (code_goroh > '0')  and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            sqla += " GROUP BY salmali, code_s, date_s, code_g, code_k, code_m, code_t, code_t2, code_h, name_m, sharh, code_a, code_sh, code_b, code_da, code_dy, noe_bad_bas"
            sqla += "   UNION "
            ' t2 leaf lines with a code_t2 and no code_goroh are listed individually.
            sqla += " SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_h, name_m, code_m, code_t, code_t2, '0' AS code_goroh, '0' AS code_zirgoroh, 't2' AS sath, shomare, sharh, sh_fish, code_a, code_sh, code_b, "
            sqla += " code_da, code_dy, sharh_articl, noe_bad_bas, r"
            sqla += " FROM             sanad_kol AS sanad_kol_1"
            sqla += " WHERE          " & sql_tabaghebandi & "   (code_goroh = '0') AND (code_t2 > 0)   and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            sqla += "      UNION "
            ' Lines with a code_goroh are listed individually as 'vabaste', except those whose r
            ' appears in sanad2markazhazine for the same document and unit. Those lines are
            ' replaced by the split rows of the next part.
            sqla += " SELECT        salmali, code_s, date_s, mab_bad - mab_bas AS mab, code_g, code_k, code_h_m, name_vabaste, code_m, code_t, code_t2, code_goroh, code_zirgoroh, 'vabaste' AS sath, shomare, sharh, sh_fish, code_a, code_sh, code_b, "
            sqla += " code_da, code_dy, sharh_articl, noe_bad_bas, r"
            sqla += " FROM             sanad_kol AS a"
            sqla += " WHERE        " & sql_tabaghebandi & "     (code_goroh > '0')   and code_s =" & Val(TextBox1.Text) & "  and  salmali =" & set_data.id_salmali & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and r  not in (select r from sanad2markazhazine where a.r=r and a.salmali=salmali and a.code_s=code_s and a.code_a=code_a and a.code_b=code_b and a.code_sh=code_sh and a.code_da=code_da and a.code_dy=code_dy)"
            sqla += "        union "
            ' Split rows: each sanad2markazhazine record, joined to its sanad2 line, the sanad1
            ' header and its zirgroh_vabaste entry, yields one 'vabaste' row with the split
            ' amount. The code column is code_h followed by code_boje as text, and sharh comes
            ' from sanad1.
            sqla += " SELECT        sanad1.salmali, sanad1.code_s, sanad1.date_s, sanad2markazhazine.mab, sanad2.code_g, sanad2.code_k, CAST(sanad2.code_h AS nvarchar(50)) "
            sqla += "  + CAST(zirgroh_vabaste.code_boje AS nvarchar(50))  AS Expr2, zirgroh_vabaste.name_m, sanad2.code_m, sanad2.code_t, "
            sqla += "  sanad2.code_t2, sanad2markazhazine.code_goroh, sanad2markazhazine.code_zirgoroh, 'vabaste' AS sath, sanad2.shomare, sanad1.sharh, sanad2.sh_fish, sanad1.code_a, sanad1.code_sh, "
            ' noe_bad_bas is derived from the sanad2 line: mab_bad above 0 gives 1, otherwise 2.
            ' The amount itself comes from sanad2markazhazine.
            sqla += "  sanad1.code_b, sanad1.code_da, sanad1.code_dy, sanad2.sharh_articl, CASE WHEN sanad2.mab_bad > 0 THEN 1 ELSE 2 END AS Expr1, sanad2.r"
            sqla += " FROM            sanad2 INNER JOIN"
            sqla += "    sanad1 ON sanad2.salmali = sanad1.salmali AND sanad2.code_s = sanad1.code_s AND sanad2.code_a = sanad1.code_a AND sanad2.code_sh = sanad1.code_sh AND "
            sqla += "    sanad2.code_b = sanad1.code_b AND sanad2.code_da = sanad1.code_da AND sanad2.code_dy = sanad1.code_dy INNER JOIN"
            sqla += "   sanad2markazhazine ON sanad2.salmali = sanad2markazhazine.salmali AND sanad2.code_s = sanad2markazhazine.code_s AND sanad2.r = sanad2markazhazine.r AND "
            sqla += "   sanad2.code_a = sanad2markazhazine.code_a AND sanad2.code_sh = sanad2markazhazine.code_sh AND sanad2.code_b = sanad2markazhazine.code_b AND "
            sqla += "  sanad2.code_da = sanad2markazhazine.code_da AND sanad2.code_dy = sanad2markazhazine.code_dy INNER JOIN"
            sqla += "    zirgroh_vabaste ON sanad2markazhazine.salmali = zirgroh_vabaste.salmali AND sanad2markazhazine.code_a = zirgroh_vabaste.code_a AND "
            sqla += "    sanad2markazhazine.code_sh = zirgroh_vabaste.code_sh AND sanad2markazhazine.code_b = zirgroh_vabaste.code_b AND sanad2markazhazine.code_da = zirgroh_vabaste.code_da AND "
            sqla += "   sanad2markazhazine.code_dy = zirgroh_vabaste.code_dy AND sanad2markazhazine.code_goroh = zirgroh_vabaste.code_groh AND "
            sqla += "   sanad2markazhazine.code_zirgoroh = zirgroh_vabaste.code_m AND sanad2markazhazine.code_m1 = zirgroh_vabaste.code_m1 AND sanad2markazhazine.code_m2 = zirgroh_vabaste.code_m2 AND "
            ' This part is filtered only by mab > 0. The record selection formula set later
            ' narrows the printed rows to the current document, year and unit.
            sqla += "   sanad2markazhazine.code_m3 = zirgroh_vabaste.code_m3 where sanad2markazhazine.mab>0 "
            ' The assembled text runs on set_data.con, which was opened above if it was closed.
            Dim adapter As New SqlClient.SqlDataAdapter(sqla, Fensaro.set_data.con)
            Dim ds As New DataTable
            Try
                ' Fill places the result into chap_sanad by the column names of the first SELECT.
                ' A SQL error is shown and ends the print, as in layout 1.
                adapter.Fill(dataset.Tables("chap_sanad"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                report.Close()
                report.Dispose()
                Exit Sub
            End Try
            '______________________________________________

            If set_narmafzar.NoeMali <> 3 Then
                ' Same header-row choice by NoeMali as the other data-filling layouts.
                Dim adapter2 As New SqlClient.SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id='" & set_data.id_shercat & "'  ", Fensaro.set_data.con_Sys)
                Dim ds2 As New DataTable
                Try
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            Else
                Dim adapter2 As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
                Dim ds2 As New DataTable
                Try
                    adapter2.Fill(dataset.Tables("dehyari"))
                Catch ex As Exception
                End Try
            End If
            '______________________________________________


            Dim adapter3 As New SqlClient.SqlDataAdapter("select  * from  samat  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", Fensaro.set_data.con)
            Dim ds3 As New DataTable
            Try
                ' samat is loaded, and errors are ignored.
                adapter3.Fill(dataset.Tables("samat"))
            Catch ex As Exception
            End Try
            '______________________________________________
            Dim showemza1 As Integer = 0
            Dim showemza2 As Integer = 0
            Dim showemza3 As Integer = 0

            Dim emza1 As Byte()
            Dim emza2 As Byte()
            Dim emza3 As Byte()

            Dim dt_emza As New DataTable
            ' Signature lookups as in layout 1.
            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and   amzakonade=N'اول'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try
                    emza1 = dt_emza.Rows(0).Item(0)
                    showemza1 = 1
                Catch ex As Exception
                End Try
            End If

            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and amzakonade=N'دوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try
                    emza2 = dt_emza.Rows(0).Item(0)
                    showemza2 = 1
                Catch ex As Exception
                End Try
            End If

            dt_emza = objDbfunctions.FunQry("select amza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and  amzakonade=N'سوم'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ORDER BY code DESC", ClsFunction.DataType.DataTable)
            If dt_emza.Rows.Count > 0 Then
                Try
                    emza3 = dt_emza.Rows(0).Item(0)
                    showemza3 = 1
                Catch ex As Exception
                End Try
            End If

            dataset.Tables("Emza").Rows.Add(emza1, emza2, emza3)

            ' SetDataSource passes the generated chap_sanad together with the header, samat and
            ' Emza tables.
            report.SetDataSource(dataset)


            chap_samat = True
            rep_set.seting(report)
            chap_samat = False

            ' The three flags fall back to 0 when they cannot be set, as in layouts 8 and 10.
            Try
                report.SetParameterValue("showemza1", showemza1)
            Catch ex As Exception
                report.SetParameterValue("showemza1", 0)
            End Try
            Try
                report.SetParameterValue("showemza2", showemza2)
            Catch ex As Exception
                report.SetParameterValue("showemza2", 0)
            End Try
            Try
                report.SetParameterValue("showemza3", showemza3)
            Catch ex As Exception
                report.SetParameterValue("showemza3", 0)
            End Try

            report.SetParameterValue("mab", mab)
            If set_narmafzar.NoeMali = 3 Then
                report.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            Else
                report.SetParameterValue("moshakhasat", "")

            End If
            ' Only this layout guards name_sh and EmzaSanad with Try blocks.
            Try
                report.SetParameterValue("name_sh", set_data.name_shercat)

            Catch ex As Exception
                ' If setting name_sh fails, it is set again from Fensaro.set_data.name_shercat.
                report.SetParameterValue("name_sh", Fensaro.set_data.name_shercat)
            End Try
            ' If EmzaSanad cannot be set from objDbfunctions, True is used instead.
            Try
                report.SetParameterValue("EmzaSanad", objDbfunctions.EmzaSanad)
            Catch ex As Exception
                report.SetParameterValue("EmzaSanad", True)
            End Try
            ' Same trimmed chap_sanad formula, applied to the rows built by the query above.
            report.RecordSelectionFormula = "{chap_sanad.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {chap_sanad.code_s}=" & Val(TextBox1.Text) & " and {chap_sanad.code_a}='" & Trim(set_data.code_a) & "' and {chap_sanad.code_sh}='" & Trim(set_data.code_sh) & "' and {chap_sanad.code_b}='" & Trim(set_data.code_b) & "' and {chap_sanad.code_da}='" & Trim(set_data.code_da) & "' and {chap_sanad.code_dy}='" & Trim(set_data.code_dy) & "'"
            '_______________________
            '_________________________

            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            ' Preview for noe = 0, direct print otherwise.
            If noe = 0 Then
                Form_gozaresh.ShowDialog()
            Else
                report.PrintToPrinter(1, True, 1, 1000)

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()


        End If

        ' Logs the print in g_karbaran with the user code and name, the document number and date,
        ' the action, set_data.date_roze, the time text from Form_Main_mali_a1's
        ' ToolStripTextBox2, the year and the unit codes. The user name, document date and time
        ' text have quotes doubled. The row is written after the report is disposed, and also when
        ' no layout matched.
        objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)values( " & Val(set_data.code) & " , '" & Trim(set_data.name_karbar).Replace("'", "''") & "' , 'سند' , " & Val(TextBox1.Text) & " , '" & Trim(TextBox2.Text).Replace("'", "''") & "' , 'چاپ' , '" & set_data.date_roze & "' , '" & Trim(Form_Main_mali_a1.ToolStripTextBox2.Text).Replace("'", "''") & "',''," & set_data.id_salmali & ", '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "'  ) ")
    End Sub
End Class
