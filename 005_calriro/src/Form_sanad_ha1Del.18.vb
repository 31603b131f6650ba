' Prints or previews the expense voucher for the document number in TextBox1, using the unit codes
' code_a to code_dy, id_salmali and NoeMali held by the form. The samat settings row picks the
' layout. Some formats are handed to separate SanadHazine builders, and the rest are built here
' once CheckBox2 shows the document is registered. A payee line is sought in DataGridView1 in up
' to three passes: first from cheque records, then from lines passing TestShartBankR,
' TestShartTankhah or TestShartPhishPardakht, then from any positive line's account. Its amount is
' spelled out through Three and Adad into a certification sentence. The chosen Crystal report gets
' parameters and a record selection formula limited to ticked grid lines, and is then printed at
' once or shown in Form_gozaresh, while SqlText escapes every quoted string value in the SQL
' queries.
Option Compare Text
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.GridEX.EditControls
Imports System.Math
Imports System.Data
Imports System.Data.SqlClient

Imports System.Data.OleDb
Imports System.IO.StringWriter
Imports System.Net.Mail
Imports Microsoft.Office.Interop

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. a'b
    ''' becomes a''b. Convert.ToString turns Nothing into an empty string, so a missing code still
    ''' yields a well-formed literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds and previews or prints the expense voucher for document TextBox1. When ChapMostagim
    ''' is True it prints straight to the printer and returns without opening the preview. Every
    ''' failure, including a missing settings row, ends in the outer Catch, which shows its error.
    ''' </summary>
    Sub print_SanadHazine(ByVal ChapMostagim As Boolean)
        ' Amount of the chosen line. Each pass exits on its first accepted line, and a later pass
        ' runs only while dttmp is empty or f is False, so this holds one line's amount, or 0 when
        ' no line qualifies.
        Dim nums As Decimal = 0D
        ' Cheque number of the chosen line, used in the recipient sentence and in the ShomareChek
        ' parameter.
        Dim NUM_Cheque As Decimal = 0D
        Try

            ' Item(0) of this row selects the layout and Item(2) drives ChapDarvaghSanadHazine;
            ' every later format test reads Rows(0) of this table.
            dtFormatSanadhazine = objDbfunctions.FunQry(" select FormatSanadhazine,FormaResidChek,ChapDarvaghSanadHazine from samat where  code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", DataType.DataTable)
            ' Payee printing defaults to on (1); only an explicit False in Item(2) turns it off.
            ChapDarvaghSanadHazine = 1
            Try
                ' A missing row or a null flag makes this comparison throw; the empty Catch
                ' swallows it and the default 1 stays. A missing row still fails at the format
                ' test just below.
                If dtFormatSanadhazine.Rows(0).Item(2) = False Then ChapDarvaghSanadHazine = 0
            Catch ex As Exception

            End Try
            ' Formats with their own builders are dispatched first and return at once, before the
            ' CheckBox2 test, so that test applies only to layouts built in this method. With
            ' NoeMali 3, formats 1 to 6 go to the Deh builders.
            If NoeMali = 3 Then
                ' Val of the format text: a blank or non-numeric value gives 0, which falls
                ' through to the default layouts further down.
                If Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 1 Then
                    Call SanadHazine2Deh(ChapMostagim)
                    Exit Sub
                ElseIf Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 2 Then
                    Call SanadHazine3Deh(ChapMostagim)
                    Exit Sub
                ElseIf Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 3 Then
                    Call SanadHazine4Deh(ChapMostagim)
                    Exit Sub
                ElseIf Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 4 Then
                    Call SanadHazine5Deh(ChapMostagim)
                    Exit Sub
                ElseIf Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 5 Then
                    Call SanadHazine6Deh(ChapMostagim)
                    Exit Sub
                ElseIf Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 6 Then
                    Call SanadHazine7Deh(ChapMostagim)
                    Exit Sub
                End If
            Else
                ' Outside NoeMali 3 only formats 2 and 3 have separate builders; every other value
                ' continues here.
                If Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 2 Then
                    Call SanadHazine3Sh(ChapMostagim)
                    Exit Sub
                ElseIf Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 3 Then
                    Call SanadHazine4Sh(ChapMostagim)
                    Exit Sub
                End If

            End If
            ' An unticked CheckBox2 stops the method with a not-registered message, before any
            ' query on the grid lines.
            If CheckBox2.Checked = False Then
                Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Nothing)
                Exit Sub
            End If
            ' i becomes 1 when any grid line has cell 18 ticked; every pass then considers ticked
            ' lines only, and the report is limited to their r values.
            Dim i As Integer = 0, i_g As Integer = 0
            For i_g = 0 To Me.DataGridView1.RowCount - 1
                If DataGridView1.Rows.Item(i_g).Cells(18).Value = True Then
                    i = 1
                    Exit For
                End If
            Next

            ' f is True when the payee came from a cheque record (passes one and two) and selects
            ' the recipient sentence over the petty-cash one.
            Dim f As Boolean = False
            ' Lookup for the chosen line; Rows(0).Item(0) is the name put in the certification
            ' sentence, and a non-empty table is required before anything is built.
            Dim dttmp As New DataTable
            ' Payee name and address for the layouts that take the Darvagh and adres parameters.
            Dim DarvaghTmp As String = ""
            Dim Adrestmp As String = ""

            If Me.DataGridView1.Rows.Count > 0 Then
                For i_g = 0 To Me.DataGridView1.Rows.Count - 1
                    If i = 0 Then

                        ' Pass one: the first line with a positive amount in cell 5 for which
                        ' TestShartBankR holds and cell 12 is ticked. VB's And does not
                        ' short-circuit, so TestShartBankR runs for every line tested, even when
                        ' an earlier operand is False.
                        If ((dttmp.Rows.Count < 1) And DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString > 0D And TestShartBankR(i_g)) And DataGridView1.Rows.Item(i_g).Cells(12).Value = True Then
                            ' Cheque record for this line, matched on its r value from cell 17 and
                            ' the document number; vagh is the first column, so it becomes the
                            ' name used below.
                            dttmp = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows.Item(i_g).Cells(17).Value.ToString) & " and code_s=" & Val(Me.TextBox1.Text) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", DataType.DataTable)
                            ' A line with no cheque record is skipped and the search goes on;
                            ' dttmp stays empty, so the next candidate still passes the
                            ' empty-table test.
                            If dttmp.Rows.Count < 1 Then Continue For
                            ' Val reads the leading numeric part, so e.g. '0123' gives 123 and the
                            ' cheque number is used without leading zeros.
                            NUM_Cheque = Val(Me.DataGridView1.Rows.Item(i_g).Cells(6).Value.ToString())
                            nums += Val(DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString)
                            DarvaghTmp = Trim(dttmp.Rows(0).Item(0).ToString)
                            ' The phone is appended only when present: address X with phone 123
                            ' gives "X - تلفن : 123", while a blank phone leaves just X.
                            If Trim(dttmp.Rows(0).Item(1).ToString) = "" Then
                                Adrestmp = Trim(dttmp.Rows(0).Item(2).ToString)
                            Else
                                Adrestmp = Trim(dttmp.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dttmp.Rows(0).Item(1).ToString)
                            End If
                            f = True
                            Exit For
                        End If
                    ElseIf i = 1 Then
                        ' Same test as pass one, applied only to lines ticked in cell 18.
                        If (DataGridView1.Rows.Item(i_g).Cells(18).Value = True And (dttmp.Rows.Count < 1) And DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString > 0D) And TestShartBankR(i_g) And DataGridView1.Rows.Item(i_g).Cells(12).Value = True Then
                            dttmp = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows.Item(i_g).Cells(17).Value.ToString) & " and code_s=" & Val(Me.TextBox1.Text) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", DataType.DataTable)
                            If dttmp.Rows.Count < 1 Then Continue For
                            NUM_Cheque = Val(Me.DataGridView1.Rows.Item(i_g).Cells(6).Value.ToString())
                            nums += Val(DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString)
                            DarvaghTmp = Trim(dttmp.Rows(0).Item(0).ToString)
                            If Trim(dttmp.Rows(0).Item(1).ToString) = "" Then
                                Adrestmp = Trim(dttmp.Rows(0).Item(2).ToString)
                            Else
                                Adrestmp = Trim(dttmp.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dttmp.Rows(0).Item(1).ToString)
                            End If

                            f = True
                            Exit For
                        End If
                    End If
                Next
            End If

            If Me.DataGridView1.Rows.Count > 0 Then


                For i_g = 0 To Me.DataGridView1.Rows.Count - 1
                    If i = 0 Then
                        ' Pass two is reached with an empty dttmp only if pass one accepted
                        ' nothing. It accepts a line when any of TestShartBankR, TestShartTankhah
                        ' or TestShartPhishPardakht holds, with no cell 12 requirement.
                        If dttmp.Rows.Count < 1 And DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString > 0D And (TestShartBankR(i_g) Or TestShartTankhah(i_g) Or TestShartPhishPardakht(i_g)) Then
                            dttmp = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows.Item(i_g).Cells(17).Value.ToString) & " and code_s=" & Val(Me.TextBox1.Text) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", DataType.DataTable)
                            ' Adds a placeholder row when no cheque details exist, so the Rows(0)
                            ' reads below still work and the payee prints blank. The phone is left
                            ' empty, so the address gets no phone suffix.
                            If dttmp.Rows.Count < 1 Then
                                dttmp.Rows.Add("", DBNull.Value, "")
                            End If
                            NUM_Cheque = Val(Me.DataGridView1.Rows.Item(i_g).Cells(6).Value.ToString())
                            nums += Val(DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString)
                            DarvaghTmp = Trim(dttmp.Rows(0).Item(0).ToString)
                            If Trim(dttmp.Rows(0).Item(1).ToString) = "" Then
                                Adrestmp = Trim(dttmp.Rows(0).Item(2).ToString)
                            Else
                                Adrestmp = Trim(dttmp.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dttmp.Rows(0).Item(1).ToString)
                            End If

                            ' f is set True even with the placeholder row, so the recipient
                            ' sentence is used with a blank name.
                            f = True
                            Exit For
                        End If
                    ElseIf i = 1 Then
                        ' Ticked-lines variant of pass two.
                        If DataGridView1.Rows.Item(i_g).Cells(18).Value = True And (dttmp.Rows.Count < 1) And DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString > 0D And (TestShartBankR(i_g) Or TestShartTankhah(i_g) Or TestShartPhishPardakht(i_g)) Then
                            dttmp = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows.Item(i_g).Cells(17).Value.ToString) & " and code_s=" & Val(Me.TextBox1.Text) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", DataType.DataTable)
                            If dttmp.Rows.Count < 1 Then
                                dttmp.Rows.Add("", DBNull.Value, "")
                            End If
                            NUM_Cheque = Val(Me.DataGridView1.Rows.Item(i_g).Cells(6).Value.ToString())
                            nums += Val(DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString)
                            DarvaghTmp = Trim(dttmp.Rows(0).Item(0).ToString)
                            If Trim(dttmp.Rows(0).Item(1).ToString) = "" Then
                                Adrestmp = Trim(dttmp.Rows(0).Item(2).ToString)
                            Else
                                Adrestmp = Trim(dttmp.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dttmp.Rows(0).Item(1).ToString)
                            End If

                            f = True
                            Exit For

                        End If

                    End If
                Next
            End If

            ' Pass three, the fallback, runs only when neither earlier pass accepted a line. It
            ' takes the first line with a positive amount and looks up an account name from that
            ' line's account codes.
            If f = False Then
                If Me.DataGridView1.Rows.Count > 0 Then


                    For i_g = 0 To Me.DataGridView1.Rows.Count - 1
                        If i = 0 Then
                            ' Only a line with a positive amount is taken, so a zero-amount
                            ' petty-cash line does not end the search.
                            If Val(DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString) > 0 Then

                                ' Codes come from cells 7, 8, 9, 10, 15, 13 and 14. If no account
                                ' row matches, dttmp is empty and the voucher is not built, with
                                ' no message shown.
                                dttmp = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows.Item(i_g).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows.Item(i_g).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows.Item(i_g).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows.Item(i_g).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows.Item(i_g).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows.Item(i_g).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows.Item(i_g).Cells(14).Value.ToString) & "     and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", DataType.DataTable)
                                NUM_Cheque = Val(Me.DataGridView1.Rows.Item(i_g).Cells(6).Value.ToString())
                                nums += Val(DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString)
                                ' The layouts get the line's cell 3 text as payee, while the
                                ' certification sentence uses the looked-up name_hv; no address is
                                ' given.
                                DarvaghTmp = Trim(Me.DataGridView1.Rows.Item(i_g).Cells(3).Value.ToString)
                                Adrestmp = ""
                                ' f stays False, so the petty-cash holder sentence is used.
                                f = False
                                Exit For
                            End If
                        ElseIf i = 1 Then
                            If DataGridView1.Rows.Item(i_g).Cells(18).Value = True And Val(DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString) > 0 Then
                                dttmp = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows.Item(i_g).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows.Item(i_g).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows.Item(i_g).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows.Item(i_g).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows.Item(i_g).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows.Item(i_g).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows.Item(i_g).Cells(14).Value.ToString) & "     and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", DataType.DataTable)
                                NUM_Cheque = Val(Me.DataGridView1.Rows.Item(i_g).Cells(6).Value.ToString())
                                nums += Val(DataGridView1.Rows.Item(i_g).Cells(5).Value.ToString)
                                DarvaghTmp = Trim(Me.DataGridView1.Rows.Item(i_g).Cells(3).Value.ToString)
                                Adrestmp = ""
                                f = False
                                Exit For
                            End If
                        End If
                    Next
                End If
            End If


            ' Nothing is built, printed or previewed when no line qualified, the fallback lookup
            ' returned no row, or the amount is not positive; the method then just ends.
            If dttmp.Rows.Count > 0 And nums > 0D Then
                ' The amount is routed through TextBoxX2 so its text can be split into digit
                ' groups for the words below.
                Me.TextBoxX2.Text = nums
                Dim MabHorofi As String = ""
                Dim tahod As String = ""
                ' Longer amounts are split into their last three digits and the rest padded with
                ' 000. For 1250500 that gives Adad(1250000) and Three(500), joined with " و ",
                ' followed by the currency word.
                If Len(Trim(TextBoxX2.Text)) > 3 Then
                    ' When Three's text for the last three digits is blank, the " و " connector
                    ' and that part are left out, and only Adad's text is used.
                    If Trim(Three(CInt(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)))) = "" Then
                        MabHorofi = Adad(CDbl(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & ("000"))) & " ریال"
                    Else
                        MabHorofi = Adad(CDbl(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & ("000"))) & " و " & Three(CInt(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) & " ریال"
                    End If

                Else
                    ' Amounts of up to three digits use Three alone, e.g. 750 gives Three(750)
                    ' followed by the currency word.
                    MabHorofi = Three(CInt(Trim(Val(TextBoxX2.Text)))) & (" ریال")
                End If
                ' The recipient sentence names the cheque number and fits payees found through
                ' cheque records. The other sentence states the petty-cash holder spent the
                ' amount. Both take the name from dttmp's first column.
                If f = True Then
                    tahod = Trim("  گواهی گیرنده وجه: اینجانب " & Trim(dttmp.Rows(0).Item(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بموجب چک شماره " & NUM_Cheque & " بابت کالا / خدمات مشروحه بالا دریافت نموده ام")
                Else
                    tahod = Trim("  گواهی تنخواه گردان : اینجانب " & Trim(dttmp.Rows(0).Item(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بابت کالا / خدمات مشروحه بالا هزینه نموده ام")

                End If

                ' Cleared first so the test before ShowDialog sees only a report built in this
                ' call, not one left from an earlier print.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                If NoeMali = 3 Then

                    ' For NoeMali 3 only format 0 is built here; formats 1 to 6 have already
                    ' returned, so any other value builds nothing and no preview opens.
                    If Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 0 Then

                        Dim r_p As New Sanade_hazinehDeh
                        seting(r_p)
                        r_p.SetParameterValue("name_shahrdari", set_data.name_shercat)
                        r_p.SetParameterValue("tahod", tahod)
                        ' Only this NoeMali 3 layout takes the shahrdari parameter, passed as
                        ' False.
                        r_p.SetParameterValue("shahrdari", False)
                        Dim rtmp As String = ""
                        ' Collects the r values of ticked lines for the selection formula; lines
                        ' with r 3 and 7 give "3,7,".
                        For i_g1 As Integer = 0 To Me.DataGridView1.RowCount - 1
                            If DataGridView1.Rows.Item(i_g1).Cells(18).Value = True Then
                                rtmp = rtmp & DataGridView1.Rows.Item(i_g1).Cells(17).Value.ToString & ","
                            End If
                        Next i_g1
                        If rtmp <> "" Then

                            If rtmp.Last = "," Then
                                ' Each r is followed by a comma, so the last one is dropped and
                                ' the list is bracketed as a Crystal array: "3,7," becomes "  and
                                ' {sanad_kol.r} in [3,7]". With no ticked line the filter is
                                ' omitted and every line of the document prints.
                                rtmp = rtmp.Trim.Substring(0, rtmp.Length - 1)
                            End If
                            rtmp = "[" & rtmp
                            rtmp = rtmp & "]"
                            rtmp = "  and {sanad_kol.r} in " & rtmp
                        End If
                        ' Limits the report to this fiscal year, document number and unit codes.
                        ' The codes are only trimmed here, because this is a Crystal formula and
                        ' not SQL.
                        r_p.RecordSelectionFormula = ("{sanad_kol.salmali}=" & Trim(id_salmali)) & " and {sanad_kol.code_s}=" & Val(Me.TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & rtmp
                        Form_gozaresh.CrystalReportViewer1.ReportSource = r_p
                        If ChapMostagim Then
                            ' One copy, collated, pages 1 to 100000; the return skips the preview.
                            r_p.PrintToPrinter(1, True, 1, 100000)
                            Exit Sub
                        End If
                    End If
                Else
                    ' Outside NoeMali 3, format 0 builds the default layout. Otherwise NoeMali 5
                    ' is tested before any format value, and formats 2 and 3 have already
                    ' returned.
                    If Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 0 Then
                        Dim r_p As New Sanade_hazineh
                        seting(r_p)
                        r_p.SetParameterValue("name_shahrdari", set_data.name_shercat)
                        r_p.SetParameterValue("tahod", tahod)


                        Dim rtmp As String = ""
                        For i_g1 As Integer = 0 To Me.DataGridView1.RowCount - 1
                            If DataGridView1.Rows.Item(i_g1).Cells(18).Value = True Then
                                rtmp = rtmp & DataGridView1.Rows.Item(i_g1).Cells(17).Value.ToString & ","
                            End If
                        Next i_g1
                        If rtmp <> "" Then

                            If rtmp.Last = "," Then
                                rtmp = rtmp.Trim.Substring(0, rtmp.Length - 1)
                            End If
                            rtmp = "[" & rtmp
                            rtmp = rtmp & "]"
                            rtmp = "  and {sanad_kol.r} in " & rtmp
                        End If
                        r_p.RecordSelectionFormula = ("{sanad_kol.salmali}=" & Trim(id_salmali)) & " and {sanad_kol.code_s}=" & Val(Me.TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & rtmp
                        Form_gozaresh.CrystalReportViewer1.ReportSource = r_p
                        If ChapMostagim Then
                            r_p.PrintToPrinter(1, True, 1, 100000)
                            Exit Sub
                        End If

                    Else
                        ' NoeMali 5 gets this layout whatever the format value, since this check
                        ' precedes the format tests.
                        If NoeMali = 5 Then
                            Dim r_p As New Sanade_hazineh2Shora
                            ' chap_samat is True only while seting runs, and it is reset at once
                            ' so later seting calls see False.
                            chap_samat = True
                            seting(r_p)
                            chap_samat = False

                            r_p.SetParameterValue("name_shahrdari", set_data.name_shercat)
                            r_p.SetParameterValue("tahod", tahod)
                            ' These layouts receive the spelled-out amount, cheque number, payee,
                            ' print-payee flag and address as separate values, besides the full
                            ' certification sentence.
                            r_p.SetParameterValue("MabHorofi", MabHorofi)
                            r_p.SetParameterValue("ShomareChek", NUM_Cheque.ToString.Trim)
                            r_p.SetParameterValue("Darvagh", DarvaghTmp)
                            ' 0 or 1, as settled from the settings row at the top.
                            r_p.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)
                            r_p.SetParameterValue("adres", Adrestmp)
                            Dim rtmp As String = ""
                            For i_g1 As Integer = 0 To Me.DataGridView1.RowCount - 1
                                If DataGridView1.Rows.Item(i_g1).Cells(18).Value = True Then
                                    rtmp = rtmp & DataGridView1.Rows.Item(i_g1).Cells(17).Value.ToString & ","
                                End If
                            Next i_g1
                            If rtmp <> "" Then

                                If rtmp.Last = "," Then
                                    rtmp = rtmp.Trim.Substring(0, rtmp.Length - 1)
                                End If
                                rtmp = "[" & rtmp
                                rtmp = rtmp & "]"
                                rtmp = "  and {sanad_kol.r} in " & rtmp
                            End If
                            r_p.RecordSelectionFormula = ("{sanad_kol.salmali}=" & Trim(id_salmali)) & " and {sanad_kol.code_s}=" & Val(Me.TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & rtmp
                            Form_gozaresh.CrystalReportViewer1.ReportSource = r_p
                            If ChapMostagim Then
                                r_p.PrintToPrinter(1, True, 1, 100000)
                                Exit Sub
                            End If
                        ElseIf Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 1 Then

                            ' Format 1 takes the same parameter set as the NoeMali 5 layout.
                            Dim r_p As New Sanade_hazineh2
                            chap_samat = True
                            seting(r_p)
                            chap_samat = False

                            r_p.SetParameterValue("name_shahrdari", set_data.name_shercat)
                            r_p.SetParameterValue("tahod", tahod)
                            r_p.SetParameterValue("MabHorofi", MabHorofi)
                            r_p.SetParameterValue("ShomareChek", NUM_Cheque.ToString.Trim)
                            r_p.SetParameterValue("Darvagh", DarvaghTmp)
                            r_p.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)
                            r_p.SetParameterValue("adres", Adrestmp)
                            Dim rtmp As String = ""
                            For i_g1 As Integer = 0 To Me.DataGridView1.RowCount - 1
                                If DataGridView1.Rows.Item(i_g1).Cells(18).Value = True Then
                                    rtmp = rtmp & DataGridView1.Rows.Item(i_g1).Cells(17).Value.ToString & ","
                                End If
                            Next i_g1
                            If rtmp <> "" Then

                                If rtmp.Last = "," Then
                                    rtmp = rtmp.Trim.Substring(0, rtmp.Length - 1)
                                End If
                                rtmp = "[" & rtmp
                                rtmp = rtmp & "]"
                                rtmp = "  and {sanad_kol.r} in " & rtmp
                            End If
                            r_p.RecordSelectionFormula = ("{sanad_kol.salmali}=" & Trim(id_salmali)) & " and {sanad_kol.code_s}=" & Val(Me.TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & rtmp
                            Form_gozaresh.CrystalReportViewer1.ReportSource = r_p
                            If ChapMostagim Then
                                r_p.PrintToPrinter(1, True, 1, 100000)
                                Exit Sub
                            End If

                        ElseIf Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 5 Then
                            ' Format 5 takes only the company name and the certification sentence,
                            ' without the separate payee values.
                            Dim r_p As New Sanade_hazineh5
                            seting(r_p)
                            r_p.SetParameterValue("name_shahrdari", set_data.name_shercat)
                            r_p.SetParameterValue("tahod", tahod)
                            Dim rtmp As String = ""
                            For i_g1 As Integer = 0 To Me.DataGridView1.RowCount - 1
                                If DataGridView1.Rows.Item(i_g1).Cells(18).Value = True Then
                                    rtmp = rtmp & DataGridView1.Rows.Item(i_g1).Cells(17).Value.ToString & ","
                                End If
                            Next i_g1
                            If rtmp <> "" Then

                                If rtmp.Last = "," Then
                                    rtmp = rtmp.Trim.Substring(0, rtmp.Length - 1)
                                End If
                                rtmp = "[" & rtmp
                                rtmp = rtmp & "]"
                                rtmp = "  and {sanad_kol.r} in " & rtmp
                            End If
                            r_p.RecordSelectionFormula = ("{sanad_kol.salmali}=" & Trim(id_salmali)) & " and {sanad_kol.code_s}=" & Val(Me.TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & rtmp
                            Form_gozaresh.CrystalReportViewer1.ReportSource = r_p
                            If ChapMostagim Then
                                r_p.PrintToPrinter(1, True, 1, 100000)
                                Exit Sub
                            End If
                        ElseIf Val(dtFormatSanadhazine.Rows(0).Item(0).ToString) = 4 Then
                            ' Format 4 takes the format 1 parameters plus the attached-document
                            ' notes p1 to p4.
                            Dim r_p As New Sanade_hazineh2Mp
                            chap_samat = True
                            seting(r_p)
                            chap_samat = False

                            r_p.SetParameterValue("name_shahrdari", set_data.name_shercat)
                            r_p.SetParameterValue("tahod", tahod)
                            r_p.SetParameterValue("MabHorofi", MabHorofi)
                            r_p.SetParameterValue("ShomareChek", NUM_Cheque.ToString.Trim)
                            r_p.SetParameterValue("Darvagh", DarvaghTmp)
                            r_p.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)
                            r_p.SetParameterValue("adres", Adrestmp)
                            ' Attached-document notes, in order of r. Up to four notes fill p1 to
                            ' p4 one each. With five or more notes, p1 carries all of them joined
                            ' by " - ", and p2 to p4 are left blank. For example, six
                            ' notes give p1 = "a - b - c - d - e - f" and p2 = "".
                            Dim dtp As New DataTable
                            Dim nTmp As Integer = 0
                            ' Only this layout reads the attached-document notes, keyed by
                            ' document number, fiscal year and unit codes.
                            dtp = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(Me.TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' order by r ", DataType.DataTable)
                            nTmp = 0
                            If dtp.Rows.Count > 0 Then
                                Dim p1 As String = ""
                                Dim p2 As String = ""
                                Dim p3 As String = ""
                                Dim p4 As String = ""

                                Dim p5 As String = ""
                                Dim p6 As String = ""
                                Dim p7 As String = ""
                                Dim p8 As String = ""
                                If dtp.Rows.Count >= 1 Then p1 = dtp.Rows(0).Item(0).ToString.Trim
                                If dtp.Rows.Count >= 2 Then p2 = dtp.Rows(1).Item(0).ToString.Trim
                                If dtp.Rows.Count >= 3 Then p3 = dtp.Rows(2).Item(0).ToString.Trim
                                If dtp.Rows.Count >= 4 Then p4 = dtp.Rows(3).Item(0).ToString.Trim

                                If dtp.Rows.Count >= 5 Then p1 = dtp.Rows(0).Item(0).ToString.Trim & " - " & dtp.Rows(1).Item(0).ToString.Trim & " - " & dtp.Rows(2).Item(0).ToString.Trim & " - " & dtp.Rows(3).Item(0).ToString.Trim & " - " & dtp.Rows(4).Item(0).ToString.Trim
                                If dtp.Rows.Count >= 6 Then p1 = dtp.Rows(0).Item(0).ToString.Trim & " - " & dtp.Rows(1).Item(0).ToString.Trim & " - " & dtp.Rows(2).Item(0).ToString.Trim & " - " & dtp.Rows(3).Item(0).ToString.Trim & " - " & dtp.Rows(4).Item(0).ToString.Trim & " - " & dtp.Rows(5).Item(0).ToString.Trim
                                If dtp.Rows.Count >= 7 Then p1 = dtp.Rows(0).Item(0).ToString.Trim & " - " & dtp.Rows(1).Item(0).ToString.Trim & " - " & dtp.Rows(2).Item(0).ToString.Trim & " - " & dtp.Rows(3).Item(0).ToString.Trim & " - " & dtp.Rows(4).Item(0).ToString.Trim & " - " & dtp.Rows(5).Item(0).ToString.Trim & " - " & dtp.Rows(6).Item(0).ToString.Trim
                                If dtp.Rows.Count >= 8 Then p1 = dtp.Rows(0).Item(0).ToString.Trim & " - " & dtp.Rows(1).Item(0).ToString.Trim & " - " & dtp.Rows(2).Item(0).ToString.Trim & " - " & dtp.Rows(3).Item(0).ToString.Trim & " - " & dtp.Rows(4).Item(0).ToString.Trim & " - " & dtp.Rows(5).Item(0).ToString.Trim & " - " & dtp.Rows(6).Item(0).ToString.Trim & " - " & dtp.Rows(7).Item(0).ToString.Trim

                                ' Notes after the eighth are appended here; with eight or fewer
                                ' notes the range is empty and the loop body does not run.
                                For nTmp = 8 To dtp.Rows.Count - 1
                                    p1 = p1 & " - " & dtp.Rows(nTmp).Item(0).ToString.Trim
                                Next
                                ' Single-line If: all three assignments run only when the
                                ' condition holds, so with four or fewer notes p2 to p4 keep their
                                ' values.
                                If dtp.Rows.Count >= 5 Then p2 = "" : p3 = "" : p4 = ""
                                r_p.SetParameterValue("p1", p1)
                                r_p.SetParameterValue("p2", p2)
                                r_p.SetParameterValue("p3", p3)
                                r_p.SetParameterValue("p4", p4)
                            Else
                                ' With no notes all four parameters are still set, as blanks, so
                                ' the layout receives a value for each.
                                r_p.SetParameterValue("p1", "")
                                r_p.SetParameterValue("p2", "")
                                r_p.SetParameterValue("p3", "")
                                r_p.SetParameterValue("p4", "")
                            End If


                            Dim rtmp As String = ""
                            For i_g1 As Integer = 0 To Me.DataGridView1.RowCount - 1
                                If DataGridView1.Rows.Item(i_g1).Cells(18).Value = True Then
                                    rtmp = rtmp & DataGridView1.Rows.Item(i_g1).Cells(17).Value.ToString & ","
                                End If
                            Next i_g1
                            If rtmp <> "" Then

                                If rtmp.Last = "," Then
                                    rtmp = rtmp.Trim.Substring(0, rtmp.Length - 1)
                                End If
                                rtmp = "[" & rtmp
                                rtmp = rtmp & "]"
                                rtmp = "  and {sanad_kol.r} in " & rtmp
                            End If
                            r_p.RecordSelectionFormula = ("{sanad_kol.salmali}=" & Trim(id_salmali)) & " and {sanad_kol.code_s}=" & Val(Me.TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & rtmp
                            Form_gozaresh.CrystalReportViewer1.ReportSource = r_p
                            If ChapMostagim Then
                                r_p.PrintToPrinter(1, True, 1, 100000)
                                Exit Sub
                            End If
                        End If
                    End If
                End If

                ' The preview opens modally and is reached only when no direct print has already
                ' returned. It opens only when one of the layouts above was built.
                If Form_gozaresh.CrystalReportViewer1.ReportSource IsNot Nothing Then Form_gozaresh.ShowDialog()
            End If

        Catch ex As Exception
            ' Shows the exception's own message under the error caption, right-aligned; no preview
            ' follows.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub


End Class
