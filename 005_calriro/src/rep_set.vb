' Prepares a Crystal Reports document before it is shown. It restyles field fonts, points every
' table at the configured SQL Server database with shared credentials, and fills report parameters
' from the database and from whichever forms are open. The parameters cover signer titles and
' names, organisation names, the budget year and two display flags. seting is the entry point: it
' calls ApplyFontAllText first, then rewires the connection, then fills parameters, and it uses
' SqlText when quoting date strings into queries. State comes from shared variables such as
' code_a…code_dy, date_as, date_ta, NameFont, SizeFont and DatabaseName, and from the Visible
' flags of default form instances, so the result depends on which forms are open at call time.
' Option Compare Text makes every string = and <= here case-insensitive, while String.Equals stays
' ordinal.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine.FieldObject
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class rep_set
    ''' <summary>
    ''' Default point size for the general field style that seting builds for most report classes,
    ''' e.g. 7 gives New Font(NameFont, 7).
    ''' </summary>
    Public Shared SizeFont As Integer = 7
    ''' <summary>
    ''' Font family used by seting and ApplyFontAllText. The exact value "A1Tahoma" also acts as a
    ''' switch in ApplyFontAllText between 10pt and 11pt bold. A blank or whitespace value makes
    ''' seting skip all font changes.
    ''' </summary>
    Public Shared NameFont As String = "A1Tahoma"
    ''' <summary>
    ''' Walks only the objects in ReportDefinition.ReportObjects and restyles FieldObjects, skipping
    ''' text objects and a few named fields. Types are matched by runtime type name, which is a
    ''' case-sensitive ordinal Equals. The field-name tests use = and so ignore case under Option
    ''' Compare Text.
    ''' </summary>
    Public Shared Sub ApplyFontAllText(ByVal rapport As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal style As Font)
        For Each obj As ReportObject In rapport.ReportDefinition.ReportObjects
            ' Text objects keep their designed font. Other object kinds such as lines or boxes
            ' fail the FieldObject name test below, so only field objects reach ApplyFont.
            If obj.GetType.Name.Equals("TextObject") Then Continue For
            ' Fields with these names keep the font set in the report designer. Each name test
            ' ignores case, so "semAtn1" is also skipped.
            If obj.GetType.Name.Equals("FieldObject") And (Not obj.Name = "SematN1") And (Not obj.Name = "namesh1") And (Not obj.Name = "name_sh") And (Not obj.Name = "name_sh") Then
                ' The "dates1" field is sized by whether Form_sanad_ha1a or Form_chape_sanad2 is
                ' visible rather than taking the caller's style; Trim lets a name with trailing
                ' spaces still match.
                If obj.Name.Trim = "dates1" Then
                    ' With both forms hidden the field is 8pt regular whatever NameFont is.
                    ' "A1Tahoma" lands here and "Arial" lands on the next branch, but both produce
                    ' size 8, so the font-name test only matters once a form is visible.
                    If NameFont = "A1Tahoma" And Form_sanad_ha1a.Visible = False And Form_chape_sanad2.Visible = False Then
                        DirectCast(obj, FieldObject).ApplyFont(New Font(NameFont, 8))
                    Else
                        If Form_sanad_ha1a.Visible = False And Form_chape_sanad2.Visible = False Then
                            DirectCast(obj, FieldObject).ApplyFont(New Font(NameFont, 8))
                        Else
                            ' One of the two forms is visible, so the date is enlarged and bolded:
                            ' 10pt for "A1Tahoma", 11pt for any other family.
                            If NameFont = "A1Tahoma" Then
                                DirectCast(obj, FieldObject).ApplyFont(New Font(NameFont, 10, FontStyle.Bold))
                            Else
                                DirectCast(obj, FieldObject).ApplyFont(New Font(NameFont, 11, FontStyle.Bold))
                            End If
                        End If
                    End If
                Else
                    ' "codes1" is enlarged the same way, but only while one of the two forms is
                    ' visible; otherwise it falls through to the caller's style like any other
                    ' field.
                    If obj.Name.Trim = "codes1" And (Form_sanad_ha1a.Visible = True Or Form_chape_sanad2.Visible = True) Then
                        If NameFont = "A1Tahoma" Then
                            DirectCast(obj, FieldObject).ApplyFont(New Font(NameFont, 10, FontStyle.Bold))
                        Else
                            DirectCast(obj, FieldObject).ApplyFont(New Font(NameFont, 11, FontStyle.Bold))
                        End If
                    Else
                        ' Every remaining field gets the one Font instance passed in, so all of
                        ' them share the caller's family and size.
                        DirectCast(obj, FieldObject).ApplyFont(style)
                    End If
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted T-SQL literal, e.g. "a'b" becomes
    ''' "a''b". Nothing becomes an empty string instead of raising. seting passes date_as and
    ''' date_ta through it in the signer queries.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' crReportDocument has no declared type, so every member call on it is late bound at run time.
    ''' GetType.Name gives the concrete report class name that decides the font handling.
    ''' </summary>
    Public Shared Sub seting(ByVal crReportDocument)
        ' A blank NameFont leaves all fonts as designed and goes straight to the connection setup.
        If Not NameFont.Trim = "" Then
            ' Report classes in this list get no font change at all; the branch is intentionally
            ' empty and only serves to exclude them from the two branches below.
            If crReportDocument.GetType.Name.Equals("Sanade_hazinehِSh3C") Or crReportDocument.GetType.Name.Equals("taed_chek3A5_2") Or crReportDocument.GetType.Name.Equals("dehyari_bodjeh_kh_402") Or crReportDocument.GetType.Name.Equals("DarkhastAlalhesab") Or crReportDocument.GetType.Name.Equals("DarkhastAlalhesab2") Or crReportDocument.GetType.Name.Equals("a_bodjeh_11_11P") Or crReportDocument.GetType.Name.Equals("a_3_2bodje_2_3") Or crReportDocument.GetType.Name.Equals("chek_malat_asli") Or crReportDocument.GetType.Name.Equals("chek_malat_aslinew") Or crReportDocument.GetType.Name.Equals("chek_malat_aslinew2") Or crReportDocument.GetType.Name.Equals("chek_malatnew1") Or crReportDocument.GetType.Name.Equals("Sanade_DastorPayIxmevik") Or crReportDocument.GetType.Name.Equals("Sanade_DastorPayKhamne") Or crReportDocument.GetType.Name.Equals("vosol_chek_melat1") Or crReportDocument.GetType.Name.Equals("vosol_chek_melat2") Or crReportDocument.GetType.Name.Equals("vosol_chek_melat3") Or crReportDocument.GetType.Name.Equals("vosol_chek_melat1_2") Or crReportDocument.GetType.Name.Equals("vosol_chek_melat2_2") Or crReportDocument.GetType.Name.Equals("vosol_chek_melat3_2") Then
            ElseIf crReportDocument.GetType.Name.Equals("a_3_1bodje_pmd_m_992") Then
                ' This one report class always gets A1Tahoma 7pt regardless of the NameFont and
                ' SizeFont settings.
                ApplyFontAllText(crReportDocument, New Font("A1Tahoma", 7))
            Else
                ' All other report classes use the shared family and size, e.g. NameFont
                ' "A1Tahoma" and SizeFont 7.
                ApplyFontAllText(crReportDocument, New Font(NameFont, SizeFont))
            End If
        End If
        ' Ensures the connection and the table-location strings below get a non-null database
        ' name; a single space then leads to locations such as " .dbo.sanad1".
        If DatabaseName Is Nothing Then DatabaseName = " "

        Dim info As New CrystalDecisions.Shared.TableLogOnInfo()
        Dim connection As New CrystalDecisions.Shared.ConnectionInfo()
        ' Fallback server name, kept when setting.ini cannot be read or its fourth line is empty.
        Dim serverName As String = "fensaro"
        Dim line As String
        Try
            ' Uses VB file number 1, so no other file may be open on number 1 at this moment. The
            ' first three lines are read and discarded and the fourth is the server name. If the
            ' file has fewer than four lines, LineInput throws at end of file and the Catch closes
            ' it while the default name stays.
            FileOpen(1, buffer & "\setting.ini", OpenMode.Input, OpenAccess.Read)
            line = LineInput(1) : line = LineInput(1) : line = LineInput(1)
            serverName = LineInput(1)
            If serverName = "" Then serverName = "fensaro"
            FileClose(1)
        Catch ex As Exception
            ' FileClose may itself fail when FileOpen never succeeded, so that error is swallowed
            ' too.
            Try
                FileClose(1)
            Catch ex1 As Exception

            End Try
        End Try

        ' Builds one ConnectionInfo shared by every table. Server comes from the ini file,
        ' database from DatabaseName, and credentials from Fensaro.set_data. Errors are swallowed,
        ' so the object may be only partly filled.
        With connection
            Try

                .ServerName = serverName
                .DatabaseName = DatabaseName
                .UserID = Fensaro.set_data.user_nameKoli
                .Password = Fensaro.set_data.user_pasKoli

            Catch ex As Exception

            End Try
        End With
        ' Each table gets its own Try blocks, so a failure on one table or one step does not stop
        ' the others from being rewired.
        Dim tables As CrystalDecisions.CrystalReports.Engine.Tables = crReportDocument.Database.Tables
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        For Each table In tables
            Try
                ' If reading LogOnInfo fails, info keeps the previous table's object (or the fresh
                ' one on the first pass) and that is what gets applied.
                info = table.LogOnInfo
                info.ConnectionInfo = connection
            Catch ex As Exception
            End Try
            Try
                table.ApplyLogOnInfo(info)
            Catch ex As Exception

            End Try
            Try
                ' Keeps only the text after the last dot and prefixes database and dbo schema. For
                ' example, "OldDb.dbo.sanad1" with DatabaseName "Acc1" becomes "Acc1.dbo.sanad1".
                ' With no dot, LastIndexOf gives -1 and the whole name is kept.
                table.Location = connection.DatabaseName & ".dbo." & table.Location.Substring(table.Location.LastIndexOf(".") + 1)
            Catch ex As Exception
                Try
                    ' If setting the schema-qualified location throws, the table is addressed as
                    ' database.table without an explicit schema.
                    table.Location = connection.DatabaseName & "." & table.Location.Substring(table.Location.LastIndexOf(".") + 1)
                Catch ex2 As Exception

                End Try
            End Try
        Next table

        '=== قرار دادن مقدار شماره سند در پارامتر گزارش
        Try
            ' Looks for any samat row of the current organisation codes with the flag set to 1. A
            ' match sets NomayeshSanad to 0 and no match sets it to 1, so the parameter is the
            ' inverse of the flag. A query error or a missing parameter leaves NomayeshSanad
            ' unset.
            Dim crR As New DataTable
            crR = objDbfunctions.FunQry(" SELECT        NomayeshShomareSanadDarChap FROM            samat where NomayeshShomareSanadDarChap =1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If crR.Rows.Count > 0 Then
                crReportDocument.SetParameterValue("NomayeshSanad", 0)
            Else
                crReportDocument.SetParameterValue("NomayeshSanad", 1)
            End If
        Catch ex As Exception

        End Try

        ' Date range, signer and organisation parameters are filled only when chap_samat is True;
        ' otherwise seting ends after the connection and NomayeshSanad steps.
        If chap_samat = True Then
            Dim dt2 As New DataTable
            ' While the document form is open, both ends of the range are its single date in
            ' TextBox2, so the signer queries below match records valid on that day.
            If Form_sanad_ha1a.Visible Then
                date_as = Trim(Form_sanad_ha1a.TextBox2.Text)

                date_ta = Trim(Form_sanad_ha1a.TextBox2.Text)
            Else
                ' Otherwise the range is the fiscal year of id_salmali from sal_mali. If no row is
                ' found, date_as and date_ta keep whatever values they already held.
                dt2 = objDbfunctions.FunQry("SELECT shoro,payan  from sal_mali  where code ='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    date_as = Trim(dt2.Rows(0).Item(0).ToString)
                    date_ta = Trim(dt2.Rows(0).Item(1).ToString)
                    ' These are string comparisons, which order correctly only for dates in one
                    ' fixed-width format. For example, shoro "1402/01/01", payan "1402/12/29" and
                    ' date_roze "1402/06/15" give the range 1402/06/15 to 1402/12/29.
                    If date_as <= date_roze And date_ta >= date_roze Then
                        date_as = date_roze
                    End If
                End If
            End If
            ' Each open report form below overrides the range with its own from/to boxes, each
            ' bound only if shamsi_to_miliadi.tabdil turns it into something IsDate accepts. The
            ' checks run in order, so when several forms are visible the last one wins, with
            ' Form_Taraze_Jame last. A valid from-box with an invalid to-box gives a mixed range.
            If Form_Daftare_Rozname.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Rozname.TextBox3.Text)) Then date_as = Trim(Form_Daftare_Rozname.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Rozname.TextBox4.Text)) Then date_ta = Trim(Form_Daftare_Rozname.TextBox4.Text)
            End If
            If Form_Daftare_Kol11.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Kol11.TextBox3.Text)) Then date_as = Trim(Form_Daftare_Kol11.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Kol11.TextBox4.Text)) Then date_ta = Trim(Form_Daftare_Kol11.TextBox4.Text)
            End If
            If Form_Daftare_Moen.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Moen.TextBox3.Text)) Then date_as = Trim(Form_Daftare_Moen.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Moen.TextBox4.Text)) Then date_ta = Trim(Form_Daftare_Moen.TextBox4.Text)
            End If
            If Form_Daftare_Tafsili.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Tafsili.TextBox3.Text)) Then date_as = Trim(Form_Daftare_Tafsili.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Tafsili.TextBox4.Text)) Then date_ta = Trim(Form_Daftare_Tafsili.TextBox4.Text)
            End If
            If Form_Daftare_Vabaste1.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Vabaste1.TextBox3.Text)) Then date_as = Trim(Form_Daftare_Vabaste1.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Daftare_Vabaste1.TextBox4.Text)) Then date_ta = Trim(Form_Daftare_Vabaste1.TextBox4.Text)
            End If
            If Form_chape_sanad2.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_chape_sanad2.TextBox3.Text)) Then date_as = Trim(Form_chape_sanad2.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_chape_sanad2.TextBox4.Text)) Then date_ta = Trim(Form_chape_sanad2.TextBox4.Text)
            End If
            If Form_Taraze_Kol.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Kol.TextBox3.Text)) Then date_as = Trim(Form_Taraze_Kol.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Kol.TextBox4.Text)) Then date_ta = Trim(Form_Taraze_Kol.TextBox4.Text)

            End If
            If Form_Taraze_Moein.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Moein.TextBox3.Text)) Then date_as = Trim(Form_Taraze_Moein.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Moein.TextBox4.Text)) Then date_ta = Trim(Form_Taraze_Moein.TextBox4.Text)

            End If
            If Form_Taraze_Tafzili.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Tafzili.TextBox3.Text)) Then date_as = Trim(Form_Taraze_Tafzili.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Tafzili.TextBox4.Text)) Then date_ta = Trim(Form_Taraze_Tafzili.TextBox4.Text)

            End If

            If Form_Taraze_Vabaste_Hesab.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Vabaste_Hesab.TextBox3.Text)) Then date_as = Trim(Form_Taraze_Vabaste_Hesab.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Vabaste_Hesab.TextBox4.Text)) Then date_ta = Trim(Form_Taraze_Vabaste_Hesab.TextBox4.Text)

            End If
            If Form_Taraze_Vabaste11.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Vabaste11.TextBox3.Text)) Then date_as = Trim(Form_Taraze_Vabaste11.TextBox3.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Vabaste11.TextBox4.Text)) Then date_ta = Trim(Form_Taraze_Vabaste11.TextBox4.Text)

            End If
            ' This form keeps its range in tT15 and tT16 rather than TextBox3 and TextBox4.
            If Form_Taraze_Jame.Visible Then
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Jame.tT15.Text)) Then date_as = Trim(Form_Taraze_Jame.tT15.Text)
                If IsDate(shamsi_to_miliadi.tabdil(Form_Taraze_Jame.tT16.Text)) Then date_ta = Trim(Form_Taraze_Jame.tT16.Text)
            End If

            ' Title (samat*) and name (name*) for each signature slot start empty, so a slot whose
            ' role has no matching record reaches the report as an empty string.
            Dim samat1, samat5, samat2, samat3, samat4, samat6, samatPanjom As String
            samat1 = "" : samat5 = "" : samat2 = "" : samat3 = ""
            Dim name1, name5, name2, name3, name4, name6, namePanjom As String
            name1 = "" : name2 = "" : name3 = "" : samatPanjom = "" : namePanjom = "" : name5 = "" : samat4 = "" : name4 = "" : samat6 = "" : name6 = ""
            ' Unless NoeMali is 3, the shared organisation names are cleared here. Only the
            ' NoeMali 3 block below refills them, so for any other value the name_* parameters are
            ' sent empty.
            If NoeMali <> 3 Then
                name_dy = ""
                name_b = ""
                name_sh = ""
                name_da = ""
                name_a = ""
            End If
            ' Pattern repeated for every role below: it selects amzakonadegan rows for the given
            ' role literal and organisation whose validity period overlaps the chosen range
            ' (record start <= range end and record end >= range start), latest end date first,
            ' and uses only the first row. For example, a record valid 1402/01/01–1402/06/30
            ' matches the range 1402/06/15–1402/12/29.
            dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and   amzakonade=N'ناظر فنی' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                If dt2.Rows.Count > 0 Then
                    ' Columns are read by position: 0 is the title, 1 the stored name and 3 the
                    ' AsEmza switch. The Persian yeh is replaced with the Arabic yeh form before
                    ' the text reaches the report.
                    samat6 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                    ' AsEmza 0 uses the stored name and 1 uses the current user from name_karbar
                    ' with its label prefix stripped. Val turns text or an empty value into 0, so
                    ' those rows use the stored name too.
                    If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                        name6 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                    ElseIf Val(dt2.Rows(0).Item(3).ToString) = 1 Then
                        name6 = name_karbar.Replace("کاربر : ", "")
                    Else
                        name6 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                    End If
                End If

            End If
            Try
                ' This role feeds SematN and NameN; each parameter is only set if the report
                ' defines it.
                crReportDocument.SetParameterValue("SematN", samat6)
                crReportDocument.SetParameterValue("NameN", name6)
            Catch ex As Exception

            End Try
            Try
                ' This slot is only looked up while the document form is open. AsEmza values other
                ' than 0 and 1 take the form's SabtKonandeh instead of the stored name.
                If Form_sanad_ha1a.Visible = True Then
                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and   amzakonade=N'ششم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        samat5 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                        If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                            name5 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                        ElseIf Val(dt2.Rows(0).Item(3).ToString) = 1 Then
                            name5 = name_karbar.Replace("کاربر : ", "")
                        ElseIf Form_sanad_ha1a.Visible = True Then
                            name5 = Form_sanad_ha1a.SabtKonandeh
                        Else
                            name5 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                        End If
                    End If
                    Try
                        ' This slot's title and name go to the report parameters samat6 and name6.
                        ' The samat5 and name5 parameters are set near the end from the
                        ' samatPanjom and namePanjom values.
                        crReportDocument.SetParameterValue("samat6", samat5)
                    Catch ex As Exception

                    End Try
                    Try
                        crReportDocument.SetParameterValue("name6", name5)
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception

            End Try
            Try


                ' For these two roles any non-zero AsEmza, not just 1, selects the current user's
                ' name.
                dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and   amzakonade=N'پنجم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    samatPanjom = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                    If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                        namePanjom = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                    Else
                        namePanjom = name_karbar.Replace("کاربر : ", "")
                    End If
                End If
                dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'چهارم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    samat4 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                    If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                        name4 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                    Else
                        name4 = name_karbar.Replace("کاربر : ", "")
                    End If
                End If
            Catch ex As Exception

            End Try
            Try
                ' When none of the listed forms is open, slots 1–3 take the roles named by the
                ' first, second and third literals. Otherwise every slot shifts by one role
                ' (second, third, fourth) and the organisation parameters are also set inside that
                ' branch.
                If Not Form_Amare_Mahane.Visible And Not Form_Amalkard_DaramadDeh.Visible And Not Form_Daftare_EtebaratDeh.Visible And Not Form_Amare_MahaneDeh.Visible And Not Form_Budget_Rep.Visible And Not Form_Budget_Tafrig.Visible And Not Form_Amalkard_DaramadDeh.Visible And Not Form_Amare_MahaneDeh.Visible Then

                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and   amzakonade=N'اول'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        If dt2.Rows.Count > 0 Then
                            samat1 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                            If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            ElseIf Val(dt2.Rows(0).Item(3).ToString) = 1 Then
                                name1 = name_karbar.Replace("کاربر : ", "")
                            ElseIf Val(dt2.Rows(0).Item(3).ToString) = 2 Then
                                If Form_sanad_ha1a.Visible Then name1 = Form_sanad_ha1a.SabtKonandeh Else name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            ElseIf Form_sanad_ha1a.Visible Then
                                Dim crR As New DataTable
                                ' Looks up the creator of the document whose number is in TextBox1
                                ' for the current fiscal year. Val makes non-numeric text 0. An
                                ' empty creator or no row falls back to the stored name.
                                crR = objDbfunctions.FunQry("select Creator from sanad1 where  code_s='" & Val(Form_sanad_ha1a.TextBox1.Text) & "'    and  salmali='" & id_salmali & "'  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                If crR.Rows.Count > 0 Then
                                    If Not crR.Rows(0).Item(0).ToString.Trim = "" Then name1 = Trim(crR.Rows(0).Item(0).ToString).Replace("ی", "ي").Replace("کاربر : ", "") Else name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                                Else
                                    name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                                End If
                            Else
                                name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            End If
                        End If
                    End If
                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        If dt2.Rows.Count > 0 Then
                            samat2 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                            If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                name2 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            Else
                                name2 = name_karbar.Replace("کاربر : ", "")
                            End If
                        End If
                    End If

                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        If dt2.Rows.Count > 0 Then
                            samat3 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                            If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                name3 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            Else
                                name3 = name_karbar.Replace("کاربر : ", "")
                            End If
                        End If
                    End If
                Else
                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        If dt2.Rows.Count > 0 Then
                            samat1 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                            If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            Else
                                name1 = name_karbar.Replace("کاربر : ", "")
                            End If
                        End If
                    End If

                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        If dt2.Rows.Count > 0 Then
                            samat2 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                            If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                name2 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            Else
                                name2 = name_karbar.Replace("کاربر : ", "")
                            End If
                        End If
                    End If

                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'چهارم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC ", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        If dt2.Rows.Count > 0 Then
                            samat3 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                            If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                name3 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            Else
                                name3 = name_karbar.Replace("کاربر : ", "")
                            End If
                        End If
                    End If
                    Dim crR As New DataTable


#Region "مجتمع"

                    ' Organisation names are replaced only when show_dehyari has exactly one row
                    ' with sabt '1'. Zero or several rows leave them with the values they had
                    ' before seting was called, since they are not cleared when NoeMali is 3.
                    If NoeMali = 3 Then

                        crR = objDbfunctions.FunQry(" select * from show_dehyari   where sabt='1' ", ClsFunction.DataType.DataTable)
                        If crR.Rows.Count = 1 Then

                            name_da = Replace(Trim(crR.Rows(0).Item("name_da").ToString), "ی", "ي")
                            name_b = Replace(Trim(crR.Rows(0).Item("name_b").ToString), "ی", "ي")
                            name_sh = Replace(Trim(crR.Rows(0).Item("name_sh").ToString), "ی", "ي")
                            name_a = Replace(Trim(crR.Rows(0).Item("name_a").ToString), "ی", "ي")
                            name_dy = Replace(Trim(crR.Rows(0).Item("name_dy").ToString), "ی", "ي")
                        End If

                    End If
#End Region


                    ' Each organisation parameter is set in its own Try, so a report lacking one
                    ' of them still receives the rest.
                    Try
                        crReportDocument.SetParameterValue("name_os", name_a.Replace("ی", "ي"))
                    Catch ex As Exception

                    End Try
                    Try
                        crReportDocument.SetParameterValue("name_sh", name_sh.Replace("ی", "ي"))
                    Catch ex As Exception

                    End Try
                    Try
                        crReportDocument.SetParameterValue("name_b", name_b.Replace("ی", "ي"))
                    Catch ex As Exception

                    End Try
                    Try

                        ' Must run after name_sh is set above: when SystemB is on, the name_sh
                        ' parameter is overwritten with name_shercat.
                        If set_narmafzar.SystemB Then
                            crReportDocument.SetParameterValue("name_sh", name_shercat)
                        End If
                    Catch ex As Exception

                    End Try
                    Try
                        crReportDocument.SetParameterValue("name_dy", name_dy.Replace("ی", "ي"))
                    Catch ex As Exception

                    End Try
                    Try

                        ' The budget-year parameter takes salmali for the two budget report forms
                        ' and Form_Budget_Tafrig.sal for every other case.
                        If Form_Budget_Rep.Visible Or Form_Budget_Rep99.Visible Then
                            crReportDocument.SetParameterValue("sal_tafrig", salmali)
                        Else
                            crReportDocument.SetParameterValue("sal_tafrig", Form_Budget_Tafrig.sal)
                        End If
                    Catch ex As Exception

                    End Try
                End If

                ' Runs after both branches, so every path through this Try sets the organisation
                ' and year parameters; in the shifted branch they are simply set twice with the
                ' same values.
                Try
                    crReportDocument.SetParameterValue("name_os", name_a.Replace("ی", "ي"))
                Catch ex As Exception

                End Try
                Try
                    crReportDocument.SetParameterValue("name_sh", name_sh.Replace("ی", "ي"))
                Catch ex As Exception

                End Try
                Try
                    crReportDocument.SetParameterValue("name_b", name_b.Replace("ی", "ي"))
                Catch ex As Exception

                End Try
                Try
                    If set_narmafzar.SystemB Then
                        crReportDocument.SetParameterValue("name_sh", name_shercat)
                    End If

                Catch ex As Exception

                End Try
                Try
                    crReportDocument.SetParameterValue("name_dy", name_dy.Replace("ی", "ي"))
                Catch ex As Exception

                End Try
                Try
                    If Form_Budget_Rep.Visible Or Form_Budget_Rep99.Visible Then
                        crReportDocument.SetParameterValue("sal_tafrig", salmali)
                    Else
                        crReportDocument.SetParameterValue("sal_tafrig", Form_Budget_Tafrig.sal)
                    End If
                Catch ex As Exception

                End Try
            Catch ex As Exception
                Try
                    ' Reached only when something in the Try above throws outside its inner Try
                    ' blocks, such as a failed query. Slots 1–3 are then recomputed with a
                    ' different form list, which overwrites any slot values already filled before
                    ' the error.
                    If Not Form_Tafrige_Budge.Visible And Not Form_Budget_Tafrig.Visible And Not Form_Daftare_Etebarat.Visible And Not Form_Sabte_Budge.Visible And Not Form_Motamem_Budge.Visible And Not Form_Amalkard_Daramad.Visible And Not Form_Amare_Mahane.Visible Then
                        ' In this fallback the first role uses only AsEmza 0 for the stored name;
                        ' every other value takes the current user.
                        dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and   amzakonade=N'اول'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                        If dt2.Rows.Count > 0 Then
                            If dt2.Rows.Count > 0 Then
                                samat1 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                                If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                    name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                                Else
                                    name1 = name_karbar.Replace("کاربر : ", "")
                                End If
                            End If
                        End If
                        dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                        If dt2.Rows.Count > 0 Then
                            If dt2.Rows.Count > 0 Then
                                samat2 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                                If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                    name2 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                                Else
                                    name2 = name_karbar.Replace("کاربر : ", "")
                                End If
                            End If
                        End If

                        dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                        If dt2.Rows.Count > 0 Then
                            If dt2.Rows.Count > 0 Then
                                samat3 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                                If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                    name3 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                                Else
                                    name3 = name_karbar.Replace("کاربر : ", "")
                                End If
                            End If
                        End If
                    Else
                        dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                        If dt2.Rows.Count > 0 Then
                            If dt2.Rows.Count > 0 Then
                                samat1 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                                If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                    name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                                Else
                                    name1 = name_karbar.Replace("کاربر : ", "")
                                End If
                            End If
                        End If
                        dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                        If dt2.Rows.Count > 0 Then
                            If dt2.Rows.Count > 0 Then
                                samat2 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                                If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                    name2 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                                Else
                                    name2 = name_karbar.Replace("کاربر : ", "")
                                End If
                            End If
                        End If
                        dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'چهارم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC ", ClsFunction.DataType.DataTable)
                        If dt2.Rows.Count > 0 Then
                            If dt2.Rows.Count > 0 Then
                                samat3 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                                If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                    name3 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                                Else
                                    name3 = name_karbar.Replace("کاربر : ", "")
                                End If
                            End If
                        End If

                        ' As in the main path, only the shifted-role branch sets the organisation
                        ' parameters here; the first branch of the fallback leaves them unset.
                        Try
                            crReportDocument.SetParameterValue("name_os", name_a.Replace("ی", "ي"))
                        Catch ex1 As Exception

                        End Try
                        Try
                            crReportDocument.SetParameterValue("name_sh", name_sh.Replace("ی", "ي"))
                        Catch ex1 As Exception

                        End Try
                        Try
                            crReportDocument.SetParameterValue("name_b", name_b.Replace("ی", "ي"))
                        Catch ex1 As Exception

                        End Try
                        Try

                            If set_narmafzar.SystemB Then
                                crReportDocument.SetParameterValue("name_sh", name_shercat)
                            End If
                        Catch ex1 As Exception

                        End Try
                        Try
                            crReportDocument.SetParameterValue("name_dy", name_dy.Replace("ی", "ي"))
                        Catch ex1 As Exception

                        End Try
                        Try

                            If Form_Budget_Rep.Visible Or Form_Budget_Rep99.Visible Then
                                crReportDocument.SetParameterValue("sal_tafrig", salmali)
                            Else
                                crReportDocument.SetParameterValue("sal_tafrig", Form_Budget_Tafrig.sal)
                            End If
                        Catch ex1 As Exception

                        End Try

                    End If
                Catch ex2 As Exception

                End Try
            End Try

            ' When NoeMali is 5 and a budget form is open, slots 1–3 are replaced with the second
            ' role, a separate role literal and the third role. Unlike the earlier blocks, a role
            ' with no matching record clears its slot instead of keeping the earlier value.
            If NoeMali = 5 Then
                If Form_Budget_Rep.Visible Or Form_Budget_Tafrig.Visible Then
                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        If dt2.Rows.Count > 0 Then
                            samat1 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                            If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            Else
                                name1 = name_karbar.Replace("کاربر : ", "")
                            End If
                        End If
                    Else
                        samat1 = ""
                        name1 = ""
                    End If

                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'خزانه دار'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        If dt2.Rows.Count > 0 Then
                            samat2 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                            If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                name2 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            Else
                                name2 = name_karbar.Replace("کاربر : ", "")
                            End If
                        End If
                    Else
                        samat2 = ""
                        name2 = ""
                    End If


                    dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC ", ClsFunction.DataType.DataTable)
                    If dt2.Rows.Count > 0 Then
                        If dt2.Rows.Count > 0 Then
                            samat3 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                            If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                                name3 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                            Else
                                name3 = name_karbar.Replace("کاربر : ", "")
                            End If
                        End If
                    Else
                        samat3 = ""
                        name3 = ""
                    End If
                End If
            End If
            ' Runs after the NoeMali 5 block, so with Form_Budget_Rep99 open its shifted roles
            ' take precedence. A role with no record keeps whatever the slot already held.
            If Form_Budget_Rep99.Visible Then
                dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and amzakonade=N'دوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    If dt2.Rows.Count > 0 Then
                        samat1 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                        If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                            name1 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                        Else
                            name1 = name_karbar.Replace("کاربر : ", "")
                        End If
                    End If
                End If


                dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    If dt2.Rows.Count > 0 Then
                        samat2 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                        If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                            name2 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                        Else
                            name2 = name_karbar.Replace("کاربر : ", "")
                        End If
                    End If
                End If

                dt2 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & SqlText(date_ta) & "' and date_ta>='" & SqlText(date_as) & "' and  amzakonade=N'چهارم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    If dt2.Rows.Count > 0 Then
                        samat3 = Trim(dt2.Rows(0).Item(0).ToString).Replace("ی", "ي")
                        If Val(dt2.Rows(0).Item(3).ToString) = 0 Then
                            name3 = Trim(dt2.Rows(0).Item(1).ToString).Replace("ی", "ي")
                        Else
                            name3 = name_karbar.Replace("کاربر : ", "")
                        End If
                    End If
                End If
            End If
            ' Final push of the slot values. Each parameter gets its own Try, so reports that lack
            ' some of these parameters still receive the others.
            Try
                crReportDocument.SetParameterValue("samat1", samat1)
            Catch ex As Exception

            End Try
            Try
                crReportDocument.SetParameterValue("samat2", samat2)
            Catch ex As Exception

            End Try
            Try
                ' The samat5 and name5 report parameters carry the samatPanjom and namePanjom
                ' values, not the samat5 and name5 locals, which were already sent as samat6 and
                ' name6.
                crReportDocument.SetParameterValue("samat5", samatPanjom)
            Catch ex As Exception

            End Try
            Try
                crReportDocument.SetParameterValue("name5", namePanjom)
            Catch ex As Exception

            End Try
            Try
                crReportDocument.SetParameterValue("samat3", samat3)
            Catch ex As Exception

            End Try
            Try
                crReportDocument.SetParameterValue("name4", name4)
            Catch ex As Exception

            End Try
            Try
                crReportDocument.SetParameterValue("samat4", samat4)
            Catch ex As Exception

            End Try
            Try
                crReportDocument.SetParameterValue("name1", name1)
            Catch ex As Exception

            End Try
            Try
                crReportDocument.SetParameterValue("name2", name2)
            Catch ex As Exception

            End Try
            Try
                crReportDocument.SetParameterValue("name3", name3)
            Catch ex As Exception

            End Try
            Try
                Dim crR As New DataTable
                ' DateDarGozaresh becomes True when Soft_Version has any row with that flag set to
                ' '1' and False otherwise; a query failure leaves it unset.
                crR = objDbfunctions.FunQry("select DateDarGozaresh  from Soft_Version where DateDarGozaresh='1'  ", ClsFunction.DataType.DataTable)
                If crR.Rows.Count > 0 Then
                    crReportDocument.SetParameterValue("DateDarGozaresh", True)
                Else
                    crReportDocument.SetParameterValue("DateDarGozaresh", False)
                End If
            Catch ex As Exception

            End Try
        End If

    End Sub

End Class
